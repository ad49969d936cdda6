Imports System.IO
Imports System.Data.SqlClient

Partial Public Class PantallaPrincipal
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Licencia"
    ''' <summary>
    ''' mbPiracy stays True unless the licence server answers with the LICENCIAS row of this machine
    ''' and the key of config.ini [CONFIG] Key then passes the local check of RegistroLicencias
    ''' (this disk's serial, expiry not past). Sets VenceLicencia, DiasVencimientoLicencia, the
    ''' banner, Ayuda's Licencia group and the status bar.
    ''' </summary>
    Public Sub CONTROL_LICENCIA()
        Try
            RegistroLicencias.VENCE_LICENCIA_REGISTRO()
            ' Only the licence server clears the flag; the key kept here must then match as well.
            mbPiracy = True
            If CONECTAR_MYSQL(CadenaConexionMySQL) Then
                mbPiracy = Not CONTROL_HARD_MYSQL()
                If Not mbPiracy Then RegistroLicencias.CONTROL_OFF_LINE()
            End If
        Catch ex As Exception
            mbPiracy = True
        End Try
        DiasVencimientoLicencia = DateDiff(DateInterval.Day, FG.DEVOLVER_FECHA_SERVER(False), VenceLicencia)

        PanelControlLICENCIA.Visible = mbPiracy
        ' The banner sends the user to Ayuda's "Activar/Renovar Licencia", whose group the designer hides.
        RibbonPageGroup1.Visible = mbPiracy
        If mbPiracy Then
            ToolStripStatusLicencia.Text = "Licencia: sin activar"
        Else
            ToolStripStatusLicencia.Text = "Licencia " & TipoLicencia & ": vence el " & FORMATO_FECHA(VenceLicencia)
        End If
    End Sub
#End Region

#Region "Grilla y Arbol"
    ''' <summary>
    ''' GrillaPanel reads VistaSQL and NombreTablaGrillaPanel only when it loads, so the module shown
    ''' is closed and Nombre opened anew, with TituloVentana as its title.
    ''' </summary>
    Public Sub ACTUALIZAR_GRILLA_PANEL(ByVal Nombre As String)
        CERRAR_FORM(FormularioActual)
        MOSTRAR_FORM(Nombre)
        GrillaPanel.Text = TituloVentana
    End Sub

    ''' <summary>
    ''' Selects the menu tree's node whose key is NombreNodo; a list that has no node of its own
    ''' ("Ot", "Paquetes", "Remitos"...) leaves none selected.
    ''' </summary>
    Public Sub POSICIONAR_NODO(ByVal NombreNodo As String)
        ARBOL_MENU.SelectedNode = Nothing
        Dim Nodos() As TreeNode
        Nodos = ARBOL_MENU.Nodes.Find(NombreNodo, True)
        If Nodos.Length > 0 Then ARBOL_MENU.SelectedNode = Nodos(0)
        ARBOL_MENU.Focus()
    End Sub
#End Region

#Region "IDE"
    ''' <summary>
    ''' The width of the menu panel, config.ini [IDE] MENU.
    ''' </summary>
    Private Sub LEER_IDE()
        Dim ArchivoINI As New KRN_INI.ArchivosIni(PathPRG & "config.ini")
        Dim Ancho As Integer = CInt(ArchivoINI.GetString("IDE", "MENU", "0"))
        If Ancho > 100 Then navBarControl1.Width = Ancho
    End Sub

    ''' <summary>
    ''' Keeps the window's size (read back by LEER_SETEOS_FORM) and the menu panel's width.
    ''' </summary>
    Private Sub GUARDAR_IDE()
        Call New KRN_Registro().GUARDAR_SETEOS_FORM("LanraTro", Name, Width, Height)
        Dim ArchivoINI As New KRN_INI.ArchivosIni(PathPRG & "config.ini")
        ArchivoINI.WriteString("IDE", "MENU", navBarControl1.Width.ToString)
    End Sub
#End Region

#Region "Backup"
    ''' <summary>
    ''' Backs the database up to PathBKP on the server and records it in [HISTORICO BKP], which
    ''' PanelCentral and the start read for the last backup.
    ''' </summary>
    Public Sub btnBACKUP_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnBACKUP.ItemClick
        Me.Cursor = Cursors.WaitCursor
        Dim Resultado As Boolean = USR_SQL.BACKUP_RESTORE_SQL("backup")
        If Resultado Then
            Using Conectar As New SqlConnection(CadenaConexionSQLWindows)
                Dim Comando As New SqlCommand("INSERT INTO [HISTORICO BKP] (FECHA) VALUES (@FECHA)", Conectar)
                Comando.Parameters.AddWithValue("@FECHA", FG.DEVOLVER_FECHA_SERVER(True))
                Conectar.Open()
                Comando.ExecuteNonQuery()
            End Using
        End If
        Me.Cursor = Cursors.Default
        If Resultado Then
            XtraMessageBox.Show("El backup se realizó correctamente.", "Backup", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            XtraMessageBox.Show("El backup no se pudo realizar.", "Backup", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub
#End Region

#Region "Sesion y Licencia"
    ''' <summary>
    ''' Every R_TAS minutes (RefreshTAS) this workstation's connection gets a new time mark
    ''' ([CONEXIONES].TAS), and the connections whose mark is more than M_TAS minutes old, left by
    ''' sessions that ended without closing, are removed.
    ''' </summary>
    Friend Sub TimerTAS_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerTAS.Tick
        Static SegundosTAS As Integer
        SegundosTAS += 1
        If SegundosTAS < RefreshTAS * 60 Then Exit Sub
        SegundosTAS = 0
        ProcAlmacenados.prSETEAR_TAS(IDPC, My.Application.Info.AssemblyName, NroGUID)
        Call New KRN_TS.TerminalServer().LIMPIAR_CONEXIONES_BASURA()
    End Sub

    ''' <summary>
    ''' The licence is checked again once an hour of the session (IntervaloSegundosLicencia counts
    ''' the seconds), as at the start.
    ''' </summary>
    Friend Sub TimerLICENCIA_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerLICENCIA.Tick
        IntervaloSegundosLicencia += 1
        If IntervaloSegundosLicencia < 3600 Then Exit Sub
        IntervaloSegundosLicencia = 0
        CONTROL_LICENCIA()
    End Sub
#End Region

#Region "Bancos, Contabilidad y Alquileres"
    ''' <summary>
    ''' "Cot.Dólar": the dollar's rate of today.
    ''' </summary>
    Private Sub BarButtonItem65_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem65.ItemClick
        Dolar.ShowDialog()
        Dolar.Dispose()
    End Sub

    ''' <summary>
    ''' "Bancos": the tree's Bancos.
    ''' </summary>
    Private Sub btnBancos_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnBancos.ItemClick
        ARBOL_MENU_ACTUALIZA_NODO("Bancos")
        POSICIONAR_NODO("Bancos")
    End Sub

    Private Sub AccionesBancos_ListItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ListItemClickEventArgs) Handles AccionesBancos.ListItemClick
        Dim lItem As DevExpress.XtraBars.BarListItem = TryCast(e.Item, DevExpress.XtraBars.BarListItem)

        Select Case lItem.Strings(e.Index)
            Case "Ajustes Movimientos Bancarios"
                AjusteBancos.ShowDialog()
                AjusteBancos.Dispose()
            Case "Depósitos a Bancos"
                DepositoBancos.ShowDialog()
                DepositoBancos.Dispose()
            Case "Confirmación de Valores"
                ConfirmacionValores.ShowDialog()
                ConfirmacionValores.Dispose()
            Case "Acreditación de Valores"
                AcreditacionValores.ShowDialog()
                AcreditacionValores.Dispose()
        End Select
    End Sub

    ''' <summary>
    ''' "Plan de Cuentas", as the tree's node (which Activated removes from the tree).
    ''' </summary>
    Private Sub btnPlanDeCuentas_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPlanDeCuentas.ItemClick
        ARBOL_MENU_ACTUALIZA_NODO("Plan de Cuentas")
    End Sub

    ''' <summary>
    ''' "Planes de Alquiler": the rental plans ([VISTA PA]) in the grid.
    ''' </summary>
    Private Sub btnAlquileres_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAlquileres.ItemClick
        TituloVentana = "Planes de Alquiler - Todos"
        VistaSQL = "SELECT * FROM [VISTA PA]"
        ModoAddSimple = False
        NombreTablaGrillaPanel = "Alquileres"
        ACTUALIZAR_GRILLA_PANEL(NombreTablaGrillaPanel)
    End Sub
#End Region

#Region "Compras y Ventas"
    Public Sub btnLibroIvaCompras_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnLibroIvaCompras.ItemClick
        If AUTORIZAR_PERMISO("CP_IVA_COMPRAS") Then
            System.Windows.Forms.Application.DoEvents()
            EsProveedor = True
            RPT_FiltroIva.ShowDialog()
            If mbCancelar Then
                RPT_FiltroIva.Dispose()
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            Dim lsSubtitulo As String

            With Reportes
                .RPT_Name = PathRPT & "IvaCompras.rpt"
                lsSubtitulo = RPT_FiltroIva.txtSubtitulo.Text
                .RPT_FiltroSQL = RPT_FiltroIva.txtFiltro.Text
                .RPT_ModoImpresion = ModoDeImpresion.Dialogo
                .RPT_CopiasImpresion = 1

                S(13) = S(1) + S(4) + S(7) + S(10)
                S(14) = S(2) + S(5) + S(8) + S(11)
                S(15) = S(3) + S(6) + S(9) + S(12)

                .RPT_Parametros = "EMPRESA=" & msEmpresa _
                & "&TITULO_EMPRESA=" & msTituloEmpresa _
                & "&TITULO=Libro Iva Compras" & "&SUBTITULO=" & lsSubtitulo _
                & "&S1=" & S(1) & "&S2=" & S(2) & "&S3=" & S(3) _
                & "&S4=" & S(4) & "&S5=" & S(5) & "&S6=" & S(6) _
                & "&S7=" & S(7) & "&S8=" & S(8) & "&S9=" & S(9) _
                & "&S10=" & S(10) & "&S11=" & S(11) & "&S12=" & S(12) _
                & "&S13=" & S(13) & "&S14=" & S(14) & "&S15=" & S(15)

                .ShowDialog()
                .Dispose()
            End With

            Me.Cursor = Cursors.Default

            RPT_FiltroIva.Dispose()
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Sales vouchers (Ventas "Consulta Comprobantes").
    ''' </summary>
    Public Sub btnConsultaComprobantes_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnConsultaComprobantes.ItemClick
        EsProveedor = False
        ConsultaComprobantes2.ShowDialog()
        ConsultaComprobantes2.Dispose()
    End Sub

    ''' <summary>
    ''' Purchase vouchers (Compras "Consulta Comprobantes").
    ''' </summary>
    Public Sub BarButtonItem35_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem35.ItemClick
        EsProveedor = True
        ConsultaComprobantes2.ShowDialog()
        ConsultaComprobantes2.Dispose()
    End Sub

    ''' <summary>
    ''' "Gestión Proveedores": the tree's Proveedores.
    ''' </summary>
    Public Sub BarButtonItem20_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem20.ItemClick
        ARBOL_MENU_ACTUALIZA_NODO("Proveedores")
        POSICIONAR_NODO("Proveedores")
    End Sub

    ''' <summary>
    ''' "Gestión Clientes": the tree's Clientes.
    ''' </summary>
    Public Sub BarButtonItem39_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem39.ItemClick
        ARBOL_MENU_ACTUALIZA_NODO("Clientes")
        POSICIONAR_NODO("Clientes")
    End Sub

    ''' <summary>
    ''' "Nuevo" customer.
    ''' </summary>
    Public Sub BarButtonItem40_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem40.ItemClick
        If AUTORIZAR_PERMISO("VE_ADD_CLIE") = False Then
            XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ModoAddSimple = True
        EsProveedor = False
        AbmEntidades.ShowDialog()
        AbmEntidades.Dispose()
        ModoAddSimple = False

        If NombreTablaGrillaPanel = "Entidades" And (ValorNuevoSimple <> "") Then
            ARBOL_MENU_ACTUALIZA_NODO("Clientes")
            GrillaPanel.FOCALIZAR_FILA()
        End If
    End Sub

    ''' <summary>
    ''' "Nuevo" supplier, as "Nuevo" customer.
    ''' </summary>
    Public Sub BarButtonItem33_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem33.ItemClick
        If AUTORIZAR_PERMISO("CP_ADD_PROV") = False Then
            XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ModoAddSimple = True
        EsProveedor = True
        AbmEntidades.ShowDialog()
        AbmEntidades.Dispose()
        ModoAddSimple = False

        If NombreTablaGrillaPanel = "Entidades" And (ValorNuevoSimple <> "") Then
            ARBOL_MENU_ACTUALIZA_NODO("Proveedores")
            GrillaPanel.FOCALIZAR_FILA()
        End If
    End Sub

    ''' <summary>
    ''' "Comprobantes de Servicios": a supplier's voucher by concept, as btnCargaComprobantesItem opens
    ''' one by item (the type is chosen on the voucher).
    ''' </summary>
    Private Sub btnCargaComprobantes_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCargaComprobantes.ItemClick
        If AUTORIZAR_PERMISO("CP_ADD_COMPR") = False Then
            XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If FG.DEVOLVER_FECHA_SERVER(False).Day >= msCierreIva Then
            Dim ldHoy As Date = DateAdd(DateInterval.Month, -1, FG.DEVOLVER_FECHA_SERVER(False))
            If PERIODO_IVA_CERRADO(ldHoy.Month, ldHoy.Year) = False Then
                If XtraMessageBox.Show("El período de Iva Anterior al mes en curso se encuentra abierto aún, desea cerrarlo en este momento ?", "Validación", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
                    CierrePeriodoIva.ShowDialog()
                    CierrePeriodoIva.Dispose()
                End If
            End If
        End If
        ModoAddSimple = True
        EsProveedor = True
        mbFacManual = False
        TipoMovimiento = "?"
        ComprobantesConcepto.ShowDialog()
        ComprobantesConcepto.Dispose()
    End Sub

    ''' <summary>
    ''' "Eliminar" supplier or customer: the row focused in the grid, while the list is on screen.
    ''' </summary>
    Private Sub BarButtonItem34_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem34.ItemClick, BarButtonItem41.ItemClick
        If NombreTablaGrillaPanel = "Entidades" Then
            Call GrillaPanel.ELIMINAR_FILA_ACTIVA()
        End If
    End Sub

    ''' <summary>
    ''' Contacts ("Agenda Telefónica"): the tree's Contactos, a new contact, the focused one deleted.
    ''' </summary>
    Private Sub BarButtonItem10_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem10.ItemClick
        ARBOL_MENU_ACTUALIZA_NODO("Contactos")
        POSICIONAR_NODO("Contactos")
    End Sub

    Private Sub BarButtonItem15_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem15.ItemClick
        ModoAddSimple = True
        IdRegistroActual = 0
        AbmContactos.ShowDialog()
        AbmContactos.Dispose()
        ModoAddSimple = False

        If NombreTablaGrillaPanel = "Contactos" Then ACTUALIZAR_GRILLA_PANEL(NombreTablaGrillaPanel)
    End Sub

    Private Sub BarButtonItem16_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem16.ItemClick
        If NombreTablaGrillaPanel = "Contactos" Then
            Call GrillaPanel.ELIMINAR_FILA_ACTIVA()
        End If
    End Sub
#End Region

#Region "Descargas y Mantenimiento"
    ''' <summary>
    ''' Downloads every file of the FTP folder dir (the personal reports) into PathRPT.
    ''' </summary>
    Private Sub listarFTP_PERSONAL(ByVal dir As String, ByVal user As String, ByVal pass As String)
        Try
            Dim request As System.Net.FtpWebRequest = Net.WebRequest.Create(dir)
            request.Credentials = New Net.NetworkCredential(user, pass)
            request.Method = System.Net.WebRequestMethods.Ftp.ListDirectory
            Dim lst As String
            Using response As System.Net.FtpWebResponse = request.GetResponse()
                Using sr As New StreamReader(response.GetResponseStream())
                    lst = sr.ReadToEnd()
                End Using
            End Using
            Dim Cantidad As Integer = 0
            For Each Archivo As String In Split(Replace(lst, vbCrLf, vbLf), vbLf)
                Archivo = Path.GetFileName(Archivo.Trim)
                If Archivo <> "" And Archivo <> "." And Archivo <> ".." Then
                    My.Computer.Network.DownloadFile(dir & Archivo, PathRPT & Archivo, user, pass, False, 100000, True)
                    Cantidad += 1
                End If
            Next
            XtraMessageBox.Show("Se descargaron " & Cantidad & " reportes personales.", "Reportes", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            XtraMessageBox.Show("No se pudieron descargar los reportes personales: " & ex.Message, "Reportes", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Like SETEO_FOTOS_IMPEESA for a shop that keeps its photos in this program's own folder: each
    ''' [FOTOS] row points at PathIMGFOTOS (P_IMG), REFERENCIA and the file's name.
    ''' </summary>
    Private Sub SETEO_FOTOS_WELLALIN()
        Try
            Dim Fotos As New DataTable
            Using cnn As New SqlConnection(CadenaConexionSQLWindows)
                Using da As New SqlDataAdapter("Select ID_FOTO,REFERENCIA,PATH_ARCHIVO from [FOTOS] order by ID_FOTO", cnn)
                    da.Fill(Fotos)
                End Using
                Me.Cursor = Cursors.WaitCursor
                cnn.Open()
                For Each Foto As DataRow In Fotos.Rows
                    Dim Comando As New SqlCommand("update [FOTOS] set PATH_ARCHIVO=@PATH where ID_FOTO=@ID_FOTO", cnn)
                    Comando.Parameters.AddWithValue("@PATH", PathIMGFOTOS & Foto("REFERENCIA").ToString & "\" & Path.GetFileName(Replace(Foto("PATH_ARCHIVO").ToString, "\", "/")))
                    Comando.Parameters.AddWithValue("@ID_FOTO", Foto("ID_FOTO"))
                    Comando.ExecuteNonQuery()
                Next
            End Using
            Me.Cursor = Cursors.Default
        Catch
            Me.Cursor = Cursors.Default
            PROCESAR_ERROR("SETEO_FOTOS_WELLALIN", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
    End Sub
#End Region

End Class
