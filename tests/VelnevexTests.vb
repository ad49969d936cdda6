Imports System.Data.SqlClient
Imports LANDELIX

''' <summary>
''' VELNEVEX (001) run as LanraTro runs it: a copy of its build with config.ini [FE], against the AFIP
''' stand-in and the program's database behind the SQL Server stand-in (stubs/SqlServer/start.sh,
''' database LanraTro, which VELNEVEX reaches as its system name SISDB).
''' </summary>
Public Class VelnevexTests
    Implements IClassFixture(Of ServidorAfip), IDisposable

    Private Const Sistema As String = "LanraTro"
    Private ReadOnly Afip As ServidorAfip
    Private ReadOnly Programa As String
    Private ReadOnly Cuit As String
    Private IdEntidad As Integer

    Public Sub New(ByVal Afip As ServidorAfip)
        Me.Afip = Afip
        Programa = Path.Combine(Afip.Carpeta, "app")
        If Not Directory.Exists(Programa) Then
            ' The database LanraTro and its login (the stand-in itself is already up: test.sh starts it).
            ServidorAfip.Ejecutar("bash", "stubs/SqlServer/start.sh", ServidorAfip.Raiz)
            Dim Origen As String = Path.Combine(ServidorAfip.Raiz, "001_VELNEVEX", "src", "bin", "Debug", "net48")
            Directory.CreateDirectory(Programa)
            For Each Archivo As String In Directory.GetFiles(Origen)
                File.Copy(Archivo, Path.Combine(Programa, Path.GetFileName(Archivo)))
            Next
            Dim Config As String = Path.Combine(Programa, "VELNEVEX.exe.config")
            File.WriteAllText(Config, File.ReadAllText(Config).Replace("127.0.0.1:8089", "127.0.0.1:" & Afip.Puerto))
        End If
        Cuit = Replace(Consultar("Select VALOR from [PARAMETROS SISTEMA] where CODIGO=@p0", "CUIT").Rows(0)(0).ToString(), "-", "")
        ' The system's own config.ini (PathPRG, C:\SistemasObrinia\<SISDB>\ read from the working folder).
        Dim Sistemas As String = Path.Combine(Afip.Carpeta, "C:", "SistemasObrinia", Sistema)
        If Not Directory.Exists(Sistemas) Then
            Dim Pfx As String = Afip.Certificado("velnevex", Cuit, "CLAVE_PFX_PLACEHOLDER")
            Directory.CreateDirectory(Sistemas)
            File.WriteAllText(Path.Combine(Sistemas, "config.ini"), "[FE]" & vbLf & "PATHPFX=" & Pfx & vbLf & "EMITE=S" & vbLf)
        End If
    End Sub

    Private Shared Function Consultar(ByVal Sql As String, ParamArray Valores() As Object) As DataTable
        Using Conexion As New SqlConnection("Database=" & Sistema & ";Uid=" & LanraTro.USR_VariablesGlobalesProyecto.UserSQL & ";Pwd=" & LanraTro.USR_VariablesGlobalesProyecto.PasswordSQL & ";Data Source=127.0.0.1;")
            Dim Adaptador As New SqlDataAdapter(Sql, Conexion)
            For i As Integer = 0 To Valores.Length - 1
                Adaptador.SelectCommand.Parameters.AddWithValue("@p" & i, Valores(i))
            Next
            Dim Tabla As New DataTable()
            Adaptador.Fill(Tabla)
            Return Tabla
        End Using
    End Function

    ''' <summary>LanraTro is the program's own database: the test's customer goes, with its voucher and account entry.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        BorrarCliente(IdEntidad)
    End Sub

    ''' <summary>Deletes a customer that a test entered in LanraTro, with its vouchers and account entries.</summary>
    Friend Shared Sub BorrarCliente(ByVal IdEntidad As Integer)
        Consultar("delete from [CP ITEMS] where ID_CP in (select ID_CP from [CP] where ID_ENTIDAD=@p0)", IdEntidad)
        For Each Tabla In {"CP", "CTACTE", "ENTIDADES"}
            Consultar("delete from [" & Tabla & "] where ID_ENTIDAD=@p0", IdEntidad)
        Next
    End Sub

    ''' <summary>Runs VELNEVEX with these [FE] keys and gives its config.ini to read the answer.</summary>
    Private Function Velnevex(ParamArray Claves() As String) As LanraTro.KRN_INI.ArchivosIni
        Dim Ini As String = Path.Combine(Programa, "config.ini")
        File.WriteAllText(Ini, "[CONFIG]" & vbLf & "IP SERVER=127.0.0.1" & vbLf & "INSTANCIA=NONE" & vbLf & "[FE]" & vbLf & "TEST=1" & vbLf & "SISDB=" & Sistema & vbLf & String.Join(vbLf, Claves) & vbLf)
        Dim Pantalla As Boolean = Environment.GetEnvironmentVariable("DISPLAY") <> ""
        ServidorAfip.Ejecutar(If(Pantalla, "mono", "xvfb-run"), If(Pantalla, "", "-a mono ") & """" & Path.Combine(Programa, "VELNEVEX.exe") & """", Afip.Carpeta,
                              New Dictionary(Of String, String) From {{"LANG", "es_AR.UTF-8"}, {"MONO_IOMAP", "all"}})
        Return New LanraTro.KRN_INI.ArchivosIni(Ini)
    End Function

    ''' <summary>
    ''' A new customer (IdEntidad) with a letter B invoice at point of sale Talonario, not yet authorised, as
    ''' ComprobantesItem saves it: CP with its VAT (in IVA21 or IVA105, by the rate), one item row of Cantidad
    ''' at Punit and its account entry. Gives ID_CP.
    ''' </summary>
    Private Function NuevaFacturaB(ByVal Talonario As Integer, ByVal Total As Decimal, ByVal Iva As Decimal, ByVal PorcIva As Decimal, ByVal Descuento As Decimal,
                                   ByVal Cantidad As Integer, ByVal Punit As Decimal, ByVal IvaItem As Decimal) As String
        If Consultar("Select VALOR from [PARAMETROS SISTEMA] where CODIGO=@p0", "LIMITE_CF").Rows.Count = 0 Then
            ' As PantallaPrincipal_Load creates it.
            Consultar("insert into [PARAMETROS SISTEMA] (SISTEMA, CODIGO, PARAMETRO, TIPO, VALOR, LISTA) values ('FISC', @p0, 'Facturas -> Límite Cons. Final Resol 2019-4444', 'N', '10000000', 'EDITABLE')", "LIMITE_CF")
        End If
        Dim Cliente As String = "CLIENTE VELNEVEX " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Consultar("insert into [ENTIDADES] (ENTIDAD, NRO_ENTIDAD, TIPO_ENTIDAD, CLASE_ENTIDAD, CUIT, DNI, ID_LOCALIDAD, ID_COND_IVA, ACTIVO_B) values (@p0, '99', 'Cliente', 'N/A', '20-12345678-6', '12345678', 1, 4, 1)", Cliente)
        IdEntidad = CInt(Consultar("Select ID_ENTIDAD from [ENTIDADES] where ENTIDAD=@p0", Cliente).Rows(0)(0))
        Dim Referencia As String = "FCC-B-000" & Talonario & "-00000000"
        Consultar("insert into [CP] (ID_ENTIDAD, ID_TC, ID_TI, ID_MONEDA, LETRA, TALONARIO, NRO, REFERENCIA, FECHA, FECHA_VENC, TOTAL, SUBTOTAL, GRAVADO, IVA, " & If(PorcIva = 21, "IVA21", "IVA105") & ", EXENTO, PER_IB_PCIA, DESCUENTO, OBSERVACIONES, PROVEEDOR_B) " &
                  "values (@p0, 1, 1, 1, 'B', @p4, 0, @p1, @p2, @p3, @p5, @p6, 100, @p7, @p7, 0, 0, @p8, '', 0)", IdEntidad, Referencia, Date.Today, Date.Today.AddDays(30), Talonario, Total, Cantidad * Punit, Iva, Descuento)
        Dim IdCp As String = Consultar("Select max(ID_CP) from [CP] where ID_ENTIDAD=@p0", IdEntidad).Rows(0)(0).ToString()
        Consultar("insert into [CP ITEMS] (ID_CP, CANTIDAD, DESCRIPCION, IVA, PORC_IVA, PUNIT, TOTAL) values (@p0, @p1, 'ITEM', @p2, @p3, @p4, @p5)", IdCp, Cantidad, IvaItem, PorcIva, Punit, Cantidad * Punit)
        Consultar("insert into [CTACTE] (ID_ENTIDAD, CONCEPTO, CONTROL, REFERENCIA, REF_CTACTE, DEBE, FECHA_PAGO, FECHA_COMPROBANTE, FECHA_VENCIMIENTO) values (@p0, @p1, @p2, @p2, @p2, @p5, @p3, @p3, @p4)", IdEntidad, "Factura " & Referencia, Referencia, Date.Today, Date.Today.AddDays(30), Total)
        Return IdCp
    End Function

    <Fact>
    Public Sub Cmd1PideElCaeDelComprobanteYLoGuardaEnLaBase()
        Dim IdCp As String = NuevaFacturaB(7, 121D, 21D, 21D, 0D, 1, 121D, 21D)

        Dim Respuesta As LanraTro.KRN_INI.ArchivosIni = Velnevex("CMD=1", "IDCP=" & IdCp)
        Dim Cae As String = Respuesta.GetString("FE", "CAE", "")
        Assert.Matches("^\d{14}$", Cae)
        Assert.Equal(Date.Today.AddDays(10).ToString("dd/MM/yyyy"), Respuesta.GetString("FE", "FCAE", ""))
        Assert.Equal(IdCp, Respuesta.GetString("CONFIG", "IDCP", ""))
        Dim Cp As DataRow = Consultar("Select CAE, ERROR_FE, NRO, REFERENCIA from [CP] where ID_CP=@p0", IdCp).Rows(0)
        Assert.Equal(Cae, Cp("CAE").ToString())
        Assert.Equal("Aprobado", Cp("ERROR_FE").ToString())
        Assert.Equal("FCC-B-0007-00000001", Cp("REFERENCIA").ToString())
        Assert.Equal(1, Consultar("Select ID_CTACTE from [CTACTE] where ID_ENTIDAD=@p0 and REF_CTACTE=@p1", IdEntidad, "FCC-B-0007-00000001").Rows.Count)

        ' Asked again, the voucher now carries an authorised number: its CAE is looked up, not a new one.
        Respuesta = Velnevex("CMD=1", "IDCP=" & IdCp)
        Assert.Equal(Cae, Respuesta.GetString("FE", "CAE", ""))
        Assert.Equal(Date.Today.AddDays(10).ToString("dd/MM/yyyy"), Respuesta.GetString("FE", "FCAE", ""))
    End Sub

    <Fact>
    Public Sub Cmd1ConDescuentoEnFacturaBInformaLaBaseNetaDelIva()
        ' Two items at 121 with VAT, half off: 121 total, of which IVA21 (the VAT, as ComprobantesItem saves it) is 21.
        Dim IdCp As String = NuevaFacturaB(8, 121D, 21D, 21D, 121D, 2, 121D, 25.41D)

        ' AFIP takes the voucher only if net 100 plus the VAT lines (base 100, VAT 21) make the 121.
        Assert.Matches("^\d{14}$", Velnevex("CMD=1", "IDCP=" & IdCp).GetString("FE", "CAE", ""))
        Dim Iva As Xml.Linq.XElement = Xml.Linq.XDocument.Load(Path.Combine(Afip.Carpeta, "datos.xml")).Descendants().Last(Function(x) x.Name.LocalName = "AlicIva")
        Assert.Equal({"5", "100", "21"}, Iva.Elements().Select(Function(x) x.Value))
    End Sub

    <Fact>
    Public Sub Cmd1EnFacturaBAl105InformaElNetoSinElIva()
        ' One item at 110.50 with VAT at 10.5%, no discount: IVA and IVA105 (the VAT) are 10.50.
        Dim IdCp As String = NuevaFacturaB(9, 110.5D, 10.5D, 10.5D, 0D, 1, 110.5D, 11.6D)

        ' AFIP takes the voucher only if net 100 plus the VAT line (base 100, VAT 10.50) make the 110.50.
        Assert.Matches("^\d{14}$", Velnevex("CMD=1", "IDCP=" & IdCp).GetString("FE", "CAE", ""))
        Dim Iva As Xml.Linq.XElement = Xml.Linq.XDocument.Load(Path.Combine(Afip.Carpeta, "datos.xml")).Descendants().Last(Function(x) x.Name.LocalName = "AlicIva")
        Assert.Equal({"4", "100", "10.5"}, Iva.Elements().Select(Function(x) x.Value))
    End Sub

    <Fact>
    Public Sub Cmd1EnNotaDeDebitoAsociaLaFacturaConSuPuntoDeVenta()
        ' A debit note B at point of sale 6 on the customer's invoice B 0004-00000003.
        Dim IdCp As String = NuevaFacturaB(6, 121D, 21D, 21D, 0D, 1, 121D, 21D)
        Consultar("insert into [CP] (ID_ENTIDAD, ID_TC, ID_TI, ID_MONEDA, LETRA, TALONARIO, NRO, REFERENCIA, FECHA, FECHA_VENC, TOTAL, SUBTOTAL, GRAVADO, IVA, IVA21, EXENTO, PER_IB_PCIA, DESCUENTO, OBSERVACIONES, PROVEEDOR_B) " &
                  "values (@p0, 1, 1, 1, 'B', 4, 3, 'FCC-B-0004-00000003', @p1, @p1, 121, 121, 100, 21, 21, 0, 0, 0, '', 0)", IdEntidad, Date.Today)
        Consultar("update [CP] set ID_TC=3, TAL_REFNC=4, NRO_REFNC=3, REFERENCIA='NDC-B-0006-00000000' where ID_CP=@p0", IdCp)
        Consultar("update [CTACTE] set REF_CTACTE='NDC-B-0006-00000000' where ID_ENTIDAD=@p0", IdEntidad)

        ' AFIP is told the invoice it affects: type 6, point of sale 4, number 3.
        Assert.Matches("^\d{14}$", Velnevex("CMD=1", "IDCP=" & IdCp).GetString("FE", "CAE", ""))
        Dim Asociado As Xml.Linq.XElement = Xml.Linq.XDocument.Load(Path.Combine(Afip.Carpeta, "datos.xml")).Descendants().Last(Function(x) x.Name.LocalName = "CbteAsoc")
        Assert.Equal({"6", "4", "3"}, Asociado.Elements().Take(3).Select(Function(x) x.Value))
    End Sub

    <Fact>
    Public Sub Cmd2SinReferenciaContestaQueNoLaRecibio()
        Assert.Equal("?10", Velnevex("CMD=2").GetString("FE", "CAE", ""))
    End Sub

    <Fact>
    Public Sub Cmd5DaElUltimoNumeroAutorizadoDelTalonario()
        Dim ws As New BIWSFEV1 With {.CUIT = CDbl(Cuit), .URL = Afip.Url("/wsfev1/service.asmx")}
        Assert.True(ws.login(Path.Combine(Afip.Carpeta, "velnevex.pfx"), "CLAVE_PFX_PLACEHOLDER", Afip.Url("/ws/services/LoginCms")), ws.ErrorDesc)
        For Numero As Integer = 1 To 2
            ws.reset()
            ws.agregaFactura(1, 80, 30707219072, Numero, Numero, Date.Today, 121, 0, 100, 0)
            ws.agregaIVA(5, 100, 21)
            Assert.True(ws.autorizar(5, 1), ws.ErrorDesc)
        Next
        Dim Cae As String = "", Vence As Date, Resultado As String = ""
        ws.autorizarRespuesta(0, Cae, Vence, Resultado)

        Assert.Equal("2", Velnevex("CMD=5", "CMD1=FCC-A-0005").GetString("FE", "CMD2", ""))
        Assert.Equal("-1", Velnevex("CMD=5", "CMD1=FCC-a-0005").GetString("FE", "CMD2", ""))

        ' A voucher that carries the authorised number 2, a sale of goods (no payment due date): its CAE is looked up.
        Dim IdCp As String = NuevaFacturaB(5, 121D, 21D, 21D, 0D, 1, 121D, 21D)
        Consultar("update [CP] set REFERENCIA='FCC-A-0005-00000002' where ID_CP=@p0", IdCp)
        Assert.Equal(Cae, Velnevex("CMD=1", "IDCP=" & IdCp).GetString("FE", "CAE", ""))
    End Sub
End Class
