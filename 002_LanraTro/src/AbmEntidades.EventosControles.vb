' Event handlers for an entity edit form that serves both customers and suppliers, chosen by the
' global EsProveedor flag. Each secured button checks a permission code, VE_ for customers and CP_
' for suppliers, before doing anything else. Handlers pass context to child dialogs through shared
' global variables set just before ShowDialog. Afterwards they dispose the default form instance,
' so the next access builds a fresh one. The save and exit buttons set the m_ flags that record
' the outcome, then close the form.
Imports LanraTro.USR_VariablesGlobalesProyecto
Partial Public Class AbmEntidades
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub txtTE_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTE.SelectedIndexChanged
        Dim indiceSeleccionado As Integer = txtTE.SelectedIndex
        ' SelectedIndex is -1 when nothing is selected, so the entity controls are only reset for
        ' a real choice.
        If Not indiceSeleccionado = -1 Then
            SETEAR_CONTROLES_ENTIDAD()
        End If

    End Sub

    Private Sub btnCAI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCAI.Click

        ' A denied permission shows the message and exits before any global variable is touched.
        If USR_VariablesGlobalesProyecto.EsProveedor = False Then
            If USR_SQL.AUTORIZAR_PERMISO("VE_CAI") = False Then
                DevExpress.XtraEditors.XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        Else
            If USR_SQL.AUTORIZAR_PERMISO("CP_CAI") = False Then
                DevExpress.XtraEditors.XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End If

        If USR_VariablesGlobalesProyecto.EsProveedor = True Then
            ' The CAI dialog gets its reference through RefCompras, for example control text 123
            ' gives "PO 123".
            USR_VariablesGlobalesProyecto.RefCompras = "PO " & txtCONTROL.Text
            ProveedorCAI.ShowDialog()
            ' Disposing the default instance makes the next use of ProveedorCAI create a new form.
            ProveedorCAI.Dispose()
        End If
    End Sub

    Private Sub btnBANCOS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBANCOS.Click

        If USR_VariablesGlobalesProyecto.EsProveedor = False Then
            If USR_SQL.AUTORIZAR_PERMISO("VE_GET_CB") = False Then
                DevExpress.XtraEditors.XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        Else
            If USR_SQL.AUTORIZAR_PERMISO("CP_GET_CB") = False Then
                DevExpress.XtraEditors.XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End If

        ' BancosCuentas receives the add mode, the holder kind ("P" for supplier, "C" for
        ' customer) and the entity ID read from lblID.
        USR_VariablesGlobalesProyecto.ModoAddSimple = mbAddNewFlag

        If USR_VariablesGlobalesProyecto.EsProveedor = True Then
            USR_VariablesGlobalesProyecto.TipoTitular = "P"
        Else
            USR_VariablesGlobalesProyecto.TipoTitular = "C"
        End If

        USR_VariablesGlobalesProyecto.IdRegistroActual = lblID.Text
        BancosCuentas.ShowDialog()
        BancosCuentas.Dispose()
    End Sub

    Private Sub btnCTACTE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCTACTE.Click

        If USR_VariablesGlobalesProyecto.EsProveedor = False Then
            If USR_SQL.AUTORIZAR_PERMISO("VE_CTACTE") = False Then
                DevExpress.XtraEditors.XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        Else
            If USR_SQL.AUTORIZAR_PERMISO("CP_CTACTE") = False Then
                DevExpress.XtraEditors.XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End If

        ' Without a reference there is no account to show, so the handler stops.
        If txtReferencia.Text = "" Then Exit Sub

        USR_VariablesGlobalesProyecto.g_REFERENCIA = txtReferencia.Text
        USR_VariablesGlobalesProyecto.g_CUIT = txtCUIT.Text
        ' Assumes tbl already holds the loaded entity in its first row.
        USR_VariablesGlobalesProyecto.g_IDENTIDAD = tbl.Rows(0).Item("ID_ENTIDAD").ToString()
        USR_VariablesGlobalesProyecto.msRazonSocial = txtEntidad.Text
        ' The shared IdRegistroActual is kept here and restored after the dialog, so whatever the
        ' dialog leaves in it does not carry over to this form.
        Me.IdRegistroActualLocal = USR_VariablesGlobalesProyecto.IdRegistroActual
        USR_VariablesGlobalesProyecto.EnNegro = False
        ' Option 0 opens the detailed statement, and any other selection opens the summary one.
        If Me.RadioGroupCTACTE.SelectedIndex = 0 Then
            CtaCteDetallada.ShowDialog()
            CtaCteDetallada.Dispose()
        Else
            CtaCte.ShowDialog()
            CtaCte.Dispose()
        End If

        USR_VariablesGlobalesProyecto.IdRegistroActual = Me.IdRegistroActualLocal
        ' The balance is refreshed after the dialog closes, so the form shows what was done there.
        ACTUALIZAR_SALDO()
    End Sub

    Private Sub btnCOMPSALDOS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCOMPSALDOS.Click


        ' The composition report is not offered while a new entity is being added.
        If mbAddNewFlag = True Then Exit Sub

        If USR_VariablesGlobalesProyecto.EsProveedor = False Then
            If USR_SQL.AUTORIZAR_PERMISO("VE_COMP_SALDOS") = False Then
                DevExpress.XtraEditors.XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        Else
            If USR_SQL.AUTORIZAR_PERMISO("CP_COMP_SALDOS") = False Then
                DevExpress.XtraEditors.XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End If

        ' The report filter below reads IdRegistroActual, so it must be set first.
        USR_VariablesGlobalesProyecto.IdRegistroActual = tbl.Rows(0).Item("ID_ENTIDAD").ToString()

        ' Disabling the button and showing the wait cursor blocks repeat clicks until the report
        ' dialog returns.
        btnCOMPSALDOS.Enabled = False
        Me.Cursor = Cursors.WaitCursor


        ' Disposing first ensures the report properties are set on a fresh instance.
        Reportes.Dispose()
        With Reportes
            .RPT_Name = PathRPT & "ComposicionSaldos.rpt"
            ' For entity 57 the filter becomes "{VISTA_RPT_SALDOS.ID_ENTIDAD}=57 AND
            ' {VISTA_RPT_SALDOS.SALDADO_B} <> True", keeping only unsettled rows.
            .RPT_FiltroSQL = "{VISTA_RPT_SALDOS.ID_ENTIDAD}=" & IdRegistroActual & " AND {VISTA_RPT_SALDOS.SALDADO_B} <> True"
            .RPT_ModoImpresion = ModoDeImpresion.Dialogo
            .RPT_CopiasImpresion = 1
            ' Parameters are name=value pairs joined by "&". The entity name goes inside the
            ' subtitle.
            .RPT_Parametros = "EMPRESA=" & msEmpresa & "&TITULO_EMPRESA=" & msTituloEmpresa & "&TITULO=Resumen de Composición de Saldos&SUBTITULO=(Entidad " & txtEntidad.Text & ")"

            .ShowDialog()
        End With

        btnCOMPSALDOS.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub GridLookUpEditVIAJANTES_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditVIAJANTES.ButtonClick
        ' Button 0 has no action, and button 1 adds a new item to the list.
        Select Case e.Button.Index
            Case 0
            Case 1
                ADD_ITEM("VIAJANTES")
        End Select
    End Sub

    Private Sub GridLookUpEditVIAJANTES_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditVIAJANTES.KeyDown
        ' The numeric keypad plus key is a shortcut for the same add action.
        If e.KeyCode = Keys.Add Then
            ADD_ITEM("VIAJANTES")
        End If
    End Sub

    Private Sub GridLookUpEditLocalidades_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditLocalidades.ButtonClick
        Select Case e.Button.Index
            Case 0
            Case 1
                ADD_ITEM("LOCALIDADES")
        End Select
    End Sub

    Private Sub GridLookUpEditLocalidades_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditLocalidades.KeyDown
        If e.KeyCode = Keys.Add Then
            ADD_ITEM("LOCALIDADES")
        End If
    End Sub

    Private Sub btnSaldosPendientes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaldosPendientes.Click
        ' Disposing before showing makes the dialog start from a new instance each time, and the
        ' balance is recalculated afterwards.
        SaldosPendientes.Dispose()
        SaldosPendientes.ShowDialog()
        SaldosPendientes.Dispose()

        ACTUALIZAR_SALDO()

    End Sub

    Private Sub RadioGroupFormaImputacion_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroupFormaImputacion.SelectedIndexChanged
        ' Choosing the first imputation option forces the payment modality to "0".
        If RadioGroupFormaImputacion.SelectedIndex = 0 Then txtModalidadPago.Text = "0"
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Dispatch matches the exact caption text, so changing a caption requires changing it here
        ' too.
        Select Case e.Button.Caption
            Case "(F11) Guardar y Cerrar" : GUARDAR()
            Case "(F12) Salir" : CERRAR()
        End Select
    End Sub

    Private Sub CERRAR()

        ' Closing without saving clears the change, confirm and save flags and marks the form as
        ' cancelled.
        m_cambios = False
        m_confirmar = False
        m_guardar = False
        m_cancelar = True

        Me.Close()

    End Sub

    Private Sub GUARDAR()

        ' Saving marks changes and the save request, leaves m_cancelar unchanged and closes the
        ' form.
        m_cambios = True
        m_confirmar = False
        m_guardar = True

        Me.Close()

    End Sub

    Private Sub btnEmails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmails.Click
        ' The contacts dialog reads the entity ID from the shared variable, taken from the first
        ' row of tbl.
        USR_VariablesGlobalesProyecto.IdRegistroActual = tbl.Rows(0).Item("ID_ENTIDAD").ToString()
        EntidadContactos.ShowDialog()
        EntidadContactos.Dispose()

    End Sub

    Private Sub CheckBoxFCE_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxFCE.CheckedChanged
        Me.RadioGroupFCE.Visible = Me.CheckBoxFCE.Checked
        ' The selection is cleared on every toggle, so after re-checking the box no option is
        ' pre-selected.
        Me.RadioGroupFCE.SelectedIndex = -1
    End Sub
End Class
