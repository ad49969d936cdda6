Imports LanraTro
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>Items, warehouses, stock vouchers and their processes (the Stock branch of the menu).</summary>
Public Class StockTests

    ''' <summary>A warehouse and an inventory part of the test database, entered as the screens store them.</summary>
    Private Shared Function NuevoDeposito(ByVal Codigo As String) As Integer
        SesionDePrueba.Consultar("INSERT INTO [DEPOSITOS] (CODIGO, DEPOSITO, ID_LOCALIDAD, ACTIVO_B) VALUES (@p0, @p1, 1, 1)", Codigo, "DEPOSITO " & Codigo)
        Return CInt(SesionDePrueba.Consultar("SELECT ID_DEPOSITO FROM [DEPOSITOS] WHERE CODIGO=@p0", Codigo).Rows(0)(0))
    End Function

    Private Shared Function NuevoRepuesto(ByVal Codigo As String, ByVal Costo As Decimal) As Integer
        SesionDePrueba.Consultar("INSERT INTO [ARTICULOS] (CODIGO, ARTICULO, DESCRIPCION, ID_RUBRO, ID_SR, ID_MARCA, ID_MODELO, ID_MONEDA, ID_UM, ID_UT, ID_TI, ID_PROVEEDOR, ID_CCC, KARDEX_B, BAJA_B, PRECIO_COSTO, PRECIO_VENTA) " &
                                 "VALUES (@p0, @p1, @p1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 0, @p2, @p2)", Codigo, "C-" & Codigo, Costo)
        Return CInt(SesionDePrueba.Consultar("SELECT ID_ARTICULO FROM [ARTICULOS] WHERE CODIGO=@p0", Codigo).Rows(0)(0))
    End Function

    ''' <summary>Types a value into a cell of the focused row, as the user does: editor, then leave.</summary>
    Private Shared Sub Cargar(ByVal Vista As GridView, ByVal Campo As String, ByVal Valor As Object)
        Vista.FocusedColumn = Vista.Columns(Campo)
        Vista.ShowEditor()
        Vista.ActiveEditor.EditValue = Valor
        Assert.True(Vista.CloseEditor())
    End Sub

    <Fact>
    Public Sub IngresoDeStockSumaLaExistenciaYAsientaElKardex()
        SesionDePrueba.Iniciar()
        Dim Dep = NuevoDeposito("D01")
        Dim Art = NuevoRepuesto("TOR1", 10D)

        USR_VariablesGlobalesProyecto.TipoMovimiento = "E"
        USR_VariablesGlobalesProyecto.ModoAddSimple = True
        Using r As New RespuestasDeMensajes()
            Dim f = LanraTro.My.MyProject.Forms.ComprobantesStock
            f.Show()
            f.GridLookUpEditDEP_ORIG.EditValue = Dep
            Cargar(f.GridViewITEMS, "ID_ARTICULO", Art)
            Cargar(f.GridViewITEMS, "CANTIDAD", 5)
            Assert.True(f.GridViewITEMS.UpdateCurrentRow())
            f.BOTONERA.PerformClick(f.BOTONERA.Properties.Buttons(0))
            Assert.Equal({"COMPROBANTE ENT-X-0001-00000001 GENERADO"}, r.Textos)
        End Using
        Assert.Equal(5D, CDec(SesionDePrueba.Consultar("SELECT EXISTENCIA_REAL FROM [ARTICULOS] WHERE ID_ARTICULO=@p0", Art).Rows(0)(0)))
        Dim k = SesionDePrueba.Consultar("SELECT TIPO, CANTIDAD, ID_DEPOSITO, REFERENCIA FROM [KARDEX] WHERE ID_ARTICULO=@p0", Art)
        Assert.Equal(1, k.Rows.Count)
        Assert.Equal("I", k.Rows(0)("TIPO"))
        Assert.Equal(Dep, CInt(k.Rows(0)("ID_DEPOSITO")))
    End Sub
End Class
