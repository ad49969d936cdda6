Imports KRN_Ping

Partial Public NotInheritable Class LoginAccess
    Private ProcAlmacenados As New KRN_ProcedimientosAlmacenados.ProcedimientosAlmacenados
    Private ArchivoINI = New KRN_INI.ArchivosIni(PathPRG & "config.ini")
    Private ArchivoINIRpt = New KRN_INI.ArchivosIni(PathPRG & "config2K5.dsn")
    Private FG As New KRN_FuncionesGenerales.FuncionesGenerales
    Private mbInicioEjecutado As Boolean

    'determina si hay otra instancia de esta aplicacion ejecutandose.
    Public Function PrevInstance() As Boolean
        'retorna True si hay otra instancia de esta aplicacion ejecutandose.
        Dim currentModuleName As String = _
            Diagnostics.Process.GetCurrentProcess.MainModule.ModuleName
        ' For example, "app.exe" gives "app". The running process is counted too, so a second
        ' instance means Length is 2 or more.
        Dim appName As String = _
            IO.Path.GetFileNameWithoutExtension(currentModuleName)
        Dim procByName() As Process = _
            Diagnostics.Process.GetProcessesByName(appName)
        ' A Process array with more than one member means 
        ' that an instance of this process is already running.
        Return (procByName.Length > 1)
    End Function

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        DevExpress.UserSkins.OfficeSkins.Register()
        Application.EnableVisualStyles()
        DevExpress.Skins.SkinManager.EnableFormSkins()
        AddHandler Me.Load, AddressOf Bienvenida_Load
    End Sub

    ''' <summary>
    ''' Fills the designer's placeholders with the assembly's title, version and copyright.
    ''' </summary>
    Private Sub Bienvenida_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplicationTitle.Text = My.Application.Info.Title
        Version.Text = String.Format(Version.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        Copyright.Text = My.Application.Info.Copyright
    End Sub

    ''' <summary>
    ''' Activated fires on every activation. The first one only sets mbActivate and leaves, so the
    ''' startup checks run from the next activation. The sequence runs only once; later
    ''' activations of this form leave at once.
    ''' </summary>
    Private Sub LoginAccess_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Dim SQL As KRN_GestorSQL.SQL
        Dim p1 As KRN_Ping.Ping

        Try
            'XXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXX
            'EVITA QUE SE DIBUJE EL FORMULARIO Y SU CONTROLES ANTES DE LOS INICIO.
            If Not mbActivate Then
                mbActivate = True
                Exit Sub
            End If
            If mbInicioEjecutado Then
                Exit Sub
            End If
            mbInicioEjecutado = True
            'XXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXX

            'Configuraciones Cliente
            '---------------------------------------------------------------
            Application.DoEvents()
            LISTA_ESTADO.Text = " > Seteando Directorio Sistema..."
            LEER_CONFIGURACION()
            Application.DoEvents()

            'INICIALIZA RUTA PARA LA AYUDA...
            LISTA_ESTADO.Text = " > Seteando Directorio Ayuda..."
            PathHLP = PARAMETRO_SISTEMA("P_HLP")

            Application.DoEvents()

            'INICIALIZA RUTA PARA LA VISUALIZACION e IMPRESION DE REPORTES...
            LISTA_ESTADO.Text = " > Seteando Directorio Reportes..."
            PathRPT = PARAMETRO_SISTEMA("P_RPT")

            Application.DoEvents()

            'INICIALIZA RUTA PARA EL GUARDADO DE IMAGENES...
            LISTA_ESTADO.Text = " > Seteando Directorio Imagenes..."
            PathIMG = PARAMETRO_SISTEMA("P_IMG")

            'CORRECCIONES PARA TIEMPO DE SESION
            RefreshTAS = CType(PARAMETRO_SISTEMA("R_TAS"), Integer)
            MinutosTAS = CType(PARAMETRO_SISTEMA("M_TAS"), Integer)
            ' Keeps the refresh interval below the session length. For example, R_TAS=5 and
            ' M_TAS=5 becomes 1 and 2. A non-numeric value makes CType throw, which ends in the
            ' Catch block.
            If (RefreshTAS >= MinutosTAS) Then
                RefreshTAS = 1
                MinutosTAS = 2
            End If

            'BUSCO ID PARA LA PC
            msPuestoActual = My.Computer.Name
            ' If the key is absent, "0" is used for both ids.
            PIDC = ArchivoINI.GetString("CONFIG", "PIDC", "0")
            PIDS = ArchivoINI.GetString("CONFIG", "PIDS", "0")


            'AUTENTIFICAR PUESTO Y SERVIDOR IP ACTIVO
            Me.Visible = True
            ' Shows and repaints the form so the status text is visible before the ping blocks the
            ' thread.
            Me.Refresh()
            p1 = New Ping()
            ' If the server does not answer, the SQL check is never tried.
            If Not p1.RespuestaIP(msServidorIP) Then
                LISTA_ESTADO.Text = LISTA_ESTADO.Text & _
                Now & " [Error] No se encontró un Servidor Disponible, en [" & msServidorIP & "] ." & vbNewLine
                LISTA_ESTADO.Refresh()
                HUBO_ERRORES()
                Exit Sub
            End If
            LISTA_ESTADO.Text = LISTA_ESTADO.Text & Now & _
                " [OK...] Conectado a " & msServidorIP & vbNewLine
            LISTA_ESTADO.Refresh()
            p1 = Nothing
            LISTA_ESTADO.Text = LISTA_ESTADO.Text & Now & _
                " > Obteniendo ID para " & UCase(msServidorIP) & " ..." & vbNewLine
            LISTA_ESTADO.Refresh()
            ' Outside the intranet, "(server)" is appended to UID.
            If mbIntranet Then
                NroGUID = UID
            Else
                NroGUID = UID & "(server)"
            End If

            Cursor = Cursors.Hand
            Application.DoEvents()
            LISTA_ESTADO.Text = LISTA_ESTADO.Text & Now & _
                " > Solicitando acceso al Servidor SQL... aguarde unos segundos." & vbNewLine
            LISTA_ESTADO.Refresh()
            Application.DoEvents()
            SQL = New KRN_GestorSQL.SQL()
            ' The connection is only tested here; the object is released on both paths.
            If Not SQL.ConectarBaseSql("LanraTro", "<password>") Then
                LISTA_ESTADO.Text = LISTA_ESTADO.Text & Now & _
                " [Error] El sistema NO se puede conectar al Servidor SQL..." & vbNewLine
                LISTA_ESTADO.Refresh()
                LISTA_ESTADO.Text = LISTA_ESTADO.Text & Now & _
                    " [Msg..] Verifique si el servicio del servidor SQL se encuentra en ejecución." & vbNewLine
                LISTA_ESTADO.Refresh()
                SQL = Nothing
                HUBO_ERRORES()
                Exit Sub
            End If
            SQL = Nothing
            Cursor = Cursors.Hand
            Application.DoEvents()
            LISTA_ESTADO.Text = LISTA_ESTADO.Text & Now & _
                " [OK...] Conexion al Servidor SQL exitosa." & vbNewLine
            LISTA_ESTADO.Refresh()
            LISTA_ESTADO.Text = LISTA_ESTADO.Text & Now & _
                 " [Msg..] Ingresando al sistema... aguarde unos segundos." & vbNewLine
            LISTA_ESTADO.Refresh()

            ' apertura form principal
            Cursor = Cursors.Default
            Application.DoEvents()

            ' Read only after the SQL check has passed.
            msVersionBaseDatos = USR_SQL.LEER_VARIABLE("VERSION")

            'INICIALICE VALORES GRALES DE DEFINICION DE TALTEDEX GRAFICA EN EL ftje
            If ArchivoINI.GetString("FE", "QR", "?") = "?" Then
                ' "?" is the default returned for a missing key, so only missing keys are written
                ' and existing settings are kept.
                ArchivoINI.WriteString("FE", "QR", "0")
            End If
            If ArchivoINI.GetString("FE", "QRSEC", "?") = "?" Then
                ArchivoINI.WriteString("FE", "QRSEC", "0") 'SERIE DEL GENERADOR DE QR
            End If
            If ArchivoINI.GetString("IDE", "TUR_WP9", "?") = "?" Then
                ArchivoINI.WriteString("IDE", "TUR_WP9", "S")
            End If

            ' The login form is shown before this form closes.
            LoginForm.Show()
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
            HUBO_ERRORES()
        End Try
    End Sub

    ''' <summary>
    ''' Shown comes once the form is drawn, after the activation that only let it draw: the checks
    ''' run now, also where no activation comes (a screen with no window manager).
    ''' </summary>
    Private Sub LoginAccess_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        mbActivate = True
        LoginAccess_Activated(sender, e)
    End Sub

    ''' <summary>
    ''' The connection settings of config.ini [CONFIG], as VELNEVEX reads them: IP SERVER and
    ''' INSTANCIA (SQLEXPRESS when missing, NONE for the default instance) give the SQL Server, and
    ''' USER SQL and PASSWORD SQL its login (the program's own when missing); a
    ''' server in a private network is LAN, any other WAN. UID (made once and kept) identifies this
    ''' workstation, BKP is the server's backup folder. The licence server is KRN_MySQL's own (SitioMySQL).
    ''' </summary>
    Private Sub LEER_CONFIGURACION()
        msServidorIP = ArchivoINI.GetString("CONFIG", "IP SERVER", "192.168.0.0")
        Dim Instancia As String = "\" & ArchivoINI.GetString("CONFIG", "INSTANCIA", "SQLEXPRESS")
        If Instancia = "\NONE" Then Instancia = ""
        msNombreServidorSQL = msServidorIP & Instancia
        UserSQL = ArchivoINI.GetString("CONFIG", "USER SQL", UserSQL)
        PasswordSQL = ArchivoINI.GetString("CONFIG", "PASSWORD SQL", PasswordSQL)
        CadenaConexionSQLWindows = "Database=" & NombreBaseNucleoSQL & ";Uid=" & UserSQL & ";Pwd=" & PasswordSQL & ";Data Source=" & msNombreServidorSQL & ";Persist Security Info=TRUE;"
        mbIntranet = System.Text.RegularExpressions.Regex.IsMatch(msServidorIP, "^(10|127)\.|^192\.168\.|^172\.(1[6-9]|2[0-9]|3[01])\.")

        UID = ArchivoINI.GetString("CONFIG", "UID", "?")
        If UID = "?" Then
            UID = Guid.NewGuid.ToString.ToUpper
            ArchivoINI.WriteString("CONFIG", "UID", UID)
        End If
        IDPC = UID
        PathBKP = ArchivoINI.GetString("CONFIG", "BKP", PathPRG & "BKP\")

        CadenaConexionMySQL = "Server=" & SitioMySQL & ";Port=3306" & _
            ";Database=" & BaseMySQL & ";Uid=" & UserMySQL & ";Pwd=" & PassMySQL & ";Connect Timeout=" & TimeOutMySQL & ";"
        CadenaConexionMySQLLanraTro = CadenaConexionMySQL
    End Sub

    Private Sub btnCONFIGURACION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCONFIGURACION.Click
        XtraMessageBox.Show("Archivo: " & PathPRG & "config.ini" & vbNewLine & _
            "Servidor SQL: " & msNombreServidorSQL & vbNewLine & _
            "Base de datos: " & NombreBaseNucleoSQL & vbNewLine & _
            "Puesto: " & msPuestoActual & " (" & PIDC & "-" & PIDS & ")", "Configuración", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub btnSALIR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSALIR.Click
        End
    End Sub

    ''' <summary>
    ''' Leaves this form open with the settings and exit buttons usable, instead of going on to
    ''' login.
    ''' </summary>
    Private Sub HUBO_ERRORES()
        Me.Visible = True
        Cursor = Cursors.Default
        Application.DoEvents()
        btnCONFIGURACION.Enabled = True
        btnSALIR.Enabled = True
        btnSALIR.Focus()
    End Sub
End Class
