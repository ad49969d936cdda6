' STAND-IN for the parts of the FEAFIPLib e-invoicing library that 002 calls and that LANDELIX does not
' hold (its WSFEv1 client is LANDELIX.BIWSFEV1): ARBA's rate registry (wsPadronARBA), AFIP's
' registration record (wsPadron), the invoice barcode image (Barcode, drawn by the served ZXing.Net)
' and the WSCDC client's settings (wscdc). The registry queries go to the addresses in the settings
' (section FEAFIPLib.Configuracion of the program's .config), answered here by stubs/Afip.

Imports System.Configuration
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Net

Namespace FEAFIPLib

    ''' <summary>The registry addresses; the program's .config points them elsewhere.</summary>
    Public NotInheritable Class Configuracion
        Inherits ApplicationSettingsBase

        Public Shared ReadOnly Property [Default] As Configuracion = CType(Synchronized(New Configuracion()), Configuracion)

        <ApplicationScopedSetting(), DefaultSettingValue("https://dfe.arba.gov.ar/DomicilioElectronico/SeguridadCliente/dfeServicioConsulta.do")>
        Public ReadOnly Property PadronARBA As String
            Get
                Return CStr(Me("PadronARBA"))
            End Get
        End Property

        <ApplicationScopedSetting(), DefaultSettingValue("https://dfe.test.arba.gov.ar/DomicilioElectronico/SeguridadCliente/dfeServicioConsulta.do")>
        Public ReadOnly Property PadronARBAPrueba As String
            Get
                Return CStr(Me("PadronARBAPrueba"))
            End Get
        End Property

        <ApplicationScopedSetting(), DefaultSettingValue("https://seti.afip.gob.ar/padron-puc-constancia-internet/ConsultaConstanciaAction.do")>
        Public ReadOnly Property Constancia As String
            Get
                Return CStr(Me("Constancia"))
            End Get
        End Property
    End Class

    ''' <summary>The rates ARBA gives a contributor for a period.</summary>
    Public Class RespuestaAlicuota
        Public AlicuotaPercepcion As Double
        Public AlicuotaRetencion As Double
        Public GrupoPercepcion As String
        Public GrupoRetencion As String
    End Class

    ''' <summary>ARBA's perception and retention rates of a CUIT (ConsultaAlicuota, dates yyyyMMdd).</summary>
    Public Class wsPadronARBA
        Public User As String
        Public Password As String
        Public ModoProduccion As Boolean
        Public ErrorDesc As String = ""
        Public ConsultaAlicuotaRespuesta As RespuestaAlicuota

        Public Function ConsultaAlicuota(ByVal FechaDesde As String, ByVal FechaHasta As String, ByVal Cuit As Double) As Boolean
            ConsultaAlicuotaRespuesta = Nothing
            Try
                Dim Respuesta As XElement
                Using Cliente As New WebClient()
                    Dim Campos As New Specialized.NameValueCollection From {
                        {"user", User}, {"password", Password}, {"fechaDesde", FechaDesde}, {"fechaHasta", FechaHasta}, {"cuit", CLng(Cuit).ToString()}}
                    Respuesta = XElement.Parse(Text.Encoding.UTF8.GetString(Cliente.UploadValues(If(ModoProduccion, Configuracion.Default.PadronARBA, Configuracion.Default.PadronARBAPrueba), Campos)))
                End Using
                If Respuesta.Name.LocalName = "DFEError" Then
                    ErrorDesc = Respuesta.Element("codigoError").Value & ": " & Respuesta.Element("mensajeError").Value
                    Return False
                End If
                Dim Contribuyente As XElement = Respuesta.Descendants("contribuyente").First()
                ConsultaAlicuotaRespuesta = New RespuestaAlicuota With {
                    .AlicuotaPercepcion = Double.Parse(Contribuyente.Element("alicuotaPercepcion").Value.Replace(",", "."), Globalization.CultureInfo.InvariantCulture),
                    .AlicuotaRetencion = Double.Parse(Contribuyente.Element("alicuotaRetencion").Value.Replace(",", "."), Globalization.CultureInfo.InvariantCulture),
                    .GrupoPercepcion = Contribuyente.Element("grupoPercepcion").Value, .GrupoRetencion = Contribuyente.Element("grupoRetencion").Value}
                ErrorDesc = ""
                Return True
            Catch ex As Exception
                ErrorDesc = ex.Message
                Return False
            End Try
        End Function
    End Class

    ''' <summary>AFIP's registration record (constancia de inscripción) of a CUIT, saved as a PDF file.</summary>
    Public Class wsPadron
        Public ErrorDesc As String = ""

        Public Function descargarConstancia(ByVal Cuit As Double, ByVal Archivo As String) As Boolean
            Try
                Using Cliente As New WebClient()
                    File.WriteAllBytes(Archivo, Cliente.DownloadData(Configuracion.Default.Constancia & "?cuit=" & CLng(Cuit)))
                End Using
                ErrorDesc = ""
                Return True
            Catch ex As WebException When ex.Response IsNot Nothing
                Using Lector As New StreamReader(ex.Response.GetResponseStream())
                    ErrorDesc = Lector.ReadToEnd()
                End Using
                Return False
            Catch ex As Exception
                ErrorDesc = ex.Message
                Return False
            End Try
        End Function
    End Class

    ''' <summary>
    ''' The barcode printed on an electronic invoice: CUIT, voucher type (3 digits), point of sale (5),
    ''' CAE, its due date (yyyyMMdd) and a check digit, as interleaved 2 of 5, saved as a BMP image.
    ''' </summary>
    Public Class Barcode
        Public TamanioFuente As Integer = 10

        Public Function GenerarCodigo(ByVal Cuit As Double, ByVal TipoComprobante As Integer, ByVal PuntoVenta As Integer, ByVal Cae As String, ByVal VtoCae As String, ByVal Archivo As String) As Boolean
            Dim Codigo As String = CLng(Cuit).ToString() & TipoComprobante.ToString("000") & PuntoVenta.ToString("00000") & Cae & VtoCae
            Dim Impares, Pares As Integer
            For i As Integer = 0 To Codigo.Length - 1
                If i Mod 2 = 0 Then Impares += CInt(Codigo.Substring(i, 1)) Else Pares += CInt(Codigo.Substring(i, 1))
            Next
            Codigo &= ((10 - (Impares * 3 + Pares) Mod 10) Mod 10).ToString()
            Dim Escritor As New ZXing.BarcodeWriter With {
                .Format = ZXing.BarcodeFormat.ITF,
                .Options = New ZXing.Common.EncodingOptions With {.Height = 60, .Margin = 10, .PureBarcode = False},
                .Renderer = New ZXing.Rendering.BitmapRenderer With {.TextFont = New Drawing.Font("Arial", TamanioFuente)}}
            Using Imagen As Drawing.Bitmap = Escritor.Write(Codigo)
                Imagen.Save(Archivo, ImageFormat.Bmp)
            End Using
            Return True
        End Function
    End Class

    ''' <summary>The settings of the WSCDC client that 002 sets; the calls go through LANDELIX.serviceReference1.</summary>
    Public Class wscdc
        Public Depurar As Boolean
        Public CUIT As Double
        Public URL As String
    End Class

End Namespace
