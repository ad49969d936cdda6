' Composes and sends an appointment reminder email for the quote currently shown on the
' Presupuestos form. On load, the fields are pre-filled from system parameters, database lookups
' keyed by the quote number, and a flag in config.ini. F11 or the send button validates the
' recipient and message, then calls SendMail. On success the form closes through CERRAR, which
' sets m_cancelar so that FormClosing lets the close through.
Imports DevExpress.XtraEditors

Public Class EnviarMailTurno
   ''' <summary>
   ''' Set only by CERRAR; until then FormClosing cancels user-initiated closes.
   ''' </summary>
   Dim m_cancelar As Boolean = False

   ''' <summary>
   ''' A user close is blocked unless CERRAR has set m_cancelar first, so the title-bar close button
   ''' does nothing and only F12 or Salir close the form.
   ''' </summary>
   Private Sub EnviarMailTurno_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
      If Not m_cancelar AndAlso e.CloseReason = CloseReason.UserClosing Then
         e.Cancel = True
      End If
   End Sub

   ''' <summary>
   ''' F11 and F12 route to the same actions as the two BOTONERA buttons.
   ''' </summary>
   Private Sub EnviarMailTurno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
      Select Case e.KeyCode
         Case Keys.F11
            GUARDAR()
         Case Keys.F12
            CERRAR()
      End Select
   End Sub
   Private Sub CERRAR()
      mbCancelar = True
      m_cancelar = True
      Me.Close()
   End Sub
   Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
      ' Dispatch matches the exact caption text, so changing a button caption without changing it
      ' here leaves that button doing nothing.
      Select Case e.Button.Caption
         Case "(F11) Enviar Email y Cerrar"
            GUARDAR()
         Case "(F12) Salir"
            CERRAR()
      End Select
   End Sub
   ''' <summary>
   ''' ENVIAR_CORREO closes the form itself on success and returns Borrando, which is never assigned
   ''' and so is False; the CERRAR below is therefore not reached on that path.
   ''' </summary>
   Private Sub GUARDAR()
      If ENVIAR_CORREO() Then
         CERRAR()
      End If
   End Sub

   ''' <summary>
   ''' Checks the recipient first and then the message body, stopping at the first empty one. It
   ''' then sends, and returns False on any validation or send failure.
   ''' </summary>
   Private Function ENVIAR_CORREO() As Boolean
      If txtEmailCliente.Text = "" Then
         ' An OK-only box can only return OK, so this branch always focuses the field and returns
         ' False. The check compares untrimmed text, so a field holding only spaces passes.
         If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
            txtEmailCliente.Select()
            Return False
         End If
      End If
      If txtMensaje.Text = "" Then
         If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
            txtMensaje.Select()
            Return False
         End If
      End If

      Dim Borrando As Boolean
      Dim r_email As String = txtEmailCliente.Text.Trim
      Dim a_email As String = txtEmailTaller.Text.Trim
      ' The wait cursor is set on the main window, and DoEvents lets it repaint before SendMail
      ' blocks the UI thread.
      PantallaPrincipal.Cursor = Cursors.WaitCursor
      Application.DoEvents()


      Dim msj As String
      Dim Resultado As String
      If Not SendMail(PARAMETRO_SISTEMA("SMTP_USR"), "Recordatorio de Turno de " & PARAMETRO_SISTEMA("TITULOEMPRESA"), txtAsunto.Text, txtMensaje.Text, r_email, _
      a_email, Resultado, msj, "") Then
         ' On failure the cursor is restored before the message box, and the form stays open so
         ' the user can retry.
         PantallaPrincipal.Cursor = Cursors.Default
         If XtraMessageBox.Show("Hubo errores al enviar el correo, inténtelo nuevamente o comuníquese con el administrador del sistema.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
            Return False
         End If

      End If
      Application.DoEvents()
      PantallaPrincipal.Cursor = Cursors.Default
      CERRAR()
      Return Borrando
   End Function

   ''' <summary>
   ''' Reads the entity and quote number from the open Presupuestos form. CInt throws if
   ''' txtNroComprobante is not numeric.
   ''' </summary>
   Private Sub EnviarMailTurno_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
      txtAsunto.Text = "Recordatorio de Turno de " & PARAMETRO_SISTEMA("TITULOEMPRESA")
      'Obtengo el email del cliente
      Dim oIniFile As Object
      Dim sEmail As String
      Dim id_entidad As String
      id_entidad = DEVOLUCION_PRIMARIA("ENTIDADES", "ID_ENTIDAD", "EMAIL", Presupuestos.GridLookUpEditEntidades.EditValue, False)

      ' The lookup result "..." is treated as no email on file and leaves the field empty for the
      ' user to fill.
      If id_entidad = "..." Then
         txtEmailCliente.Text = ""
      Else
         txtEmailCliente.Text = id_entidad

      End If
      txtEmailTaller.Text = PARAMETRO_SISTEMA("SMTP_USR")
      txtMensaje.Text = "Recordatorio de Turno" & vbNewLine & vbNewLine
      txtMensaje.Text = txtMensaje.Text & "Taller " & PARAMETRO_SISTEMA("TITULOEMPRESA") & " le recuerda los datos de su reserva." & vbNewLine & vbNewLine & vbNewLine

      ' Chains lookups: the quote number gives ID_PRE, and ID_PRE gives the appointment's
      ' StartDate and Subject plus the quote's REFERENCIA.
      Dim id_pre As Integer = DEVOLUCION_PRIMARIA("PRE", "NRO", "ID_PRE", CInt(Presupuestos.txtNroComprobante.Text), False)
      Dim fechahora As String = DEVOLUCION_PRIMARIA("Appointments", "ID_PRE", "StartDate", id_pre, False)
      Dim tema As String = DEVOLUCION_PRIMARIA("Appointments", "ID_PRE", "Subject", id_pre, False)
      Dim referencia As String = DEVOLUCION_PRIMARIA("PRE", "ID_PRE", "REFERENCIA", id_pre, False)

      ' Positional split of the date text: characters 1–10 become fecha and characters 11–16
      ' become hora. A shorter string yields shorter or empty parts.
      Dim fecha As String = Mid(fechahora, 1, 10)
      Dim hora As String = Mid(fechahora, 11, 6)
      ' Subject words are split on single spaces, and missing words up to the fifth show as empty;
      ' word 0 is shown as the plate and words 3 and 4 follow it. A double space adds an empty
      ' entry and shifts the indices.
      Dim Tema_Cita() As String = tema.Split(" "c)
      If Tema_Cita.Length < 5 Then ReDim Preserve Tema_Cita(4)
      txtMensaje.Text = txtMensaje.Text & "Datos de la reserva : Patente " & Tema_Cita(0) & " " & vbNewLine & Tema_Cita(3) & " " & Tema_Cita(4) & vbNewLine & "Presupuesto: " & referencia & vbNewLine & vbNewLine
      txtMensaje.Text = txtMensaje.Text & "Fecha y Hora de Reserva: " & fecha & " -> " & hora & " Hs." & vbNewLine & vbNewLine & vbNewLine

      oIniFile = New KRN_INI.ArchivosIni(PathPRG & "config.ini")
      ' When TUR_WP9 is "S", a "9" is placed between the fixed prefix and the TUR_WP parameter in
      ' the number built below. A missing key reads as "?" and adds nothing.
      If oIniFile.GetString("IDE", "TUR_WP9", "?") = "S" Then
         sEmail = "9"
      Else
         sEmail = ""
      End If
      oIniFile = Nothing
      txtMensaje.Text = txtMensaje.Text & "IMPORTANTE: Por favor traer el vehiculo limpio para facilitar su peritacion. Confirmar el turno vía WhatsApp a https://api.whatsapp.com/send?phone=54" & sEmail & PARAMETRO_SISTEMA("TUR_WP") & " ." & vbNewLine & vbNewLine & vbNewLine

      txtMensaje.Text = txtMensaje.Text & "Correo enviado mediante LanraTro® Web Service"

   End Sub

End Class
