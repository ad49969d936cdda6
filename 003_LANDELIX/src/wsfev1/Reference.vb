Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsfev1

    ''' <summary>
    ''' SOAP client of AFIP's electronic invoice service WSFEv1 (namespace http://ar.gov.afip.dif.FEV1/),
    ''' with the operations that BIWSFEV1 calls. The endpoint is read from the settings at construction
    ''' (homologation); BIWSFEV1 sets Url for production.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Web.Services.WebServiceBindingAttribute(Name:="ServiceSoap", [Namespace]:="http://ar.gov.afip.dif.FEV1/")>
    Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Homologation is the default here, but BIWSFEV1 builds a new Service for each call and
        ''' assigns its own URL property, which gives the production setting when ModoProduccion is
        ''' True.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.LANDELIX_ar_gov_afip_wswhomo_Service
        End Sub

        ''' <summary>
        ''' Literal use with wrapped parameters makes the body one element named after the
        ''' operation, with each parameter a child element named like the VB parameter, so renaming
        ''' Auth or FeCAEReq changes the XML sent.
        ''' </summary>
        <SoapDocumentMethod("http://ar.gov.afip.dif.FEV1/FECAESolicitar", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
        Public Function FECAESolicitar(ByVal Auth As FEAuthRequest, ByVal FeCAEReq As FECAERequest) As <XmlElement("FECAESolicitarResult")> FECAEResponse
            ' Invoke serialises the arguments in array order and returns the deserialised outputs
            ' with the return value at index 0, read from the FECAESolicitarResult element.
            Return CType(Me.Invoke("FECAESolicitar", New Object() {Auth, FeCAEReq})(0), FECAEResponse)
        End Function

        <SoapDocumentMethod("http://ar.gov.afip.dif.FEV1/FECompUltimoAutorizado", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
        Public Function FECompUltimoAutorizado(ByVal Auth As FEAuthRequest, ByVal PtoVta As Integer, ByVal CbteTipo As Integer) As <XmlElement("FECompUltimoAutorizadoResult")> FERecuperaLastCbteResponse
            ' PtoVta and CbteTipo travel as separate int elements beside Auth; BIWSFEV1 copies the
            ' returned CbteNro into its Long output.
            Return CType(Me.Invoke("FECompUltimoAutorizado", New Object() {Auth, PtoVta, CbteTipo})(0), FERecuperaLastCbteResponse)
        End Function

        <SoapDocumentMethod("http://ar.gov.afip.dif.FEV1/FECompConsultar", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
        Public Function FECompConsultar(ByVal Auth As FEAuthRequest, ByVal FeCompConsReq As FECompConsultaReq) As <XmlElement("FECompConsultarResult")> FECompConsultaResponse
            ' The string passed to Invoke must match this method's name, because that is how the
            ' attribute above is found.
            Return CType(Me.Invoke("FECompConsultar", New Object() {Auth, FeCompConsReq})(0), FECompConsultaResponse)
        End Function

        <SoapDocumentMethod("http://ar.gov.afip.dif.FEV1/FEDummy", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
        Public Function FEDummy() As <XmlElement("FEDummyResult")> DummyResponse
            ' An empty argument array: FEDummy sends no Auth, so DummyArca works before any WSAA
            ' login.
            Return CType(Me.Invoke("FEDummy", New Object(-1) {})(0), DummyResponse)
        End Function

        <SoapDocumentMethod("http://ar.gov.afip.dif.FEV1/FEParamGetPtosVenta", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
        Public Function FEParamGetPtosVenta(ByVal Auth As FEAuthRequest) As <XmlElement("FEParamGetPtosVentaResult")> FEPtoVentaResponse
            ' Only the ticket is sent; the Cuit inside it decides whose points of sale come back.
            Return CType(Me.Invoke("FEParamGetPtosVenta", New Object() {Auth})(0), FEPtoVentaResponse)
        End Function

        <SoapDocumentMethod("http://ar.gov.afip.dif.FEV1/FECAEAConsultar", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
        Public Function FECAEAConsultar(ByVal Auth As FEAuthRequest, ByVal Periodo As Integer, ByVal Orden As Short) As <XmlElement("FECAEAConsultarResult")> FECAEAGetResponse
            ' Orden is declared Short, so it is serialised as a short integer element; Periodo is
            ' a yyyyMM number held as an Integer.
            Return CType(Me.Invoke("FECAEAConsultar", New Object() {Auth, Periodo, Orden})(0), FECAEAGetResponse)
        End Function

        <SoapDocumentMethod("http://ar.gov.afip.dif.FEV1/FECAEARegInformativo", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
        Public Function FECAEARegInformativo(ByVal Auth As FEAuthRequest, ByVal FeCAEARegInfReq As FECAEARequest) As <XmlElement("FECAEARegInformativoResult")> FECAEAResponse
            Return CType(Me.Invoke("FECAEARegInformativo", New Object() {Auth, FeCAEARegInfReq})(0), FECAEAResponse)
        End Function
    End Class

    ''' <summary>Ticket of access granted by WSAA, and the CUIT it acts for.</summary>
    <Serializable(), XmlType([Namespace]:="http://ar.gov.afip.dif.FEV1/")>
    Public Class FEAuthRequest
        ''' <summary>
        ''' Token and Sign are the credentials parsed from the WSAA login answer; they are Nothing
        ''' until a login succeeds, and Auth sends whatever is held.
        ''' </summary>
        Public Property Token As String
        Public Property Sign As String
        ''' <summary>
        ''' Cuit is a Long because BIWSFEV1 keeps it as a Double and converts with CLng, which
        ''' rounds any fraction.
        ''' </summary>
        Public Property Cuit As Long
    End Class

    <Serializable(), XmlType([Namespace]:="http://ar.gov.afip.dif.FEV1/")>
    Public Class FECAERequest
        ''' <summary>
        ''' BIWSFEV1 sets CantReg from the same list count it turns into FeDetReq, so both agree,
        ''' including zero when nothing was added.
        ''' </summary>
        Public Property FeCabReq As FECAECabRequest
        Public Property FeDetReq As FECAEDetRequest()
    End Class

    <Serializable(), XmlType([Namespace]:="http://ar.gov.afip.dif.FEV1/")>
    Public Class FECAECabRequest
        ''' <summary>
        ''' PtoVta and CbteTipo here apply to all details, as the detail type carries neither.
        ''' </summary>
        Public Property CantReg As Integer
        Public Property PtoVta As Integer
        Public Property CbteTipo As Integer
    End Class

    ''' <summary>
    ''' One voucher (or a run of numbers CbteDesde..CbteHasta) to authorise. Dates are yyyyMMdd;
    ''' FchServDesde, FchServHasta and FchVtoPago go only with services (Concepto 2 or 3).
    ''' </summary>
    <Serializable(), XmlType([Namespace]:="http://ar.gov.afip.dif.FEV1/")>
    Public Class FECAEDetRequest
        Public Property Concepto As Integer
        Public Property DocTipo As Integer
        ''' <summary>
        ''' DocNro is a Long filled with CLng from agregaFactura's Double argument.
        ''' </summary>
        Public Property DocNro As Long
        ''' <summary>
        ''' For a single voucher both hold the same number, for example 15 and 15.
        ''' </summary>
        Public Property CbteDesde As Long
        Public Property CbteHasta As Long
        ''' <summary>
        ''' Date strings come from FechaAfip, which gives Nothing for a missing date; the serialiser
        ''' leaves a Nothing string out of the XML rather than sending it empty.
        ''' </summary>
        Public Property CbteFch As String
        Public Property ImpTotal As Double
        Public Property ImpTotConc As Double
        Public Property ImpNeto As Double
        Public Property ImpOpEx As Double
        ''' <summary>
        ''' ImpTrib and ImpIVA start at 0 and grow with each agregaTributo or agregaIVA call on the
        ''' last voucher, rounded to 2 decimals each time: IVA lines of 21 and 10.5 give 31.5.
        ''' </summary>
        Public Property ImpTrib As Double
        Public Property ImpIVA As Double
        Public Property FchServDesde As String
        Public Property FchServHasta As String
        Public Property FchVtoPago As String
        Public Property MonId As String
        Public Property MonCotiz As Double
        ''' <summary>
        ''' CanMisMonExt is a one-letter text, S or N, mapped from agregaFactura's Boolean.
        ''' </summary>
        Public Property CanMisMonExt As String
        Public Property CondicionIVAReceptorId As Integer
        ''' <summary>
        ''' These arrays stay Nothing until the first matching agrega call; Sumar then makes a
        ''' one-item array and copies it with one more item on each later call, keeping call order.
        ''' </summary>
        Public Property CbtesAsoc As CbteAsoc()
        Public Property Tributos As Tributo()
        Public Property Iva As AlicIva()
        Public Property Opcionales As Opcional()
    End Class

    <Serializable(), XmlType([Namespace]:="http://ar.gov.afip.dif.FEV1/")>
    Public Class CbteAsoc
        ''' <summary>
        ''' Cuit is text here, built from a Long, and CbteFch goes through FechaAfip like the other
        ''' dates.
        ''' </summary>
        Public Property Tipo As Integer
        Public Property PtoVta As Integer
        Public Property Nro As Long
        Public Property Cuit As String
        Public Property CbteFch As String
    End Class

    <Serializable(), XmlType([Namespace]:="http://ar.gov.afip.dif.FEV1/")>
    Public Class Tributo
        ''' <summary>
        ''' Tributo's Id is Short while AlicIva's is Integer, matching the types agregaTributo and
        ''' agregaIVA take.
        ''' </summary>
        Public Property Id As Short
        Public Property Desc As String
        Public Property BaseImp As Double
        Public Property Alic As Double
        Public Property Importe As Double
    End Class

    <Serializable(), XmlType([Namespace]:="http://ar.gov.afip.dif.FEV1/")>
    Public Class AlicIva
        Public Property Id As Integer
        Public Property BaseImp As Double
        Public Property Importe As Double
    End Class

    <Serializable(), XmlType([Namespace]:="http://ar.gov.afip.dif.FEV1/")>
    Public Class Opcional
        Public Property Id As String
        Public Property Valor As String
    End Class

    ''' <summary>Answer of FECAESolicitar: the header result and one detail per voucher sent.</summary>
    <Serializable(), XmlType([Namespace]:="http://ar.gov.afip.dif.FEV1/")>
    Public Class FECAEResponse
        Public Property FeCabResp As FECAECabResponse
        ''' <summary>
        ''' autorizar returns True only when FeDetResp holds at least one entry, and the
        ''' autorizarRespuesta overloads index into it by the position in which each voucher was
        ''' added.
        ''' </summary>
        Public Property FeDetResp As FECAEDetResponse()
        Public Property Events As Evt()
        ''' <summary>
        ''' Errors being Nothing or empty is what ConErrores treats as success.
        ''' </summary>
        Public Property Errors As Err()
    End Class

    <Serializable(), XmlType([Namespace]:="http://ar.gov.afip.dif.FEV1/")>
    Public Class FECAECabResponse
        Public Property Cuit As Long
        Public Property PtoVta As Integer
        Public Property CbteTipo As Integer
        Public Property FchProceso As String
        Public Property CantReg As Integer
        ''' <summary>
        ''' CAEAInformar compares this header Resultado with A to decide that every voucher was
        ''' accepted.
        ''' </summary>
        Public Property Resultado As String
        Public Property Reproceso As String
    End Class

    ''' <summary>Result of one voucher: A (approved, with CAE and CAEFchVto yyyyMMdd) or R (rejected, see Observaciones).</summary>
    <Serializable(), XmlType([Namespace]:="http://ar.gov.afip.dif.FEV1/")>
    Public Class FECAEDetResponse
        Public Property Concepto As Integer
        Public Property DocTipo As Integer
        Public Property DocNro As Long
        Public Property CbteDesde As Long
        Public Property CbteHasta As Long
        Public Property CbteFch As String
        ''' <summary>
        ''' autorizarRespuesta copies Resultado and CAE as they come, so the caller must check
        ''' Resultado before using CAE.
        ''' </summary>
        Public Property Resultado As String
        Public Property Observaciones As Obs()
        Public Property CAE As String
        ''' <summary>
        ''' CAEFchVto is parsed with ParseExact yyyyMMdd only when non-empty; otherwise the caller's
        ''' Date output is left unchanged.
        ''' </summary>
        Public Property CAEFchVto As String
    End Class

    <Serializable(), XmlType([Namespace]:="http://ar.gov.afip.dif.FEV1/")>
    Public Class Obs
        ''' <summary>
        ''' ConErrores formats these as Code: Msg joined by ' // ', for example 1: a // 2: b, while
        ''' observations are joined one per line.
        ''' </summary>
        Public Property Code As Integer
        Public Property Msg As String
    End Class

    <Serializable(), XmlType([Namespace]:="http://ar.gov.afip.dif.FEV1/")>
    Public Class Err
        Public Property Code As Integer
        Public Property Msg As String
    End Class

    <Serializable(), XmlType([Namespace]:="http://ar.gov.afip.dif.FEV1/")>
    Public Class Evt
        Public Property Code As Integer
        Public Property Msg As String
    End Class

    <Serializable(), XmlType([Namespace]:="http://ar.gov.afip.dif.FEV1/")>
    Public Class FERecuperaLastCbteResponse
        Public Property PtoVta As Integer
        Public Property CbteTipo As Integer
        Public Property CbteNro As Integer
        Public Property Errors As Err()
        Public Property Events As Evt()
    End Class

    <Serializable(), XmlType([Namespace]:="http://ar.gov.afip.dif.FEV1/")>
    Public Class FECompConsultaReq
        Public Property CbteTipo As Integer
        Public Property CbteNro As Long
        Public Property PtoVta As Integer
    End Class

    ''' <summary>Answer of FECompConsultar: the voucher as it was authorised, or Errors when none is kept.</summary>
    <Serializable(), XmlType([Namespace]:="http://ar.gov.afip.dif.FEV1/")>
    Public Class FECompConsultaResponse
        ''' <summary>
        ''' BIWSFEV1 keeps ResultGet as the last consulted voucher; it is Nothing when the service
        ''' holds none.
        ''' </summary>
        Public Property ResultGet As FECompConsResponse
        Public Property Errors As Err()
        Public Property Events As Evt()
    End Class

    <Serializable(), XmlType([Namespace]:="http://ar.gov.afip.dif.FEV1/")>
    Public Class FECompConsResponse
        Inherits FECAEDetRequest
        ''' <summary>
        ''' Through its base the consulted voucher carries every detail field; CodAutorizacion is
        ''' its CAE and FchVto the CAE due date, which CmpConsultar returns.
        ''' </summary>
        Public Property Resultado As String
        Public Property CodAutorizacion As String
        Public Property EmisionTipo As String
        Public Property FchVto As String
        Public Property FchProceso As String
        Public Property Observaciones As Obs()
        Public Property PtoVta As Integer
        Public Property CbteTipo As Integer
    End Class

    <Serializable(), XmlType([Namespace]:="http://ar.gov.afip.dif.FEV1/")>
    Public Class DummyResponse
        Public Property AppServer As String
        Public Property DbServer As String
        Public Property AuthServer As String
    End Class

    <Serializable(), XmlType([Namespace]:="http://ar.gov.afip.dif.FEV1/")>
    Public Class FEPtoVentaResponse
        Public Property ResultGet As PtoVenta()
        Public Property Errors As Err()
        Public Property Events As Evt()
    End Class

    <Serializable(), XmlType([Namespace]:="http://ar.gov.afip.dif.FEV1/")>
    Public Class PtoVenta
        Public Property Nro As Integer
        Public Property EmisionTipo As String
        Public Property Bloqueado As String
        Public Property FchBaja As String
    End Class

    <Serializable(), XmlType([Namespace]:="http://ar.gov.afip.dif.FEV1/")>
    Public Class FECAEAGetResponse
        ''' <summary>
        ''' When ResultGet is Nothing, CAEAConsultar returns False even if Errors is empty.
        ''' </summary>
        Public Property ResultGet As FECAEAGet
        Public Property Errors As Err()
        Public Property Events As Evt()
    End Class

    ''' <summary>An anticipated authorisation code (CAEA) of a fortnight: Periodo yyyyMM, Orden 1 or 2.</summary>
    <Serializable(), XmlType([Namespace]:="http://ar.gov.afip.dif.FEV1/")>
    Public Class FECAEAGet
        Public Property CAEA As String
        Public Property Periodo As Integer
        Public Property Orden As Short
        Public Property FchVigDesde As String
        Public Property FchVigHasta As String
        Public Property FchTopeInf As String
        Public Property FchProceso As String
        Public Property Observaciones As Obs()
    End Class

    <Serializable(), XmlType([Namespace]:="http://ar.gov.afip.dif.FEV1/")>
    Public Class FECAEARequest
        Public Property FeCabReq As FECAECabRequest
        Public Property FeDetReq As FECAEADetRequest()
    End Class

    <Serializable(), XmlType([Namespace]:="http://ar.gov.afip.dif.FEV1/")>
    Public Class FECAEADetRequest
        Inherits FECAEDetRequest
        ''' <summary>
        ''' CAEAInformar copies each property listed by reflection over FECAEDetRequest, a list
        ''' without CAEA, so the CAEA set in the initializer is kept.
        ''' </summary>
        Public Property CAEA As String
    End Class

    <Serializable(), XmlType([Namespace]:="http://ar.gov.afip.dif.FEV1/")>
    Public Class FECAEAResponse
        Public Property FeCabResp As FECAECabResponse
        ''' <summary>
        ''' When the header result is not A, the observations of all details are joined into
        ''' ErrorDesc; details without observations are skipped.
        ''' </summary>
        Public Property FeDetResp As FECAEADetResponse()
        Public Property Events As Evt()
        Public Property Errors As Err()
    End Class

    <Serializable(), XmlType([Namespace]:="http://ar.gov.afip.dif.FEV1/")>
    Public Class FECAEADetResponse
        Inherits FECAEDetResponse
        Public Property CAEA As String
    End Class
End Namespace
