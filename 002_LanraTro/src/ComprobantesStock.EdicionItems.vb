' Drives the stock voucher form: the header picks an origin deposit, the item grid collects
' articles, quantities and prices, and closing the form decides whether to save, print or discard
' the voucher. Shared globals carry the movement letter (C, J, E, S, T) that sets each row's
' TM_ITEM and the voucher type written to [CS]. Grid events run in sequence. Choosing an article
' fills description, unit, quantity and price. Hiding the editor recomputes TOTAL, and each of
' these paths ends in ACTUALIZAR_IMPORTES. Records in [CS] and [CS ITEMS] keyed by IdNexoItemLocal
' belong to a voucher being created (mbAddNewFlag) and are deleted when it is abandoned.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraScheduler
Imports System.Windows.Forms
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports KRN_FuncionesGenerales

Partial Public Class ComprobantesStock
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Declaraciones"

    '/*=== Limitar renglones por Familia
    '/*=============================

    '/*== Grabar localmente el documento

    '/*== Barra de Navegacion de Registros
#End Region

#Region "Generales"
    ''' <summary>
    ''' Inserts a header row in [CS] with the control number and voucher type, then reads back its
    ''' ID_CS by NRO and ID_TC. It returns -1 after showing a message when any step throws, for
    ''' example a non-numeric txtCONTROL.
    ''' </summary>
    Private Function GENERAR_ID_ACTUAL() As Integer
        Dim cn As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim cmd As New SqlClient.SqlCommand
        Dim sql, TipoMov As String

        Try
            ' Each movement letter maps to its voucher type ID_TC, the ids the save writes: C→20, J→24, E→22, S→21, T→23.
            Select Case USR_VariablesGlobalesProyecto.TipoMovimiento
                Case "C"
                    TipoMov = "20"  '"Carga Inicial")
                Case "J"
                    TipoMov = "24"  '"Ajuste")
                Case "E"
                    TipoMov = "22"  '"Entrada")
                Case "S"
                    TipoMov = "21"  '"Salida")
                Case "T"
                    TipoMov = "23"  '"Traslado")
            End Select

            sql = "insert into [CS] (NRO,ID_TC) values (" & CType(txtCONTROL.Text, Integer) & "," & TipoMov & ")"
            cn.Open()

            cmd = New SqlClient.SqlCommand(sql, cn)
            Dim dr As SqlClient.SqlDataReader
            dr = cmd.ExecuteReader
            cn.Close()
            ' The new key is found by querying NRO plus ID_TC, so it depends on that pair
            ' identifying the row just inserted.
            Return CType(DEVOLUCION_PRIMARIA_SQL("Select ID_CS,NRO,ID_TC from [CS] where NRO=" & txtCONTROL.Text & " and ID_TC=" & TipoMov, "ID_CS"), Integer)
        Catch ex As Exception
            cn.Close()
            MsgBox("Error clave item..." & Err.Description)
            Err.Clear()
            Return -1
        End Try
    End Function

#End Region

#Region "Carga Items Grilla"

    Private Sub RepositoryItemGridLookUpEditARTICULOS_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemGridLookUpEditARTICULOS.ButtonClick

        ' The second button (index 1) opens the item maintenance dialog in simple add mode.
        ' ValorNuevoSimple is seeded with "+#" beforehand and comes back empty when nothing was
        ' added, which ends the handler early.
        If e.Button.Index = 1 Then
            USR_VariablesGlobalesProyecto.AgregaItem = True
            USR_VariablesGlobalesProyecto.IdNexoItem = 0
            USR_VariablesGlobalesProyecto.ValorNuevoSimple = "+#"
            USR_VariablesGlobalesProyecto.ModoAddSimple = True

            AbmItemsInventario.ShowDialog()
            AbmItemsInventario.Dispose()
            USR_VariablesGlobalesProyecto.ModoAddSimple = False

            If USR_VariablesGlobalesProyecto.ValorNuevoSimple = "" Then
                Exit Sub
            End If

            ' Both article lookup tables are rebuilt so the new article can be chosen. Its value
            ' is then written into the active cell editor, if one is open.
            CreateDataTableARTICULOS(True)
            CreateDataTableCOD_ARTICULOS(True)

            If USR_VariablesGlobalesProyecto.ValorNuevoSimple IsNot Nothing Then
                If GridViewITEMS.ActiveEditor IsNot Nothing Then
                    GridViewITEMS.ActiveEditor.EditValue = CStr(USR_VariablesGlobalesProyecto.ValorNuevoSimple)
                End If
            End If

            ' Resetting the shared value keeps a later dialog from seeing this article.
            USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
        End If

    End Sub

    Private Sub RepositoryItemGridLookUpEditARTICULOS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RepositoryItemGridLookUpEditARTICULOS.KeyDown
        CONTROL_TECLADO(sender, e)
    End Sub

    ''' <summary>
    ''' Only the Delete key has an action, and it removes the focused row.
    ''' </summary>
    Private Sub CONTROL_TECLADO(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        Select Case e.KeyCode
            Case Keys.Delete
                DEL_ROW()
        End Select

    End Sub

    Private Sub DEL_ROW()
        ' Rows can be deleted only while a new voucher is being created. The grid must have rows
        ' and a valid focused row, and the user must confirm with OK.
        If Not mbAddNewFlag Then Exit Sub

        If GridViewITEMS.RowCount < 1 Then Exit Sub

        If GridViewITEMS.FocusedRowHandle < 0 Then Exit Sub

        If XtraMessageBox.Show("Desea eliminar el registro ?", "Eliminación", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Cancel Then Exit Sub

        GridViewITEMS.DeleteRow(GridViewITEMS.FocusedRowHandle)
        GridViewITEMS.LayoutChanged()
    End Sub

    Public Sub HABILITAR_FORM()
        GroupControlDATOS.Enabled = True
        GridControlITEMS.Enabled = True
        BOTONERA.Enabled = True
    End Sub

    Public Sub DESHABILITAR_FORM()
        GroupControlDATOS.Enabled = False
        GridControlITEMS.Enabled = False
        BOTONERA.Enabled = False
    End Sub

#End Region

#Region "Formulario"

    Private Sub ComprobantesStock_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        FG = Nothing

        ' The voucher type and control number reserved for this form are handed to LIBERAR_NUM
        ' when the form goes away, whatever the close path was.
        LIBERAR_NUM(ComprobanteStock, txtCONTROL.Text)
    End Sub

    Private Sub ComprobantesStock_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then

            ' With pending changes, the user can save, discard, or cancel the close. Without
            ' changes, the form may close only when m_cancelar is set.
            If m_cambios = True Then

                If m_confirmar = True Then

                    Select Case XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)

                        Case System.Windows.Forms.DialogResult.Yes
                            m_guardar = True

                        Case System.Windows.Forms.DialogResult.No
                            m_guardar = False

                        Case System.Windows.Forms.DialogResult.Cancel
                            e.Cancel = True

                    End Select
                Else

                    If e.CloseReason <> CloseReason.UserClosing Then
                        m_guardar = True
                    End If
                End If

                If m_guardar = True Then

                    ' The button caption picks the save path. "(F11) Guardar y Cerrar" saves and
                    ' reports the voucher number; a failed save keeps the form open.
                    Select Case CaptionBotonera
                        Case "(F11) Guardar y Cerrar"
                            If Not ACTUALIZAR_REGISTRO() Then
                                e.Cancel = True
                            Else
                                XtraMessageBox.Show("COMPROBANTE " & ComprobanteStock & "-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text & " GENERADO", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If

                        Case "Imprimir Comprobante"

                            ' When button 1 is visible the voucher is saved first and printed only
                            ' if saving succeeds. Otherwise it is only printed, and the form stays
                            ' open.
                            If BOTONERA.Properties.Buttons(1).Visible Then
                                If Not ACTUALIZAR_REGISTRO() Then
                                    e.Cancel = True
                                Else
                                    EMITIR_COMPROBANTE()
                                End If
                            Else
                                EMITIR_COMPROBANTE()
                                e.Cancel = True
                            End If

                    End Select
                End If
            Else

                If Not m_cancelar Then
                    e.Cancel = True
                End If

                ' A new voucher abandoned by the user has its header and item rows removed, both
                ' keyed by IdNexoItemLocal.
                If mbAddNewFlag AndAlso Not e.Cancel Then
                    If Not ELIMINAR_REGISTRO_GENERAL("DELETE from [CS] where [ID_CS]=" & IdNexoItemLocal) Then
                        Stop
                    End If

                    If Not ELIMINAR_REGISTRO_GENERAL("DELETE from [CS ITEMS] where [ID_CS]=" & IdNexoItemLocal) Then
                        Stop
                    End If

                End If
            End If

        Else

            ' For closes not started by the user, the rows of a voucher still being created are
            ' deleted the same way.
            If mbAddNewFlag Then
                If Not ELIMINAR_REGISTRO_GENERAL("DELETE from [CS] where [ID_CS]=" & IdNexoItemLocal) Then
                    Stop
                End If

                If Not ELIMINAR_REGISTRO_GENERAL("DELETE from [CS ITEMS] where [ID_CS]=" & IdNexoItemLocal) Then
                    Stop
                End If

            End If

        End If

    End Sub

    Private Sub GridViewITEMS_InvalidRowException(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.InvalidRowExceptionEventArgs) Handles GridViewITEMS.InvalidRowException
        ' NoAction stops the grid from showing its own error dialog when row validation fails.
        e.ExceptionMode = ExceptionMode.NoAction
    End Sub

    ''' <summary>
    ''' The header counts as complete only when the origin deposit text is non-empty and does not
    ''' start with "[".
    ''' </summary>
    Private Function VALIDAR_CABECERA() As Boolean

        If GridLookUpEditDEP_ORIG.Text.StartsWith("[") Or GridLookUpEditDEP_ORIG.Text = "" Then
            Return False
        End If

        Return True
    End Function
    Private Sub GridViewITEMS_InitNewRow(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.InitNewRowEventArgs) Handles GridViewITEMS.InitNewRow

        Dim view As GridView = CType(sender, GridView)

        ' Each new row starts with the origin deposit. It also gets an item movement code: E for C
        ' and E, S for S, T for T, and empty for J.
        view.SetFocusedRowCellValue(view.Columns("ID_DEPOSITO"), GridLookUpEditDEP_ORIG.EditValue)

        Select Case USR_VariablesGlobalesProyecto.TipoMovimiento

            Case "C"
                view.SetFocusedRowCellValue(view.Columns("TM_ITEM"), "E")

            Case "J"
                view.SetFocusedRowCellValue(view.Columns("TM_ITEM"), "")

            Case "E"
                view.SetFocusedRowCellValue(view.Columns("TM_ITEM"), "E")

            Case "S"
                view.SetFocusedRowCellValue(view.Columns("TM_ITEM"), "S")

            Case "T"
                view.SetFocusedRowCellValue(view.Columns("TM_ITEM"), "T")

        End Select

        ' Without a valid header, the new row is dropped. The item rows stored for this voucher
        ' are deleted and the local item table is emptied, so no line appears.
        If Not VALIDAR_CABECERA() Then
            'On primer ingreso de item sin datos cabecera no se muestra la linea
            '----------------------------------------------------------------------
            On Error Resume Next
            GridViewITEMS.HideEditor()
            GridViewITEMS.CancelUpdateCurrentRow()

            If Not EJECUTAR_SQL("delete from [CS ITEMS] where ID_CS=" & IdNexoItemLocal) Then
                Stop
            End If

            tblItems.Rows.Clear()
            Exit Sub
            '----------------------------------------------------------------------
        End If

        ACTUALIZAR_IMPORTES()

    End Sub

    Private Sub GridViewITEMS_ShowingEditor(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridViewITEMS.ShowingEditor
        Dim view2 As GridView = TryCast(sender, GridView)
        ' Limits item count. With renglones = 10 and RowCount = 12, 11 > 10, so editing the
        ' new-item row is refused after the notice is acknowledged.
        If (view2.RowCount - 1) > renglones And view2.IsNewItemRow(view2.FocusedRowHandle) = True Then
            If XtraMessageBox.Show("Superó los items por comprobante ( " & renglones & " ), emita este comprobante y genere uno nuevo.", "Carga Comprobante", MessageBoxButtons.OK, MessageBoxIcon.Information) = System.Windows.Forms.DialogResult.OK Then
                e.Cancel = True
                Exit Sub
            End If
        End If

    End Sub

    Private Sub GridViewITEMS_ValidatingEditor(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles GridViewITEMS.ValidatingEditor

        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)

        ' DBNull values skip validation; column errors are cleared only for real values.
        If IsDBNull(e.Value) Then Exit Sub

        view.ClearColumnErrors()

        Dim Chequear As Double

        Select Case view.FocusedColumn.FieldName.ToUpper

            '/*==========================================================
            '/*== Validar Item - Carga de Codigo de Barra 
            '/*==========================================================
            Case "ID_ARTICULO"

                ' An empty article value falls back to article id 1 before its details are loaded
                ' into mArticulo.
                If e.Value = Nothing Then
                    e.Value = 1
                End If

                DEVOLUCION_DETALLE_ARTICULO(e.Value)

                ' Choosing an article fills description, deposit and unit, and resets quantity to
                ' 1.
                view.SetRowCellValue(view.FocusedRowHandle, "DESCRIPCION", mArticulo.Descripcion)

                view.SetRowCellValue(view.FocusedRowHandle, "ID_DEPOSITO", GridLookUpEditDEP_ORIG.EditValue)

                view.SetRowCellValue(view.FocusedRowHandle, "ID_UM", mArticulo.IdUnidadMedida)

                view.SetRowCellValue(view.FocusedRowHandle, "CANTIDAD", 1)

                ' A valued voucher takes the cost price. With CTACTESTK = "S" the price is
                ' replaced by sale price plus VAT, so Precio 100 and Piva 21 give 121. Otherwise
                ' the price is 0.
                If CheckBoxVALORIZADO.Checked = True Or PARAMETRO_SISTEMA("CTACTESTK") = "S" Then
                    view.SetRowCellValue(view.FocusedRowHandle, "PUNIT", mArticulo.Pcosto)
                    If PARAMETRO_SISTEMA("CTACTESTK") = "S" Then
                        view.SetRowCellValue(view.FocusedRowHandle, "PUNIT", mArticulo.Precio * (1 + (mArticulo.Piva / 100)))
                    End If
                Else
                    view.SetRowCellValue(view.FocusedRowHandle, "PUNIT", 0)
                End If

                ACTUALIZAR_IMPORTES()

            Case "CANTIDAD"

                If e.Value = Nothing Then
                    e.Value = 0
                End If

                ' For transfers only, the stock of the row's article in the origin deposit is read
                ' when the quantity is validated.
                Select Case USR_VariablesGlobalesProyecto.TipoMovimiento
                    Case "T"
                        Chequear = EXISTENCIA_DEPOSITO(view.GetRowCellValue(view.FocusedRowHandle, "ID_ARTICULO"), GridLookUpEditDEP_ORIG.EditValue)
                End Select

        End Select

    End Sub

    Private Sub GridViewITEMS_HiddenEditor(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewITEMS.HiddenEditor

        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)

        ' TOTAL is recomputed only when both price and quantity hold values.
        If IsDBNull(view.GetRowCellValue(view.FocusedRowHandle, "PUNIT")) Then Exit Sub

        If IsDBNull(view.GetRowCellValue(view.FocusedRowHandle, "CANTIDAD")) Then Exit Sub

        ' TOTAL is price times quantity, so 2.5 by 4 gives 10; the voucher totals are refreshed
        ' afterwards.
        view.SetRowCellValue(view.FocusedRowHandle, "TOTAL", view.GetRowCellValue(view.FocusedRowHandle, "PUNIT") * view.GetRowCellValue(view.FocusedRowHandle, "CANTIDAD"))

        ACTUALIZAR_IMPORTES()

    End Sub

    Private Sub GridViewITEMS_RowUpdated(ByVal sender As System.Object, ByVal e As RowObjectEventArgs) Handles GridViewITEMS.RowUpdated
        ' Every committed row change refreshes the voucher totals.
        ACTUALIZAR_IMPORTES()
    End Sub

    Private Sub GridViewITEMS_CustomDrawCell(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs) Handles GridViewITEMS.CustomDrawCell
        ' Custom drawing applies only to new vouchers and to data rows, since negative handles are
        ' group or special rows.
        If Not mbAddNewFlag Then Exit Sub
        If e.RowHandle < 0 Then Exit Sub

        Dim strTmp As String

        strTmp = GridViewITEMS.GetRowCellDisplayText(e.RowHandle, "ID_ARTICULO").ToUpper

        If e.Column.FieldName = "CANTIDAD" Then

        End If

    End Sub

#End Region

End Class
