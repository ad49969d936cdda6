' Stand-in for qr2.exe, the outside program that LanraTro starts to draw the QR code of an
' electronic invoice (KRN_FacturacionElectronica.GENERAR_QR): it reads [FE] QRSEC, the AFIP QR
' address that LanraTro has just written to the config.ini beside it, and writes that code as
' qr.jpg in the same folder, which LanraTro waits for and puts on the invoice. ZXing.Net draws it.

Module Qr2

    Sub Main()
        Dim carpeta As String = AppDomain.CurrentDomain.BaseDirectory
        Dim texto As String = LeerIni(Path.Combine(carpeta, "config.ini"), "FE", "QRSEC")
        If String.IsNullOrEmpty(texto) Then Return
        Dim escritor As New ZXing.BarcodeWriter With {
            .Format = ZXing.BarcodeFormat.QR_CODE,
            .Options = New ZXing.QrCode.QrCodeEncodingOptions With {.Width = 300, .Height = 300, .Margin = 2}}
        ' Written aside and then renamed, so that LanraTro never reads half an image.
        Dim temporal As String = Path.Combine(carpeta, "qr.jpg.tmp")
        Using imagen As Drawing.Bitmap = escritor.Write(texto)
            imagen.Save(temporal, Drawing.Imaging.ImageFormat.Jpeg)
        End Using
        File.Delete(Path.Combine(carpeta, "qr.jpg"))
        File.Move(temporal, Path.Combine(carpeta, "qr.jpg"))
    End Sub

    ''' <summary>The value of a key in a section of an INI file, or Nothing.</summary>
    Private Function LeerIni(ByVal archivo As String, ByVal seccion As String, ByVal clave As String) As String
        If Not File.Exists(archivo) Then Return Nothing
        Dim bEnSeccion As Boolean = False
        For Each linea As String In File.ReadAllLines(archivo, Text.Encoding.Default)
            Dim s As String = linea.Trim
            If s.StartsWith("[") Then
                bEnSeccion = String.Equals(s.Trim("["c, "]"c).Trim, seccion, StringComparison.OrdinalIgnoreCase)
            ElseIf bEnSeccion AndAlso s.Contains("=") AndAlso String.Equals(s.Substring(0, s.IndexOf("="c)).Trim, clave, StringComparison.OrdinalIgnoreCase) Then
                Return s.Substring(s.IndexOf("="c) + 1).Trim
            End If
        Next
        Return Nothing
    End Function

End Module
