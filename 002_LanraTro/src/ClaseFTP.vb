Imports System.Net

''' <summary>
''' FTP access to a server with one user; the photo downloads use it to delete, on the server, the
''' files they have already fetched. The addresses given to it carry the server's name.
''' </summary>
Public Class ClaseFTP

    Private ReadOnly Credenciales As NetworkCredential

    Public Sub New(ByVal Servidor As String, ByVal Usuario As String, ByVal Clave As String)
        Credenciales = New NetworkCredential(Usuario, Clave)
    End Sub

    ''' <summary>
    ''' Deletes the file at the full ftp:// address. Errors reach the caller.
    ''' </summary>
    Public Sub eliminarFichero(ByVal Fichero As String)
        Dim Peticion As FtpWebRequest = CType(WebRequest.Create(Fichero), FtpWebRequest)
        Peticion.Credentials = Credenciales
        Peticion.Method = WebRequestMethods.Ftp.DeleteFile
        Using Respuesta As FtpWebResponse = CType(Peticion.GetResponse(), FtpWebResponse)
        End Using
    End Sub

End Class
