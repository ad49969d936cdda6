Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid
Imports System
Imports System.Data.SqlClient

Partial Public Class Presupuestos
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The button caption doubles as its state: once an order exists the caption reads "Ver OT
    ''' Asociada", and a click opens that order instead of generating a new one.
    ''' </summary>
    Private Sub btnGenerarOT_Click(sender As Object, e As EventArgs) Handles btnGenerarOT.Click
        If btnGenerarOT.Text = "Ver OT Asociada" Then

' This label is also reached by the GoTo below, when the user chooses to open an order just
' generated.
VerOTAsociada:
            Dim IdOT As Integer
            ' The order is found through its CONTROL value, built from the same
            ' PRC-X-talonario-comprobante reference that the event log uses for this estimate.
            IdOT = USR_SQL.DEVOLUCION_PRIMARIA("OT", "CONTROL", "ID_OT", "PRC-X-" & txtNroTalonario.Text & "-" & _
                                                   txtNroComprobante.Text, True)
            ' If another user holds the order, nothing opens. Otherwise the lock taken here is
            ' released only after the dialog closes.
            If USR_SQL.REGISTRO_BLOQUEADO("OT", IdOT) Then
                XtraMessageBox.Show("El registro actual se encuentra bloqueado por otro usuario, inténtelo nuevamente.", _
                                    "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            Else
                USR_SQL.INGRESAR_BLOQUEO("OT", IdOT)
            End If

            ' These shared values are set before the dialog opens, with IdRegistroActual naming
            ' the order to show.
            USR_VariablesGlobalesProyecto.mbModoConsulta = False
            USR_VariablesGlobalesProyecto.EsProveedor = False
            USR_VariablesGlobalesProyecto.ModoAddSimple = False
            USR_VariablesGlobalesProyecto.IdRegistroActual = IdOT

            ' The form is dimmed while the modal dialog is up and restored to full opacity after
            ' the totals are recalculated.
            Me.Opacity = 0.5
            ' Disposing the default instance before showing it makes VB build a fresh form, so
            ' nothing is carried over from an earlier showing.
            OrdenTrabajo.Dispose()
            OrdenTrabajo.ShowDialog()
            OrdenTrabajo.Dispose()

            USR_SQL.BORRAR_BLOQUEO("OT", IdOT)

            ' The flag is set first because ACTUALIZAR_IMPORTES returns at once while it is False.
            Me.ActualizarImportes = True
            ACTUALIZAR_IMPORTES()
            Me.Opacity = 1
            Exit Sub
        End If

        If XtraMessageBox.Show("Desea generar la orden asociada a este presupuesto ?", "Eliminación",
                               MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

            ' The estimate is saved before the order is generated, and generation is abandoned if
            ' the save fails.
            If ACTUALIZAR_REGISTRO() = False Then
                Exit Sub
            End If

            ' On success the button switches to view mode, the service buttons appear, the totals
            ' are recalculated and the event is logged.
            If GENERAR_OT() Then
                btnGenerarOT.Text = "Ver OT Asociada"
                btnDelServicios.Visible = True
                btnPasajeServiciosOt.Visible = True
                Me.ActualizarImportes = True
                ACTUALIZAR_IMPORTES()

                Krn_Sucesos.INGRESAR_SUCESO(USR_VariablesGlobalesProyecto.msUsuarioActivo, _
                                            "PRC-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text, _
                                            "Se generó Orden de Trabajo")
                ACTUALIZAR_BOTON_SUCESOS()

                ' With DEL_TUR set to "S" the user is offered to drop the appointment now.
                ' Otherwise, if the appointment button is visible, only a reminder is shown.
                If USR_SQL.PARAMETRO_SISTEMA("DEL_TUR") = "S" Then
                    If btnEliminTurnos.Visible = True Then
                        If XtraMessageBox.Show("El presente presupuesto posee un turno asociado, desea desasignar el turno ahora ?", "Eliminación de Turno",
                                               MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                            ' The appointment start date is read into the event text before
                            ' DESASIGNAR_TURNO deletes the appointment row, so this order of steps
                            ' keeps the date available.
                            Krn_Sucesos.INGRESAR_SUCESO(USR_VariablesGlobalesProyecto.msUsuarioActivo, _
                                                        "PRC-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text, _
                                                        "Se desasignó turno establecido el " & _
                                   USR_SQL.DEVOLUCION_PRIMARIA("Appointments", "ID_PRE", "StartDate", Me.IdNexoItemLocal, False))
                            ACTUALIZAR_BOTON_SUCESOS()
                            DESASIGNAR_TURNO()
                        End If
                    End If
                Else
                    If btnEliminTurnos.Visible = True Then
                        XtraMessageBox.Show("El presente presupuesto posee un turno asociado, recuerde descartarlo en algún momento.", "Eliminación de Turno",
                                            MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If

                ' The estimate is flagged as having an order only after it has been generated
                ' successfully.
                USR_SQL.EJECUTAR_SQL("UPDATE [PRE] set OT_B=1 where ID_PRE=" & Me.IdNexoItemLocal)

                ' Accepting here jumps back to VerOTAsociada, which finds the new order by its
                ' reference and opens it under a lock.
                If (XtraMessageBox.Show("Orden generada correctamente. Desea ir a dicha orden ahora ?",
                                        "Consulta", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes) Then GoTo VerOTAsociada

            Else
                XtraMessageBox.Show("Hubo errores al generar la orden, comuníquese con el administrador .", "Validación", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
    End Sub

    Private Sub btnGenerarFactura_Click(sender As Object, e As EventArgs) Handles btnGenerarFactura.Click
        Dim Resultado As String
        ' The active flag comes back as text, so both spellings of false are checked.
        Resultado = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_ENTIDAD,ACTIVO_B from [ENTIDADES] where ID_ENTIDAD=" & Me.GridLookUpEditEntidades.EditValue, _
                                                    "ACTIVO_B")
        If Resultado = "False" Or Resultado = "Falso" Then
            If XtraMessageBox.Show("El interesado seleccionado se encuenta inactivo, debe activarlo nuevamente para poder facturar.", _
                                   "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If
        End If

        ' Any voucher with an entity whose ERROR_FE is not 'Aprobado' blocks invoicing. The CAE
        ' dialog opens unless FAC_MODO is "S", and the method exits either way.
        If USR_SQL.CANTIDAD_REGISTROS("Select ID_ENTIDAD,ERROR_FE from [CP] where ID_ENTIDAD IS NOT NULL and ERROR_FE <> 'Aprobado'") > 0 Then
            XtraMessageBox.Show("Existen comprobantes pendientes de aprobación de ARCA, solicite el CAE de dichos comprobantes antes de seguir facturando.", _
                                "Emisión factura", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            If Not USR_SQL.PARAMETRO_SISTEMA("FAC_MODO") = "S" Then
                SolicitarCAE.ShowDialog()
                SolicitarCAE.Dispose()
            End If

            Exit Sub
        End If


        If XtraMessageBox.Show("Desea generar la factura asociada a este presupuesto ?", "Confirmación", MessageBoxButtons.YesNo,
                               MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' The estimate is saved first, then the plain totals and the adjusted totals are
            ' recalculated before the voucher is created.
            If ACTUALIZAR_REGISTRO() = False Then
                Exit Sub
            End If

            ACTUALIZAR_IMPORTES()
            Me.ActualizarImportesAjustado = True
            ACTUALIZAR_IMPORTES_AJUSTADOS()

            USR_VariablesGlobalesProyecto.mbFacManual = False
            GENERAR_CP()

        End If

        ' The invoice count is refreshed even when the user declined, since it runs outside the
        ' confirmation block.
        ACTUALIZAR_BOTON_FACTURAS()
    End Sub

End Class
