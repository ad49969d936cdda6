''' <summary>
''' Sends one plain-text mail through System.Net.Mail. The three public senders differ only in how
''' many recipients they take (four, four and six), and each packs them into an array for
''' ENVIAR_MAIL, which does all the work. The SMTP host, port, password and SSL switch are read from
''' the system parameters on every send. The sender's address is also the login user. Any failure,
''' from building the message to sending it, is logged and returns False, so callers learn the
''' outcome only from the result.
''' </summary>
Module KRN_Mail

    ''' <summary>
    ''' Sends from Email through the SMTP server of the system parameters SMTP_HOST, SMTP_PORT,
    ''' SMTP_PASS and SMTP_SSL (SSL unless "N"), to every recipient that is not empty, with the
    ''' attachment when a path is given. Errors are logged and give False.
    ''' </summary>
    Public Function SendMail(ByVal Email As String, ByVal MostrarComo As String, ByVal Asunto As String, ByVal Mensaje As String, _
                             ByVal Para1 As String, ByVal Para2 As String, ByVal Para3 As String, ByVal Para4 As String, ByVal PathAdjunto As String) As Boolean
        Return ENVIAR_MAIL(Email, MostrarComo, Asunto, Mensaje, {Para1, Para2, Para3, Para4}, PathAdjunto)
    End Function

    ''' <summary>
    ''' The system's own notices (to support), with SendMail's arguments.
    ''' </summary>
    Public Function SendMailSM(ByVal Email As String, ByVal MostrarComo As String, ByVal Asunto As String, ByVal Mensaje As String, _
                               ByVal Para1 As String, ByVal Para2 As String, ByVal Para3 As String, ByVal Para4 As String, ByVal PathAdjunto As String) As Boolean
        Return ENVIAR_MAIL(Email, MostrarComo, Asunto, Mensaje, {Para1, Para2, Para3, Para4}, PathAdjunto)
    End Function

    ''' <summary>
    ''' Same as SendMail, but with six recipient slots.
    ''' </summary>
    Public Function SendMailPresupuesto(ByVal Email As String, ByVal MostrarComo As String, ByVal Asunto As String, ByVal Mensaje As String, _
                                        ByVal Para1 As String, ByVal Para2 As String, ByVal Para3 As String, ByVal Para4 As String, _
                                        ByVal Para5 As String, ByVal Para6 As String, ByVal PathAdjunto As String) As Boolean
        Return ENVIAR_MAIL(Email, MostrarComo, Asunto, Mensaje, {Para1, Para2, Para3, Para4, Para5, Para6}, PathAdjunto)
    End Function

    Private Function ENVIAR_MAIL(ByVal Email As String, ByVal MostrarComo As String, ByVal Asunto As String, ByVal Mensaje As String, _
                                 ByVal Destinos() As String, ByVal PathAdjunto As String) As Boolean
        Try
            Using objMsg As New Net.Mail.MailMessage, sSmtp As New Net.Mail.SmtpClient
                ' The sender address doubles as the SMTP user name, so SMTP_PASS must be that
                ' account's password.
                sSmtp.Credentials = New Net.NetworkCredential(Email, USR_SQL.PARAMETRO_SISTEMA("SMTP_PASS"))
                sSmtp.Host = USR_SQL.PARAMETRO_SISTEMA("SMTP_HOST")
                ' A non-numeric SMTP_PORT makes CInt throw, which the Catch turns into False.
                sSmtp.Port = CInt(USR_SQL.PARAMETRO_SISTEMA("SMTP_PORT"))
                ' Only exactly "N" turns SSL off: "n", an empty value or any other text keeps it
                ' on.
                sSmtp.EnableSsl = (USR_SQL.PARAMETRO_SISTEMA("SMTP_SSL") <> "N")

                objMsg.From = New Net.Mail.MailAddress(Email, MostrarComo, Text.Encoding.UTF8)
                For Each Destino As String In Destinos
                    ' Trim turns Nothing into "", so missing and blank slots are both skipped; if
                    ' every slot is blank, To stays empty and Send throws, giving False.
                    If Trim(Destino) <> "" Then objMsg.To.Add(Trim(Destino))
                Next
                objMsg.Subject = Asunto
                objMsg.Body = Mensaje
                ' A path to a missing file throws here and gives False. Disposing the message at
                ' End Using also releases the attached file.
                If Trim(PathAdjunto) <> "" Then objMsg.Attachments.Add(New Net.Mail.Attachment(PathAdjunto))

                sSmtp.Send(objMsg)
            End Using
            Return True
        Catch ex As Exception
            PROCESAR_ERROR("ENVIAR_MAIL", Err.Number, ex.Message, False, False)
            Return False
        End Try
    End Function

End Module
