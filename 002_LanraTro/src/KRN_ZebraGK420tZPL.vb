Imports System.IO
''' <summary>
''' Sends one ZPL label to the printer on the port that config.ini names (LPT1 by default).
''' </summary>
Module KRN_ZebraGK420tZPL

#Region " Declaraciones para usar la API de Windows para enviar información a un puerto "

    Structure SECURITY_ATTRIBUTES
        Private nLength As Integer
        Private lpSecurityDescriptor As Integer
        Private bInheritHandle As Integer
    End Structure

    Public Declare Function CreateFile Lib "kernel32" Alias "CreateFileA" _
        (ByVal lpFileName As String, ByVal dwDesiredAccess As Integer, ByVal dwShareMode As Integer, _
        ByRef lpSecurityAttributes As SECURITY_ATTRIBUTES, _
        ByVal dwCreationDisposition As Integer, ByVal dwFlagsAndAttributes As Integer, _
        ByVal hTemplateFile As Integer) As Integer

    Declare Function CloseHandle Lib "kernel32" (ByVal hObject As Integer) As Integer

    Public Const GENERIC_WRITE As Integer = &H40000000
    Public Const OPEN_EXISTING As Integer = &H3
    Public Const FILE_SHARE_WRITE As Integer = &H2

#End Region

    Private LPTPORT As String
    Private hPort, retval As Integer

    ''' <summary>
    ''' The text is inserted into ^FD fields unchanged, so a caret or tilde inside it is read by the
    ''' printer as a command prefix.
    ''' </summary>
    Sub ZEBRA_IMPRIMIR_ETIQUETA(ByVal Linea1 As String, ByVal Linea2 As String, ByVal Linea3 As String, ByVal Linea4 As String, ByVal Codigo As String)

        Dim ZPL As StreamWriter
        Dim sec As SECURITY_ATTRIBUTES

        ' config.ini [ZEBRA] PUERTO names the port: LPT1 on Windows, a device such as
        ' /dev/usb/lp0 or an existing file under Mono, which has no CreateFile.
        LPTPORT = New KRN_INI.ArchivosIni(PathPRG & "config.ini").GetString("ZEBRA", "PUERTO", "LPT1")

        Dim fs As FileStream
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            fs = New FileStream(LPTPORT, FileMode.Open, FileAccess.Write, FileShare.Write)
            If fs.CanSeek Then fs.Seek(0, SeekOrigin.End)
        Else
            ' Se abre el puerto
            hPort = CreateFile(LPTPORT, GENERIC_WRITE, FILE_SHARE_WRITE, sec, OPEN_EXISTING, 0, 0)

            Dim myHandle As New IntPtr(hPort)
            fs = New FileStream(myHandle, FileAccess.Write)
        End If
        ZPL = New StreamWriter(fs)


        ' Everything between ^XA and ^XZ forms a single label.
        ZPL.Write("^XA") ' Inicio del documento. One-time command.

        ' ESTO ERA SIN RFID ---------------------------------------------------------------------------------
        ' Datos de la Etiqueta sin RFID --------------------------------------------------------------------------------

        ' Campos de datos definidos para acotar cada Linea de DESCRIPCION del Articulo hasta 40 caracteres.
        ZPL.Write("^FO100, 50" & "^ADN, 11, 7" & "^FD" & Linea1 & "^FS")
        ' Lines sit at x = 100 and step 35 dots down from y = 50, in font D with height 11 and
        ' width 7.
        ZPL.Write("^FO100, 85" & "^ADN, 11, 7" & "^FD" & Linea2 & "^FS")
        ZPL.Write("^FO100, 120" & "^ADN, 11, 7" & "^FD" & Linea3 & "^FS")
        ZPL.Write("^FO100, 155" & "^ADN, 11, 7" & "^FD" & Linea4 & "^FS")

        ' Codigo de Barra centrado
        ZPL.Write("^FO112, 190" & "^ADN, 11, 7")
        ZPL.Write("^BY2") ' width of a single module (1 to n dots).
        ' Code 128, 40 dots high, with the readable text printed below the bars and no UCC check
        ' digit.
        ZPL.Write("^BCN, 40, Y, N, N" & "^FD" & Codigo & "^FS")

        ZPL.Write("^XZ") ' Final del documento. One-time command.

        ' Flush must come before Close so the buffered ZPL reaches the port.
        ZPL.Flush()
        ZPL.Close()
        fs.Close()

        ' Cierra el indicado.
        If hPort <> 0 Then retval = CloseHandle(hPort)

    End Sub

End Module
