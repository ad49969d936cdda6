''' <summary>
''' Shared list that CARGA_FORMULARIO adds forms to and DESCARGA_FORMULARIO removes them from.
''' </summary>
Public Class KRN_FormsCollection
    Public Shared Forms As New ArrayList
End Class
