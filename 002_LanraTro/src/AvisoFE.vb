''' <summary>
''' Notice shown, without blocking, while the program waits on the AFIP / ARCA web services; its
''' callers show it before the call and dispose it after.
''' </summary>
Public Class AvisoFE

End Class
