' Ties the quote form's amount fields, lookups, items grid and closing to the recalculation
' routine ACTUALIZAR_IMPORTES and the save routine ACTUALIZAR_REGISTRO. An edit or focus loss on
' an amount field, the entity or IVA lookup, the discount check or a change of focused grid row
' all end in ACTUALIZAR_IMPORTES, so totals follow the latest input. Choosing an article in the
' items grid fills that row's description, category, price and IVA, while edits to quantity, price
' and total are copied into form fields. Closing either saves, cancels, or, for a quote created in
' this session, deletes its rows and renames its attachments folder aside.
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors.Controls
Imports System.IO

Partial Public Class Presupuestos
    Inherits DevExpress.XtraEditors.XtraForm

    '//VARIABLES FORMULARIO

    '//VARIABLES ADICIONALES

    'ITEMS
    Private Sub txtII_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtII.EditValueChanged
        ' A cleared field skips recalculation, so a blank value is not pushed into the totals
        ' while the user is still typing.
        If (txtII.Text = "") Then Exit Sub
        ACTUALIZAR_IMPORTES()
    End Sub

    ''' <summary>
    ''' Leaving the entity lookup raises ActualizarImportes before recalculating, like the other
    ''' LostFocus handlers below, because a new entity can change how amounts are computed.
    ''' </summary>
    Private Sub GridLookUpEditEntidades_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLookUpEditEntidades.LostFocus
        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()
    End Sub

    Private Sub Presupuestos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The grid layout is saved to the registry on every close, including cancelled ones, but
        ' only when system parameter PRE_MAX is exactly "S".
        If PARAMETRO_SISTEMA("PRE_MAX") = "S" Then
            GridViewITEMS.SaveLayoutToRegistry(regKeysFormPre)
        End If


        ' Only closes the user starts go through confirmation and saving. Any other close reason
        ' skips the prompt, and if the quote was created in this session it is discarded without
        ' saving.
        If (e.CloseReason = System.Windows.Forms.CloseReason.UserClosing) Then
            If m_cambios Then
                If m_confirmar = True Then
                    ' Yes and No only decide whether to save, and the form still closes. Cancel
                    ' stops the close and leaves m_guardar as it was.
                    Select Case DevExpress.XtraEditors.XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
                        Case DialogResult.Yes
                            m_guardar = True
                        Case DialogResult.No
                            m_guardar = False
                        Case DialogResult.Cancel
                            e.Cancel = True
                    End Select
                Else
                    If e.CloseReason <> CloseReason.UserClosing Then
                        m_guardar = True
                    End If
                End If

                'GUARDAR
                If m_guardar Then
                    ' Amounts are recalculated before saving so the stored totals match the
                    ' current fields even if no LostFocus fired.
                    ACTUALIZAR_IMPORTES()
                    ' A save runs only when the toolbar caption is one of these two texts. Any
                    ' other caption closes without saving, and a failed save keeps the form open.
                    Select Case CaptionBotonera
                        Case "(F11) Guardar"
                            If ACTUALIZAR_REGISTRO() = False Then
                                e.Cancel = True
                            End If
                        Case "(F11) Guardar y Salir"
                            If ACTUALIZAR_REGISTRO() = False Then
                                e.Cancel = True
                            End If
                    End Select
                End If
            Else 'NO HUBO CAMBIOS, SALIR
                ' With no changes, the form closes only when m_cancelar allows it.
                If m_cancelar = False Then
                    e.Cancel = True
                End If
                ' A new quote is already stored as header and item rows under IdNexoItemLocal, so
                ' closing it without changes removes them. If the header delete fails, the method
                ' exits before the items are deleted and before the folder is renamed.
                If mbAddNewFlag AndAlso Not e.Cancel Then
                    If Not ELIMINAR_REGISTRO_GENERAL("DELETE from [PRE] where [ID_PRE]=" & IdNexoItemLocal) Then Exit Sub
                    If Not ELIMINAR_REGISTRO_GENERAL("DELETE from [PRE ITEMS] where [ID_PRE]=" & IdNexoItemLocal) Then Exit Sub
                    ' The folder name is built from the pad and voucher numbers. For example, pad
                    ' 3 and voucher 15 give PRC-X-3-15.
                    NroPropiedad = "PRC-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text
                    ' The folder is renamed only when its adjuntos subfolder exists.
                    ' RenameDirectory takes a bare name, so the folder stays under PathIMGFOTOS.
                    ' Second 7 and millisecond 45 give PRC-X-3-15_BAK745.
                    If Directory.Exists(PathIMGFOTOS & NroPropiedad & "\adjuntos") Then My.Computer.FileSystem.RenameDirectory(PathIMGFOTOS & NroPropiedad, NroPropiedad & "_BAK" & Now.Second.ToString & Now.Millisecond.ToString)
                Else
                    ' Reached for an existing quote, or when m_cancelar has already cancelled the
                    ' close. mbCerrar then decides whether the form may close.
                    If mbCerrar = False Then
                        e.Cancel = True
                    End If
                End If
            End If
        Else
            ' Non-user closes discard a new quote the same way, even if it has unsaved changes.
            If mbAddNewFlag Then
                If Not ELIMINAR_REGISTRO_GENERAL("DELETE from [PRE] where [ID_PRE]=" & IdNexoItemLocal) Then Exit Sub
                If Not ELIMINAR_REGISTRO_GENERAL("DELETE from [PRE ITEMS] where [ID_PRE]=" & IdNexoItemLocal) Then Exit Sub
                NroPropiedad = "PRC-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text
                If Directory.Exists(PathIMGFOTOS & NroPropiedad & "\adjuntos") Then My.Computer.FileSystem.RenameDirectory(PathIMGFOTOS & NroPropiedad, NroPropiedad & "_BAK" & Now.Second.ToString & Now.Millisecond.ToString)
            End If
        End If
    End Sub

    ''' <summary>
    ''' LostFocus is where a finished entry is committed: the flag is set and totals are
    ''' recalculated, unless the field was left empty.
    ''' </summary>
    Private Sub txtBonificacion_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBonificacion.LostFocus
        If (txtBonificacion.Text = "") Then Exit Sub
        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()
    End Sub

    Private Sub CheckEditDESCUENTO_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckEditDESCUENTO.CheckedChanged
        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()
    End Sub

    Private Sub GridLookUpEditIVA_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLookUpEditIVA.LostFocus
        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()
    End Sub

    Private Sub txtGravado_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGravado.LostFocus
        If (txtGravado.Text = "") Then Exit Sub
        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()
    End Sub

    Private Sub txtExento_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExento.LostFocus
        If (txtExento.Text = "") Then Exit Sub
        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()
    End Sub

    Private Sub txtIVA_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIVA.LostFocus
        If (txtIVA.Text = "") Then Exit Sub
        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()
    End Sub

    Private Sub txtPIVA_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPIVA.LostFocus
        If (txtPIVA.Text = "") Then Exit Sub
        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()
    End Sub

    Private Sub txtPIB_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPIB.LostFocus
        If (txtPIB.Text = "") Then Exit Sub
        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()
    End Sub

    Private Sub txtII_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtII.LostFocus
        If (txtII.Text = "") Then Exit Sub
        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()
    End Sub

    Private Sub txtPIBPROV_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPIBPROV.LostFocus
        If (txtPIBPROV.Text = "") Then Exit Sub
        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()
    End Sub

    ''' <summary>
    ''' As in the other vouchers, a change recalculates without setting ActualizarImportes, and
    ''' entering a field selects its text.
    ''' </summary>
    Private Sub txtBonificacion_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBonificacion.EditValueChanged, txtExento.EditValueChanged,
            txtGravado.EditValueChanged, txtIVA.EditValueChanged, txtPIB.EditValueChanged, txtPIVA.EditValueChanged, txtPIBPROV.EnabledChanged
        ' The handler is shared, so sender is cast to SpinEdit. Every control listed in the
        ' Handles clause must be a SpinEdit, or the cast throws.
        If (CType(sender, SpinEdit).Text = "") Then Exit Sub
        ACTUALIZAR_IMPORTES()
    End Sub

    Private Sub txtBonificacion_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBonificacion.GotFocus, txtExento.GotFocus, txtGravado.GotFocus,
            txtIVA.GotFocus, txtPIB.GotFocus, txtPIVA.GotFocus, txtPIBPROV.GotFocus, txtII.GotFocus, txtCotMoneda.GotFocus
        ' Selecting the whole text on entry lets a new number replace the old one instead of being
        ' appended to it.
        CType(sender, SpinEdit).SelectAll()
    End Sub

    ''' <summary>
    ''' The currency lookup and the rate stay hidden on a quote, so the only thing a currency sets
    ''' here is the peso's rate of 1; a stored quote then loads its own rate after it.
    ''' </summary>
    Private Sub GridLookUpEditMONEDAS_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLookUpEditMONEDAS.EditValueChanged
        ' The text must match "1-Pesos" exactly. Any other currency leaves the rate field
        ' unchanged.
        If GridLookUpEditMONEDAS.Text = "1-Pesos" Then txtCotMoneda.Text = "1,00"
    End Sub

    'GRILLA DE ITEMS------
    Private Sub GridViewITEMS_InitNewRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.InitNewRowEventArgs) Handles GridViewITEMS.InitNewRow
        Dim view As GridView = CType(sender, GridView)
        ' A new item row starts with ID_ACCION set to whatever DEVOLUCION_PRIMARIA returns for
        ' "N/A" in the ACCIONES table's ACCION column.
        view.SetFocusedRowCellValue(view.Columns.Item("ID_ACCION"), DEVOLUCION_PRIMARIA("ACCIONES", "ACCION", "ID_ACCION", "N/A", True))
        ACTUALIZAR_BOTON_REPUESTOS()
    End Sub

    Private Sub GridViewITEMS_InvalidRowException(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.InvalidRowExceptionEventArgs) Handles GridViewITEMS.InvalidRowException
        ' NoAction stops the grid from showing its own error dialog for an invalid row.
        e.ExceptionMode = ExceptionMode.NoAction
    End Sub

    Private Sub GridViewITEMS_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridViewITEMS.FocusedRowChanged
        ' Moving between item rows counts as a committed edit, so totals are refreshed with the
        ' flag set.
        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()
    End Sub

    Private Sub GridViewITEMS_ValidatingEditor(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles GridViewITEMS.ValidatingEditor
        Dim view As GridView = CType(sender, GridView)
        ' A database null leaves the cell as is and exits before column errors are cleared.
        If IsDBNull(e.Value) Then Exit Sub
        view.ClearColumnErrors()
        Select Case view.FocusedColumn.FieldName.ToUpper
            Case "ID_ARTICULO"
                If e.Value = Nothing Then
                    e.Value = 1
                End If
                ' The article lookup needs the current entity as well as the article. Its result
                ' comes back through mItemVenta, which the following lines read.
                DEVOLUCION_DETALLE_ITEM_COMPROBANTES(CStr(GridLookUpEditEntidades.EditValue), CStr(e.Value), False)
                view.SetRowCellValue(view.FocusedRowHandle, "DESCRIPCION", mItemVenta.Descripcion)
                view.SetRowCellValue(view.FocusedRowHandle, "RUBRO", mItemVenta.Rubro)
                ' Supplier entities get a zero unit price, so the user types the cost by hand.
                If EsProveedor Then
                    view.SetRowCellValue(view.FocusedRowHandle, "PUNIT", 0)
                Else
                    ' Customers get the price with IVA included. A base price of 100 at 21% gives
                    ' 100 × 1.21 = 121.
                    view.SetRowCellValue(view.FocusedRowHandle, "PUNIT", mItemVenta.PUnitario * (1 + (mItemVenta.PorcIva / 100)))
                End If
                ' Quantity resets to 1, and IVA and total are zeroed for the recalculation to fill
                ' in.
                view.SetRowCellValue(view.FocusedRowHandle, "CANTIDAD", 1)
                view.SetRowCellValue(view.FocusedRowHandle, "PORC_IVA", mItemVenta.PorcIva)
                view.SetRowCellValue(view.FocusedRowHandle, "IVA", 0)
                view.SetRowCellValue(view.FocusedRowHandle, "TOTAL", 0)

            Case "CANTIDAD"
                If e.Value = Nothing Then
                    e.Value = 0
                End If
                ' The edited quantity, unit price (215) and total (230) are kept in form fields,
                ' so they are available outside the grid.
                Cantidad = e.Value
            Case "PUNIT"
                If e.Value = Nothing Then
                    e.Value = 0
                End If
                PrecioUnitario = e.Value
            Case "PORC_IVA"
                If e.Value = Nothing Then
                    e.Value = 0
                    Exit Sub
                End If
            Case "IVA"
                If e.Value = Nothing Then
                    e.Value = 0
                    Exit Sub
                End If
            Case "TOTAL"
                If e.Value = Nothing Then
                    e.Value = 0
                End If
                TotalItem = e.Value
        End Select

    End Sub

    Private Sub GridViewITEMS_CustomDrawCell(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs) Handles GridViewITEMS.CustomDrawCell

        ' Stock is read only while the quote is new. Negative row handles, such as the new-item
        ' row, are skipped.
        If Not mbAddNewFlag Then Exit Sub
        If e.RowHandle < 0 Then Exit Sub
        Dim ID_ARTICULO As String = GridViewITEMS.GetRowCellDisplayText(e.RowHandle, "ID_ARTICULO").ToUpper
        Select Case e.Column.FieldName
            Case "CANTIDAD"
                ' LEER_STOCK runs each time a quantity cell is painted, so it repeats on every
                ' scroll or repaint of visible rows.
                LEER_STOCK(e.RowHandle)
        End Select
    End Sub

End Class
