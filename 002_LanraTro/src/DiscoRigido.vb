''' <summary>
''' Holds three text values describing a hard disk (model, type and serial). Each value sits in a
''' private field behind a matching read/write property, with no validation or conversion.
''' </summary>
Public Class DiscoRigido
    Private _Modelo As String
    Private _Tipo As String
    Private _Serial As String

    Public Property Modelo() As String
        Get
            Return _Modelo
        End Get
        Set(ByVal value As String)
            _Modelo = value
        End Set
    End Property

    Public Property Tipo() As String
        Get
            Return _Tipo
        End Get
        Set(ByVal value As String)
            _Tipo = value
        End Set
    End Property

    Public Property Serial() As String
        Get
            Return _Serial
        End Get
        Set(ByVal value As String)
            _Serial = value
        End Set
    End Property
End Class
