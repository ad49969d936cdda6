''' <summary>
''' Notice shown, without blocking, while a mail is built and sent; its caller shows it before the
''' report and disposes it after the send.
''' </summary>
Public Class EnviandoEmail

End Class
