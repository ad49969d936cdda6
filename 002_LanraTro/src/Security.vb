Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Encrypts the licence data that RegistroLicencias keeps in the registry and in config.ini (the
''' disk serial and the expiry date): AES over the UTF-8 text, written as Base64, so up to 15 bytes
''' of text give the 24 characters that the key layout sets aside for each.
''' </summary>
Public Class Security

    Private Function Cifrador() As Aes
        Dim Semilla() As Byte
        Using Hash As SHA256 = SHA256.Create()
            Semilla = Hash.ComputeHash(Encoding.UTF8.GetBytes(Application.ProductName))
        End Using
        Dim Algoritmo As Aes = Aes.Create()
        Algoritmo.Key = Semilla.Take(16).ToArray()
        Algoritmo.IV = Semilla.Skip(16).ToArray()
        Return Algoritmo
    End Function

    Public Function encryptString(ByVal Texto As String) As String
        Using Algoritmo As Aes = Cifrador(), Encriptador As ICryptoTransform = Algoritmo.CreateEncryptor()
            Dim Datos() As Byte = Encoding.UTF8.GetBytes(Texto & "")
            Return Convert.ToBase64String(Encriptador.TransformFinalBlock(Datos, 0, Datos.Length))
        End Using
    End Function

    Public Function decryptString(ByVal Texto As String) As String
        Using Algoritmo As Aes = Cifrador(), Desencriptador As ICryptoTransform = Algoritmo.CreateDecryptor()
            Dim Datos() As Byte = Convert.FromBase64String(Texto)
            Return Encoding.UTF8.GetString(Desencriptador.TransformFinalBlock(Datos, 0, Datos.Length))
        End Using
    End Function

End Class
