Imports LanraTro

''' <summary>
''' Electronic invoicing from LanraTro's own screens (the tree's Facturación Electrónica, PanelCentral's
''' server test, the manual invoice's next number): each writes its command to config.ini [FE] and
''' starts VELNEVEX through ProcessHelper, as run.sh places them: VELNEVEX beside the program in
''' PathPRG (C:\SistemasObrinia\LanraTro\ from the working folder), the AFIP stand-in, and a certificate
''' for the company's CUIT. VELNEVEX works on the database its SISDB names, LanraTro (the program's
''' own, where these tests enter their own rows and delete them), so the session here works there too.
''' </summary>
Public Class FacturacionElectronicaTests
    Implements IClassFixture(Of ServidorAfip), IDisposable

    ''' <summary>
    ''' Names both the database VELNEVEX works on (written as SISDB) and the program's folder under
    ''' the working folder's C:, so the session and VELNEVEX meet on the same database.
    ''' </summary>
    Private Const Sistema As String = "LanraTro"
    Private ReadOnly Afip As ServidorAfip
    Private ReadOnly Carpeta As String
    Private ReadOnly Programa As String
    ''' <summary>
    ''' Captured before the constructor changes the working folder and PathPRG, both process-wide;
    ''' Dispose puts these values back.
    ''' </summary>
    Private ReadOnly CarpetaAnterior As String = Environment.CurrentDirectory
    Private ReadOnly PathAnterior As String = USR_VariablesGlobalesProyecto.PathPRG
    ''' <summary>
    ''' Each ENTIDADES row a test inserts, so Dispose can remove it with its vouchers and account
    ''' entries even when an assertion fails midway.
    ''' </summary>
    Private ReadOnly Clientes As New List(Of Integer)

    ''' <summary>
    ''' xUnit builds a new instance for every test while the ServidorAfip fixture is shared by the
    ''' class, so this runs before each test; the program folder is only filled the first time, when
    ''' it does not exist yet.
    ''' </summary>
    Public Sub New(ByVal Afip As ServidorAfip)
        Me.Afip = Afip
        Carpeta = Path.Combine(Afip.Carpeta, "fe")
        Programa = Path.Combine(Carpeta, "C:", "SistemasObrinia", Sistema)
        ' The session starts first; then only the Database= part of its connection string is
        ' swapped, so Consultar, USR_SQL and VELNEVEX all read LanraTro.
        SesionDePrueba.Iniciar()
        USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows = SesionDePrueba.CadenaDePrueba.Replace("Database=" & SesionDePrueba.BaseDePrueba & ";", "Database=" & Sistema & ";")
        ' One-time setup of VELNEVEX's folder; later instances reuse its files and config.ini,
        ' including what earlier tests wrote into it.
        If Not Directory.Exists(Programa) Then
            ' The database LanraTro and its login (the stand-in itself is already up: test.sh starts it).
            ServidorAfip.Ejecutar("bash", "stubs/SqlServer/start.sh", ServidorAfip.Raiz)
            Directory.CreateDirectory(Programa)
            ' Copies VELNEVEX's build output; File.Copy does not overwrite, which holds because
            ' the folder was just created.
            For Each Archivo As String In Directory.GetFiles(Path.Combine(ServidorAfip.Raiz, "001_VELNEVEX", "src", "bin", "Debug", "net48"))
                File.Copy(Archivo, Path.Combine(Programa, Path.GetFileName(Archivo)))
            Next
            Dim Config As String = Path.Combine(Programa, "VELNEVEX.exe.config")
            File.WriteAllText(Config, File.ReadAllText(Config).Replace("127.0.0.1:8089", "127.0.0.1:" & Afip.Puerto))
            ' The company's CUIT without dashes, as the certificate needs it: a CUIT written
            ' 20-12345678-6 becomes 20123456786.
            Dim Cuit As String = Replace(USR_SQL.PARAMETRO_SISTEMA("CUIT"), "-", "")
            ' config.ini with LF line ends; [FE] gets point of sale 1 and the PFX path the fixture
            ' issues for that CUIT, and later tests read and overwrite keys in this same file.
            File.WriteAllText(Path.Combine(Programa, "config.ini"), "[CONFIG]" & vbLf & "IP SERVER=127.0.0.1" & vbLf & "INSTANCIA=SQLEXPRESS" & vbLf &
                              "[FE]" & vbLf & "SISDB=" & Sistema & vbLf & "PUNTOVENTA=1" & vbLf & "EMITE=S" & vbLf &
                              "PATHPFX=" & Afip.Certificado("empresa", Cuit, "CLAVE_PFX_PLACEHOLDER") & vbLf)
        End If
        ' As PantallaPrincipal_Load leaves them.
        USR_SQL.EXISTE_PARAMETRO_CREAR("LIMITE_CF", "FISC", "Facturas -> Límite Cons. Final Resol 2019-4444", "N", "10000000", "EDITABLE")
        ' Creates the parameter if missing; the QR test relies on LIMITE_CF being 10000000.
        USR_SQL.EXISTE_PARAMETRO_CREAR("FAC_MODO", "FISC", "FE Modo Facturación Externo", "C", "P", "LISTA:S;N;P")
        ' PathPRG must end in a separator, because the tests build paths by appending "config.ini"
        ' straight to it.
        Environment.CurrentDirectory = Carpeta
        USR_VariablesGlobalesProyecto.PathPRG = Programa & Path.DirectorySeparatorChar
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' LanraTro is the program's own database: the test's customers go, with their vouchers and account entries.
        For Each IdEntidad In Clientes
            ' Deletes the customer together with its CP, CP ITEMS and CTACTE rows.
            VelnevexTests.BorrarCliente(IdEntidad)
        Next
        Environment.CurrentDirectory = CarpetaAnterior
        USR_VariablesGlobalesProyecto.PathPRG = PathAnterior
    End Sub

    Private Function Consultar(ByVal Sql As String, ParamArray Valores() As Object) As DataTable
        Using Conexion As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows), Comando As New SqlClient.SqlCommand(Sql, Conexion)
            For i As Integer = 0 To Valores.Length - 1
                Comando.Parameters.AddWithValue("@p" & i, Valores(i))
            Next
            Dim Tabla As New DataTable()
            Using Adaptador As New SqlClient.SqlDataAdapter(Comando)
                Adaptador.Fill(Tabla)
            End Using
            Return Tabla
        End Using
    End Function

    ''' <summary>A sales invoice A of a registered customer, as ComprobantesItem leaves one that AFIP
    ''' has not approved yet (number 0 until its CAE gives it one); returns its ID_CP.</summary>
    Private Function FacturaPendiente() As String
        ' Eight hex digits of a new GUID make the name unique, so the lookup by ENTIDAD below
        ' finds only this row.
        Dim Cliente As String = "CLIENTE FE " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Consultar("insert into [ENTIDADES] (ENTIDAD, NRO_ENTIDAD, TIPO_ENTIDAD, CLASE_ENTIDAD, CUIT, DNI, ID_LOCALIDAD, ID_COND_IVA, ACTIVO_B) values (@p0, '98', 'Cliente', 'N/A', '20-12345678-6', '12345678', 1, 1, 1)", Cliente)
        ' The insert returns nothing, so the new ID_ENTIDAD is read back by the unique name.
        Dim IdEntidad As Integer = CInt(Consultar("Select ID_ENTIDAD from [ENTIDADES] where ENTIDAD=@p0", Cliente).Rows(0)(0))
        ' Registered before the voucher inserts, so a failure in them still leaves the customer to
        ' Dispose.
        Clientes.Add(IdEntidad)
        ' Number 0 with reference 00000000 and ERROR_FE 'Sin conexión'; the amounts add up as 1000
        ' net plus 210 VAT, giving 1210.
        Consultar("insert into [CP] (ID_ENTIDAD, ID_TC, ID_TI, ID_MONEDA, LETRA, TALONARIO, NRO, REFERENCIA, FECHA, FECHA_VENC, TOTAL, SUBTOTAL, GRAVADO, IVA, IVA21, EXENTO, PER_IB_PCIA, DESCUENTO, OBSERVACIONES, PROVEEDOR_B, STATUS_FE, ERROR_FE) " &
                  "values (@p0, 1, 1, 1, 'A', 1, 0, 'FCC-A-0001-00000000', @p1, @p2, 1210, 1210, 1000, 210, 210, 0, 0, 0, '', 0, 'R', 'Sin conexión')", IdEntidad, Date.Today, Date.Today.AddDays(30))
        ' The customer is new, so its only CP is this one; the ID is returned as text because the
        ' grids are compared through ToString.
        Dim IdCp As String = Consultar("Select max(ID_CP) from [CP] where ID_ENTIDAD=@p0", IdEntidad).Rows(0)(0).ToString()
        Consultar("insert into [CP ITEMS] (ID_CP, CANTIDAD, DESCRIPCION, IVA, PORC_IVA, PUNIT, TOTAL) values (@p0, 1, 'SERVICIO', 21, 21, 1210, 1210)", IdCp)
        ' The matching account-current debit of 1210 under the same reference.
        Consultar("insert into [CTACTE] (ID_ENTIDAD, CONCEPTO, CONTROL, REFERENCIA, REF_CTACTE, DEBE, FECHA_PAGO, FECHA_COMPROBANTE, FECHA_VENCIMIENTO) values (@p0, 'Factura', 'FCC-A-0001-00000000', 'FCC-A-0001-00000000', 'FCC-A-0001-00000000', 1210, @p1, @p1, @p2)", IdEntidad, Date.Today, Date.Today.AddDays(30))
        Return IdCp
    End Function

    ''' <summary>
    ''' Presses the button whose caption matches exactly, function-key prefix included; First throws
    ''' if no button has that caption.
    ''' </summary>
    Private Shared Sub Pulsar(ByVal Botonera As DevExpress.XtraEditors.ButtonEdit, ByVal Caption As String)
        Botonera.PerformClick(Botonera.Properties.Buttons.Cast(Of DevExpress.XtraEditors.Controls.EditorButton).First(Function(b) b.Caption = Caption))
    End Sub

    <Fact>
    Public Sub SolicitarPideElCaeDelComprobantePendienteYLoApruebaEnLaBase()
        Dim IdCp As String = FacturaPendiente()
        Dim f As New SolicitarCAE()
        Using r As New RespuestasDeMensajes(DialogResult.Yes)
            f.Show()
            ' Focuses the grid row of this test's invoice; First throws if SolicitarCAE does not
            ' list it as pending.
            f.GridViewCP.FocusedRowHandle = Enumerable.Range(0, f.GridViewCP.RowCount).First(Function(i) f.GridViewCP.GetRowCellValue(i, "ID_CP").ToString() = IdCp)
            Pulsar(f.BOTONERA, "(F11) Solicitar CAE")

            Dim Cp As DataRow = Consultar("Select CAE, ERROR_FE, REFERENCIA from [CP] where ID_CP=@p0", IdCp).Rows(0)
            Assert.Equal("Aprobado", Cp("ERROR_FE").ToString())
            Assert.Matches("^\d{14}$", Cp("CAE").ToString())
            Assert.Matches("^FCC-A-0001-0000\d{4}$", Cp("REFERENCIA").ToString())
            ' The message quotes the reference the voucher had before approval (number 00000000)
            ' and a CAE expiry ten days from today.
            Assert.Equal("Comprobante FCC-A-0001-00000000" & vbCrLf & "C.A.E. N° " & Cp("CAE").ToString() & " - C.A.E. Vto. " & Date.Today.AddDays(10).ToString("dd/MM/yyyy"), r.Textos.Last())
            ' Approved, it leaves the list of the vouchers that block invoicing.
            Assert.DoesNotContain(Enumerable.Range(0, f.GridViewCP.RowCount), Function(i) f.GridViewCP.GetRowCellValue(i, "ID_CP").ToString() = IdCp)
        End Using
        ' Exit is pressed after the Using ends.
        Pulsar(f.BOTONERA, "(F12) Salir")
    End Sub

    <Fact>
    Public Sub ConsultarCaeMuestraElComprobanteQueAfipAutorizoYAvisaDelQueNoTiene()
        Dim IdCp As String = FacturaPendiente()
        ' Drives VELNEVEX without a screen: the voucher ID, an empty CAE and command 1 go into
        ' [FE], then ProcessHelper starts it.
        Dim Solicitud As New KRN_INI.ArchivosIni(USR_VariablesGlobalesProyecto.PathPRG & "config.ini")
        Solicitud.WriteString("FE", "IDCP", IdCp)
        Solicitud.WriteString("FE", "CAE", "")
        Solicitud.WriteString("FE", "CMD", "1")
        ProcessHelper.ManejarProcesoVELNEVEX()
        ' Polls every 50 ms until VELNEVEX writes a CAE back into config.ini.
        Do While Solicitud.GetString("FE", "CAE", "") = "" : Threading.Thread.Sleep(50) : Loop
        ' The number AFIP assigned is read from the database, since the screen is queried by it.
        Dim Cp As DataRow = Consultar("Select CAE, NRO from [CP] where ID_CP=@p0", IdCp).Rows(0)

        Dim f As New ConsultarCAE()
        Using r As New RespuestasDeMensajes()
            f.Show()
            f.txtTC.EditValue = "Factura A"
            f.txtNroComprobante.Text = Cp("NRO").ToString()
            Pulsar(f.BOTONERA, "Consultar Comprobante en ARCA")
            ' NRO is padded to eight digits, so number 7 would show as FCC A 0001-00000007.
            Assert.Contains("Comprobante: FCC A 0001-" & CInt(Cp("NRO")).ToString("00000000"), r.Textos.Last())
            Assert.Contains("CAE: " & Cp("CAE").ToString(), r.Textos.Last())
            Assert.Contains("TOTAL $ : 1210", r.Textos.Last())

            ' A number AFIP never authorised, of a voucher the database holds.
            Consultar("update [CP] set REFERENCIA='FCC-A-0001-00009999', ERROR_FE='Aprobado' where ID_CP=@p0", FacturaPendiente())
            f.txtNroComprobante.Text = "9999"
            Pulsar(f.BOTONERA, "Consultar Comprobante en ARCA")
            Assert.Equal("El comprobante no existe en los registros de ARCA, por favor verifique la información.", r.Textos.Last())
        End Using
    End Sub

    <Fact>
    Public Sub AsignarCaeTraeElCaeQueAfipDioAlComprobanteQueQuedoPendiente()
        ' AFIP authorised invoice A 1 of point of sale 8 (with the dates VELNEVEX always sends), but the
        ' program kept it pending.
        Dim Ini As New KRN_INI.ArchivosIni(USR_VariablesGlobalesProyecto.PathPRG & "config.ini")
        ' Authorises directly through the web-service client, bypassing the program, so the
        ' voucher can later be left pending in the database.
        Dim ws As New LANDELIX.BIWSFEV1 With {.CUIT = CDbl(Replace(USR_SQL.PARAMETRO_SISTEMA("CUIT"), "-", "")), .URL = Afip.Url("/wsfev1/service.asmx")}
        Assert.True(ws.login(Ini.GetString("FE", "PATHPFX", ""), "CLAVE_PFX_PLACEHOLDER", Afip.Url("/ws/services/LoginCms")), ws.ErrorDesc)
        ws.reset()
        ' Total 1210 and net 1000, the same amounts FacturaPendiente writes.
        ws.agregaFactura(1, 80, 20123456786, 1, 1, Date.Today, 1210, 0, 1000, 0, Date.Today, Date.Today, Date.Today.AddDays(30))
        ws.agregaIVA(5, 1000, 210)
        Assert.True(ws.autorizar(8, 1), ws.ErrorDesc)
        Dim Cae As String = "", Vence As Date, Resultado As String = ""
        ' Reads the CAE of the first response, the value the database should later hold.
        ws.autorizarRespuesta(0, Cae, Vence, Resultado)
        Dim IdCp As String = FacturaPendiente()
        Dim Referencia As String = "FCC-A-0008-00000001"
        ' Removes any other voucher with this reference, so the lookup by point of sale 8 and
        ' number 1 finds only this test's row.
        Consultar("delete from [CP] where REFERENCIA=@p0", Referencia)
        Consultar("update [CP] set REFERENCIA=@p0, TALONARIO=8, NRO=1 where ID_CP=@p1", Referencia, IdCp)

        Dim f As New ConsultarCAE()
        Using r As New RespuestasDeMensajes(DialogResult.Yes)
            f.Show()
            f.txtTC.EditValue = "Factura A"
            ' Point of sale 0008 and number 1 match the voucher AFIP authorised above.
            f.txtNroTalonario.Text = "0008"
            f.txtNroComprobante.Text = "1"
            Pulsar(f.BOTONERA, "Asignar CAE")
            Assert.Equal("El proceso se realizó correctamente.", r.Textos.Last())

            Dim Cp As DataRow = Consultar("Select CAE, ERROR_FE from [CP] where ID_CP=@p0", IdCp).Rows(0)
            Assert.Equal(Cae, Cp("CAE").ToString())
            Assert.Equal("Aprobado", Cp("ERROR_FE").ToString())

            ' Asked again, the voucher is already approved.
            Pulsar(f.BOTONERA, "Asignar CAE")
            ' A second request finds ERROR_FE already 'Aprobado' and changes nothing.
            Assert.Equal("El comprobante ya se encuentra aprobado en el sistema actual, por favor verifique la información.", r.Textos.Last())
        End Using
    End Sub

    <Fact>
    Public Sub LasPruebasDelServidorYDelCertificadoResponden()
        Using r As New RespuestasDeMensajes()
            KRN_FacturacionElectronica.TEST_ARCA()
            Assert.Equal("Srv.App: OK // Srv.DB: OK // Srv.Aut: OK", r.Textos.Last())

            Dim Ini As New KRN_INI.ArchivosIni(USR_VariablesGlobalesProyecto.PathPRG & "config.ini")
            ' Tests point of sale 1 with the PFX that config.ini names.
            KRN_FacturacionElectronica.TEST_FE(1, Ini.GetString("FE", "PATHPFX", ""))
            ' The dot accepts the accented ó in Producción.
            Assert.Matches("^Punto venta 1 modo Producci.n ok$", r.Textos.Last())

            ' A certificate that names another CUIT is refused.
            KRN_FacturacionElectronica.TEST_FE(1, Afip.Certificado("otra", "20111111112", "CLAVE_PFX_PLACEHOLDER"))
            ' A certificate issued for CUIT 20111111112 differs from the company's, and TEST_FE
            ' reports an error.
            Assert.StartsWith("err: ", r.Textos.Last())
        End Using
    End Sub

    <Fact>
    Public Sub ElDetalleDeUnComprobanteQueNoExisteNoDevuelveElAnterior()
        Assert.True(KRN_FacturacionElectronica.DEVOLUCION_DETALLE_CP(FacturaPendiente()))
        ' mCpFE holds what DEVOLUCION_DETALLE_CP loaded: the 1210 total of FacturaPendiente.
        Assert.Equal(1210, KRN_FacturacionElectronica.mCpFE.Total)
        ' An ID_CP of no voucher reads nothing: the previous voucher's data may not pass for its own.
        Assert.False(KRN_FacturacionElectronica.DEVOLUCION_DETALLE_CP("0"))
    End Sub

    <Fact>
    Public Sub UnCaeQueNoEntraEnAfipNoQuedaAprobado()
        ' config.ini [FE] names no PATHCRT, so the login fails.
        KRN_FacturacionElectronica.INICIAR_FE()
        Dim Hoy As String = Date.Today.ToString("dd/MM/yyyy")
        ' INICIAR_FE found no usable certificate, so authorising fails and StatusFE is left as
        ' "Error".
        Assert.False(KRN_FacturacionElectronica.AUTORIZAR_CAE("1", "Servicios", "FCA", Hoy, Hoy, "21", 210, 1000, 1210, 1210, 0, 0, 0, "PES", "A", 1, "CUIT", "20123456786"))
        Assert.Equal("Error", KRN_FacturacionElectronica.StatusFE)
    End Sub

    <Fact>
    Public Sub LaNotaDeDebitoAsociaLaFacturaConSuPuntoDeVenta()
        ' A debit note A at point of sale 6 on invoice A 0004-00000003, as ComprobantesItem holds it.
        Dim IdCp As String = FacturaPendiente()
        ' Gives the pending voucher the reference the debit note points to, 0004-00000003.
        Consultar("update [CP] set REFERENCIA='FCC-A-0004-00000003' where ID_CP=@p0", IdCp)
        ' GENERAR_CAE reads the note from ComprobantesItem's default instance; after Dispose
        ' below, the next access builds a fresh one.
        Dim f = LanraTro.My.MyProject.Forms.ComprobantesItem
        f.txtLETRA.EditValue = "A"
        f.txtNroTalonario.Text = "0006"
        f.txtTalonarioRef.Text = "0004"
        f.txtNumeroRef.Text = "00000003"
        USR_VariablesGlobalesProyecto.TotalIva21 = 210
        Dim Ini As New KRN_INI.ArchivosIni(USR_VariablesGlobalesProyecto.PathPRG & "config.ini")
        ' PATHCRT takes the PFX path and PATHKEY its password so INICIAR_FE can log in; PATHCRT is
        ' set back afterwards for the other tests.
        Ini.WriteString("FE", "PATHCRT", Ini.GetString("FE", "PATHPFX", ""))
        Ini.WriteString("FE", "PATHKEY", "CLAVE_PFX_PLACEHOLDER")
        KRN_FacturacionElectronica.INICIAR_FE()
        ' Set after INICIAR_FE, so the fixture's endpoints are the ones in effect for GENERAR_CAE.
        KRN_FacturacionElectronica.URLWSAA = Afip.Url("/ws/services/LoginCms") : KRN_FacturacionElectronica.URLWSW = Afip.Url("/wsfev1/service.asmx")
        Dim Hoy As String = Date.Today.ToString("dd/MM/yyyy")
        Using r As New RespuestasDeMensajes()
            KRN_FacturacionElectronica.GENERAR_CAE("6", "Servicios", "NDA", Hoy, Hoy, "21", 210, 1000, 1210, 1210, 0, 0, 0, "PES", "CUIT", "20123456786", IdCp)
        End Using
        Ini.WriteString("FE", "PATHCRT", "?")
        ' Reset so that the VAT total set for this note does not leak into other tests.
        USR_VariablesGlobalesProyecto.TotalIva21 = 0
        f.Dispose()

        ' AFIP is told the invoice it affects: type 1, point of sale 4, number 3.
        Dim Asociado As Xml.Linq.XElement = Xml.Linq.XDocument.Load(Path.Combine(Afip.Carpeta, "datos.xml")).Descendants().Last(Function(x) x.Name.LocalName = "CbteAsoc")
        ' The first three children hold the type, point of sale and number of the associated
        ' invoice.
        Assert.Equal({"1", "4", "3"}, Asociado.Elements().Take(3).Select(Function(x) x.Value))
    End Sub

    <Fact>
    Public Sub ElPfxQueGeneraLaParametrizacionEntraEnAfipConLaClaveDeVelnevex()
        ' The company's key and certificate, and the folder openssl runs in, as run.sh leaves them.
        Afip.Certificado("generado", Replace(USR_SQL.PARAMETRO_SISTEMA("CUIT"), "-", ""), "otra")
        Directory.CreateDirectory(Path.Combine(Carpeta, "C:", "OpenSSL-Win32", "bin"))
        ' An openssl first on PATH that notes its arguments: the PFX password is not among them.
        Dim Notas As String = Path.Combine(Carpeta, "openssl.txt")
        ' A shell script named openssl appends its arguments to openssl.txt, then runs the system
        ' openssl with them.
        File.WriteAllText(Path.Combine(Carpeta, "openssl"), "#!/bin/sh" & vbLf & "echo ""$@"" >> '" & Notas & "'" & vbLf & "exec /usr/bin/openssl ""$@""" & vbLf)
        ServidorAfip.Ejecutar("chmod", "+x openssl", Carpeta)
        Dim PathSistema As String = Environment.GetEnvironmentVariable("PATH")
        ' Puts Carpeta first on PATH, with ':' as the separator, so the screen finds the script
        ' before the real openssl.
        Environment.SetEnvironmentVariable("PATH", Carpeta & ":" & PathSistema)
        Dim f As New ParametrizacionAFIP()
        Using r As New RespuestasDeMensajes(DialogResult.Yes)
            f.Show()
            f.txtCRT.Text = Path.Combine(Afip.Carpeta, "generado.crt")
            f.txtKEY.Text = Path.Combine(Afip.Carpeta, "generado.key")
            Pulsar(f.BOTONERA, "Generar PFX")
            ' PATH is restored right after the click, before any assertion can fail.
            Environment.SetEnvironmentVariable("PATH", PathSistema)
            Assert.Equal("Archivo PFX generado correctamente.", r.Textos.Last())
            Assert.Contains("pkcs12 -export", File.ReadAllText(Notas))
            ' The PFX password must not reach openssl's arguments, where the log would show it.
            Assert.DoesNotContain("CLAVE_PFX_PLACEHOLDER", File.ReadAllText(Notas))
            ' The new PFX is written under the program folder's Certificados.
            Assert.StartsWith(USR_VariablesGlobalesProyecto.PathPRG & "Certificados", f.txtPFX.Text)

            Pulsar(f.BOTONERA, "Probar Conexión")
            Assert.Matches("^Punto venta 1 modo Producci.n ok$", r.Textos.Last())
            KRN_FacturacionElectronica.TEST_ARCA()
            Assert.Equal("Srv.App: OK // Srv.DB: OK // Srv.Aut: OK", r.Textos.Last())
        End Using
        Pulsar(f.BOTONERA, "(F12) Salir")
    End Sub

    <Fact>
    Public Sub ElQrDeUnaFacturaAConsumidorFinalSobreElLimiteLlevaSuDni()
        ' A final consumer's invoice B above LIMITE_CF (10000000), which VELNEVEX sends AFIP with the DNI.
        Dim Cliente As String = "CLIENTE QR " & Guid.NewGuid().ToString("N").Substring(0, 8)
        ' A customer whose CUIT is all zeros and who has a DNI; condition 4 is what this test
        ' treats as final consumer.
        Consultar("insert into [ENTIDADES] (ENTIDAD, NRO_ENTIDAD, TIPO_ENTIDAD, CLASE_ENTIDAD, CUIT, DNI, ID_LOCALIDAD, ID_COND_IVA, ACTIVO_B) values (@p0, '97', 'Cliente', 'N/A', '00-00000000-0', '12345678', 1, 4, 1)", Cliente)
        Clientes.Add(CInt(Consultar("Select ID_ENTIDAD from [ENTIDADES] where ENTIDAD=@p0", Cliente).Rows(0)(0)))
        ' qr2.exe and zxing.dll come from the test's output folder, copied once into the program
        ' folder.
        If Not File.Exists(Path.Combine(Programa, "qr2.exe")) Then
            For Each Archivo In {"qr2.exe", "zxing.dll"}
                File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Archivo), Path.Combine(Programa, Archivo))
            Next
        End If
        ' GENERAR_QR reads the invoice from ComprobantesItem's default form, as its print leaves it.
        Dim f = LanraTro.My.MyProject.Forms.ComprobantesItem
        f.GridLookUpEditEntidades.EditValue = Clientes.Last()
        f.txtFechaComprobante.Text = Date.Today.ToString("dd/MM/yyyy")
        f.txtTC.EditValue = "Factura"
        f.txtLETRA.EditValue = "B"
        f.txtNroTalonario.Text = "1"
        f.txtNroComprobante.Text = "5"
        ' 12100000 is above the 10000000 LIMITE_CF set by the constructor.
        f.txtTotal.Text = "12100000"
        Using r As New RespuestasDeMensajes()
            ' On failure, every message shown is joined into the assertion text.
            Assert.True(KRN_FacturacionElectronica.GENERAR_QR(Path.Combine(Carpeta, "qr"), "12345678901234"), String.Join(" | ", r.Textos))
            ' A qr2 that draws no image (its ZXing missing) gives no QR.
            File.Move(Path.Combine(Programa, "zxing.dll"), Path.Combine(Programa, "zxing.dll.aparte"))
            Try
                Assert.False(KRN_FacturacionElectronica.GENERAR_QR(Path.Combine(Carpeta, "qr"), "12345678901234"))
            Finally
                ' Restored in Finally so later runs still find zxing.dll.
                File.Move(Path.Combine(Programa, "zxing.dll.aparte"), Path.Combine(Programa, "zxing.dll"))
            End Try
        End Using
        f.Dispose()

        ' The QR address as qr2 reads it (longer than ArchivosIni's 255 characters).
        Dim Qr As String = File.ReadAllLines(USR_VariablesGlobalesProyecto.PathPRG & "config.ini").First(Function(l) l.StartsWith("QRSEC="))
        ' The part after "?p=" is base64 of UTF-8 JSON.
        Dim Datos As String = Text.Encoding.UTF8.GetString(Convert.FromBase64String(Qr.Substring(Qr.IndexOf("?p=") + 3)))
        ' The receiver's document type and DNI number must appear in the JSON.
        Assert.Contains("""tipoDocRec"":96,""nroDocRec"":12345678,", Datos)
    End Sub

    <Fact>
    Public Sub LaFacturaManualNoPasaDelUltimoNumeroQueAfipAutorizo()
        ' Two invoices A authorised at point of sale 9.
        Dim Ini As New KRN_INI.ArchivosIni(USR_VariablesGlobalesProyecto.PathPRG & "config.ini")
        ' Authorises invoices 1 and 2 at point of sale 9, so AFIP's last number there is 2.
        Dim ws As New LANDELIX.BIWSFEV1 With {.CUIT = CDbl(Replace(USR_SQL.PARAMETRO_SISTEMA("CUIT"), "-", "")), .URL = Afip.Url("/wsfev1/service.asmx")}
        Assert.True(ws.login(Ini.GetString("FE", "PATHPFX", ""), "CLAVE_PFX_PLACEHOLDER", Afip.Url("/ws/services/LoginCms")), ws.ErrorDesc)
        For Numero As Integer = 1 To 2
            ws.reset()
            ws.agregaFactura(1, 80, 20123456786, Numero, Numero, Date.Today, 121, 0, 100, 0)
            ws.agregaIVA(5, 100, 21)
            Assert.True(ws.autorizar(9, 1), ws.ErrorDesc)
        Next

        ' Sales side, so the screen checks the number against AFIP.
        USR_VariablesGlobalesProyecto.EsProveedor = False
        Dim f As New IngresoComprobanteManual()
        Using r As New RespuestasDeMensajes()
            f.Show()
            f.txtTC.EditValue = "Factura"
            f.txtLETRA.EditValue = "A"
            f.txtNroTalonario.Text = "0009"
            ' Number 3 is one past the last authorised, which the screen reports as too high.
            f.txtNroComprobante.Text = "00000003"
            f.txtFechaComprobante.EditValue = Date.Today
            f.txtFechaVencimiento.EditValue = Date.Today
            Pulsar(f.BOTONERA, "(F11) Ingresar Comprobante")
            ' The screen's query leaves AFIP's last number, 2, in CMD2 of config.ini.
            Assert.Equal("2", Ini.GetString("FE", "CMD2", ""))
            Assert.Equal("El número de comprobante sugerido es mayor al último emitido ( 2 ) en el sistema de ARCA.", r.Textos.Last())
        End Using
        Pulsar(f.BOTONERA, "(F12) Salir")
    End Sub
End Class
