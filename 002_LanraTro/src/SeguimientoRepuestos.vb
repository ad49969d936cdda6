Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo

''' <summary>
''' Follow-up of the parts ordered for work orders ([OT-REPUESTOS]). msOtRepuesto chooses the
''' list: "T" the parts still in transit, "T1" those promised for today, "T2" those overdue, and
''' any other value a work order number, whose parts (ID_OT in msIdOtRepuestoSeg) are all listed.
''' A part can be received, partly or in full, or get a new promised date; each change is written
''' to [OT-REPUESTOS-SEG], the part's follow-up, which SeguimientoRepuesto shows.
''' </summary>
Public Class SeguimientoRepuestos

    ''' <summary>
    ''' This one list sets the SELECT columns, the DataTable columns and the order of row values; a
    ''' field added here also needs its column added at the same index in CreateDataTable.
    ''' </summary>
    Private Campos() As String = {"ID_OR", "ID_OT", "NRO_OT", "ID_ARTICULO", "REFERENCIA", "CODIGO", "DESCRIPCION", "PROVEEDOR", "FECHA_PEDIDO", "FECHA_PROMESA", "CANT_PEDIDA", "CANT_RECIBIDA", "FECHA_RECEPCION", "RECIBIDO_B"}
    ''' <summary>
    ''' One table lives for the whole form and is bound once; refreshes only clear and refill its
    ''' rows, so the grid binding and its columns stay in place.
    ''' </summary>
    Dim tbl As New DataTable("OT-REPUESTOS")
    ''' <summary>
    ''' The server date, read once per load, for the overdue colouring.
    ''' </summary>
    Dim Hoy As Date

    Private Sub SeguimientoRepuestos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F12 reaches the form from any control because KeyPreview is set in the designer.
        If e.KeyCode = Keys.F12 Then Me.Close()
    End Sub

    Private Sub SeguimientoRepuestos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Select Case msOtRepuesto
            Case "T" : lblMODO.Text = "Repuestos en Tránsito"
            Case "T1" : lblMODO.Text = "Repuestos que Llegan HOY"
            Case "T2" : lblMODO.Text = "Repuestos ATRASADOS"
            Case Else : lblMODO.Text = "Repuestos de la Orden de Trabajo Nº " & MASCARA_CEROS(msOtRepuesto, 8)
        End Select

        ' The columns must exist before any row is added, so the False call builds and binds the
        ' table, and the True call then fills it.
        GridControlITEMS.DataSource = CreateDataTable(False)
        CreateDataTable(True)
    End Sub

    ''' <summary>
    ''' With Refrescar False it only adds the columns, so it runs once with False.
    ''' </summary>
    Function CreateDataTable(ByVal Refrescar As Boolean) As DataTable
        If Not Refrescar Then
            tbl.Columns.Add(Campos(0), GetType(Integer))
            tbl.Columns.Add(Campos(1), GetType(Integer))
            tbl.Columns.Add(Campos(2), GetType(Integer))
            tbl.Columns.Add(Campos(3), GetType(Integer))
            tbl.Columns.Add(Campos(4), GetType(String))
            tbl.Columns.Add(Campos(5), GetType(String))
            tbl.Columns.Add(Campos(6), GetType(String))
            tbl.Columns.Add(Campos(7), GetType(String))
            tbl.Columns.Add(Campos(8), GetType(Date))
            tbl.Columns.Add(Campos(9), GetType(Date))
            tbl.Columns.Add(Campos(10), GetType(Double))
            tbl.Columns.Add(Campos(11), GetType(Double))
            tbl.Columns.Add(Campos(12), GetType(Date))
            tbl.Columns.Add(Campos(13), GetType(Boolean))
            Return tbl
        End If

        ' Clearing rows keeps the columns and the grid binding; if the query below fails, the grid
        ' is left empty.
        tbl.Rows.Clear()

        Dim FG As New KRN_FuncionesGenerales.FuncionesGenerales
        ' Read on every refresh, so the T1 and T2 bounds and the red colouring follow the server's
        ' current day, not the workstation clock.
        Hoy = FG.DEVOLVER_FECHA_SERVER(False)
        FG = Nothing

        Dim sSQL As String = "Select " & String.Join(",", Campos) & " from [VISTA OT-REPUESTOS]"
        ' With Hoy on 05/03, T1 takes promises from 05/03 00:00 up to, but not including, 06/03
        ' 00:00, and T2 takes those before 05/03 00:00; both skip received parts.
        Select Case msOtRepuesto
            Case "T"
                sSQL &= " where RECIBIDO_B <> 1"
            Case "T1"
                ' The whole server day, from 00:00:00 to 23:59:59.
                sSQL &= " where RECIBIDO_B <> 1 and FECHA_PROMESA >= @DESDE and FECHA_PROMESA < @HASTA"
            Case "T2"
                sSQL &= " where RECIBIDO_B <> 1 and FECHA_PROMESA < @DESDE"
            Case Else
                ' The work order is filtered by its ID from msIdOtRepuestoSeg, while the caption
                ' shows the number in msOtRepuesto.
                sSQL &= " where ID_OT = @ID_OT"
        End Select
        ' Earliest promise first, so the most urgent parts head every list.
        sSQL &= " order by FECHA_PROMESA"

        Dim oConexion As New SqlConnection(CadenaConexionSQLWindows)
        Dim oDataAdapter As New SqlDataAdapter(sSQL, oConexion)
        Dim oDataSet As New DataSet("consulta")
        ' A parameter is added only when the chosen text uses it, so each mode sends exactly the
        ' parameters its WHERE clause names.
        If sSQL.Contains("@DESDE") Then oDataAdapter.SelectCommand.Parameters.AddWithValue("@DESDE", Hoy.Date)
        If sSQL.Contains("@HASTA") Then oDataAdapter.SelectCommand.Parameters.AddWithValue("@HASTA", Hoy.Date.AddDays(1))
        ' A missing ID is sent as an empty string.
        If sSQL.Contains("@ID_OT") Then oDataAdapter.SelectCommand.Parameters.AddWithValue("@ID_OT", If(msIdOtRepuestoSeg, ""))

        Try
            Try
                oConexion.Open()
            Catch ex As Exception
                ' A failed open is reported, and the grid stays empty.
                KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
            End Try
            ' Filling is attempted only if the open succeeded; after a reported open failure the
            ' cleared table is returned unchanged.
            If oConexion.State = ConnectionState.Open Then
                Try
                    oDataAdapter.Fill(oDataSet, "consulta")
                    ' The connection was opened here, so Fill leaves it open and it is closed
                    ' explicitly before the rows are copied.
                    oConexion.Close()
                    For Each dr As DataRow In oDataSet.Tables("consulta").Rows
                        ' Rows are copied into tbl rather than binding the dataset, so the grid
                        ' keeps the same table object across refreshes.
                        tbl.Rows.Add(CreateRow(dr))
                    Next
                Catch ex As Exception
                    KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
                End Try
            End If
            oDataSet.Dispose()
            oDataAdapter.Dispose()
            oConexion.Dispose()
        Catch ex As Exception
            KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        ' The same tbl is returned in both modes; only the False call uses the return value.
        Return tbl
    End Function

    ''' <summary>
    ''' Values follow Campos, the same order as the columns added in CreateDataTable.
    ''' </summary>
    Function CreateRow(ByVal dr As DataRow) As Object()
        ' The row has one slot per Campos entry, and each value is read by name from the query
        ' row, which selects exactly these names.
        Dim fila(Campos.Length - 1) As Object
        For i As Integer = 0 To Campos.Length - 1
            fila(i) = dr(Campos(i))
        Next
        Return fila
    End Function

    Private Function VALOR(ByVal Campo As String) As Object
        ' Every caller checks FocusedRowHandle first, and all reads must happen before
        ' CreateDataTable(True), because the refill can move the focus to another row.
        Return GridViewITEMS.GetRowCellValue(GridViewITEMS.FocusedRowHandle, Campo)
    End Function

    ''' <summary>
    ''' Adds the received quantity to the part. When all that was ordered has arrived the part and
    ''' its work order item are flagged received (RECIBIDO_B).
    ''' </summary>
    Private Sub RECIBIR()
        If GridViewITEMS.FocusedRowHandle < 0 Then Exit Sub
        If CBool(VALOR("RECIBIDO_B")) Then
            XtraMessageBox.Show("El repuesto ya fue recibido.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim Pedida As Double = CDbl(VALOR("CANT_PEDIDA"))
        Dim Recibida As Double = CDbl(VALOR("CANT_RECIBIDA"))
        ' Ordered 10 with 4 already received leaves 6, which is offered as the default quantity.
        Dim Restan As Double = Pedida - Recibida

        Dim Cantidad As String = InputBox("Ingrese la cantidad recibida", "Recepción de Repuestos", Restan.ToString)
        ' Cancel returns an empty string and ends without changes.
        If Cantidad = "" Then Exit Sub
        ' The number is read in the current culture; with 6 remaining, 6.5 or 0 are rejected and 6
        ' is accepted.
        If Not IsNumeric(Cantidad) OrElse CDbl(Cantidad) <= 0 OrElse CDbl(Cantidad) > Restan Then
            XtraMessageBox.Show("La cantidad debe ser mayor que cero y no superar la cantidad que resta recibir ( " & Restan & " ).", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim FG As New KRN_FuncionesGenerales.FuncionesGenerales
        Dim Ahora As Date = FG.DEVOLVER_FECHA_SERVER(True)
        FG = Nothing
        ' With 4 received, 6 more against 10 ordered gives 10 >= 10, so the part is complete; the
        ' check above keeps the sum from going past the ordered quantity.
        Dim Completo As Boolean = (Recibida + CDbl(Cantidad) >= Pedida)

        ' The values bind by position to @p0 to @p3 in EJECUTAR_SQL_PARAMETROS; FECHA_RECEPCION is
        ' overwritten on each partial receipt.
        If Not EJECUTAR_SQL_PARAMETROS("update [OT-REPUESTOS] set CANT_RECIBIDA=@p0, FECHA_RECEPCION=@p1, RECIBIDO_B=@p2 where ID_OR=@p3", _
                                       Recibida + CDbl(Cantidad), Ahora, If(Completo, 1, 0), VALOR("ID_OR")) Then
            XtraMessageBox.Show("Hubo un error al registrar la recepción del repuesto.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If
        If Completo Then
            ' Runs only after the part itself was updated; its own result is not checked.
            EJECUTAR_SQL_PARAMETROS("update [OT ITEMS] set RECIBIDO_B=1 where ID_OT=@p0 and ID_ARTICULO=@p1", VALOR("ID_OT"), VALOR("ID_ARTICULO"))
        End If

        ' Cantidad appears as typed; for 6 of 10 with 4 already received the text ends "restan 0
        ' unidades."
        Dim Detalle As String = "Se recibió ( " & Cantidad & " ) de ( " & Pedida & " ) solicitados del artículo [" & VALOR("CODIGO").ToString & "], restan " & Restan - CDbl(Cantidad) & " unidades."
        ' The movement keeps the current promised date, and it must be written before the refresh
        ' so VALOR still reads this part.
        REGISTRAR_SEGUIMIENTO(Ahora, Detalle, CDbl(Cantidad), VALOR("FECHA_PROMESA"))

        CreateDataTable(True)
    End Sub

    ''' <summary>
    ''' Sets a new promised date for the part.
    ''' </summary>
    Private Sub CAMBIAR_FECHA_PROMESA()
        If GridViewITEMS.FocusedRowHandle < 0 Then Exit Sub
        If CBool(VALOR("RECIBIDO_B")) Then
            XtraMessageBox.Show("El repuesto ya fue recibido.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim Anterior As Date = CDate(VALOR("FECHA_PROMESA"))
        ' The current promise is offered in the short date format; IsDate and CDate then read the
        ' answer in the current culture.
        Dim Texto As String = InputBox("Ingrese la nueva fecha prometida de llegada", "Seguimiento de Repuestos", Anterior.ToShortDateString)
        ' Cancel returns an empty string and ends without changes.
        If Texto = "" Then Exit Sub
        If Not IsDate(Texto) Then
            XtraMessageBox.Show("La fecha ingresada no es válida.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' Dropping the time keeps the part inside the T1 whole-day window and out of T2 on its own
        ' day.
        Dim Nueva As Date = CDate(Texto).Date

        If Not EJECUTAR_SQL_PARAMETROS("update [OT-REPUESTOS] set FECHA_PROMESA=@p0 where ID_OR=@p1", Nueva, VALOR("ID_OR")) Then
            XtraMessageBox.Show("Hubo un error al cambiar la fecha prometida del repuesto.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        Dim FG As New KRN_FuncionesGenerales.FuncionesGenerales
        Dim Detalle As String = "Se cambió la fecha prometida del artículo [" & VALOR("CODIGO").ToString & "] del " & Format(Anterior, "dd/MM/yyyy") & " al " & Format(Nueva, "dd/MM/yyyy") & "."
        ' A quantity of 0 marks the movement as a date change, and the movement carries the new
        ' promise.
        REGISTRAR_SEGUIMIENTO(FG.DEVOLVER_FECHA_SERVER(True), Detalle, 0, Nueva)
        FG = Nothing

        CreateDataTable(True)
    End Sub

    ''' <summary>
    ''' Writes one follow-up movement of the focused part, and the same text to the work order's
    ''' events, as the goods-in-transit screen does.
    ''' </summary>
    Private Sub REGISTRAR_SEGUIMIENTO(ByVal Fecha As Date, ByVal Detalle As String, ByVal Cantidad As Double, ByVal FechaPromesa As Object)
        ' ID_OR and REFERENCIA come from the focused row, so this must run before any refresh.
        If Not EJECUTAR_SQL_PARAMETROS("insert into [OT-REPUESTOS-SEG] (ID_OR,FECHA,DETALLE,CANTIDAD,FECHA_PROMESA,USUARIO) values (@p0,@p1,@p2,@p3,@p4,@p5)", _
                                       VALOR("ID_OR"), Fecha, Detalle, Cantidad, FechaPromesa, msUsuarioActivo) Then
            XtraMessageBox.Show("Hubo un error al registrar el seguimiento del repuesto.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End If
        ' The work order event is written whether or not the follow-up insert succeeded.
        INGRESAR_SUCESO(msUsuarioActivo, VALOR("REFERENCIA").ToString, Detalle)
    End Sub

    Private Function EJECUTAR_SQL_PARAMETROS(ByVal SQL As String, ByVal ParamArray Valores() As Object) As Boolean
        Using cnn As New SqlConnection(CadenaConexionSQLWindows)
            Using cmd As New SqlCommand(SQL, cnn)
                For i As Integer = 0 To Valores.Length - 1
                    cmd.Parameters.AddWithValue("@p" & i, If(Valores(i), DBNull.Value))
                Next
                Try
                    cnn.Open()
                    cmd.ExecuteNonQuery()
                    Return True
                Catch ex As Exception
                    Console.WriteLine(ex.Message)
                    Return False
                End Try
            End Using
        End Using
    End Function

    Private Sub VER_SEGUIMIENTO()
        If GridViewITEMS.FocusedRowHandle < 0 Then Exit Sub
        ' SeguimientoRepuesto reads these two globals on its load to find the part.
        msOtRepuestoSeg = VALOR("NRO_OT").ToString
        msOtRepuestoSegIdArticulo = VALOR("ID_ARTICULO").ToString
        SeguimientoRepuesto.ShowDialog()
        ' Disposing the default instance makes the next view build a fresh form that loads the
        ' newly chosen part.
        SeguimientoRepuesto.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the part's work order, unless this screen was opened from it.
    ''' </summary>
    Private Sub GridControlITEMS_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridControlITEMS.DoubleClick
        ' The hit test ignores double clicks on headers or empty space, which would otherwise open
        ' the focused row.
        Dim info As GridHitInfo = GridViewITEMS.CalcHitInfo(GridControlITEMS.PointToClient(Control.MousePosition))
        If info.RowHandle < 0 Then Exit Sub
        If GridViewITEMS.FocusedRowHandle < 0 Then Exit Sub
        If EstaAbierto(OrdenTrabajo) Then Exit Sub

        Dim IdOT As String = VALOR("ID_OT").ToString
        ' If another user holds the work order's lock, it is not opened; otherwise the lock taken
        ' next is held until the dialog closes.
        If REGISTRO_BLOQUEADO("OT", IdOT) Then
            XtraMessageBox.Show("El registro actual se encuentra bloqueado por otro usuario, inténtelo nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        INGRESAR_BLOQUEO("OT", IdOT)
        ' These globals are set before the work order form is created and shown for the chosen ID.
        mbModoConsulta = False
        EsProveedor = False
        ModoAddSimple = False
        IdRegistroActual = IdOT

        Me.Opacity = 0.5
        ' Disposing first discards any leftover default instance, so ShowDialog builds a new work
        ' order form.
        OrdenTrabajo.Dispose()
        OrdenTrabajo.ShowDialog()
        OrdenTrabajo.Dispose()
        BORRAR_BLOQUEO("OT", IdOT)
        Me.Opacity = 1
        ' Reloading shows any change made in the work order, such as parts received or removed.
        CreateDataTable(True)
    End Sub

    ''' <summary>
    ''' Received parts are green, parts past their promised date red and the rest gold, as in the
    ''' goods-in-transit screen.
    ''' </summary>
    Private Sub GridViewITEMS_RowCellStyle(ByVal sender As Object, ByVal e As RowCellStyleEventArgs) Handles GridViewITEMS.RowCellStyle
        Dim View As GridView = TryCast(sender, GridView)
        Dim Recibido As Object = View.GetRowCellValue(e.RowHandle, "RECIBIDO_B")
        Dim Promesa As Object = View.GetRowCellValue(e.RowHandle, "FECHA_PROMESA")
        ' Rows whose flag or promise is null keep the default look.
        If Recibido Is Nothing OrElse IsDBNull(Recibido) OrElse IsDBNull(Promesa) Then Exit Sub

        If CBool(Recibido) Then
            e.Appearance.BackColor = Color.LightGreen
            e.Appearance.ForeColor = Color.Black
        ElseIf CDate(Promesa).Date < Hoy.Date Then
            e.Appearance.BackColor = Color.FromArgb(&HC0, 0, 0)
            e.Appearance.ForeColor = Color.WhiteSmoke
        Else
            e.Appearance.BackColor = Color.Gold
            e.Appearance.ForeColor = Color.Black
        End If
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Dispatches on the caption text, so these strings must match the button captions set in
        ' the designer.
        Select Case e.Button.Caption
            Case "Recibir"
                RECIBIR()
            Case "Cambiar Fecha Promesa"
                CAMBIAR_FECHA_PROMESA()
            Case "Ver Seguimiento"
                VER_SEGUIMIENTO()
            Case "(F12) Salir"
                Me.Close()
        End Select
    End Sub
End Class
