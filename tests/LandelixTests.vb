Imports LANDELIX

''' <summary>
''' 003's WSFEv1 client BIWSFEV1 as 001 and 002 call it, against the AFIP stand-in: sign-in with a
''' PFX or with a certificate and key, authorisation, its answers and the look-up of a voucher.
''' </summary>
Public Class LandelixTests
    Implements IClassFixture(Of ServidorAfip)

    Private Const Cuit As Double = 20123456786
    Private ReadOnly Afip As ServidorAfip
    Private ReadOnly Pfx As String

    Public Sub New(ByVal Afip As ServidorAfip)
        Me.Afip = Afip
        Pfx = Path.Combine(Afip.Carpeta, "emisor.pfx")
        If Not File.Exists(Pfx) Then Afip.Certificado("emisor", CLng(Cuit).ToString(), "secreta")
    End Sub

    Private Function Cliente() As BIWSFEV1
        Return New BIWSFEV1 With {.CUIT = Cuit, .URL = Afip.Url("/wsfev1/service.asmx")}
    End Function

    <Fact>
    Public Sub ConCertificadoYClaveComo002AutorizaYConsultaElComprobante()
        Dim ws As BIWSFEV1 = Cliente()
        Dim Ultimo As Double
        Assert.True(ws.login(Path.Combine(Afip.Carpeta, "emisor.crt"), Path.Combine(Afip.Carpeta, "emisor.key"), Afip.Url("/ws/services/LoginCms")), ws.ErrorDesc)
        Assert.True(ws.recuperaLastCMP(2, 1, Ultimo), ws.ErrorDesc)
        Dim Fecha As String = Date.Today.ToString("yyyyMMdd")
        ws.reset()
        ws.agregaFactura(1, 80, 30707219072, Ultimo + 1, Ultimo + 1, Fecha, 121, 0, 100, 0, , , , "PES", 1)
        ws.agregaIVA(5, 100, 21)
        Assert.True(ws.autorizar(2, 1), ws.ErrorDesc)
        Dim Cae As String = "", Vence As String = "", Resultado As String = "", Obs As String = ""
        ws.autorizarRespuesta(0, Cae, Vence, Resultado, Obs)
        Assert.Equal("A", Resultado)
        Assert.Equal(Date.Today.AddDays(10).ToString("yyyyMMdd"), Vence)

        Dim CaeConsultado As String = "", VenceConsultado As String = ""
        Assert.True(ws.CmpConsultar(1, 2, CLng(Ultimo + 1), CaeConsultado, VenceConsultado), ws.ErrorDesc)
        Assert.Equal(Cae, CaeConsultado)
        Assert.Equal(Vence, VenceConsultado)
        Assert.Equal(Fecha, ws.CmpConsultarCbte.CbteFch)
        Assert.Equal(121.0, ws.CmpConsultarCbte.ImpTotal)
        Assert.Equal(21.0, ws.CmpConsultarCbte.ImpIVA)
    End Sub

    <Fact>
    Public Sub ComoVelnevexUnNumeroQueNoEsElProximoSeRechazaYNoSeGuarda()
        Dim ws As BIWSFEV1 = Cliente()
        Dim Ultimo As ULong
        Assert.True(ws.login(Pfx, "secreta", Afip.Url("/ws/services/LoginCms")), ws.ErrorDesc)
        Assert.True(ws.recuperaLastCMP(4, 6, Ultimo), ws.ErrorDesc)
        ws.reset()
        ' As 001's GENERAR_CAE: dates as Date values and the voucher date as the database gives it.
        ws.agregaFactura(3, 96, 99, Ultimo + 2, Ultimo + 2, Date.Today.ToString(), 121, 0, 100, 0, Date.Today, Date.Today, Date.Today.AddDays(30), "PES", 1, False, 5)
        ws.agregaIVA(5, 100, 21)
        Assert.True(ws.autorizar(4, 6), ws.ErrorDesc)
        Dim Cae As String = "", Resultado As String = ""
        Dim Vence As Date
        ws.autorizarRespuesta(0, Cae, Vence, Resultado)
        Assert.Equal("R", Resultado)
        Assert.Contains("10016", ws.autorizarRespuestaObs(0))

        Dim Despues As ULong
        Assert.True(ws.recuperaLastCMP(4, 6, Despues))
        Assert.Equal(Ultimo, Despues)
        Dim Consulta As New wsfev1.FECompConsultaResponse
        Assert.False(ws.CmpConsultar(6, 4, CLng(Ultimo + 2), Consulta))
        Assert.Null(Consulta.ResultGet)
        Assert.Contains("602", ws.ErrorDesc)
    End Sub

    <Fact>
    Public Sub UnaCuitQueElCertificadoNoRepresentaNoSeAtiende()
        Dim ws As BIWSFEV1 = Cliente()
        ws.CUIT = 30712345678
        Dim Ultimo As Long
        Assert.True(ws.login(Pfx, "secreta", Afip.Url("/ws/services/LoginCms")), ws.ErrorDesc)
        Assert.False(ws.recuperaLastCMP(1, 1, Ultimo))
        Assert.Contains("30712345678", ws.ErrorDesc)
        Dim ConOtraClave As BIWSFEV1 = Cliente()
        Assert.False(ConOtraClave.login(Pfx, "otra", Afip.Url("/ws/services/LoginCms")))
        Assert.NotEqual("", ConOtraClave.ErrorDesc)
    End Sub
End Class
