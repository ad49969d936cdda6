Option Strict Off
Option Explicit On

Imports System.Globalization
Imports System.IO
Imports System.Xml
Imports Org.BouncyCastle.Cms
Imports Org.BouncyCastle.Crypto
Imports Org.BouncyCastle.OpenSsl
Imports Org.BouncyCastle.Pkcs
Imports Org.BouncyCastle.Utilities.Collections
Imports Org.BouncyCastle.X509

''' <summary>
''' The project's client of AFIP's electronic invoice service (WSFEv1). login signs a ticket request
''' (TRA) as CMS with the certificate, sends it to WSAA through Wsaa.LoginCMSService and keeps the
''' token and sign it grants; the agrega* calls build the vouchers, autorizar sends them through the
''' wsfev1 proxy, and the other calls query the service. A call the service refuses returns False and
''' leaves the reason in ErrorDesc.
''' </summary>
Public Class BIWSFEV1

    ''' <summary>The CUIT the calls act for; it must be one that the certificate represents.</summary>
    Public CUIT As Double
    ''' <summary>Production (True) or homologation (False) addresses, from the settings.</summary>
    Public ModoProduccion As Boolean
    ''' <summary>When True, every error is also appended to wsfev1.log in the current folder.</summary>
    Public Depurar As Boolean

    Private mURL As String = ""
    Private mErrorDesc As String = ""
    Private mToken, mSign As String
    Private mTicketDe As String = ""
    Private mVenceTicket As Date
    Private mDetalles As New List(Of wsfev1.FECAEDetRequest)
    Private mRespuesta As wsfev1.FECAEResponse
    Private mConsulta As wsfev1.FECompConsResponse

    Public ReadOnly Property ErrorDesc As String
        Get
            Return mErrorDesc
        End Get
    End Property

    ''' <summary>The WSFEv1 address: the one set, else the setting of the mode.</summary>
    Public Property URL As String
        Get
            If mURL <> "" Then Return mURL
            If ModoProduccion Then Return My.MySettings.Default.LANDELIX_ar_gov_afip_servicios1_Service
            Return My.MySettings.Default.LANDELIX_ar_gov_afip_wswhomo_Service
        End Get
        Set(value As String)
            mURL = value
        End Set
    End Property

    ''' <summary>The WSAA address of the mode, from the settings.</summary>
    Public ReadOnly Property URLWSAA As String
        Get
            If ModoProduccion Then Return My.MySettings.Default.LANDELIX_ar_gov_afip_wsaa_LoginCMSService
            Return My.MySettings.Default.LANDELIX_ar_gov_afip_wsaahomo_LoginCMSService
        End Get
    End Property

#Region " WSAA "

    ''' <summary>
    ''' Signs in at WSAA. Certificado is a PKCS#12 file (.pfx/.p12) and Clave its password, or a
    ''' certificate file (PEM or DER) and Clave the path of its PEM private key. Servicio is the
    ''' service asked for ("wsfe"), or the WSAA address to use for "wsfe". A ticket still valid for the
    ''' same certificate, service and address is kept instead of asking again.
    ''' </summary>
    Public Function login(ByVal Certificado As String, ByVal Clave As String, Optional ByVal Servicio As String = "wsfe") As Boolean
        Dim DireccionWsaa As String = Me.URLWSAA
        If Servicio.StartsWith("http", StringComparison.OrdinalIgnoreCase) Then DireccionWsaa = Servicio : Servicio = "wsfe"
        Dim Ticket As String = Certificado & "|" & Servicio & "|" & DireccionWsaa
        If Ticket = mTicketDe AndAlso Now < mVenceTicket Then Return True
        Try
            Dim Ahora As DateTimeOffset = DateTimeOffset.Now
            Dim Tra As String = "<?xml version=""1.0"" encoding=""UTF-8""?><loginTicketRequest version=""1.0""><header>" &
                "<uniqueId>" & Ahora.ToUnixTimeSeconds() & "</uniqueId>" &
                "<generationTime>" & Ahora.AddMinutes(-10).ToString("yyyy-MM-ddTHH:mm:sszzz", CultureInfo.InvariantCulture) & "</generationTime>" &
                "<expirationTime>" & Ahora.AddMinutes(10).ToString("yyyy-MM-ddTHH:mm:sszzz", CultureInfo.InvariantCulture) & "</expirationTime>" &
                "</header><service>" & Servicio & "</service></loginTicketRequest>"
            Dim Wsaa As New Wsaa.LoginCMSService
            Wsaa.Url = DireccionWsaa
            Dim Respuesta As New XmlDocument
            Respuesta.LoadXml(Wsaa.loginCms(Convert.ToBase64String(FirmarCMS(Text.Encoding.UTF8.GetBytes(Tra), Certificado, Clave))))
            mToken = Respuesta.SelectSingleNode("//credentials/token").InnerText
            mSign = Respuesta.SelectSingleNode("//credentials/sign").InnerText
            mVenceTicket = DateTimeOffset.Parse(Respuesta.SelectSingleNode("//header/expirationTime").InnerText, CultureInfo.InvariantCulture).LocalDateTime
            mTicketDe = Ticket
            mErrorDesc = ""
            Return True
        Catch ex As Exception
            mTicketDe = ""
            Fallo(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>The data signed as CMS SignedData (SHA-256, content and certificate included).</summary>
    Private Shared Function FirmarCMS(ByVal Datos() As Byte, ByVal Certificado As String, ByVal Clave As String) As Byte()
        Dim Cert As X509Certificate
        Dim Llave As AsymmetricKeyParameter
        Select Case Path.GetExtension(Certificado).ToLowerInvariant()
            Case ".pfx", ".p12"
                Dim Almacen As Pkcs12Store = New Pkcs12StoreBuilder().Build()
                Using Archivo As FileStream = File.OpenRead(Certificado)
                    Almacen.Load(Archivo, Clave.ToCharArray())
                End Using
                Dim Nombre As String = Almacen.Aliases.Cast(Of String)().First(Function(a) Almacen.IsKeyEntry(a))
                Llave = Almacen.GetKey(Nombre).Key
                Cert = Almacen.GetCertificate(Nombre).Certificate
            Case Else
                Cert = New X509CertificateParser().ReadCertificate(File.ReadAllBytes(Certificado))
                Using Lector As New StreamReader(Clave)
                    Dim Leido As Object = New PemReader(Lector).ReadObject()
                    Llave = If(TypeOf Leido Is AsymmetricCipherKeyPair, CType(Leido, AsymmetricCipherKeyPair).Private, CType(Leido, AsymmetricKeyParameter))
                End Using
        End Select
        Dim Generador As New CmsSignedDataGenerator()
        Generador.AddSigner(Llave, Cert, CmsSignedGenerator.DigestSha256)
        Generador.AddCertificates(CollectionUtilities.CreateStore(New List(Of X509Certificate) From {Cert}))
        Return Generador.Generate(New CmsProcessableByteArray(Datos), True).GetEncoded()
    End Function

#End Region

#Region " WSFEv1 "

    Private Function Servicio() As wsfev1.Service
        Return New wsfev1.Service With {.Url = URL}
    End Function

    Private Function Auth() As wsfev1.FEAuthRequest
        Return New wsfev1.FEAuthRequest With {.Token = mToken, .Sign = mSign, .Cuit = CLng(CUIT)}
    End Function

    Private Sub Fallo(ByVal Texto As String)
        mErrorDesc = Texto
        If Depurar Then File.AppendAllText("wsfev1.log", Now.ToString("s") & " " & Texto & Environment.NewLine)
    End Sub

    ''' <summary>True when the answer carries errors; ErrorDesc then lists them, else it is cleared.</summary>
    Private Function ConErrores(ByVal Errores() As wsfev1.Err) As Boolean
        If Errores Is Nothing OrElse Errores.Length = 0 Then mErrorDesc = "" : Return False
        Fallo(String.Join(" // ", Errores.Select(Function(e) e.Code & ": " & e.Msg)))
        Return True
    End Function

    ''' <summary>A date as the service takes it (yyyyMMdd): a Date, yyyyMMdd text or a date text; empty for none.</summary>
    Private Shared Function FechaAfip(ByVal Fecha As Object) As String
        If Fecha Is Nothing OrElse IsDBNull(Fecha) Then Return Nothing
        If TypeOf Fecha Is Date Then Return If(CDate(Fecha) = Date.MinValue, Nothing, CDate(Fecha).ToString("yyyyMMdd", CultureInfo.InvariantCulture))
        Dim Texto As String = CStr(Fecha).Trim()
        If Texto = "" Then Return Nothing
        If Texto.Length = 8 AndAlso Texto.All(AddressOf Char.IsDigit) Then Return Texto
        Return CDate(Texto).ToString("yyyyMMdd", CultureInfo.InvariantCulture)
    End Function

    Private Function Ultimo() As wsfev1.FECAEDetRequest
        Return mDetalles(mDetalles.Count - 1)
    End Function

    Private Shared Function Sumar(Of T)(ByVal Lista() As T, ByVal Item As T) As T()
        If Lista Is Nothing Then Return New T() {Item}
        Return Lista.Concat({Item}).ToArray()
    End Function

    ''' <summary>Drops the vouchers added so far and the last answers.</summary>
    Public Sub reset()
        mDetalles.Clear()
        mRespuesta = Nothing
        mConsulta = Nothing
    End Sub

    ''' <summary>The last number authorised for the point of sale and voucher type (0 when none).</summary>
    Public Function recuperaLastCMP(ByVal PtoVta As Integer, ByVal CbteTipo As Integer, ByRef Numero As Long) As Boolean
        Try
            Dim Respuesta As wsfev1.FERecuperaLastCbteResponse = Servicio().FECompUltimoAutorizado(Auth(), PtoVta, CbteTipo)
            If ConErrores(Respuesta.Errors) Then Return False
            Numero = Respuesta.CbteNro
            Return True
        Catch ex As Exception
            Fallo(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Adds a voucher. ImpIVA and ImpTrib are the sums of the agregaIVA and agregaTributo lines added
    ''' after it. The dates may be Date values, yyyyMMdd or date texts; the service dates may be omitted.
    ''' </summary>
    Public Sub agregaFactura(ByVal Concepto As Integer, ByVal DocTipo As Integer, ByVal DocNro As Double, ByVal CbteDesde As Long, ByVal CbteHasta As Long,
                             ByVal CbteFch As Object, ByVal ImpTotal As Double, ByVal ImpTotConc As Double, ByVal ImpNeto As Double, ByVal ImpOpEx As Double,
                             Optional ByVal FchServDesde As Object = Nothing, Optional ByVal FchServHasta As Object = Nothing, Optional ByVal FchVtoPago As Object = Nothing,
                             Optional ByVal MonId As String = "PES", Optional ByVal MonCotiz As Double = 1, Optional ByVal CanMisMonExt As Boolean = False,
                             Optional ByVal CondicionIVAReceptorId As Integer = 0)
        mDetalles.Add(New wsfev1.FECAEDetRequest With {
            .Concepto = Concepto, .DocTipo = DocTipo, .DocNro = CLng(DocNro), .CbteDesde = CbteDesde, .CbteHasta = CbteHasta,
            .CbteFch = FechaAfip(CbteFch), .ImpTotal = ImpTotal, .ImpTotConc = ImpTotConc, .ImpNeto = ImpNeto, .ImpOpEx = ImpOpEx,
            .FchServDesde = FechaAfip(FchServDesde), .FchServHasta = FechaAfip(FchServHasta), .FchVtoPago = FechaAfip(FchVtoPago),
            .MonId = MonId, .MonCotiz = MonCotiz, .CanMisMonExt = If(CanMisMonExt, "S", "N"), .CondicionIVAReceptorId = CondicionIVAReceptorId})
    End Sub

    Public Sub agregaIVA(ByVal Id As Integer, ByVal BaseImp As Double, ByVal Importe As Double)
        With Ultimo()
            .Iva = Sumar(.Iva, New wsfev1.AlicIva With {.Id = Id, .BaseImp = BaseImp, .Importe = Importe})
            .ImpIVA = Math.Round(.ImpIVA + Importe, 2)
        End With
    End Sub

    Public Sub agregaTributo(ByVal Id As Short, ByVal Desc As String, ByVal BaseImp As Double, ByVal Alic As Double, ByVal Importe As Double)
        With Ultimo()
            .Tributos = Sumar(.Tributos, New wsfev1.Tributo With {.Id = Id, .Desc = Desc, .BaseImp = BaseImp, .Alic = Alic, .Importe = Importe})
            .ImpTrib = Math.Round(.ImpTrib + Importe, 2)
        End With
    End Sub

    Public Sub agregaOpcional(ByVal Id As String, ByVal Valor As String)
        With Ultimo()
            .Opcionales = Sumar(.Opcionales, New wsfev1.Opcional With {.Id = Id, .Valor = Valor})
        End With
    End Sub

    ''' <summary>Adds the voucher that a credit or debit note refers to.</summary>
    Public Sub agregaCbteAsoc(ByVal Tipo As Integer, ByVal PtoVta As Integer, ByVal Nro As Long, ByVal Cuit As Double, ByVal CbteFch As Object)
        With Ultimo()
            .CbtesAsoc = Sumar(.CbtesAsoc, New wsfev1.CbteAsoc With {.Tipo = Tipo, .PtoVta = PtoVta, .Nro = Nro, .Cuit = CLng(Cuit).ToString(), .CbteFch = FechaAfip(CbteFch)})
        End With
    End Sub

    ''' <summary>
    ''' Sends the vouchers added for authorisation (FECAESolicitar). True when the service answered
    ''' for them; each one's result is read with autorizarRespuesta. False when it refused the request.
    ''' </summary>
    Public Function autorizar(ByVal PtoVta As Integer, ByVal CbteTipo As Integer) As Boolean
        Try
            Dim Pedido As New wsfev1.FECAERequest With {
                .FeCabReq = New wsfev1.FECAECabRequest With {.CantReg = mDetalles.Count, .PtoVta = PtoVta, .CbteTipo = CbteTipo},
                .FeDetReq = mDetalles.ToArray()}
            mRespuesta = Servicio().FECAESolicitar(Auth(), Pedido)
            ConErrores(mRespuesta.Errors)
            Return mRespuesta.FeDetResp IsNot Nothing AndAlso mRespuesta.FeDetResp.Length > 0
        Catch ex As Exception
            mRespuesta = Nothing
            Fallo(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>Result (A or R), CAE and its due date of the voucher at Indice of the last autorizar.</summary>
    Public Sub autorizarRespuesta(ByVal Indice As Integer, ByRef CAE As String, ByRef CAEFchVto As Date, ByRef Resultado As String)
        Dim Detalle As wsfev1.FECAEDetResponse = mRespuesta.FeDetResp(Indice)
        CAE = Detalle.CAE
        Resultado = Detalle.Resultado
        If Detalle.CAEFchVto <> "" Then CAEFchVto = Date.ParseExact(Detalle.CAEFchVto, "yyyyMMdd", CultureInfo.InvariantCulture)
    End Sub

    ''' <summary>The same with the due date as yyyyMMdd and the observations.</summary>
    Public Sub autorizarRespuesta(ByVal Indice As Integer, ByRef CAE As String, ByRef CAEFchVto As String, ByRef Resultado As String, ByRef Observaciones As String)
        Dim Detalle As wsfev1.FECAEDetResponse = mRespuesta.FeDetResp(Indice)
        CAE = Detalle.CAE
        CAEFchVto = Detalle.CAEFchVto
        Resultado = Detalle.Resultado
        Observaciones = autorizarRespuestaObs(Indice)
    End Sub

    ''' <summary>The observations of the voucher at Indice (why it was rejected), one per line.</summary>
    Public Function autorizarRespuestaObs(ByVal Indice As Integer) As String
        If mRespuesta Is Nothing OrElse mRespuesta.FeDetResp Is Nothing Then Return mErrorDesc
        Dim Obs() As wsfev1.Obs = mRespuesta.FeDetResp(Indice).Observaciones
        If Obs Is Nothing Then Return ""
        Return String.Join(vbNewLine, Obs.Select(Function(o) o.Code & ": " & o.Msg))
    End Function

    Public Function SFResultado(ByVal Indice As Integer) As String
        Return mRespuesta.FeDetResp(Indice).Resultado
    End Function

    Public Function SFCAE(ByVal Indice As Integer) As String
        Return mRespuesta.FeDetResp(Indice).CAE
    End Function

    Public Function SFVencimiento(ByVal Indice As Integer) As String
        Return mRespuesta.FeDetResp(Indice).CAEFchVto
    End Function

    ''' <summary>
    ''' Looks up an authorised voucher (FECompConsultar). Respuesta gets the answer: ResultGet holds
    ''' the voucher, or is Nothing when the service keeps none (ErrorDesc says why).
    ''' </summary>
    Public Function CmpConsultar(ByVal CbteTipo As Integer, ByVal PtoVta As Integer, ByVal CbteNro As Long, ByRef Respuesta As wsfev1.FECompConsultaResponse) As Boolean
        Try
            Respuesta = Servicio().FECompConsultar(Auth(), New wsfev1.FECompConsultaReq With {.CbteTipo = CbteTipo, .CbteNro = CbteNro, .PtoVta = PtoVta})
            mConsulta = Respuesta.ResultGet
            Return Not ConErrores(Respuesta.Errors)
        Catch ex As Exception
            mConsulta = Nothing
            Fallo(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>The same, giving the voucher's CAE and its due date (yyyyMMdd); the voucher is then in CmpConsultarCbte.</summary>
    Public Function CmpConsultar(ByVal CbteTipo As Integer, ByVal PtoVta As Integer, ByVal CbteNro As Long, ByRef CAE As String, ByRef CAEFchVto As String) As Boolean
        Dim Respuesta As wsfev1.FECompConsultaResponse = Nothing
        If Not CmpConsultar(CbteTipo, PtoVta, CbteNro, Respuesta) Then Return False
        CAE = mConsulta.CodAutorizacion
        CAEFchVto = mConsulta.FchVto
        Return True
    End Function

    ''' <summary>The voucher found by the last CmpConsultar.</summary>
    Public ReadOnly Property CmpConsultarCbte As wsfev1.FECompConsResponse
        Get
            Return mConsulta
        End Get
    End Property

    ''' <summary>State of the service's application, database and authentication servers (FEDummy).</summary>
    Public Function DummyArca(ByRef AppServer As String, ByRef DbServer As String, ByRef AuthServer As String) As Boolean
        Try
            Dim Respuesta As wsfev1.DummyResponse = Servicio().FEDummy()
            AppServer = Respuesta.AppServer
            DbServer = Respuesta.DbServer
            AuthServer = Respuesta.AuthServer
            Return True
        Catch ex As Exception
            Fallo(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>The points of sale of the CUIT (FEParamGetPtosVenta), or Nothing with ErrorDesc.</summary>
    Public Function PuntosVentaArca() As wsfev1.PtoVenta()
        Try
            Dim Respuesta As wsfev1.FEPtoVentaResponse = Servicio().FEParamGetPtosVenta(Auth())
            If ConErrores(Respuesta.Errors) Then Return Nothing
            Return Respuesta.ResultGet
        Catch ex As Exception
            Fallo(ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>The CAEA granted for a fortnight (Periodo yyyyMM, Orden 1 or 2) and its dates.</summary>
    Public Function CAEAConsultar(ByVal Periodo As Integer, ByVal Orden As Short, ByRef CAEA As String, ByRef FchVigHasta As String, ByRef FchTopeInf As String,
                                  ByRef FchVigDesde As String, ByRef Errores As String) As Boolean
        Try
            Dim Respuesta As wsfev1.FECAEAGetResponse = Servicio().FECAEAConsultar(Auth(), Periodo, Orden)
            Errores = If(ConErrores(Respuesta.Errors), mErrorDesc, "")
            If Respuesta.ResultGet Is Nothing Then Return False
            CAEA = Respuesta.ResultGet.CAEA
            FchVigDesde = Respuesta.ResultGet.FchVigDesde
            FchVigHasta = Respuesta.ResultGet.FchVigHasta
            FchTopeInf = Respuesta.ResultGet.FchTopeInf
            Return True
        Catch ex As Exception
            Fallo(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>Informs the vouchers added as issued under the CAEA (FECAEARegInformativo); True when all were accepted.</summary>
    Public Function CAEAInformar(ByVal PtoVta As Integer, ByVal CbteTipo As Integer, ByVal CAEA As String) As Boolean
        Try
            Dim Detalles As New List(Of wsfev1.FECAEADetRequest)
            For Each Detalle As wsfev1.FECAEDetRequest In mDetalles
                Dim Informado As New wsfev1.FECAEADetRequest With {.CAEA = CAEA}
                For Each Campo As Reflection.PropertyInfo In GetType(wsfev1.FECAEDetRequest).GetProperties()
                    Campo.SetValue(Informado, Campo.GetValue(Detalle))
                Next
                Detalles.Add(Informado)
            Next
            Dim Respuesta As wsfev1.FECAEAResponse = Servicio().FECAEARegInformativo(Auth(), New wsfev1.FECAEARequest With {
                .FeCabReq = New wsfev1.FECAECabRequest With {.CantReg = Detalles.Count, .PtoVta = PtoVta, .CbteTipo = CbteTipo}, .FeDetReq = Detalles.ToArray()})
            If ConErrores(Respuesta.Errors) Then Return False
            If Respuesta.FeCabResp.Resultado = "A" Then Return True
            Fallo(String.Join(" // ", Respuesta.FeDetResp.Where(Function(d) d.Observaciones IsNot Nothing).SelectMany(Function(d) d.Observaciones).Select(Function(o) o.Code & ": " & o.Msg)))
            Return False
        Catch ex As Exception
            Fallo(ex.Message)
            Return False
        End Try
    End Function

#End Region

End Class
