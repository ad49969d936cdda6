' STAND-IN for AFIP's web services, which can't be had here. It answers over HTTP on 127.0.0.1 the
' SOAP operations that LANDELIX (BIWSFEV1, its wsfev1, Wsaa and serviceReference1 proxies) and 002's
' registry queries call:
'   WSAA    loginCms: checks the CMS signature of the ticket request and grants a ticket (token, sign)
'           for the CUIT named in the certificate's serialNumber ("CUIT nnnnnnnnnnn").
'   WSFEv1  FEDummy, FECompUltimoAutorizado, FECAESolicitar, FECompConsultar, FEParamGetPtosVenta,
'           FECAEAConsultar, FECAEARegInformativo (Wsfe.vb).
'   WSCDC   ComprobanteConstatar, ComprobanteDummy (Wsfe.vb).
'   Padron  ARBA's rate query and AFIP's registration record (Padron.vb).
' It keeps the vouchers it authorised in an XML file, accepts a voucher only as the next number of its
' type and point of sale, and answers queries and checks from what it keeps. Written from AFIP's public
' service descriptions; a stand-in, not AFIP.
' Start: mono Afip.exe [port] [data file]   (defaults 8089 and afip-datos.xml in the current folder)

Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Security.Cryptography
Imports System.Security.Cryptography.Pkcs
Imports System.Text

Module Afip

    Friend ReadOnly Soap As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
    Friend ReadOnly NsWsaa As XNamespace = "http://wsaa.view.sua.dvadac.desein.afip.gov"
    Friend ReadOnly Invariante As CultureInfo = CultureInfo.InvariantCulture
    ''' <summary>Key of this run's ticket signatures: a ticket is good only for the run that granted it.</summary>
    Private ReadOnly ClaveTickets() As Byte = Guid.NewGuid().ToByteArray()

    Sub Main(ByVal Argumentos() As String)
        Dim Puerto As Integer = If(Argumentos.Length > 0, CInt(Argumentos(0)), 8089)
        Wsfe.Abrir(If(Argumentos.Length > 1, Argumentos(1), "afip-datos.xml"))
        Padron.Abrir(If(Argumentos.Length > 2, Argumentos(2), "padron.xml"))
        Dim Oyente As New HttpListener()
        Oyente.Prefixes.Add("http://127.0.0.1:" & Puerto & "/")
        Oyente.Start()
        Console.WriteLine("AFIP stand-in listening on http://127.0.0.1:" & Puerto & "/")
        Do
            Dim Contexto As HttpListenerContext = Oyente.GetContext()
            Try
                Atender(Contexto)
            Catch ex As Exception
                Console.WriteLine(ex.ToString())
            End Try
        Loop
    End Sub

    Private Sub Atender(ByVal Contexto As HttpListenerContext)
        Dim Pedido As String
        Using Lector As New StreamReader(Contexto.Request.InputStream, Encoding.UTF8)
            Pedido = Lector.ReadToEnd()
        End Using
        Dim Estado As Integer = 200
        Dim Tipo As String = "text/xml; charset=utf-8"
        Dim Respuesta() As Byte
        If Padron.Atiende(Contexto.Request, Pedido, Respuesta, Tipo, Estado) Then
        Else
            Dim Operacion As XElement = XDocument.Parse(Pedido).Root.Element(Soap + "Body").Elements().First()
            Dim Cuerpo As XElement
            Try
                Select Case Operacion.Name.LocalName
                    Case "loginCms" : Cuerpo = New XElement(NsWsaa + "loginCmsResponse", New XElement(NsWsaa + "loginCmsReturn", LoginCms(Operacion.Value)))
                    Case "ComprobanteConstatar", "ComprobanteDummy" : Cuerpo = Wsfe.Wscdc(Operacion)
                    Case Else : Cuerpo = Wsfe.Atender(Operacion)
                End Select
            Catch ex As SoapFalla
                Estado = 500
                Cuerpo = New XElement(Soap + "Fault", New XElement("faultcode", ex.Codigo), New XElement("faultstring", ex.Message))
            End Try
            Respuesta = Encoding.UTF8.GetBytes(New XDocument(New XElement(Soap + "Envelope", New XAttribute(XNamespace.Xmlns + "soap", Soap), New XElement(Soap + "Body", Cuerpo))).ToString(SaveOptions.DisableFormatting))
        End If
        Contexto.Response.StatusCode = Estado
        Contexto.Response.ContentType = Tipo
        Contexto.Response.ContentLength64 = Respuesta.Length
        Contexto.Response.OutputStream.Write(Respuesta, 0, Respuesta.Length)
        Contexto.Response.Close()
    End Sub

    ''' <summary>A SOAP fault, as WSAA answers a request it refuses.</summary>
    Friend Class SoapFalla
        Inherits Exception
        Public ReadOnly Codigo As String
        Public Sub New(ByVal Codigo As String, ByVal Texto As String)
            MyBase.New(Texto)
            Me.Codigo = Codigo
        End Sub
    End Class

    ''' <summary>The text of a child element by its local name, or "" when it is absent.</summary>
    Friend Function Valor(ByVal Elemento As XElement, ByVal Nombre As String) As String
        If Elemento Is Nothing Then Return ""
        Dim Hijo As XElement = Elemento.Elements().FirstOrDefault(Function(e) e.Name.LocalName = Nombre)
        Return If(Hijo Is Nothing, "", Hijo.Value.Trim())
    End Function

    Friend Function Hijo(ByVal Elemento As XElement, ByVal Nombre As String) As XElement
        Return Elemento.Elements().FirstOrDefault(Function(e) e.Name.LocalName = Nombre)
    End Function

    Friend Function Numero(ByVal Texto As String) As Double
        Return If(Texto = "", 0, Double.Parse(Texto, Invariante))
    End Function

#Region " WSAA "

    ''' <summary>
    ''' Checks the CMS: a valid signature over a ticket request (TRA) for a known service, within its
    ''' times, by a certificate naming a CUIT. Answers a loginTicketResponse with a ticket of 12 hours.
    ''' </summary>
    Private Function LoginCms(ByVal Cms As String) As String
        Dim Firmado As New SignedCms()
        Try
            Firmado.Decode(Convert.FromBase64String(Cms))
            Firmado.CheckSignature(True)
        Catch ex As Exception
            Throw New SoapFalla("ns1:cms.bad", "El CMS no es valido: " & ex.Message)
        End Try
        Dim Tra As XElement = XElement.Parse(Encoding.UTF8.GetString(Firmado.ContentInfo.Content))
        Dim Servicio As String = Valor(Tra, "service")
        If Servicio <> "wsfe" AndAlso Servicio <> "wscdc" Then Throw New SoapFalla("ns1:coe.notAuthorized", "Computador no autorizado a acceder al servicio " & Servicio)
        Dim Ahora As DateTimeOffset = DateTimeOffset.Now
        Dim Encabezado As XElement = Hijo(Tra, "header")
        If DateTimeOffset.Parse(Valor(Encabezado, "generationTime"), Invariante) > Ahora.AddMinutes(5) OrElse
           DateTimeOffset.Parse(Valor(Encabezado, "expirationTime"), Invariante) < Ahora Then
            Throw New SoapFalla("ns1:wsaa.invalidTime", "El tiempo de generacion o expiracion del TRA no es valido")
        End If
        Dim Sujeto As String = Firmado.SignerInfos(0).Certificate.Subject
        Dim Cuit As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(Sujeto, "CUIT (\d{11})")
        If Not Cuit.Success Then Throw New SoapFalla("ns1:cms.cert.untrusted", "El certificado no indica CUIT: " & Sujeto)
        Dim Vence As DateTimeOffset = Ahora.AddHours(12)
        Dim Sso As New XElement("sso", New XAttribute("version", "2.0"),
                New XElement("id", New XAttribute("unique_id", Guid.NewGuid().ToString("N")), New XAttribute("gen_time", Ahora.ToUnixTimeSeconds()), New XAttribute("exp_time", Vence.ToUnixTimeSeconds())),
                New XElement("operation", New XAttribute("type", "login"), New XAttribute("value", "granted"),
                    New XElement("login", New XAttribute("service", Servicio), New XAttribute("uid", Sujeto), New XAttribute("authmethod", "cms"),
                        New XElement("relations", New XElement("relation", New XAttribute("key", Cuit.Groups(1).Value), New XAttribute("reltype", "4"))))))
        Dim Token As String = Convert.ToBase64String(Encoding.UTF8.GetBytes(Sso.ToString(SaveOptions.DisableFormatting)))
        Return New XElement("loginTicketResponse", New XAttribute("version", "1.0"),
            New XElement("header", New XElement("source", "CN=wsaa, O=AFIP, C=AR"), New XElement("destination", Sujeto),
                New XElement("uniqueId", Valor(Encabezado, "uniqueId")),
                New XElement("generationTime", Ahora.ToString("yyyy-MM-ddTHH:mm:sszzz", Invariante)),
                New XElement("expirationTime", Vence.ToString("yyyy-MM-ddTHH:mm:sszzz", Invariante))),
            New XElement("credentials", New XElement("token", Token), New XElement("sign", Firma(Token)))).ToString(SaveOptions.DisableFormatting)
    End Function

    Private Function Firma(ByVal Token As String) As String
        Using Hmac As New HMACSHA256(ClaveTickets)
            Return Convert.ToBase64String(Hmac.ComputeHash(Encoding.UTF8.GetBytes(Token)))
        End Using
    End Function

    ''' <summary>
    ''' Checks the Auth element of a call: a ticket this run granted, for the service, not expired, and
    ''' naming the CUIT the call acts for. Returns "" or the reason to refuse it.
    ''' </summary>
    Friend Function ValidarTicket(ByVal Auth As XElement, ByVal Servicio As String) As String
        Dim Token As String = Valor(Auth, "Token")
        If Token = "" OrElse Valor(Auth, "Sign") <> Firma(Token) Then Return "ValidacionDeToken: No se corresponde token con firma"
        Dim Sso As XElement = XElement.Parse(Encoding.UTF8.GetString(Convert.FromBase64String(Token)))
        If CLng(Sso.Element("id").Attribute("exp_time").Value) < DateTimeOffset.Now.ToUnixTimeSeconds() Then Return "ValidacionDeToken: No validaron las fechas del token GenTime, ExpTime, NowUTC"
        Dim Login As XElement = Sso.Element("operation").Element("login")
        If Login.Attribute("service").Value <> Servicio Then Return "ValidacionDeToken: El token no corresponde al servicio " & Servicio
        Dim Cuit As String = Valor(Auth, "Cuit")
        If Not Login.Descendants("relation").Any(Function(r) r.Attribute("key").Value = Cuit) Then Return "ValidacionDeToken: No aparecio CUIT en lista de relaciones: " & Cuit
        Return ""
    End Function

#End Region

End Module
