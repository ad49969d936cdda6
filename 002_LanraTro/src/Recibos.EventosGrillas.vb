' Grid event handlers of the receipt form, covering the payment-values grid (VALORES) and the
' balances grid (SALDOS). Values rows are added through the new-item row, changed through per-type
' dialogs opened on double-click, and deleted with the Delete key; each of these paths reloads the
' values table and recomputes its total. Saldos cells are checked one by one in ValidatingEditor.
' ValidateRow then writes the whole row straight to RECIBOS-SALDOS through AgregarItemSaldo or
' ModificarItemSaldo, after which the grid and totals are reloaded. The form field clone holds a
' filtered DataView of accounts between ShownEditor and HiddenEditor.
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports DevExpress.XtraEditors
Imports DevExpress.XtraSplashScreen
Imports LanraTro.KRN_Consultas
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html

Partial Public Class Recibos
    Inherits DevExpress.XtraEditors.XtraForm

#Region "VARIABLES"

#End Region

#Region "VALORES"


    ''' <summary>
    ''' Acts only while mbAddNewFlag is set and only after the user confirms. The new-item row is
    ''' skipped because it has no stored ID_RV. The database delete runs first, and the grid row is
    ''' removed only when ELIMINAR_REGISTRO_GENERAL returns True.
    ''' </summary>
    Private Sub GridControlVALORES_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridControlVALORES.KeyDown
        If Not mbAddNewFlag Then Exit Sub

        Select Case e.KeyCode
            Case Keys.Delete
                Dim resp As Integer
                resp = XtraMessageBox.Show("Desea eliminar el tipo de cobro seleccionado ?", "Eliminación", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                If resp = Windows.Forms.DialogResult.OK Then
                    If GridViewValores.IsNewItemRow(GridViewValores.FocusedRowHandle) = False Then
                        If ELIMINAR_REGISTRO_GENERAL("DELETE from [RECIBOS-VALORES] where [ID_RV]=" & GridViewValores.GetRowCellValue(GridViewValores.FocusedRowHandle, "ID_RV")) Then
                            GridViewValores.DeleteRow(GridViewValores.FocusedRowHandle)
                            GridViewValores.LayoutChanged()
                            ' The values table is reloaded after the local DeleteRow so the grid
                            ' matches the database, and then the values total is recomputed from
                            ' it.
                            CreateDataTableVALORES(True)
                            Call ACTUALIZAR_SALDO_VALORES()
                        End If

                    End If
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Negative handles, such as the new-item row, exit early. IdRegistroActual and ModoAddSimple =
    ''' False are form fields set before any dialog opens, so they hold the focused row's ID_RV and
    ''' edit mode while the dialog is shown.
    ''' </summary>
    Private Sub GridControlVALORES_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridControlVALORES.DoubleClick
        If Not mbAddNewFlag Then Exit Sub
        If GridViewValores.FocusedRowHandle < 0 Then Exit Sub

        ModoAddSimple = False

        IdRegistroActual = GridViewValores.GetFocusedRowCellValue("ID_RV")
        Dim idValor As String = GridViewValores.GetFocusedRowCellDisplayText("ID_TPE")
        ' The match is on the displayed text of ID_TPE, not its stored value. A type whose caption
        ' differs from these five opens no dialog but still falls through to the reload below.
        Select Case idValor
            Case "Efectivo"
                ReciboEfectivo.ShowDialog()
                ReciboEfectivo.Dispose()

            Case "Tarjeta Crédito"
                ' Only the card branch clears mbModoConsulta before showing its dialog.
                mbModoConsulta = False
                ReciboTarjeta.ShowDialog()
                ReciboTarjeta.Dispose()

            Case "Retención"
                ReciboRetencion.ShowDialog()
                ReciboRetencion.Dispose()

            Case "Transferencia"
                ReciboTransferencia.ShowDialog()
                ReciboTransferencia.Dispose()

            Case "Cheque"
                ReciboCheque.ShowDialog()
                ReciboCheque.Dispose()

        End Select

        ' The reload runs whatever the dialog returned, so changes it saved are picked up.
        CreateDataTableVALORES(True)
        Call ACTUALIZAR_SALDO_VALORES()
    End Sub


#End Region


#Region "SALDOS"


    ''' <summary>
    ''' The account lookup's source is rebuilt on every popup, so accounts inserted or consumed
    ''' since the last opening are reflected.
    ''' </summary>
    Private Sub RepositoryItemGridLookUpEditCTACTE_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles RepositoryItemGridLookUpEditCTACTE.Popup
        RepositoryItemGridLookUpEditCTACTE.DataSource = CreateDataTableCTACTE(True)
    End Sub

    ''' <summary>
    ''' NoAction suppresses the grid's built-in error message when row validation fails, leaving the
    ''' invalid row focused without a prompt.
    ''' </summary>
    Private Sub GridViewValores_InvalidRowException(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.InvalidRowExceptionEventArgs) Handles GridViewValores.InvalidRowException
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.NoAction
    End Sub



    Private Sub GridControlSALDOS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridControlSALDOS.KeyDown
    End Sub


    '---------------------------------------------------------------------------------
    'FUNCIONES PARA EL CONCEPTO ANTICIPO DE CLIENTES
    Private Sub GridViewSaldos_FocusedColumnChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles GridViewSaldos.FocusedColumnChanged
        ' The case matches the column's string form "Concepto", while the editor is assigned by
        ' field name CONCEPTO. The ComboConceptos editor is attached here and detached again in
        ' CellValueChanged once a concept has been set.
        Dim FocusedColumnName As String = e.FocusedColumn.ToString
        Select Case FocusedColumnName
            Case "Concepto"
                GridViewSaldos.Columns("CONCEPTO").ColumnEdit = ComboConceptos
        End Select

    End Sub

    ''' <summary>
    ''' Pairs with ShownEditor: when the account editor closes, the DataView built for it is
    ''' disposed and the shared field is cleared.
    ''' </summary>
    Private Sub GridViewSaldos_HiddenEditor(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewSaldos.HiddenEditor
        Dim view As GridView = CType(sender, GridView)
        If view.FocusedColumn.FieldName = "ID_CTACTE" Then
            If clone IsNot Nothing Then
                clone.Dispose()
                clone = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' When the account lookup editor opens, its source is swapped for a filtered DataView over the
    ''' same table. The filter keeps rows of the selected entity whose REFERENCIA equals their
    ''' CONTROL, for example "ID_ENTIDAD=15 AND REFERENCIA=CONTROL" when entity 15 is chosen. A
    ''' non-numeric entity yields "1=0", an empty list.
    ''' </summary>
    Private Sub GridViewSaldos_ShownEditor(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewSaldos.ShownEditor

        Dim view As GridView = CType(sender, GridView)


        If view.FocusedColumn.FieldName = "ID_CTACTE" Then
            If TypeOf view.ActiveEditor Is GridLookUpEdit Then
                Dim ed As GridLookUpEdit = CType(view.ActiveEditor, GridLookUpEdit)


                Dim dtCtaCte As DataTable = CType(ed.Properties.DataSource, DataTable)
                clone = New DataView(dtCtaCte)

                Dim row As DataRow = view.GetDataRow(view.FocusedRowHandle)

                clone.RowFilter = If(IsNumeric(GridLookUpEditENTIDADES.EditValue), "ID_ENTIDAD=" & GridLookUpEditENTIDADES.EditValue & " AND REFERENCIA=CONTROL", "1=0")

                clone.Sort = "REFERENCIA ASC"

                ed.Properties.DataSource = clone

            End If
        End If

    End Sub

    ''' <summary>
    ''' Cases are matched by column caption. A negative Saldo puts an error on the focused column,
    ''' and choosing a Concepto removes the combo editor attached on focus.
    ''' </summary>
    Private Sub GridViewSaldos_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewSaldos.CellValueChanged

        Dim ColumnFocusedName As String = e.Column.Caption

        Select Case ColumnFocusedName
            Case "Saldo"
                If Not IsDBNull(e.Value) And Not IsNothing(e.Value) Then
                    If CDbl(e.Value) < 0 Then
                        Me.GridViewSaldos.SetColumnError(GridViewSaldos.FocusedColumn, "No se puede modificar este item.")
                        Exit Sub
                    End If

                End If

            Case "Concepto"

                GridViewSaldos.Columns("CONCEPTO").ColumnEdit = Nothing

        End Select

    End Sub

    Private Sub GridViewSaldos_InvalidRowException(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.InvalidRowExceptionEventArgs) Handles GridViewSaldos.InvalidRowException
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.NoAction
    End Sub

    Private Sub GridViewSaldos_ValidatingEditor(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles GridViewSaldos.ValidatingEditor
        ' Errors set earlier by CellValueChanged are cleared before the new value is checked.
        ' FechaActual is the server date, formatted, and is used as the default for both date
        ' columns.
        GridViewSaldos.ClearColumnErrors()

        Dim FechaActual = FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False))

        Select Case GridViewSaldos.FocusedColumn.FieldName.ToUpper
            Case "CONCEPTO"
                If (IsDBNull(e.Value) Or IsNothing(e.Value)) Then
                    e.ErrorText = "Debe ingresar al menos un concepto."
                    e.Valid = False
                    Exit Sub
                End If
                ' Every row, including the focused one, is scanned by display text; any existing
                ' "Anticipo Clientes" rejects the value, so a receipt carries at most one customer
                ' advance.
                If e.Value = "Anticipo Clientes" Then
                    'VALIDAR POR NOMBRE SER  O NO EL ANTICIPO
                    Dim QUITAR As Boolean = True
                    For g = 0 To GridViewSaldos.RowCount - 1
                        If GridViewSaldos.GetRowCellDisplayText(g, "CONCEPTO") = "Anticipo Clientes" Then
                            QUITAR = False
                            Exit For
                        End If
                    Next
                    If QUITAR = False Then
                        e.ErrorText = "Debe ingresar sólo un anticipo a la vez."
                        e.Valid = False
                        Exit Sub
                    End If

                End If


                ' An accepted advance gets today's date for both vencimiento and comprobante,
                ' since it has no source voucher to take them from.
                If e.Value = "Anticipo Clientes" Then
                    Me.GridViewSaldos.SetRowCellValue(Me.GridViewSaldos.FocusedRowHandle, "FECHA_VENCIMIENTO", FechaActual)
                    Me.GridViewSaldos.SetRowCellValue(Me.GridViewSaldos.FocusedRowHandle, "FECHA_COMPROBANTE", FechaActual)
                End If
                Exit Sub
            Case "FECHA_VENCIMIENTO"
                If e.Value = Nothing Then
                    e.Value = FechaActual
                End If
                Exit Sub
            Case "FECHA_COMPROBANTE"
                If e.Value = Nothing Then
                    e.Value = FechaActual
                End If
                Exit Sub
            Case "SALDO"
                'VALIDACION POR SALDO
                Dim COMPROBANTE As String
                ' The new-item row has no CONTROL yet, so the empty prefix skips the balance
                ' check. Existing rows take the first two uppercase characters of CONTROL; a
                ' one-character CONTROL is kept as is.
                If GridViewSaldos.IsNewItemRow(GridViewSaldos.FocusedRowHandle) = True Then
                    COMPROBANTE = ""
                Else
                    COMPROBANTE = GridViewSaldos.GetRowCellValue(GridViewSaldos.FocusedRowHandle, "CONTROL")
                End If

                COMPROBANTE = COMPROBANTE.ToString.ToUpper
                If Len(COMPROBANTE) > 1 Then
                    COMPROBANTE = COMPROBANTE.ToString.Substring(0, 2)
                End If
                Select Case COMPROBANTE
                    Case ""
                    Case Else
                        ' Any non-empty prefix compares the typed amount with the absolute
                        ' outstanding balance of that voucher for the entity. For example, a
                        ' balance of -1200 gives SALDOB 1200, so 1500 is rejected with "( $ 1200
                        ' )" in the message and 1000 passes.
                        Dim SALDOB As Double = Math.Abs(DEVOLVER_SALDO_ID_ENTIDAD_COMPROBANTE(GridLookUpEditENTIDADES.EditValue, GridViewSaldos.GetRowCellValue(GridViewSaldos.FocusedRowHandle, "CONTROL"), EsProveedor))
                        If SALDOB < CDbl(e.Value) Then
                            e.ErrorText = "El importe ingresado no puede superar el saldo ( $ " & SALDOB & " ) del comprobante."
                            e.Valid = False
                            Exit Sub
                        End If
                End Select
                Exit Sub
            Case "TOTAL"
                Exit Sub
        End Select

    End Sub

    ''' <summary>
    ''' Updates SALDO of the single RECIBOS-SALDOS row matched by ID_RS and the receipt number read
    ''' from txtNroRecibo. On failure the grid update is ended and the error is rethrown wrapped;
    ''' ACTUALIZAR_SALDO runs only on success.
    ''' </summary>
    Public Sub ModificarItemSaldo(ByVal NroRec As Integer, ByVal IdItem As Integer, ByVal Saldo As Double)
        Try
            If Not EJECUTAR_SQL("update [RECIBOS-SALDOS] set SALDO=" & FORMATO_IMPORTE(Saldo) & " where ID_RS=" & IdItem & " and NRO_REC=" & CInt(txtNroRecibo.Text).ToString) Then
                Throw New Exception("EJECUTAR_SQL returned False")
            End If

        Catch ex As Exception
            GridViewSaldos.EndDataUpdate()
            Throw New Exception("ModificarItemSaldo error: " & ex.ToString)
        End Try

        ACTUALIZAR_SALDO()

    End Sub


    ''' <summary>
    ''' Row-level gate. CONCEPTO and SALDO are required, and ID_CTACTE is required unless the
    ''' concept is a customer advance; an empty DETALLE is filled with a placeholder. A failed check
    ''' leaves the row invalid, and the message is suppressed by InvalidRowException.
    ''' </summary>
    Private Sub GridViewSaldos_ValidateRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) Handles GridViewSaldos.ValidateRow


        If e.Row.Item("CONCEPTO").ToString = "" Then
            e.Valid = False
            Exit Sub
        End If

        If e.Row.Item("SALDO").ToString = "" Then
            e.Valid = False
            Exit Sub
        End If

        If e.Row.Item("CONCEPTO").ToString <> "Anticipo Clientes" Then
            If e.Row.Item("ID_CTACTE").ToString = "" Then
                e.Valid = False
                Exit Sub
            End If
        End If

        If e.Row.Item("DETALLE").ToString = "" Then
            e.Row.Item("DETALLE") = "(Sin Detallar)"
        End If

        ' New advances are stored with ID_CTACTE 0 and the typed amount. Other new rows store the
        ' balance returned by DEVOLVER_SALDO_CTACTE for their CONTROL instead of the typed amount.
        ' Existing rows only update their amount.
        If GridViewSaldos.IsNewItemRow(e.RowHandle) Then 'NUEVO

            If e.Row.Item("CONCEPTO").ToString = "Anticipo Clientes" Then
                Me.AgregarItemSaldo(False, CInt(txtNroRecibo.Text), 0, CDbl(e.Row.Item("SALDO").ToString), e.Row.Item("CONCEPTO").ToString)
            Else
                Me.AgregarItemSaldo(False, CInt(txtNroRecibo.Text), CInt(e.Row.Item("ID_CTACTE").ToString), DEVOLVER_SALDO_CTACTE(GridLookUpEditENTIDADES.EditValue, e.Row.Item("CONTROL").ToString, False), e.Row.Item("CONCEPTO").ToString)
            End If

            CreateDataTableSALDOS(True)
            Call ACTUALIZAR_SALDO()
        Else 'EXISTENTE 
            Me.ModificarItemSaldo(CInt(txtNroRecibo.Text), CInt(e.Row.Item("ID_RS")), CDbl(e.Row.Item("SALDO")))
        End If

    End Sub

    ''' <summary>
    ''' Builds the voucher reference and detail, then inserts one RECIBOS-SALDOS row. With
    ''' AplicarSaldos and RefAn, the account is found by reference. With AplicarSaldos alone, the
    ''' reference is read by IdCtaCte and Concepto becomes the detail. Otherwise both come from the
    ''' focused grid row.
    ''' </summary>
    Public Sub AgregarItemSaldo(ByVal AplicarSaldos As Boolean, ByVal NroRec As Integer, ByVal IdCtaCte As Integer, ByVal Saldo As Double, ByVal Concepto As String, Optional ByVal RefAn As String = "")

        Dim Tipo As Integer

        ' BeginDataUpdate freezes the view during the insert; EndDataUpdate is called on both the
        ' success and the failure paths below.
        GridViewSaldos.BeginDataUpdate()

        Dim ComprobanteData As String
        Dim DetalleData As String
        If AplicarSaldos Then
            If RefAn <> "" Then
                ComprobanteData = RefAn
                IdCtaCte = DEVOLUCION_PRIMARIA_SQL("Select ID_CTACTE,REFERENCIA from [CTACTE] WHERE REFERENCIA='" & Replace(RefAn, "'", "''") & "'", "ID_CTACTE")
                DetalleData = DEVOLUCION_PRIMARIA_SQL("Select ID_CTACTE,CONCEPTO from [CTACTE] WHERE ID_CTACTE=" & IdCtaCte, "CONCEPTO")
            Else
                ComprobanteData = DEVOLUCION_PRIMARIA_SQL("Select ID_CTACTE,REFERENCIA from [CTACTE] WHERE ID_CTACTE=" & IdCtaCte, "REFERENCIA")
                DetalleData = Concepto
            End If
        Else
            DetalleData = GridViewSaldos.GetFocusedRowCellValue("DETALLE")
            ' A row without CONTROL gets a reference built from talonario and receipt numbers. For
            ' example, talonario 0001 and receipt 45 give "RC-X-0001-45", or "SP-X-0001-45" when
            ' EnNegro is set.
            If IsDBNull(GridViewSaldos.GetFocusedRowCellValue("CONTROL")) Then
                If EnNegro Then
                    ComprobanteData = "SP-X-" & txtNroTalonario.Text & "-" & txtNroRecibo.Text
                Else
                    ComprobanteData = "RC-X-" & txtNroTalonario.Text & "-" & txtNroRecibo.Text
                End If

            Else
                ComprobanteData = GridViewSaldos.GetFocusedRowCellValue("CONTROL")
            End If
        End If


        ' The N_B column stores 1 for EnNegro receipts and 0 otherwise.
        If EnNegro Then
            Tipo = 1
        Else
            Tipo = 0
        End If

        Try
            'guardar el item en la tabla 
            If Not EJECUTAR_SQL("insert into [RECIBOS-SALDOS] (NRO_REC,ID_CTACTE,SALDO,CONCEPTO,DETALLE,CONTROL,N_B) values (" & NroRec & "," & IdCtaCte & "," & FORMATO_IMPORTE(Saldo) & ",'" & Replace(Concepto, "'", "''") & "','" & Replace(DetalleData, "'", "''") & "','" & Replace(ComprobanteData, "'", "''") & "'," & Tipo & ")") Then
                Throw New Exception("EJECUTAR_SQL returned False")
            End If

        Catch ex As Exception
            GridViewSaldos.EndDataUpdate()
            Throw New Exception("AgregarItemSaldo Insert error: " & ex.ToString)
        End Try

        GridViewSaldos.EndDataUpdate()
        CreateDataTableSALDOS(True)
        Call ACTUALIZAR_SALDO()

        ' The account lookup source is refreshed because the new row changes which accounts the
        ' lookup shows.
        RepositoryItemGridLookUpEditCTACTE.DataSource = CreateDataTableCTACTE(True)

    End Sub

    ''' <summary>
    ''' Once RowCount exceeds 1, focusing the entity lookup disables it, so the entity cannot change
    ''' after items reference its accounts.
    ''' </summary>
    Private Sub GridLookUpEditENTIDADES_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLookUpEditENTIDADES.GotFocus
        If GridViewSaldos.RowCount - 1 > 0 Then
            GridLookUpEditENTIDADES.Enabled = False
        End If
    End Sub

    Private Sub GridViewSaldos_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridViewSaldos.RowCellStyle
    End Sub

    ''' <summary>
    ''' On existing rows, only the Importe and Detalle caption columns can be edited; the new-item
    ''' row allows every column. A negative displayed SALDO blocks editing in any column, and an
    ''' empty one skips that check.
    ''' </summary>
    Private Sub GridViewSaldos_ShowingEditor(ByVal sender As Object, ByVal e As CancelEventArgs) Handles GridViewSaldos.ShowingEditor

        If GridViewSaldos.IsNewItemRow(GridViewSaldos.FocusedRowHandle) = False Then

            If (GridViewSaldos.FocusedColumn.Caption <> "Importe" And GridViewSaldos.FocusedColumn.Caption <> "Detalle") Then
                e.Cancel = True
                Exit Sub
            End If

        End If

        If GridViewSaldos.GetFocusedRowCellDisplayText("SALDO") = "" Then Exit Sub

        If CDbl(GridViewSaldos.GetFocusedRowCellDisplayText("SALDO")) < 0 Then
            e.Cancel = True

        End If

    End Sub

#End Region

    ''' <summary>
    ''' Deletes the receipt's saldos rows and then its values rows, reloading each grid after its
    ''' own delete. If the first delete fails, the values rows are left untouched, and totals are
    ''' recomputed only when both deletes succeed.
    ''' </summary>
    Private Sub BORRAR_GRILLAS()
        If EJECUTAR_SQL("Delete from [RECIBOS-SALDOS] where NRO_REC=" & txtNroRecibo.Text) = False Then
            Exit Sub
        End If
        CreateDataTableSALDOS(True)

        If EJECUTAR_SQL("Delete from [RECIBOS-VALORES] where NRO_REC=" & txtNroRecibo.Text) = False Then
            Exit Sub
        End If
        CreateDataTableVALORES(True)

        Call ACTUALIZAR_SALDO()
        Call ACTUALIZAR_SALDO_VALORES()

    End Sub

    ''' <summary>
    ''' Starting an edit in the values grid first discards any pending edit in the saldos grid.
    ''' Values rows accept typing only on the new-item row; existing ones are changed through the
    ''' double-click dialogs.
    ''' </summary>
    Private Sub GridViewValores_ShowingEditor(ByVal sender As Object, ByVal e As CancelEventArgs) Handles GridViewValores.ShowingEditor
        GridViewSaldos.CancelUpdateCurrentRow()
        If GridViewValores.IsNewItemRow(GridViewValores.FocusedRowHandle) = False Then
            e.Cancel = True
        End If
    End Sub

    Private Sub txtLETRA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtLETRA.MouseDown

    End Sub
End Class
