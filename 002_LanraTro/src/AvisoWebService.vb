''' <summary>
''' Notice shown, without blocking, while CloudConnect synchronises the online requests; its callers
''' show it before the launch and dispose it after.
''' </summary>
Public Class AvisoWebService

End Class
