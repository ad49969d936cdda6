Imports LanraTro
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' The administration of the system (the start's config.ini, the backup, the licence, the session
''' time mark, system parameters, users, branches and simple tables), through PantallaPrincipal and
''' the screens its menu opens.
''' </summary>
Public Class SistemaTests
    Implements IDisposable

    Private ReadOnly carpeta As String = Path.Combine(Path.GetTempPath(), "sistema-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(carpeta)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(carpeta, True)
    End Sub

    <Fact>
    Public Sub ElBackupDejaElVolcadoEnPathBKPYAnotaElHistorico()
        SesionDePrueba.Iniciar()
        Dim Antes As Integer = SesionDePrueba.Consultar("SELECT ID_HA FROM [HISTORICO BKP]").Rows.Count
        Dim pp As New PantallaPrincipal()

        USR_VariablesGlobalesProyecto.PathBKP = carpeta & "/"
        Using r As New RespuestasDeMensajes()
            pp.btnBACKUP.PerformClick()
            Assert.Equal({"El backup se realizó correctamente."}, r.Textos)
        End Using
        Dim Volcados = Directory.GetFiles(carpeta, "LANRATRO_*.bak")
        Assert.Single(Volcados)
        Assert.Contains("CREATE TABLE", File.ReadAllText(Volcados(0)))
        Assert.Equal(Antes + 1, SesionDePrueba.Consultar("SELECT ID_HA FROM [HISTORICO BKP]").Rows.Count)

        ' A folder the server cannot write to: the error is shown and no backup is recorded.
        USR_VariablesGlobalesProyecto.PathBKP = Path.Combine(carpeta, "no-existe") & "/"
        Using r As New RespuestasDeMensajes()
            pp.btnBACKUP.PerformClick()
            Assert.Equal(2, r.Textos.Count)
            Assert.StartsWith("BACKUP_RESTORE_SQL", r.Textos(0))
            Assert.Equal("El backup no se pudo realizar.", r.Textos(1))
        End Using
        Assert.Equal(Antes + 1, SesionDePrueba.Consultar("SELECT ID_HA FROM [HISTORICO BKP]").Rows.Count)
    End Sub

    <Fact>
    Public Sub LaActivacionSinServidorDeLicenciasSeRechazaYElProgramaSigueSinLicencia()
        SesionDePrueba.Iniciar()
        ' A local port where no licence server listens, as run.sh's config.ini names it.
        KRN_MySQL.CadenaConexionMySQL = "Server=127.0.0.1;Port=3309;Database=" & KRN_MySQL.BaseMySQL & ";Uid=" & KRN_MySQL.UserMySQL &
            ";Pwd=" & KRN_MySQL.PassMySQL & ";Connect Timeout=" & KRN_MySQL.TimeOutMySQL & ";"
        Dim Ini As New LanraTro.KRN_INI.ArchivosIni(USR_VariablesGlobalesProyecto.PathPRG & "config.ini")
        Dim Clave As String = Ini.GetString("CONFIG", "Key", "?")
        Dim pp As New PantallaPrincipal()

        ' The ribbon item shows the dialog modally: a timer of this thread fills it in and
        ' activates, as the user does, once it is on screen.
        Dim Activado As Boolean = False
        Using r As New RespuestasDeMensajes(), Reloj As New System.Windows.Forms.Timer With {.Interval = 100}
            AddHandler Reloj.Tick, Sub(s, e)
                                       Dim f = Application.OpenForms.OfType(Of RegistroLicencias)().FirstOrDefault(Function(x) x.Visible)
                                       If Activado OrElse f Is Nothing Then Exit Sub
                                       Activado = True
                                       f.txtEMAIL.Text = "taller@example.com"
                                       f.txtCodRegistro.Text = "123456"
                                       f.BOTONERA.PerformClick(f.BOTONERA.Properties.Buttons.Cast(Of DevExpress.XtraEditors.Controls.EditorButton).First(Function(b) b.Caption = "(F11) Activar y Cerrar"))
                                   End Sub
            Reloj.Start()
            pp.RegistroLicencia.PerformClick()
            Assert.True(Activado)
            Assert.Equal({"Hay problemas de conexión con internet, verifique dicha conexión e inténtelo nuevamente.",
                          "Hay problemas de conexión con internet, verifique dicha conexión e inténtelo nuevamente."}, r.Textos)
        End Using
        Assert.Equal(Clave, Ini.GetString("CONFIG", "Key", "?"))
        Assert.True(USR_VariablesGlobalesProyecto.mbPiracy)

        ' The hourly re-check (TimerLICENCIA) runs CONTROL_LICENCIA on the 3600th second only.
        pp.ToolStripStatusLicencia.Text = "?"
        For i As Integer = 1 To 3599
            pp.TimerLICENCIA_Tick(Nothing, EventArgs.Empty)
        Next
        Assert.Equal("?", pp.ToolStripStatusLicencia.Text)
        pp.TimerLICENCIA_Tick(Nothing, EventArgs.Empty)
        Assert.Equal("Licencia: sin activar", pp.ToolStripStatusLicencia.Text)
        Assert.True(USR_VariablesGlobalesProyecto.mbPiracy)
        Assert.True(pp.RibbonPageGroup1.Visible)
    End Sub

    <Fact>
    Public Sub LaMarcaDeSesionSeRenuevaCadaRTASYLasConexionesAbandonadasSeBorran()
        SesionDePrueba.Iniciar()
        USR_VariablesGlobalesProyecto.IDPC = "PUESTO-" & Guid.NewGuid().ToString("N")
        USR_VariablesGlobalesProyecto.NroGUID = USR_VariablesGlobalesProyecto.IDPC
        USR_VariablesGlobalesProyecto.RefreshTAS = 1
        USR_VariablesGlobalesProyecto.MinutosTAS = 2
        Dim Viejo As Date = Now.AddMinutes(-10)
        Dim Alta As String = "INSERT INTO [CONEXIONES] (USUARIO, UID, APPN, FECHA_INGRESO, TAS) VALUES ('SUPERVISOR', @p0, 'LanraTro', @p1, @p1)"
        SesionDePrueba.Consultar(Alta, USR_VariablesGlobalesProyecto.IDPC, Viejo)
        SesionDePrueba.Consultar(Alta, "OTRO-ABANDONADO", Viejo)
        SesionDePrueba.Consultar(Alta, "OTRO-ACTIVO", Now)
        Dim pp As New PantallaPrincipal()
        Dim Marca = Function(Uid As String) SesionDePrueba.Consultar("SELECT TAS FROM [CONEXIONES] WHERE UID=@p0", Uid)

        For i As Integer = 1 To 59
            pp.TimerTAS_Tick(Nothing, EventArgs.Empty)
        Next
        Assert.Equal(2, Marca("OTRO-ABANDONADO").Rows.Count + Marca("OTRO-ACTIVO").Rows.Count)
        Assert.True(CDate(Marca(USR_VariablesGlobalesProyecto.IDPC).Rows(0)(0)) < Now.AddMinutes(-5))

        pp.TimerTAS_Tick(Nothing, EventArgs.Empty)
        Assert.True(CDate(Marca(USR_VariablesGlobalesProyecto.IDPC).Rows(0)(0)) > Now.AddMinutes(-1))
        Assert.Equal(0, Marca("OTRO-ABANDONADO").Rows.Count)
        Assert.Equal(1, Marca("OTRO-ACTIVO").Rows.Count)
    End Sub
End Class
