Imports System
Imports System.IO
Imports System.Text
Imports System.Security.Cryptography
Imports System.Management

Module KRN_Seguridad

    Public Class Seguridad

        Public Function GenerateHash(ByVal SourceText As String) As String

            ' Create an encoding object to ensure the encoding standard for the source text
            Dim Ue As New UnicodeEncoding()

            ' Retrieve a byte array based on the source text
            Dim ByteSourceText() As Byte = Ue.GetBytes(SourceText)

            ' Instantiate an MD5 Provider object
            Dim Md5 As New MD5CryptoServiceProvider()

            ' Compute the hash value from the source
            Dim ByteHash() As Byte = Md5.ComputeHash(ByteSourceText)

            ' And convert it to String format for return
            Return Convert.ToBase64String(ByteHash)

        End Function


        Public Function ObtenerSerie() As String

            'Esta función obtiene el numero serie del disco duro. Si se cambia el disco duro la función devolverá un número diferente.
            If Environment.OSVersion.Platform = PlatformID.Unix Then
                ' Mono has no WMI. The id of the root file system stands for the serial of C:,
                ' eight hex digits like VolumeSerialNumber; it changes with the disk as well.
                Dim stat As New ProcessStartInfo("stat", "-f -c %i /") With {.UseShellExecute = False, .RedirectStandardOutput = True}
                Return Right(Process.Start(stat).StandardOutput.ReadToEnd.Trim.PadLeft(8, "0"c), 8).ToUpper
            End If
            Dim disk As New ManagementObject("Win32_LogicalDisk.DeviceId=""C:""")
            Return disk.Properties("VolumeSerialNumber").Value

        End Function

    End Class
    Public Class DriveInfo

        Public Property Model() As String
            Get
                Return _model
            End Get
            Set(ByVal value As String)
                _model = value
            End Set
        End Property
        Private _model As String
        Public Property Type() As String
            Get
                Return _type
            End Get
            Set(ByVal value As String)
                _type = value
            End Set
        End Property
        Private _type As String
        Public Property SerialNumber() As String
            Get
                Return _serialNumber
            End Get
            Set(ByVal value As String)
                _serialNumber = value
            End Set
        End Property
        Private _serialNumber As String

    End Class
End Module
