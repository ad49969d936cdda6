''' <summary>The grid helpers of SIS_FuncionesGrilla, on the tables the screens fill.</summary>
Public Class GrillaTests

    <Fact>
    Public Sub CantidadRegistrosTablaCuentaSoloLasFilasIguales()
        ' Four rows: FRENOS, frenos, FRENOS and MOTOR, with IDs 1 to 4.
        Dim tbl As New DataTable()
        tbl.Columns.Add("RUBRO", GetType(String))
        tbl.Columns.Add("ID", GetType(Integer))
        For Each r In New String() {"FRENOS", "frenos", "FRENOS", "MOTOR"}
            tbl.Rows.Add(r, tbl.Rows.Count + 1)
        Next

        ' The match is case-sensitive: frenos is not counted, so two rows.
        Assert.Equal(2, LanraTro.SIS_FuncionesGrilla.CANTIDAD_REGISTROS_TABLA(tbl, "RUBRO", "FRENOS"))
        ' Integer cells are compared against the text "3": only row 3.
        Assert.Equal(1, LanraTro.SIS_FuncionesGrilla.CANTIDAD_REGISTROS_TABLA(tbl, "ID", "3"))
        ' A value absent from the column counts 0.
        Assert.Equal(0, LanraTro.SIS_FuncionesGrilla.CANTIDAD_REGISTROS_TABLA(tbl, "RUBRO", "CHAPA"))
    End Sub

    ''' <summary>
    ''' The follow-ups list (Seguimientos): after a follow-up's record changes, reloading the
    ''' focused row shows that record's new values, and the other row keeps its own.
    ''' </summary>
    <Fact>
    Public Sub ElRefrescoDeUnSeguimientoTraeSuPropioRegistro()
        SesionDePrueba.Iniciar()
        SesionDePrueba.Consultar("INSERT INTO [SEGUIMIENTOS] (ID_ATIENDE, ID_REF, CONCRETADO_B, FECHA_SEG, ORIGEN, SUSPENDIDO_B, TITULO) VALUES " &
                                 "(@p0, 0, 0, CURDATE(), 'FP', 0, 'LLAMAR A PEREZ'), (@p0, 0, 0, CURDATE(), 'FP', 0, 'LLAMAR A GOMEZ')", USR_VariablesGlobalesProyecto.IdUsuarioActivo)
        ' Ordered by ID_SEG, so Ids(0) is PEREZ's follow-up and Ids(1) is GOMEZ's.
        Dim Ids = SesionDePrueba.Consultar("SELECT ID_SEG FROM [SEGUIMIENTOS] WHERE TITULO LIKE 'LLAMAR A %' ORDER BY ID_SEG").Rows.Cast(Of DataRow).Select(Function(x) CInt(x(0))).ToArray()
        USR_VariablesGlobalesProyecto.ModoAddSimple = False
        USR_VariablesGlobalesProyecto.FiltrosGrilla = True
        ' These globals choose the table GrillaPanel shows.
        USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel = "Seguimientos"
        Using r As New RespuestasDeMensajes()
            Dim g = LanraTro.My.MyProject.Forms.GrillaPanel
            Try
                g.Show()
                ' Finds a row handle by ID_SEG, looked up again after the refresh instead of
                ' reusing the earlier handle.
                Dim Fila = Function(Id As Integer) Enumerable.Range(0, g.GridView1.RowCount).First(Function(h) CInt(g.GridView1.GetRowCellValue(h, "ID_SEG")) = Id)
                g.GridView1.FocusedRowHandle = Fila(Ids(1))
                SesionDePrueba.Consultar("UPDATE [SEGUIMIENTOS] SET TITULO='LLAMAR A GOMEZ EL LUNES' WHERE ID_SEG=@p0", Ids(1))
                g.REFRESCA_FILA_ACTUAL()
                Assert.Equal("LLAMAR A GOMEZ EL LUNES", g.GridView1.GetRowCellValue(Fila(Ids(1)), "TITULO"))
                Assert.Equal("LLAMAR A PEREZ", g.GridView1.GetRowCellValue(Fila(Ids(0)), "TITULO"))
                ' The refresh shows no messages.
                Assert.Empty(r.Textos)
            Finally
                ' Disposing the default form makes the next access build a fresh one.
                g.Dispose()
            End Try
        End Using
    End Sub
End Class
