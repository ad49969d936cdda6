' Event handlers for the work order form: the items grid, the side buttons, the BOTONERA button
' bar and the F11/F12 keys. Most handlers build the order reference "OTC-X-" + txtNroTalonario +
' "-" + txtNroComprobante and either store it in mRefSuceso before opening a dialog or use it to
' filter queries on SUCESOS, NPD and MET. Saving, exiting and reopening all end by setting the
' m_cambios, m_confirmar, m_guardar and m_cancelar flags and then calling Close. When the system
' parameter OT_SEG_AVANZ is "S", the RECIBIDO_B column and quantity edits are gated by
' CONTROL_PEDIDO and CONTROL_RECIBIDO, which count matching NPD and MET rows for the focused
' article.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository
Partial Public Class OrdenTrabajo
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Variables Locales"

#End Region

#Region "Funciones Locales"

    ''' <summary>
    ''' When the article lookup editor opens, its list is swapped for a DataView over the same table
    ''' filtered to BAJA_B &lt;&gt; 1, so rows with BAJA_B = 1 can't be picked; the view is kept in
    ''' Me.clone so HiddenEditor can release it.
    ''' </summary>
    Private Sub GridViewITEMS_ShownEditor(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewITEMS.ShownEditor
        Dim view As GridView = CType(sender, GridView)
        If view.FocusedColumn.FieldName = "ID_ARTICULO" AndAlso TypeOf (view.ActiveEditor) Is GridLookUpEdit Then
            Dim edit As GridLookUpEdit = CType(view.ActiveEditor, GridLookUpEdit)
            Dim tbl As DataTable = CType(edit.Properties.DataSource, DataTable)
            Me.clone = New DataView(tbl)
            Dim drv As DataRow = view.GetDataRow(view.FocusedRowHandle)
            clone.RowFilter = "BAJA_B <> 1"
            edit.Properties.DataSource = Me.clone
        End If
    End Sub

    ''' <summary>
    ''' Releases the filtered view created in ShownEditor once the article cell editor closes; the
    ''' Nothing check makes this do nothing when no view was made.
    ''' </summary>
    Private Sub GridViewITEMS_HiddenEditor(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewITEMS.HiddenEditor
        Dim view As GridView = CType(sender, GridView)
        If view.FocusedColumn.FieldName = "ID_ARTICULO" AndAlso Me.clone IsNot Nothing Then
            Me.clone.Dispose()
            Me.clone = Nothing
        End If
    End Sub

    Private Sub btnPeritaje_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPeritaje.Click
        ' The dialog is disposed right after it closes, so the next use of this default form
        ' instance gets a new form instead of the closed one.
        Peritaje.ShowDialog()
        Peritaje.Dispose()
    End Sub

    Private Sub btnSucesos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSucesos.Click
        ' The VER_SUC_OT permission must be granted before the events dialog can open; otherwise
        ' only a warning is shown.
        If AUTORIZAR_PERMISO("VER_SUC_OT") = False Then
            DevExpress.XtraEditors.XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' For example, talonario "0001" and comprobante "00000123" give "OTC-X-0001-00000123".
        mRefSuceso = "OTC-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text
        Sucesos.ShowDialog()
        Sucesos.Dispose()

        ' The count is refreshed after the dialog closes, so the caption includes any events added
        ' while it was open.
        ACTUALIZAR_BOTON_SUCESOS()
    End Sub

    Private Sub btnRecepRepuestos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRecepRepuestos.Click

        mRefSuceso = "OTC-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text
        GrillaRecRep.ShowDialog()
        GrillaRecRep.Dispose()

    End Sub


    Public Sub ACTUALIZAR_BOTON_SUCESOS()

        ' The caption is the number of SUCESOS rows whose REFERENCIA equals this order's
        ' reference, e.g. 3 matches give "(3) Sucesos". Single quotes are doubled so that one in
        ' either number can't end the SQL literal.
        btnSucesos.Text = "(" & CANTIDAD_REGISTROS("Select REFERENCIA from [SUCESOS] where REFERENCIA='" & "OTC-X-" & Replace(txtNroTalonario.Text, "'", "''") & "-" & Replace(txtNroComprobante.Text, "'", "''") & "'") & ") Sucesos"

    End Sub

    Private Sub OrdenTrabajo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode
            Case Keys.F12
                ' F12 calls CERRAR directly. Unlike the "(F12) Salir" button, it does not call
                ' CloseEditor or CancelUpdateCurrentRow first.
                CERRAR()

            Case Keys.F11
                ' Stores the caption of the F11 button shown (1 in a new order, 0 in consult mode) so
                ' F11 leaves CaptionBotonera as a click on that button would.
                CaptionBotonera = BOTONERA.Properties.Buttons(If(BOTONERA.Properties.Buttons(1).Visible, 1, 0)).Caption
                GUARDAR()

        End Select

    End Sub
    ''' <summary>
    ''' Sets m_cambios and m_guardar to True and m_confirmar to False before Close, so the flags are
    ''' already set when the closing events run. m_cancelar is left unchanged.
    ''' </summary>
    Private Sub GUARDAR()

        Me.m_cambios = True
        Me.m_confirmar = False
        Me.m_guardar = True

        Me.Close()

    End Sub
    ''' <summary>
    ''' Clears all three save flags and sets m_cancelar to True before Close, so the close is
    ''' handled as a cancel.
    ''' </summary>
    Private Sub CERRAR()

        Me.m_cambios = False
        Me.m_confirmar = False
        Me.m_guardar = False

        Me.m_cancelar = True

        Me.Close()

    End Sub

    ''' <summary>
    ''' Buttons are matched by their caption text, so changing a caption in the designer without
    ''' changing the matching Case here stops that button from working. CloseEditor runs first so a
    ''' cell still being edited is committed before saving, printing or changing the order state.
    ''' </summary>
    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick

        CaptionBotonera = e.Button.Caption
        GridViewITEMS.CloseEditor()

        Select Case e.Button.Caption


            Case "(F11) Confirmar y Cerrar", "(F11) Guardar y Salir"
                GUARDAR()
                Exit Sub

            Case "(F12) Salir"
                ' Pending edits in the focused row are discarded before closing, so a half-entered
                ' item is not left behind.
                GridViewITEMS.CancelUpdateCurrentRow()
                CERRAR()

            Case "Imprimir Orden"
                If AUTORIZAR_PERMISO("VE_REIM_OT") = True Then
                    ' The record must be saved through ACTUALIZAR_REGISTRO before EMITIR_OT prints
                    ' it; if the save returns False, nothing is printed.
                    If ACTUALIZAR_REGISTRO() = False Then Exit Sub
                    EMITIR_OT()
                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If

            Case "Anular Orden"

                If AUTORIZAR_PERMISO("VE_ANUL_OT") = True Then
                    If DevExpress.XtraEditors.XtraMessageBox.Show("Desea anular la orden actual ?", "Anular Orden", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        ' The order id comes from the first row of tbl. If the update fails, the
                        ' method returns and the form stays unchanged.
                        If EJECUTAR_SQL("update [OT] set ANULADA_B=1 where ID_OT=" & tbl.Rows(0)("ID_OT")) = False Then
                            Exit Sub
                        End If
                        ' Only after a successful update are the button at index 2 hidden, the
                        ' annulled label shown and the controls disabled.
                        BOTONERA.Properties.Buttons(2).Visible = False
                        txtAnulada.Visible = True
                        CONTROL_DESHABILITAR()
                    End If
                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If

            Case "Cerrar Orden"


                If AUTORIZAR_PERMISO("VE_CLOSE_OT") = True Then
                    If DevExpress.XtraEditors.XtraMessageBox.Show("Desea cerrar la orden actual ?", "Cerrar Orden", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        ' Same steps as annulling, but it sets CERRADA_B and hides the button at
                        ' index 3.
                        If EJECUTAR_SQL("update [OT] set CERRADA_B=1 where ID_OT=" & tbl.Rows(0)("ID_OT")) = False Then
                            Exit Sub
                        End If
                        BOTONERA.Properties.Buttons(3).Visible = False
                        txtCerrada.Visible = True
                        CONTROL_DESHABILITAR()
                    End If
                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If

            Case "Reabrir Orden"

                If AUTORIZAR_PERMISO("VE_REA_OT") = True Then
                    If DevExpress.XtraEditors.XtraMessageBox.Show("Desea reabrir la orden actual ?", "Reabrir orden", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        ' Reopening clears both CERRADA_B and ANULADA_B, whichever one was set.
                        If EJECUTAR_SQL("update [OT] set CERRADA_B=0,ANULADA_B=0 where ID_OT=" & tbl.Rows(0)("ID_OT")) = False Then
                            Exit Sub
                        End If

                        ' The current row edit is discarded, then the form closes with the same
                        ' flags GUARDAR sets.
                        GridViewITEMS.CancelUpdateCurrentRow()

                        Me.m_cambios = True
                        Me.m_confirmar = False
                        Me.m_guardar = True

                        Me.Close()
                        Exit Sub
                    End If
                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Validation check for the received column. It is skipped while mbRefrescarItemsOt is True;
    ''' with OT_SEG_AVANZ = "S", the change is rejected when CONTROL_RECIBIDO reports the item as
    ''' already received.
    ''' </summary>
    Private Sub ValidacionRecibido(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

        If mbRefrescarItemsOt = True Then Exit Sub

        If PARAMETRO_SISTEMA("OT_SEG_AVANZ") = "S" Then
            If CONTROL_RECIBIDO() = True Then e.Cancel = True : Exit Sub

        End If
    End Sub

    Private Sub ControlColorRecibido(ByVal sender As Object, ByVal e As System.EventArgs)
        ' A negative handle means no data row is focused, for example the new item row, so there
        ' is no article to check.
        If GridViewITEMS.FocusedRowHandle < 0 Then Exit Sub

        If PARAMETRO_SISTEMA("OT_SEG_AVANZ") = "S" Then
            ' Without an active order request, the daily request dialog opens and RECIBIDO_B is
            ' forced back to 0.
            If CONTROL_PEDIDO() = False Then

                ' Disposing before showing makes the dialog open as a new default instance, not
                ' one left over from an earlier use.
                NotaPedidoDiario.Dispose()
                NotaPedidoDiario.ShowDialog()
                NotaPedidoDiario.Dispose()

                GridViewITEMS.SetFocusedRowCellValue("RECIBIDO_B", 0)
                GridViewITEMS.PostEditor()
                Exit Sub

            End If

            If CONTROL_RECIBIDO() = False Then

                MercaderiaEnTransito.Dispose()
                MercaderiaEnTransito.ShowDialog()
                MercaderiaEnTransito.Dispose()

                ' This counts completed MET rows with > 0, while CONTROL_RECIBIDO needs exactly 1.
                ' With two completed rows, RECIBIDO_B is set to 1 here even though
                ' CONTROL_RECIBIDO returns False.
                If CANTIDAD_REGISTROS("Select REFERENCIA,CUMPLIDO_B,ID_ARTICULO from [MET] where REFERENCIA='" & "OTC-X-" & Replace(txtNroTalonario.Text, "'", "''") & "-" & Replace(txtNroComprobante.Text, "'", "''") & "' AND CUMPLIDO_B=1 AND ID_ARTICULO=" & GridViewITEMS.GetFocusedRowCellValue("ID_ARTICULO")) > 0 Then
                    GridViewITEMS.SetFocusedRowCellValue("RECIBIDO_B", 1)
                Else
                    GridViewITEMS.SetFocusedRowCellValue("RECIBIDO_B", 0)
                End If

                GridViewITEMS.PostEditor()

                ' The items table is rebuilt so the grid shows the state left by the transit
                ' dialog.
                CreateDataTableCC_ITEMS(True)

                Exit Sub

            End If

            'SI ENTRA AQUI, ES PORQUE EL ITEM TIENE PEDIDO Y TRANSITO CRUZADOS POSITIVAMENTE

            GridViewITEMS.SetFocusedRowCellValue("RECIBIDO_B", 1)

        Else
            ' Without advanced tracking, the checkbox value is simply committed to the row.
            GridViewITEMS.PostEditor()
        End If

    End Sub

    ''' <summary>
    ''' With advanced tracking, quantity changes on existing rows are rejected once the article is
    ''' in an order request or in the goods-in-transit flow. New item rows are not checked.
    ''' </summary>
    Private Sub RepositoryItemCalcEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles RepositoryItemCalcEdit2.Validating

        If PARAMETRO_SISTEMA("OT_SEG_AVANZ") = "S" Then
            If GridViewITEMS.IsNewItemRow(GridViewITEMS.FocusedRowHandle) = True Then Exit Sub
            If CONTROL_PEDIDO() = True Then DevExpress.XtraEditors.XtraMessageBox.Show("La cantidad no se puede modificar, ya se encuentra en la Nota de Pedido.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) : e.Cancel = True : Exit Sub
            If CONTROL_RECIBIDO() = True Then DevExpress.XtraEditors.XtraMessageBox.Show("La cantidad no se puede modificar, ya se encuentra en el circuito de Mercadería en Tránsito.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) : e.Cancel = True : Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Returns True only when there is at least one NPD row for the focused article and this
    ''' order's reference, and none of those rows has PEDIR_B = 0. For example, PEDIR_B values 1,1
    ''' give True; 1,0 give False; no rows give False.
    ''' </summary>
    Private Function CONTROL_PEDIDO() As Boolean

        If CANTIDAD_REGISTROS("Select ID_ARTICULO,REFERENCIA,PEDIR_B from [NPD] where ID_ARTICULO=" & GridViewITEMS.GetFocusedRowCellValue("ID_ARTICULO") & " and REFERENCIA='" & "OTC-X-" & Replace(txtNroTalonario.Text, "'", "''") & "-" & Replace(txtNroComprobante.Text, "'", "''") & "'") < 1 Then Return False
        If CANTIDAD_REGISTROS("Select ID_ARTICULO,REFERENCIA,PEDIR_B from [NPD] where ID_ARTICULO=" & GridViewITEMS.GetFocusedRowCellValue("ID_ARTICULO") & " and REFERENCIA='" & "OTC-X-" & Replace(txtNroTalonario.Text, "'", "''") & "-" & Replace(txtNroComprobante.Text, "'", "''") & "' and PEDIR_B=0") > 0 Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Returns True only when exactly one MET row for the focused article and this reference has
    ''' CUMPLIDO_B = 1; zero or two such rows give False.
    ''' </summary>
    Private Function CONTROL_RECIBIDO() As Boolean


        If CANTIDAD_REGISTROS("Select ID_ARTICULO,REFERENCIA,CUMPLIDO_B from [MET] where ID_ARTICULO=" & GridViewITEMS.GetFocusedRowCellValue("ID_ARTICULO") & " and REFERENCIA='" & "OTC-X-" & Replace(txtNroTalonario.Text, "'", "''") & "-" & Replace(txtNroComprobante.Text, "'", "''") & "' and CUMPLIDO_B=1") <> 1 Then Return False

        If CANTIDAD_REGISTROS("Select ID_ARTICULO,REFERENCIA,CUMPLIDO_B from [MET] where ID_ARTICULO=" & GridViewITEMS.GetFocusedRowCellValue("ID_ARTICULO") & " and REFERENCIA='" & "OTC-X-" & Replace(txtNroTalonario.Text, "'", "''") & "-" & Replace(txtNroComprobante.Text, "'", "''") & "' and CUMPLIDO_B=1") <> 1 Then Return False
        Return True

    End Function

    Private Sub btnEnviarWP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEnviarWP.Click

        Dim mensaje As String

        mensaje = "Hola! te escribimos de *" & Replace(PARAMETRO_SISTEMA("TITULOEMPRESA"), " ", "%20") & "* para contarte que tu auto ya se encuentra en la etapa *" & Replace(GridLookUpEditEO.Text, " ", "%20") & "* y la fecha de entrega aprox es el dia *" & txtFechaEntrega.Text & "*"
        mensaje = Replace(mensaje, " ", "%20")
        ' %0D%0A is an encoded line break, so the signature line comes after a blank line.
        mensaje += "%0D%0A%0D%0AMensaje%20enviado%20mediante%20LanraTro®%20Web%20Service"

        ' The number is TEL_CEL of the entity selected on the order. An empty value stops here,
        ' before any URL is built.
        Dim telefono As String = DEVOLUCION_PRIMARIA("ENTIDADES", "ID_ENTIDAD", "TEL_CEL", CStr(GridLookUpEditEntidades.EditValue), False)

        If telefono = "" Then DevExpress.XtraEditors.XtraMessageBox.Show("Debe ingresar un número de celular válido para enviar por WhatsApp.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) : Exit Sub

        Dim Ini As Object = New KRN_INI.ArchivosIni(PathPRG & "config.ini")
        Dim PrefijoNueve As String
        ' If config.ini has TUR_WP9 = "S" in section IDE, a 9 is inserted after country code 54;
        ' if the key is missing, the default "?" leaves it out. For example, with "S",
        ' "1122334455" becomes phone=5491122334455.
        If Ini.GetString("IDE", "TUR_WP9", "?") = "S" Then
            PrefijoNueve = "9"
        Else
            PrefijoNueve = ""
        End If
        Ini = Nothing

        Dim UrlWhatsApp As String
        UrlWhatsApp = "https://api.whatsapp.com/send?phone=54" & PrefijoNueve & telefono & "&text=" & mensaje
        UrlWhatsApp = Replace(UrlWhatsApp, " ", "%20")

        ' Starting a URL opens it with the system's default handler, where the prefilled message
        ' can be sent.
        Process.Start(UrlWhatsApp)

    End Sub

    ''' <summary>
    ''' Does the same as btnRecepRepuestos_Click. It has no Handles clause, so it runs only if
    ''' attached to an event elsewhere.
    ''' </summary>
    Private Sub btnPedRep_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        mRefSuceso = "OTC-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text
        GrillaRecRep.ShowDialog()
        GrillaRecRep.Dispose()

    End Sub

    Private Sub RepositoryItemCheckEditRECIBIDO_EditValueChanging(ByVal sender As Object, ByVal e As ChangingEventArgs) Handles RepositoryItemCheckEditRECIBIDO.EditValueChanging

        ' When OT_SEGREP = "S", the checkbox change is always cancelled. Instead, a tracking
        ' dialog opens and the items are reloaded, so the value shown comes from what that dialog
        ' saved.
        If PARAMETRO_SISTEMA("OT_SEGREP") = "S" Then

            msIdOtRepuestoSeg = CStr(IdNexoItemLocal)

            ' OldValue text starting with "T" means the box was checked, and the single-article
            ' dialog opens with the focused ID_ARTICULO; otherwise the general tracking dialog
            ' opens.
            If e.OldValue.ToString.StartsWith("T") = False Then

                ' CInt drops leading zeros, so "00000123" is passed as "123".
                msOtRepuesto = CStr(CInt(txtNroComprobante.Text))
                SeguimientoRepuestos.ShowDialog()
                SeguimientoRepuestos.Dispose()

                e.Cancel = True

                CreateDataTableCC_ITEMS(True)

            Else

                msOtRepuestoSeg = CStr(CInt(txtNroComprobante.Text))
                msOtRepuestoSegIdArticulo = CStr(GridViewITEMS.GetRowCellValue(GridViewITEMS.FocusedRowHandle, "ID_ARTICULO"))

                SeguimientoRepuesto.ShowDialog()
                SeguimientoRepuesto.Dispose()

                e.Cancel = True

                CreateDataTableCC_ITEMS(True)

            End If

        End If

    End Sub

    Private Sub btnCostos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCostos.Click

        ' The costs dialog gets IdNexoItemLocal as its reference, not the OTC-X order string.
        mRefSuceso = CStr(IdNexoItemLocal)
        OtCostos.ShowDialog()
        OtCostos.Dispose()

    End Sub

    Private Sub btnHistorial_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub btnHistorial_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHistorial.Click
        ' Nothing happens when no vehicle is selected or the history form is already open; after
        ' the history closes, REFRESCAR_BOTON_TABLA updates the button.
        If GridLookUpEditVEHICULOS.Text = "" Then Exit Sub
        If EstaAbierto(HistorialVehiculo) Then Exit Sub
        IdVehiculoViaPre = CStr(GridLookUpEditVEHICULOS.EditValue)
        HistorialVehiculo.ShowDialog()
        HistorialVehiculo.Dispose()

        REFRESCAR_BOTON_TABLA()
    End Sub


#End Region

End Class
