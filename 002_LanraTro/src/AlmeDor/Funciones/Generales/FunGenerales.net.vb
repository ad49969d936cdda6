' Keeps one string in the private field TXT, which the Texto property returns and replaces as
' given, with no checks.
Namespace AlmeDor.Funciones.Generales
Public Class FunGenerales

    Private TXT As String

    Public Property Texto() As String
        Get
            Return TXT
        End Get
        Set(ByVal Value As String)
            TXT = Value
        End Set
    End Property

    Public Sub prueba()

    End Sub
    Public Sub prueba2()

    End Sub
End Class
End Namespace
