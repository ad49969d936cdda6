' Sets up and tears down the main window. Load makes sure the needed system parameters and
' variables exist, loads company, fiscal, electronic-invoicing and license settings into shared
' globals, enables or hides menu items from them, and checks the age of the last backup. Order
' matters in Load: the license check and the CerrarSistema test run before most setup, and
' IdUsuarioActivo is resolved before the CONTROL NUM delete uses it. Both a mouse click and Enter
' on the tree menu send the node's text to ARBOL_MENU_ACTUALIZA_NODO. Closing clears the user's
' CONTROL NUM rows, and disposal marks the system closed, removes the logged-in user record and
' ends the process with End.
Imports DevExpress.XtraEditors

Partial Public Class PantallaPrincipal
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' FG supplies the server date used by the IVA period and backup checks, and unloads this form
    ''' when it is disposed.
    ''' </summary>
    Dim FG As New KRN_FuncionesGenerales.FuncionesGenerales
    ''' <summary>
    ''' Used in this file only on disposal, to flag the system as closed and to remove the logged-in
    ''' user record.
    ''' </summary>
    Dim ProcAlmacenados As New KRN_ProcedimientosAlmacenados.ProcedimientosAlmacenados 'Iniciamos los procedimientos almacenados para eliminar los registros TMP

    Private Sub PantallaPrincipal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        MOSTRAR_FORM("PanelCentral")

        EstaAbierto(PanelCentral)

        ' The FAC_MON row is inserted only when the count query finds none. A failed insert shows
        ' a message, but Load carries on.
        If CANTIDAD_REGISTROS("Select CODIGO from [PARAMETROS SISTEMA] where CODIGO='FAC_MON'") < 1 Then
            If INGRESAR_PARAMETRO_AFIP_MONOTRIBUTO() = False Then
                MsgBox("Error 107")
            End If
        End If


        EXISTE_PARAMETRO_CREAR("LIMITE_CF", "FISC", "Facturas -> Límite Cons. Final Resol 2019-4444", "N", "10000000", "EDITABLE")

        EXISTE_PARAMETRO_CREAR("FAC_MODO", "FISC", "FE Modo Facturación Externo", "C", "P", "LISTA:S;N;P")

        msEntidad = DEVOLUCION_PRIMARIA("VISTA SUCURSALES", "SUCURSAL", "EMPRESA", msSucursalUsuario, True)
        IdPerfilUsuario = DEVOLUCION_PRIMARIA("PERFILES USUARIOS", "PERFIL", "ID_PERFIL", msPerfilUsuario, True)
        PathIMGFOTOS = PARAMETRO_SISTEMA("P_IMG")

        ' In debug mode this check is skipped, but the CONTROL_LICENCIA call at the end of Load
        ' still runs in either mode.
        If mbModoDebug = False Then
            CONTROL_LICENCIA()
        End If

        ' When CerrarSistema is set, End stops the process here and no later step of Load runs.
        If CerrarSistema = True Then
            End
        End If

        EXISTE_VARIABLE_CREAR("WS_SIN", "0")

        Call New KRN_Registro().CREAR_NODO_BASE("LanraTro")

        ' The same immediate End follows a failed IVA closing check, after a warning is shown.
        If CONTROL_REGISTRO_IVA() = False Then
            XtraMessageBox.Show("Error en la registración del cierre de iva ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End
        End If

        ULTIMO_PERIODO_IVA_ABIERTO()

        ' Both IVA closing buttons are disabled only when the open purchase period matches the
        ' server's current month and year. For example, MesIvaCompra 5 with the server in month 5
        ' of AñoIvaCompra disables them, while MesIvaCompra 4 enables them.
        If MesIvaCompra = Month(FG.DEVOLVER_FECHA_SERVER(False)) And AñoIvaCompra = Year(FG.DEVOLVER_FECHA_SERVER(False)) Then
            btnCerrPerIVA1.Enabled = False
            btnCerrPerIVA2.Enabled = False
        Else
            btnCerrPerIVA1.Enabled = True
            btnCerrPerIVA2.Enabled = True
        End If


        ' Electronic invoicing is on where config.ini [FE] EMITE is "S", as ComprobantesItem reads it;
        ' Activated keeps the tree's "Facturación Electrónica" only then.
        KRN_FacturacionElectronica.FacturacionElectronica = (New KRN_INI.ArchivosIni(PathPRG & "config.ini").GetString("FE", "EMITE", "?") = "S")
        ' When electronic invoicing is on, the manual sale entry button is disabled. Otherwise its
        ' enabled state is left unchanged.
        If KRN_FacturacionElectronica.FacturacionElectronica = True Then
            btnIngresarVenta.Enabled = False
        End If

        ' The fiscal printer (ComprobantesItem, ReportesFiscales) is the model config.ini [FISCAL]
        ' MODELO names, "el archivo de configuración" their messages ask it from (none, no printer),
        ' and PUNTOVENTA its point of sale.
        Dim IniFiscal As New KRN_INI.ArchivosIni(PathPRG & "config.ini")
        ModeloFiscal = IniFiscal.GetString("FISCAL", "MODELO", "")
        PuntoVenta = IniFiscal.GetString("FISCAL", "PUNTOVENTA", "0")
        ' A missing MODELO key yields "", so mbFiscal is False and no fiscal printer is used.
        ' PuntoVenta falls back to "0".
        mbFiscal = (ModeloFiscal <> "")

        ' Reads the saved settings for this form under the "LanraTro" key, which Load created
        ' earlier.
        Call New KRN_Registro().LEER_SETEOS_FORM("LanraTro", Name, Me)

        Centrar(Me)
        'TRAEMOS LOS DATOS DE LA EMPRESA 
        msEmpresa = PARAMETRO_SISTEMA("RAZONSOCIAL")
        msTituloEmpresa = PARAMETRO_SISTEMA("TITULOEMPRESA")
        msCuitEmpresa = PARAMETRO_SISTEMA("CUIT")
        msIvaEmpresa = PARAMETRO_SISTEMA("IVA")
        msLinea1 = PARAMETRO_SISTEMA("LN1")
        msLinea2 = PARAMETRO_SISTEMA("LN2")
        msLinea3 = PARAMETRO_SISTEMA("LN3")
        msCierreIva = PARAMETRO_SISTEMA("FECHACIERREIVA")
        msDomicilioEmpresa = PARAMETRO_SISTEMA("DOMICILIOEMP")


        ' Any value other than "S", including an empty one, hides the merchandise load button.
        If PARAMETRO_SISTEMA("STK_CDM") <> "S" Then
            btnCargaDeMercaderia.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        End If


        SituacionFCE = PARAMETRO_SISTEMA("FCE_SITUACION")
        CbuFCE = PARAMETRO_SISTEMA("FCE_CBU")
        MontoFCE = PARAMETRO_SISTEMA("FCE_MONTO")

        ' Only the situations "E" and "A" make the company an FCE issuer. Every other value,
        ' including empty, clears the flag.
        If SituacionFCE = "E" Or SituacionFCE = "A" Then
            EsEmisorFCE = True
        Else
            EsEmisorFCE = False
        End If

        LEER_IDE()
        ' These IDs are looked up from the user alias, and the calendar lookup on the next lines
        ' depends on IdUsuarioActivo being set first.
        IdUsuarioActivo = DEVOLUCION_PRIMARIA("USUARIOS", "ALIAS", "ID_USUARIO", msUsuarioActivo, True)
        IdSucursalActiva = DEVOLUCION_PRIMARIA("VISTA USUARIOS", "ALIAS", "ID_SUCURSAL", msUsuarioActivo, True)
        msCalendarioUsuario = DEVOLUCION_PRIMARIA("USUARIOS", "ID_USUARIO", "CALENDARIO", IdUsuarioActivo, False)

        'SINCRONIZACION
        Dim Perfil As String = DEVOLUCION_PRIMARIA("USUARIOS", "ID_USUARIO", "ID_PERFIL", IdUsuarioActivo, False)
        SINCRONIZAR_PERFIL(Perfil)

        ' Clears this user's CONTROL NUM rows at startup. FormClosing deletes them again on every
        ' close.
        EJECUTAR_SQL("Delete from [CONTROL NUM] where ID_USUARIO=" & IdUsuarioActivo)

        TurnosViaPre = False

        'LICENCIA
        PanelControlLICENCIA.Width = Me.Width
        LabelControlLICENCIA.Width = Me.Width

        ' If mbPiracy is set, only btnAddPre is disabled. Otherwise a negative day count shows
        ' nothing, under 7 days shows a notice, and under 3 days also sends a mail. For example, 5
        ' days gives only the notice, while 2 days gives both.
        If mbPiracy = False Then
            If DiasVencimientoLicencia >= 0 Then

                If DiasVencimientoLicencia < 7 Then
                    XtraMessageBox.Show("Su licencia está próxima a vencer, por favor reguralice el pago de la misma y registrese nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

                If DiasVencimientoLicencia < 3 Then
                    ' From here to the end of Load, any runtime error moves on to the next
                    ' statement, including errors from the mail, the backup date conversion and
                    ' the calls that follow.
                    On Error Resume Next
                    SendMailSM("soporte@empresa.example", "Vence Taller: " & PARAMETRO_SISTEMA("RAZONSOCIAL"), "Próx.Venc.Taller: " & PARAMETRO_SISTEMA("RAZONSOCIAL") & " en " & DiasVencimientoLicencia & " día/s. Licencia [" & EMAIL_MYSQL() & "]", "", "soporte@empresa.example", "", "", "", "")
                End If

            End If
        Else
            btnAddPre.Enabled = False
        End If
        'ACTUALIZAMOS EL PANEL CENTRAL
        PanelCentral.REFRESCAR_PANEL_NOTIFICACIONES()
        PanelCentral.ACTUALIZAR_MIS_INDICADORES()

        ' A result of "..." is taken to mean no backup row exists, and in that case a first backup
        ' starts without asking.
        Dim FechaBKP As String = DEVOLUCION_PRIMARIA_SQL("Select TOP 1 ID_HA,FECHA from [HISTORICO BKP] ORDER BY ID_HA DESC", "FECHA")
        If FechaBKP = "..." Then
            XtraMessageBox.Show("No existe registro de backup, el sistema generará el primer backup en forma automática.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            btnBACKUP_ItemClick(Nothing, Nothing)
        Else
            ' The stored date text is converted to a Date and compared in days against the server
            ' date. A gap above 2 prompts: 3 days asks the user, while 2 days stays silent.
            Dim _Fecha As Date = FechaBKP
            On Error Resume Next
            Dim _Diferencia As Integer = DateDiff(DateInterval.Day, _Fecha, FG.DEVOLVER_FECHA_SERVER(True), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)

            Select Case _Diferencia
                Case Is > 2
                    If XtraMessageBox.Show("El backup NO se realiza hace " & _Diferencia.ToString & " días !!!, ¿Desea realizar el mismo ahora?", "Validación", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
                        btnBACKUP_ItemClick(Nothing, Nothing)
                    End If
            End Select
        End If
        ' These variables are created with "0" only if they are missing, just like WS_SIN earlier.
        EXISTE_VARIABLE_CREAR("WS_CONT", "0")
        EXISTE_VARIABLE_CREAR("WS_CONT_FB", "0")
        EXISTE_VARIABLE_CREAR("WS_PRO", "0")
        CONTROL_LICENCIA()

    End Sub
    ''' <summary>
    ''' Nodes.Find matches node names (keys) through all levels of the tree. When nothing matches,
    ''' Nodes(0) raises an error that Resume Next skips, so an absent node is ignored.
    ''' </summary>
    Private Sub REMOVER_NODO(ByVal Texto As String)
        Dim Nodes() As TreeNode
        Nodes = ARBOL_MENU.Nodes.Find(Texto, True)
        On Error Resume Next
        Nodes(0).Remove()
    End Sub
    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds the status bar text from the connection mode (LAN when mbIntranet is set, WAN
    ''' otherwise), the user, profile, entity and branch. The date and time come from two separate
    ''' server date calls.
    ''' </summary>
    Function Refrescar_Ping() As Boolean
        If mbIntranet = True Then
            DatosServer.Text = "Server: " & msServidorIP & " ( LAN ) "
        Else
            DatosServer.Text = "Server: " & msServidorIP & " ( WAN ) "
        End If

        DatosServer.Text = DatosServer.Text & "    Usuario: " & msUsuarioActivo

        DatosServer.Text = DatosServer.Text & "    Perfil: " & msPerfilUsuario.ToLower
        DatosServer.Text = DatosServer.Text & "    Emp/Suc: " & msEntidad & "/" & msSucursalUsuario
        FechayHora.Text = "   " & Format(FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False)), "Medium Date") & " - " & Format(FG.DEVOLVER_FECHA_SERVER(True), "hh:mm tt")
    End Function

    Private Sub ARBOL_MENU_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ARBOL_MENU.KeyPress
        ' Setting KeyChar to Chr(0) swallows Enter so the tree does not process it further. The
        ' selected node's text then takes the same path as a mouse click.
        If e.KeyChar = Chr(13) Then
            e.KeyChar = Chr(0)
            ARBOL_MENU_ACTUALIZA_NODO(ARBOL_MENU.SelectedNode.Text)
        End If
    End Sub

    Private Sub ARBOL_MENU_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles ARBOL_MENU.NodeMouseClick
        ARBOL_MENU_ACTUALIZA_NODO(e.Node.Text)
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub RegistroLicencia_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles RegistroLicencia.ItemClick
        ' The dialog is disposed once its modal session ends.
        RegistroLicencias.ShowDialog()
        RegistroLicencias.Dispose()
    End Sub

    Private Sub BarButtonItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs in order: unload the form, mark the system closed, remove the logged-in user record,
    ''' drop the references, and close the login form. End then terminates the process.
    ''' </summary>
    Private Sub PantallaPrincipal_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        FG.DESCARGA_FORMULARIO(Me)
        ProcAlmacenados.prSETEAR_ESTADO_CIERRE_SISTEMA(True)
        ProcAlmacenados.prELIMINAR_USUARIO_LOGUEADO() 'Eliminamos el registro de conexion
        If ProcAlmacenados IsNot Nothing Then
            ProcAlmacenados = Nothing
        End If
        FG = Nothing
        LOG = Nothing
        LoginForm.Close()
        Me.Close()
        End
    End Sub

    Private Sub PantallaPrincipal_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only a user close saves the IDE settings (and FormClosed exits the application). Any
        ' other close reason skips them but still clears the user's CONTROL NUM rows.
        If e.CloseReason = CloseReason.UserClosing Then
            GUARDAR_IDE()
            CERRAR_FORM(USR_VariablesGlobalesProyecto.FormularioActual)
        End If
        ' Runs for every close reason, not only a user close.
        EJECUTAR_SQL("Delete from [CONTROL NUM] where ID_USUARIO=" & USR_VariablesGlobalesProyecto.IdUsuarioActivo)
    End Sub
    Private Sub PantallaPrincipal_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Not at once: Mono's Application.Exit closes the forms while it holds its list of them,
        ' and End (Disposed) would wait there for the finalizers of forms left undisposed, which
        ' need that list. This close, and End, come first.
        If e.CloseReason = CloseReason.UserClosing Then BeginInvoke(New MethodInvoker(AddressOf Application.Exit))
    End Sub
    Private Sub BarButtonItem19_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem19.ItemClick
        ' Starts remoto.exe from the program folder. A missing file surfaces as an exception from
        ' Process.Start.
        System.Diagnostics.Process.Start(PathPRG & "remoto.exe")
    End Sub

    Private Sub BarButtonItem21_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem21.ItemClick
        ABRIR_DIRECCION("https://www.sitio.example/")
    End Sub

    Private Sub BarButtonItem9_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem9.ItemClick
        ' If CerrarSistema is set once the update dialog returns, the process ends at once.
        WebUpdate.ShowDialog()
        If CerrarSistema = True Then
            End
        End If
    End Sub

    Private Sub BarButtonItem25_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem25.ItemClick
        ' Removes the active row from the grid panel.
        GrillaPanel.ELIMINAR_FILA_ACTIVA()
    End Sub
End Class
