' Loads a receipt's payment values, the payment types and the open documents from SQL Server into
' form-level DataTables, totals them into text boxes, and opens a modal dialog for each payment
' type picked in the values grid. Each CreateDataTable function adds its table's columns only when
' Refrescar is False and just clears rows when it is True, so it must run once with False before
' any refresh. On that first build the payment-type and document functions also bind their grid
' lookup editors to the same table instances, and later refreshes keep those bindings.
' SeleccionValor and btnAplicarSaldos_Click refill a table after their dialog closes and then
' recompute a total. State is shared through mbAddNewFlag, IdRegistroActual, ModoAddSimple, IdTPE
' and EnNegro.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Partial Public Class Recibos
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Fills tblValores with the rows of [VISTA RECIBOS-VALORES] for the current receipt and
    ''' returns that same field instance, so any grid bound to it sees the new rows. Columns are
    ''' added only when Refrescar is False, so a second call with False would try to add names that
    ''' already exist.
    ''' </summary>
    Public Function CreateDataTableVALORES(ByVal Refrescar As Boolean) As DataTable
        Dim i As Integer
        If Not Refrescar Then
            tblValores.Columns.Add("ID_RV", GetType(Integer))
            tblValores.Columns.Add("NRO_REC", GetType(Integer))
            tblValores.Columns.Add("ID_TPE", GetType(Integer))
            tblValores.Columns.Add("DESCRIPCION", GetType(String))
            tblValores.Columns.Add("CANTIDAD", GetType(Double))
            tblValores.Columns.Add("IMPORTE", GetType(Double))
            tblValores.Columns.Add("COTIZACION", GetType(Double))
            tblValores.Columns.Add("ID_MONEDA", GetType(Integer))
            tblValores.Columns.Add("FECHA", GetType(DateTime))
            tblValores.Columns.Add("ID_BC", GetType(Integer))
            tblValores.Columns.Add("TITULAR", GetType(String))
            tblValores.Columns.Add("NRO_TRAN", GetType(Integer))
            tblValores.Columns.Add("ID_BP", GetType(Integer))
            tblValores.Columns.Add("ID_TARJETA", GetType(Integer))
            tblValores.Columns.Add("NRO_CUPON", GetType(String))
            tblValores.Columns.Add("FECHA_CUPON", GetType(DateTime))
            tblValores.Columns.Add("CUOTAS", GetType(String))
            tblValores.Columns.Add("TITULAR_TARJETA", GetType(String))
            tblValores.Columns.Add("NRO_TARJETA", GetType(String))
            tblValores.Columns.Add("AUTORIZACION", GetType(String))
            tblValores.Columns.Add("RET_TIPO", GetType(String))
            tblValores.Columns.Add("RET_NRO", GetType(String))
            tblValores.Columns.Add("RET_EMISOR", GetType(String))
            tblValores.Columns.Add("RET_FEC_EMISION", GetType(DateTime))
            tblValores.Columns.Add("RET_FEC_OPERACION", GetType(DateTime))
            tblValores.Columns.Add("RET_AUX", GetType(String))
            tblValores.Columns.Add("RET_BASE", GetType(Double))
            tblValores.Columns.Add("RET_ALICUOTA", GetType(Double))
            tblValores.Columns.Add("RET_IMPORTE", GetType(Double))
            tblValores.Columns.Add("RET_REFERENCIA", GetType(String))
            tblValores.Columns.Add("CHQ_ID_BANCO", GetType(Integer))
            tblValores.Columns.Add("CHQ_IMPORTE", GetType(Double))
            tblValores.Columns.Add("CHQ_EMISION", GetType(DateTime))
            tblValores.Columns.Add("CHQ_VENCIMIENTO", GetType(DateTime))
            tblValores.Columns.Add("CHQ_NRO", GetType(String))
            tblValores.Columns.Add("CHQ_NRO_CTA", GetType(String))
            tblValores.Columns.Add("CHQ_LIBRADOR", GetType(String))
            tblValores.Columns.Add("CHQ_CUIT", GetType(String))
            tblValores.Columns.Add("CHQ_LIBRADO", GetType(String))
            tblValores.Columns.Add("CHQ_ENDOSO", GetType(String))
            tblValores.Columns.Add("CHQ_DIFERIDO_B", GetType(Boolean))
            tblValores.Columns.Add("CHQ_ENDOSO2", GetType(String))
            tblValores.Columns.Add("CHQ_OBSERVACIONES", GetType(String))
        Else
            ' A refresh keeps the schema and any binding and drops only the rows.
            tblValores.Rows.Clear()
        End If

        Dim strconexion As String
        Dim sql As String

        ' In add mode the filter is the number typed in txtNroRecibo, e.g. "0015" becomes 15. CInt
        ' runs outside any Try, so non-numeric text throws to the caller.
        If mbAddNewFlag = True Then
            sql = "Select * from [VISTA RECIBOS-VALORES] WHERE NRO_REC=" & CInt(Me.txtNroRecibo.Text).ToString
        Else
            sql = "Select * from [VISTA RECIBOS-VALORES] where ID_REC=@ID_REC"
        End If
        strconexion = CadenaConexionSQLWindows
        Dim cn As SqlClient.SqlConnection = New SqlClient.SqlConnection(strconexion)
        Dim da As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(sql, cn)
        ' The parameter is added only in the branch whose SQL contains @ID_REC.
        If Not mbAddNewFlag Then da.SelectCommand.Parameters.AddWithValue("@ID_REC", IdRegistroActual)
        Dim ds As DataSet = New DataSet("consulta")
        ' A failed Open is reported. The table then comes back empty, or cleared when refreshing.
        Try : cn.Open() : Catch exc1 As Exception : PROCESAR_ERROR("CreateDataTableVALORES", Err.Number, exc1.Message, True, False) : End Try
        ' A failed Open was already reported above, so State is checked before filling rather than
        ' relying on an exception.
        If cn.State = ConnectionState.Open Then
            Try
                da.Fill(ds, "consulta")
                ' The connection is closed right after Fill, because the copy loop reads only from
                ' the filled DataSet.
                cn.Close()
                For i = 0 To ds.Tables("consulta").Rows.Count - 1
                    ' Each fetched row goes through CreateRow with the view name, and the result
                    ' is appended. If an error stops the loop partway, the rows already added stay
                    ' in the table.
                    tblValores.Rows.Add(CreateRow("VISTA RECIBOS-VALORES", ds.Tables("consulta").Rows(i)))
                Next
            Catch exc2 As Exception
                PROCESAR_ERROR("CreateDataTableVALORES", Err.Number, exc2.Message, True, False)
            End Try
        End If
        ' Dispose runs on every path, including after a failed Open.
        Try : cn.Dispose() : Catch ex1 As Exception : PROCESAR_ERROR("CreateDataTableVALORES", Err.Number, Err.Description, True, False) : Err.Clear() : End Try
        Return tblValores
    End Function

    ''' <summary>
    ''' Fills tblTipopagoEntidad with the payment types that have RECIBO_B = 1, sorted by name, and
    ''' on the first build configures the payment-type lookup editor of the values grid.
    ''' </summary>
    Public Function CreateDataTableTPE(ByVal Refrescar As Boolean) As DataTable
        Dim i As Integer
        If Not Refrescar Then
            tblTipopagoEntidad.Columns.Add("ID_TPE", GetType(Integer))
            tblTipopagoEntidad.Columns.Add("TPE", GetType(String))
        Else
            tblTipopagoEntidad.Rows.Clear()
        End If

        Dim strconexion As String
        Dim sql As String

        ' When EnNegro is True only the 'Efectivo' type is listed, so the lookup offers a single
        ' choice.
        If EnNegro = True Then
            sql = "Select * from [TIPOS PAGO ENTIDAD] " & _
                  "WHERE TPE='Efectivo' AND RECIBO_B = 1 ORDER BY TPE"
        Else
            sql = "Select * from [TIPOS PAGO ENTIDAD] " & _
                  "WHERE RECIBO_B = 1 ORDER BY TPE"
        End If
        strconexion = CadenaConexionSQLWindows
        Dim cn As SqlClient.SqlConnection = New SqlClient.SqlConnection(strconexion)
        Dim da As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(sql, cn)
        Dim ds As DataSet = New DataSet("consulta")
        Try : cn.Open() : Catch exc1 As Exception : PROCESAR_ERROR("CreateDataTableTPE", Err.Number, exc1.Message, True, False) : End Try
        If cn.State = ConnectionState.Open Then
            Try
                da.Fill(ds, "consulta")
                cn.Close()
                For i = 0 To ds.Tables("consulta").Rows.Count - 1
                    tblTipopagoEntidad.Rows.Add(CreateRow("TIPOS PAGO ENTIDAD", ds.Tables("consulta").Rows(i)))
                Next
                'REPOSITORY GRILLA RECIBOS VALORES
                If Not Refrescar Then
                    ' The lookup columns are added only on the first build, so a refresh does not
                    ' stack duplicate columns. ID_TPE is kept in the view but hidden.
                    Dim Column1 As DevExpress.XtraGrid.Columns.GridColumn = Me.RepositoryItemGridLookUpEditTPE.View.Columns.AddField("ID_TPE")
                    Column1.VisibleIndex = 0
                    Column1.Visible = False
                    Dim Column2 As DevExpress.XtraGrid.Columns.GridColumn = Me.RepositoryItemGridLookUpEditTPE.View.Columns.AddField("TPE")
                    With Column2
                        .VisibleIndex = 1
                        .Caption = "Tipo de Pago Recibido"
                        .Width = 90
                        .OptionsColumn.AllowSize = False
                        .OptionsColumn.AllowMove = False
                        .OptionsColumn.AllowShowHide = False
                    End With
                    ' The cell stores ID_TPE and shows TPE. The NullText appears while the cell
                    ' has no value.
                    With Me.RepositoryItemGridLookUpEditTPE
                        .DataSource = tblTipopagoEntidad
                        .NullText = "[Elija un Tipo]"
                        .ValueMember = "ID_TPE"
                        .DisplayMember = "TPE"
                    End With
                End If
            Catch exc2 As Exception
                PROCESAR_ERROR("CreateDataTableTPE", Err.Number, exc2.Message, True, False)
            End Try
        End If
        Try : cn.Dispose() : Catch ex1 As Exception : PROCESAR_ERROR("CreateDataTableTPE", Err.Number, Err.Description, True, False) : Err.Clear() : End Try
        Return tblTipopagoEntidad
    End Function
    ''' <summary>
    ''' Fills tblCtaCte with the document references starting with FV from [VISTA COMBOBOX CTACTE
    ''' SALDOS], optionally filtered by the selected entity, and on the first build configures the
    ''' document lookup editor.
    ''' </summary>
    Public Function CreateDataTableCTACTE(ByVal Refrescar As Boolean) As DataTable
        Dim i As Integer
        If Not Refrescar Then
            tblCtaCte.Columns.Add("ID_CTACTE", GetType(Integer))
            tblCtaCte.Columns.Add("REFERENCIA", GetType(String))
            tblCtaCte.Columns.Add("CONTROL", GetType(String))
            tblCtaCte.Columns.Add("ID_ENTIDAD", GetType(Integer))
        Else
            tblCtaCte.Rows.Clear()
        End If

        Dim strconexion As String
        Dim sql As String

        ' With no entity text, the FV documents of all entities are listed. Otherwise only those
        ' whose ID_ENTIDAD matches the selected entity are listed.
        If Me.GridLookUpEditENTIDADES.Text = "" Then
            sql = "Select ID_CTACTE,REFERENCIA,CONTROL,ID_ENTIDAD from [VISTA COMBOBOX CTACTE SALDOS] " & _
                  "WHERE (REFERENCIA LIKE N'FV%') " & _
                  "ORDER BY REFERENCIA"
        Else
            sql = "Select ID_CTACTE,REFERENCIA,CONTROL,ID_ENTIDAD from [VISTA COMBOBOX CTACTE SALDOS] " & _
                  "WHERE ID_ENTIDAD=@ID_ENTIDAD" & _
                  " AND (REFERENCIA LIKE N'FV%') " & _
                  "ORDER BY REFERENCIA"
        End If
        strconexion = CadenaConexionSQLWindows
        Dim cn As SqlClient.SqlConnection = New SqlClient.SqlConnection(strconexion)
        Dim da As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(sql, cn)
        ' The parameter value is built as text: EditValue 12 gives "012", and an empty EditValue
        ' gives "0".
        If Me.GridLookUpEditENTIDADES.Text <> "" Then da.SelectCommand.Parameters.AddWithValue("@ID_ENTIDAD", "0" & Me.GridLookUpEditENTIDADES.EditValue)
        Dim ds As DataSet = New DataSet("consulta")
        Try : cn.Open() : Catch exc1 As Exception : PROCESAR_ERROR("CreateDataTableCTACTE", Err.Number, exc1.Message, True, False) : End Try
        If cn.State = ConnectionState.Open Then
            Try
                da.Fill(ds, "consulta")
                cn.Close()
                For i = 0 To ds.Tables("consulta").Rows.Count - 1
                    tblCtaCte.Rows.Add(CreateRow("VISTA COMBOBOX CTACTE SALDOS", ds.Tables("consulta").Rows(i)))
                Next
                'REPOSITORY GRILLA RECIBOS VALORES
                If Not Refrescar Then
                    ' Same one-time lookup setup as the payment types: the hidden ID_CTACTE is
                    ' stored and REFERENCIA is displayed.
                    Dim Column3 As DevExpress.XtraGrid.Columns.GridColumn = Me.RepositoryItemGridLookUpEditCTACTE.View.Columns.AddField("ID_CTACTE")
                    Column3.VisibleIndex = 0
                    Column3.Visible = False
                    Dim Column4 As DevExpress.XtraGrid.Columns.GridColumn = Me.RepositoryItemGridLookUpEditCTACTE.View.Columns.AddField("REFERENCIA")
                    With Column4
                        .VisibleIndex = 1
                        .Caption = "Comprobante"
                        .Width = 90
                        .OptionsColumn.AllowSize = False
                        .OptionsColumn.AllowMove = False
                        .OptionsColumn.AllowShowHide = False
                    End With
                    With Me.RepositoryItemGridLookUpEditCTACTE
                        .DataSource = tblCtaCte
                        .NullText = "[Elija un Comprobante]"
                        .ValueMember = "ID_CTACTE"
                        .DisplayMember = "REFERENCIA"
                    End With
                End If
            Catch exc2 As Exception
                PROCESAR_ERROR("CreateDataTableCTACTE", Err.Number, exc2.Message, True, False)
            End Try
        End If
        Try : cn.Dispose() : Catch ex1 As Exception : PROCESAR_ERROR("CreateDataTableCTACTE", Err.Number, Err.Description, True, False) : Err.Clear() : End Try
        Return tblCtaCte
    End Function
    ''' <summary>
    ''' Sums SALDO over the rows of the saldos grid and writes the result to txtTotalSaldos. For
    ''' example, rows of 100.5 and 49.5 give 150. An empty table gives 0.
    ''' </summary>
    Public Sub ACTUALIZAR_SALDO()
        Dim SaldoParcialDouble As Double = 0
        Dim i As Integer
        Try
            If tblSaldos.Rows.Count - 1 >= 0 Then
                ' The count comes from tblSaldos, but each row is read through GridViewSaldos by
                ' row handle 0..n-1.
                For i = 0 To tblSaldos.Rows.Count - 1
                    SaldoParcialDouble = SaldoParcialDouble + GridViewSaldos.GetDataRow(i).Item("SALDO")
                Next
            End If
            ' The Double is converted implicitly to text using the current culture's number
            ' format.
            Me.txtTotalSaldos.Text = SaldoParcialDouble
        Catch ex As Exception
            ' Any failure, such as a DBNull SALDO, is rethrown with the original exception text
            ' embedded.
            Throw New Exception("Actualizar Saldo error: " & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Same summation as ACTUALIZAR_SALDO, over IMPORTE in the values grid, writing to
    ''' txtTotalRecibo. SeleccionValor compares this total against txtTotalSaldos.
    ''' </summary>
    Public Sub ACTUALIZAR_SALDO_VALORES()
        Dim ImporteParcialDouble As Double = 0
        Dim i As Integer
        Try
            If tblValores.Rows.Count - 1 >= 0 Then
                For i = 0 To tblValores.Rows.Count - 1
                    ImporteParcialDouble = ImporteParcialDouble + GridViewValores.GetDataRow(i).Item("IMPORTE")
                Next
            End If
            Me.txtTotalRecibo.Text = ImporteParcialDouble
        Catch ex As Exception
            Throw New Exception("Actualizar Saldo valores error: " & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Does nothing when the entity text is empty or starts with "[".
    ''' </summary>
    Private Sub btnAplicarSaldos_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAplicarSaldos.Click
        If Me.GridLookUpEditENTIDADES.Text.StartsWith("[") = True Then
            Exit Sub
        End If
        If Me.GridLookUpEditENTIDADES.Text = "" Then
            Exit Sub
        End If
        ' The grids are cleared before the dialog opens. The saldos are reloaded and the total is
        ' recomputed only after the dialog is closed and disposed, so changes made inside it are
        ' picked up.
        Me.BORRAR_GRILLAS()
        SaldosRecibos2.ShowDialog()
        SaldosRecibos2.Dispose()
        Me.CreateDataTableSALDOS(True)
        Me.ACTUALIZAR_SALDO()
    End Sub
    ''' <summary>
    ''' Handles a payment-type choice in the values grid. The text boxes are converted to Double and
    ''' subtracted: with saldos "150" and values "150" the result is 0, the warning shows, and the
    ''' focused row is removed. Otherwise the type ID is resolved and the matching dialog opens.
    ''' </summary>
    Private Sub SeleccionValor(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'SALDOS
        If (Me.txtTotalSaldos.Text - Me.txtTotalRecibo.Text) <= 0 Then
            'pasaron valores sin saldos seleccionados anteriormente
            If XtraMessageBox.Show("No existe saldo alguno para cobrar.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = DialogResult.OK Then
                ' The OK-only box always returns OK, so on no remaining balance the focused row is
                ' always deleted and nothing else runs.
                GridViewValores.DeleteRow(GridViewValores.FocusedRowHandle)
                Exit Sub
            End If
        End If
        'VALORES
        Dim Combo As DevExpress.XtraEditors.GridLookUpEdit = DirectCast(sender, GridLookUpEdit)
        If IdRegistroActual <> -6 Then
            ' Single quotes are doubled so the text stays inside the SQL literal, e.g. D'Ago
            ' becomes 'D''Ago'.
            IdTPE = DEVOLUCION_PRIMARIA_SQL("Select * FROM [TIPOS PAGO ENTIDAD] where TPE='" & Replace(Combo.Text, "'", "''") & "' and RECIBO_B = 1", "ID_TPE")
        Else
            If IsNothing(Combo) = True Then
                IdTPE = DEVOLUCION_PRIMARIA_SQL("Select * FROM [TIPOS PAGO ENTIDAD] where TPE='Efectivo' and RECIBO_B = 1", "ID_TPE")
            Else
                IdTPE = DEVOLUCION_PRIMARIA_SQL("Select * FROM [TIPOS PAGO ENTIDAD] where TPE='" & Replace(Combo.Text, "'", "''") & "' and RECIBO_B = 1", "ID_TPE")
            End If
        End If
        ' When the lookup returns "...", IdTPE falls back to the ID of 'Efectivo'.
        If IdTPE = "..." Then
            IdTPE = DEVOLUCION_PRIMARIA_SQL("Select * FROM [TIPOS PAGO ENTIDAD] where TPE='Efectivo' and RECIBO_B = 1", "ID_TPE")
        End If
        ' With IdRegistroActual -6 and IdTPE 1, the cash dialog always opens in add mode, whatever
        ' the combo text is. Values and totals reload, btnComponerObservaciones_Click runs, and the method
        ' returns before the Select.
        If IdRegistroActual = -6 And IdTPE = 1 Then
            ModoAddSimple = True
            ReciboEfectivo.ShowDialog()
            ReciboEfectivo.Dispose()
            Me.CreateDataTableVALORES(True)
            Me.ACTUALIZAR_SALDO_VALORES()
            Me.btnComponerObservaciones_Click(Nothing, Nothing)
            Exit Sub
        End If
        ' Dispatch uses the exact combo text. Documento, Financiación, Préstamo, Recaudadora and
        ' Acred. Banc. open no dialog and reload nothing.
        Select Case Combo.Text
            Case "Efectivo"
                ' A new-item row opens the dialog in add mode. An existing row switches to edit
                ' mode and stores that row's ID_RV in IdRegistroActual, which stays set after the
                ' dialog closes.
                If GridViewValores.IsNewItemRow(GridViewValores.FocusedRowHandle) = True Then
                    ModoAddSimple = True
                Else
                    ModoAddSimple = False
                    IdRegistroActual = GridViewValores.GetFocusedRowCellValue("ID_RV")
                End If
                ' The dialog is modal. The values table and total are reloaded only after it
                ' closes, so a row saved there appears in the grid.
                ReciboEfectivo.ShowDialog()
                ReciboEfectivo.Dispose()
                Me.CreateDataTableVALORES(True)
                Me.ACTUALIZAR_SALDO_VALORES()
            Case "Cheque"
                If GridViewValores.IsNewItemRow(GridViewValores.FocusedRowHandle) = True Then
                    ModoAddSimple = True
                Else
                    ModoAddSimple = False
                    IdRegistroActual = GridViewValores.GetFocusedRowCellValue("ID_RV")
                End If
                ReciboCheque.ShowDialog()
                ReciboCheque.Dispose()
                Me.CreateDataTableVALORES(True)
                Me.ACTUALIZAR_SALDO_VALORES()
            Case "Transferencia"
                If GridViewValores.IsNewItemRow(GridViewValores.FocusedRowHandle) = True Then
                    ModoAddSimple = True
                Else
                    ModoAddSimple = False
                    IdRegistroActual = GridViewValores.GetFocusedRowCellValue("ID_RV")
                End If
                ReciboTransferencia.ShowDialog()
                ReciboTransferencia.Dispose()
                Me.CreateDataTableVALORES(True)
                Me.ACTUALIZAR_SALDO_VALORES()
            Case "Acred. Banc."
            Case "Tarjeta Crédito"
                If GridViewValores.IsNewItemRow(GridViewValores.FocusedRowHandle) = True Then
                    ModoAddSimple = True
                Else
                    ModoAddSimple = False
                    IdRegistroActual = GridViewValores.GetFocusedRowCellValue("ID_RV")
                End If
                ReciboTarjeta.ShowDialog()
                ReciboTarjeta.Dispose()
                Me.CreateDataTableVALORES(True)
                Me.ACTUALIZAR_SALDO_VALORES()
            Case "Documento"
            Case "Financiación"
            Case "Préstamo"
            Case "Recaudadora"
            Case "Retención"
                If GridViewValores.IsNewItemRow(GridViewValores.FocusedRowHandle) = True Then
                    ModoAddSimple = True
                Else
                    ModoAddSimple = False
                    IdRegistroActual = GridViewValores.GetFocusedRowCellValue("ID_RV")
                End If
                ReciboRetencion.ShowDialog()
                ReciboRetencion.Dispose()
                Me.CreateDataTableVALORES(True)
                Me.ACTUALIZAR_SALDO_VALORES()
        End Select
    End Sub
    ''' <summary>
    ''' Tries to take the lock for the current receipt number and returns True only when the lock is
    ''' entered. With EnNegro True the lock key is "SU PAGO"; otherwise it is NombreTabla.
    ''' </summary>
    Public Function BloquearNroRecibo() As Boolean
        Try
            If EnNegro = True Then
                ' The check and the insert are two separate calls, so the lock is entered only
                ' when the check finds none, and a held lock shows the warning and returns False.
                If REGISTRO_BLOQUEADO("SU PAGO", txtNroRecibo.Text) = True Then
                    XtraMessageBox.Show("La emisión de recibos está siendo utilizada por otro usuario, inténtelo nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return False
                End If
                INGRESAR_BLOQUEO("SU PAGO", txtNroRecibo.Text)
                Return True
            End If
            If REGISTRO_BLOQUEADO(NombreTabla, txtNroRecibo.Text) = True Then
                XtraMessageBox.Show("La emisión de recibos está siendo utilizada por otro usuario, inténtelo nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If
            INGRESAR_BLOQUEO(NombreTabla, txtNroRecibo.Text)
            Return True
        Catch ex As Exception
            ' On any error, GridViewSaldos.EndDataUpdate is called and False is returned, so the
            ' caller treats the receipt number as not locked.
            Me.GridViewSaldos.EndDataUpdate()
            Return False
        End Try
    End Function

#Region " Windows Form Designer generated code "

#End Region

End Class
