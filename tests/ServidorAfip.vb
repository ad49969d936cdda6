Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' The AFIP stand-in (stubs/Afip) started for a test on a free port with its own data file, and the
''' certificates the clients sign in with (made by openssl, with the CUIT in the serialNumber).
''' </summary>
Public Class ServidorAfip
    Implements IDisposable

    Public Shared ReadOnly Raiz As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
    Public ReadOnly Carpeta As String = Path.Combine(Path.GetTempPath(), "afip-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Puerto As Integer
    Private ReadOnly Servidor As Process

    Public Sub New()
        Directory.CreateDirectory(Carpeta)
        Dim Libre As New TcpListener(IPAddress.Loopback, 0)
        Libre.Start()
        Puerto = CType(Libre.LocalEndpoint, IPEndPoint).Port
        Libre.Stop()
        Servidor = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(Raiz, "stubs", "Afip", "bin", "Debug", "net48", "Afip.exe") & """ " & Puerto & " datos.xml") With {
            .WorkingDirectory = Carpeta, .UseShellExecute = False, .RedirectStandardOutput = True})
        Servidor.StandardOutput.ReadLine()
    End Sub

    Public ReadOnly Property Url(ByVal Servicio As String) As String
        Get
            Return "http://127.0.0.1:" & Puerto & Servicio
        End Get
    End Property

    ''' <summary>Runs a program to its end and gives its exit code.</summary>
    Public Shared Function Ejecutar(ByVal Programa As String, ByVal Argumentos As String, ByVal Carpeta As String, Optional ByVal Entorno As Dictionary(Of String, String) = Nothing) As Integer
        Dim Inicio As New ProcessStartInfo(Programa, Argumentos) With {.WorkingDirectory = Carpeta, .UseShellExecute = False, .RedirectStandardError = True}
        If Entorno IsNot Nothing Then
            For Each Variable In Entorno
                Inicio.EnvironmentVariables(Variable.Key) = Variable.Value
            Next
        End If
        Using Proceso As Process = Process.Start(Inicio)
            Proceso.StandardError.ReadToEndAsync()
            If Not Proceso.WaitForExit(180000) Then Proceso.Kill() : Throw New TimeoutException(Programa & " " & Argumentos)
            Return Proceso.ExitCode
        End Using
    End Function

    ''' <summary>A self-signed certificate for the CUIT: Nombre.pfx (password Clave), Nombre.crt and Nombre.key.</summary>
    Public Function Certificado(ByVal Nombre As String, ByVal Cuit As String, ByVal Clave As String) As String
        Ejecutar("openssl", "req -x509 -newkey rsa:2048 -nodes -keyout " & Nombre & ".key -out " & Nombre & ".crt -days 30 -subj ""/CN=" & Nombre & "/serialNumber=CUIT " & Cuit & """", Carpeta)
        Ejecutar("openssl", "pkcs12 -export -in " & Nombre & ".crt -inkey " & Nombre & ".key -out " & Nombre & ".pfx -passout pass:" & Clave, Carpeta)
        Return Path.Combine(Carpeta, Nombre & ".pfx")
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not Servidor.HasExited Then Servidor.Kill()
        Servidor.Dispose()
    End Sub
End Class
