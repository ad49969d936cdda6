' Builds the central dashboard: each time the form is activated it counts open, due and overdue
' work orders, open quotes, pending parts and today's appointments through SQL count queries, then
' writes the counts into clickable labels. Which panels appear depends on permission checks and a
' system parameter. Label clicks go through evento_click, which either sets shared grid variables
' before asking PantallaPrincipal to refresh its grid, or opens a modal dialog. Two timers blink
' the online-queries and online-inspections labels while their stored counters are above zero. A
' separate path lists photos on an FTP server, downloads the matching ones into a local folder,
' deletes the remote copies and marks them as downloaded in a MySQL table.
Imports DevExpress.XtraEditors
Imports System.IO
Imports System.Net

Public Class PanelCentral
    ''' <summary>
    ''' Blink state for lbl10, flipped by TimerBALIZA_Tick: 0 means the next tick paints it yellow,
    ''' and 1 means the next tick paints it gray. It is reset to 0 whenever the online count drops
    ''' to zero, so the next blink cycle starts on yellow.
    ''' </summary>
    Dim Baliza As Integer = 0
    ''' <summary>
    ''' Blink state for lbl18, with the same 0/1 meaning as Baliza; TimerBALIZA2_Tick flips it, and
    ''' it is reset when the inspection count is zero.
    ''' </summary>
    Dim BalizaInsp As Integer = 0

    ''' <summary>
    ''' Runs on every activation, not only the first, so all indicator queries run again whenever
    ''' the user returns to this form.
    ''' </summary>
    Private Sub PanelCentral_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ACTUALIZAR_MIS_INDICADORES()
        CentrarPictureBox()
    End Sub

    ''' <summary>
    ''' SizeMode is set to AutoSize first so that Width and Height match the image before they are
    ''' used in the offsets.
    ''' </summary>
    Private Sub CentrarPictureBox()
        PictureBox3.SizeMode = PictureBoxSizeMode.AutoSize
        Dim sizeLeft, sizeTop As Integer
        ' Integer division centres the box on the primary screen's full bounds, not on the form's
        ' client area. For example, a 1920-pixel screen and a 400-pixel image give (1920-400)\2 =
        ' 760.
        sizeLeft = (Screen.PrimaryScreen.Bounds.Width - PictureBox3.Width) \ 2
        sizeTop = (Screen.PrimaryScreen.Bounds.Height - PictureBox3.Height) \ 2
        PictureBox3.Location = New Point(sizeLeft, sizeTop)
    End Sub

    ''' <summary>
    ''' Fills in the date, the greeting, the backup status button and the balance labels. Any
    ''' exception is swallowed by the Catch, and every step after the failing one is skipped,
    ''' including OBTENER_SALDOS_VENCIDOS.
    ''' </summary>
    Sub REFRESCAR_PANEL_NOTIFICACIONES()
        Try
            Dim FuncionesGenerales As New KRN_FuncionesGenerales.FuncionesGenerales

            FECHA.Text = Format(FuncionesGenerales.DEVOLVER_FECHA_SERVER, "Medium Date")
            BIENVENIDA.Text = "Bienvenido/a, " & msUsuarioCompleto

            ' Takes the backup row with the highest ID_HA, not the latest FECHA, so the result
            ' assumes that IDs grow with time.
            Dim UltimoBkp As Date = DEVOLUCION_PRIMARIA_SQL("Select TOP 1 ID_HA,FECHA from [HISTORICO BKP] ORDER BY ID_HA DESC", "FECHA")
            ' DateDiff by Day counts calendar-day boundaries crossed, not 24-hour periods. A
            ' backup at 23:50 yesterday checked at 00:10 today gives 1, while one at 00:10 checked
            ' at 23:50 the same day gives 0.
            Dim Diferencia As Integer = DateDiff(DateInterval.Day, UltimoBkp, FuncionesGenerales.DEVOLVER_FECHA_SERVER(True))

            ' A negative difference, meaning the backup date is after the server date, matches no
            ' Case, so the button keeps whatever text and colours it already had.
            Select Case Diferencia
                Case 0
                    ' Chr(13) & Chr(10) breaks the caption into two lines: the status on top and
                    ' the timestamp of the last backup below it.
                    btnBackup.Text = "Backup al día." & Chr(13) & Chr(10) & "( " & Format(UltimoBkp, "dd/MM/yyyy HH:mm:ss") & " )"
                    btnBackup.Appearance.BackColor = Color.DarkGreen
                    btnBackup.Appearance.BorderColor = Color.DarkGreen
                    btnBackup.Appearance.ForeColor = Color.AntiqueWhite
                Case 1
                    btnBackup.Text = "El backup" & Chr(13) & Chr(10) & "NO se realiza hace un día." & Chr(13) & Chr(10) & "( " & Format(UltimoBkp, "dd/MM/yyyy HH:mm:ss") & " )"
                    btnBackup.Appearance.BackColor = Color.OrangeRed
                    btnBackup.Appearance.BorderColor = Color.OrangeRed
                    btnBackup.Appearance.ForeColor = Color.AntiqueWhite
                Case Is > 1
                    btnBackup.Text = "El backup" & Chr(13) & Chr(10) & "NO se realiza hace " & Diferencia.ToString & " días ." & Chr(13) & Chr(10) & "( " & Format(UltimoBkp, "dd/MM/yyyy HH:mm:ss") & " )"
                    btnBackup.Appearance.BackColor = Color.Red
                    btnBackup.Appearance.BorderColor = Color.Red
                    btnBackup.Appearance.ForeColor = Color.AntiqueWhite
            End Select
            FuncionesGenerales = Nothing

            ' This is reached only if all the date and backup steps above succeeded.
            OBTENER_SALDOS_VENCIDOS()
        Catch
            Err.Clear()
        End Try
    End Sub

    Private Sub lblUltimoBkp_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' Opens the same backup action as btnBackup_Click by calling the main form's ribbon
        ' handler with no sender or arguments.
        PantallaPrincipal.btnBACKUP_ItemClick(Nothing, Nothing)

    End Sub

    Private Sub lblUltimoZ_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' The fiscal-report screen opens only on a machine where mbFiscal is set; elsewhere the
        ' user gets a warning and nothing opens.
        If mbFiscal = True Then
            PantallaPrincipal.btnReportesFiscales_ItemClick(Nothing, Nothing)

        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("El cierre Z se debe realizar desde la pc de facturación.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Public entry point, also called on every activation. The workshop counts are computed only
    ''' when TABLEROTALLER is granted; otherwise the panel is hidden and its labels keep their old
    ''' text. The admin panel's visibility is then set, and the rest runs under On Error Resume
    ''' Next.
    ''' </summary>
    Public Sub ACTUALIZAR_MIS_INDICADORES()

        Dim FuncionesGenerales As New KRN_FuncionesGenerales.FuncionesGenerales

        If AUTORIZAR_PERMISO("TABLEROTALLER") = False Then
            PanelControlTableroTaller.Visible = False
        Else
            Dim Cantidad As Integer
            ' Both order queries exclude cancelled and closed orders and compare FECHA_VENC with
            ' the formatted server date. Strictly less than gives overdue orders (lbl03), and
            ' equal gives orders due today (lbl02).
            Cantidad = CANTIDAD_REGISTROS("SELECT ID_OT,CERRADA_B,ANULADA_B,FECHA_VENC FROM [VISTA OT] WHERE ANULADA_B <> 1 AND CERRADA_B <> 1 AND FECHA_VENC < '" & FORMATO_FECHA(FuncionesGenerales.DEVOLVER_FECHA_SERVER(False)) & "'")
            lbl03.Text = "Ordenes Vencidas ( " & Cantidad & " )"
            Cantidad = CANTIDAD_REGISTROS("SELECT ID_OT,CERRADA_B,ANULADA_B,FECHA_VENC FROM [VISTA OT] WHERE ANULADA_B <> 1 AND CERRADA_B <> 1 AND FECHA_VENC = '" & FORMATO_FECHA(FuncionesGenerales.DEVOLVER_FECHA_SERVER(False)) & "'")
            lbl02.Text = "Ordenes para Hoy ( " & Cantidad & " )"
            lbl00.Text = "Presupuestos Abiertos ( " & CANTIDAD_REGISTROS("SELECT ID_PRE,CERRADO_B,ANULADA_B FROM [VISTA PRE] WHERE CERRADO_B <> 1 AND ANULADA_B <> 1") & " )"
            lbl01.Text = "Ordenes Abiertas  ( " & CANTIDAD_REGISTROS("SELECT ID_OT,CERRADA_B,ANULADA_B FROM [VISTA OT] WHERE CERRADA_B <> 1 AND ANULADA_B <> 1") & " )"
            ' One count of unreceived parts feeds two labels, lbl04 and lbl11, so they always show
            ' the same number.
            Cantidad = CANTIDAD_REGISTROS("Select RECIBIDO_B FROM [VISTA OT-REPUESTOS] WHERE RECIBIDO_B <> 1")
            lbl04.Text = "Repuestos Pendientes ( " & Cantidad & " )"
            lbl11.Text = "Seguimiento Repuestos en Tránsito ( " & Cantidad & " )"

            ' Counts unreceived parts promised for today by bracketing FECHA_PROMESA between the
            ' server date at 00:00:00 and 23:59:59. The label is yellow when there is at least one
            ' and gray when there are none.
            Cantidad = CANTIDAD_REGISTROS("Select * FROM [OT-REPUESTOS] where RECIBIDO_B <> 1 AND FECHA_PROMESA >='" & FuncionesGenerales.DEVOLVER_FECHA_SERVER & " 00:00:00' AND FECHA_PROMESA <='" & FuncionesGenerales.DEVOLVER_FECHA_SERVER & " 23:59:59'")
            If Cantidad <= 0 Then
                lbl12.ForeColor = Color.FromArgb(132, 141, 149)
            Else
                lbl12.ForeColor = Color.FromArgb(251, 234, 21)
            End If

            lbl12.Text = "Repuestos que Llegan HOY ( " & Cantidad & " )"

            ' Parts still not received whose promise date falls before today are counted as late.
            ' Red flags any such part; the neutral gray is used when the count is zero.
            Cantidad = CANTIDAD_REGISTROS("Select * FROM [OT-REPUESTOS] where RECIBIDO_B <> 1 AND FECHA_PROMESA < '" & FuncionesGenerales.DEVOLVER_FECHA_SERVER & "'")
            If Cantidad <= 0 Then
                lbl13.ForeColor = Color.FromArgb(132, 141, 149)
            Else
                lbl13.ForeColor = Color.FromArgb(220, 29, 36)
            End If
            lbl13.Text = "Repuestos ATRASADOS ( " & Cantidad & " )"

            Dim FechaDesde, FechaHasta As String
            ' Both bounds share the same date text and differ only in the time suffix, which gives
            ' a whole-day window for the Appointments StartDate filter.
            FechaDesde = Format(FuncionesGenerales.DEVOLVER_FECHA_SERVER.ToString, "short date") & " 00:00:00"
            FechaHasta = Format(FuncionesGenerales.DEVOLVER_FECHA_SERVER.ToString, "short date") & " 23:59:59"
            lbl05.Text = "Turnos para Hoy ( " & CANTIDAD_REGISTROS("Select StartDate FROM [Appointments] where StartDate >= '" & FechaDesde & "' and StartDate <= '" & FechaHasta & "'") & " )"

        End If

        ' These lines run whether or not the workshop branch ran. AUTORIZAR_PERMISO is called once
        ' for each control, so the panel and Label2 are shown or hidden together.
        PanelControlTableroAdm.Visible = AUTORIZAR_PERMISO("TABLEROADM")
        Label2.Visible = AUTORIZAR_PERMISO("TABLEROADM")
        FuncionesGenerales = Nothing

        ' From here on, any runtime error is skipped and execution moves on to the next statement.
        ' A failed variable read or timer change therefore never stops the parameter check at the
        ' end.
        On Error Resume Next
        ' Throttles the online-query refresh to every sixth call. For example, if the counter is 5
        ' it becomes 6, which is greater than 5, so it resets to 0 and the refresh runs; calls
        ' that bring it to 1 through 5 skip the refresh.
        TiempoRefrescoProformas += 1
        If TiempoRefrescoProformas > 5 Then
            TiempoRefrescoProformas = 0

            ' WS_CONT_FB is set to "1" every time the count is refreshed, before WS_CONT is read.
            ESCRIBIR_VARIABLE("WS_CONT_FB", "1")

            ' ContPRO is held as Object, so the comparison with 0 below converts the stored value
            ' at run time.
            Dim ContPRO As Object = LEER_VARIABLE("WS_CONT")

            lbl10.Text = "Consultas de Clientes Online ( " & ContPRO & " )"

            ' A positive count starts the blink timer. Zero stops it, resets Baliza and leaves the
            ' label in the neutral gray, so it never stays stuck on yellow.
            If ContPRO > 0 Then
                TimerBALIZA.Enabled = True
            Else
                TimerBALIZA.Enabled = False
                Baliza = 0
                lbl10.Appearance.ForeColor = Color.FromArgb(132, 141, 149)
            End If
        End If

        ' Uses its own counter with the same every-sixth-call rule as the online-query refresh, so
        ' the two refreshes stay independent.
        TiempoRefrescoInspecciones += 1
        If TiempoRefrescoInspecciones > 5 Then
            TiempoRefrescoInspecciones = 0

            ' WS_CONT_FB_SIN is written before WS_CONT_SIN is read, in the same order as the
            ' online-query pair above.
            ESCRIBIR_VARIABLE("WS_CONT_FB_SIN", "1")

            Dim ContINSP As Integer = LEER_VARIABLE("WS_CONT_SIN")
            lbl18.Text = "Inspecciones Online ( " & ContINSP & " )"

            ' The inspection blink follows the same pattern: TimerBALIZA2 runs only while the
            ' count is positive, and BalizaInsp resets with the gray colour at zero.
            If ContINSP > 0 Then
                TimerBALIZA2.Enabled = True
            Else
                TimerBALIZA2.Enabled = False
                BalizaInsp = 0
                lbl18.Appearance.ForeColor = Color.FromArgb(132, 141, 149)
            End If

        End If

        ' The OT_SEGREP parameter controls the visibility of lbl11 and lbl12 only; lbl13 always
        ' stays visible, and its click handler checks the same parameter.
        If PARAMETRO_SISTEMA("OT_SEGREP") = "S" Then
            lbl11.Visible = True
            lbl12.Visible = True
        Else
            lbl11.Visible = False
            lbl12.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Each tick flips the colour, so one full yellow-then-gray cycle takes two timer intervals.
    ''' </summary>
    Private Sub TimerBALIZA2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerBALIZA2.Tick
        If BalizaInsp = 0 Then
            BalizaInsp = 1
            lbl18.Appearance.ForeColor = Color.FromArgb(251, 234, 21)
        Else
            BalizaInsp = 0
            lbl18.Appearance.ForeColor = Color.FromArgb(132, 141, 149)
        End If
    End Sub

    Private Sub LinkLabelRep_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' Disposing after the modal dialog closes makes the next ShowDialog use a fresh default
        ' instance of RepuestosWeb.
        RepuestosWeb.ShowDialog()
        RepuestosWeb.Dispose()

    End Sub

    Private Sub btnRepPendientes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnOrdHoy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnOrdVenc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnTurnosHoy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnPresupuestos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnOrdenes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnCobranzas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnDeudas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackup.Click
        ' Routes to the main form's backup handler, the same as the link-label handler above.
        PantallaPrincipal.btnBACKUP_ItemClick(Nothing, Nothing)

    End Sub

    Private Sub btnObtenerInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnObtenerInfo.Click
        ' Lets the user recompute the balances on demand, without going through
        ' REFRESCAR_PANEL_NOTIFICACIONES.
        OBTENER_SALDOS_VENCIDOS()
    End Sub

    ''' <summary>
    ''' Sets the button text and the wait cursor, computes two balances, then stamps the server time
    ''' on the button. With no Try here, an exception from either balance call leaves the cursor and
    ''' the text as set above and goes up to the caller.
    ''' </summary>
    Private Sub OBTENER_SALDOS_VENCIDOS()
        'Cursor INDICADORES
        btnObtenerInfo.Text = "Procesando información..."
        Cursor = Cursors.WaitCursor
        ' The receivables balance is negated before display. For example, -1500.5 shows as
        ' 1,500.50, with "n2" giving two decimals and culture-dependent group separators.
        lbl06.Text = "Cobranzas a realizar hoy $ " & Format(DEVOLVER_SALDOS_VENCIDOS(False) * -1, "n2")
        lbl07.Text = "Deudas vencidas $ " & Format(DEVOLVER_SALDOS_VENCIDOS(True), "n2")
        Dim FuncionesGenerales As New KRN_FuncionesGenerales.FuncionesGenerales
        ' The button's second line records when the figures were obtained, using the server clock,
        ' not the local one.
        btnObtenerInfo.Text = "Información Obtenida" & Chr(13) & Chr(10) & "( " & Format(FuncionesGenerales.DEVOLVER_FECHA_SERVER(True), "dd/MM/yyyy HH:mm:ss") & " )"
        FuncionesGenerales = Nothing
        Cursor = Cursors.Default
        'Fin Cursor INDICADORES
    End Sub

    Private Sub btnWebService_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnAlmacenWS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Lists the remote folder, then for each name that fits the filters: downloads it, deletes the
    ''' full-size, thumbnail and medium copies on the server, and flags the photo as downloaded in
    ''' MySQL. Each step is spaced by short 50 ms pauses.
    ''' </summary>
    Private Sub BAJAR_FOTOS_ALMACEN_WS(ByVal dir As String, ByVal user As String, ByVal pass As String)
        REM ***********************************************************************
        Dim rqFtp As FtpWebRequest = WebRequest.Create(dir)
        REM --- Establecemos las credenciales
        Dim credenciales As New System.Net.NetworkCredential(user, pass)

        REM --- Asignamos las credenciales al objeto de la conexión
        rqFtp.Credentials = credenciales

        REM --- Especificamos el método a usar
        rqFtp.Method = "LIST"
        ' NLST, set last, is the method that is sent; it asks the server for bare file names, one
        ' per line.
        rqFtp.Method = "NLST"
        REM --- Obtenemos el resultado 
        Dim ftpStrem As Stream 'corriente de datos
        Dim respuestarq As FtpWebResponse
        Dim lectura As StreamReader
        ' The response is obtained outside the Try blocks, so if GetResponse throws there is
        ' nothing to close and the exception goes straight to the caller.
        respuestarq = rqFtp.GetResponse
        Dim DATOS_FTP As String
        ' The nested Finally blocks close the reader first and then the response, even if
        ' ReadToEnd fails.
        Try
            ftpStrem = respuestarq.GetResponseStream
            lectura = New StreamReader(ftpStrem)

            Try
                DATOS_FTP = lectura.ReadToEnd
            Finally
                lectura.Close()
            End Try
        Finally
            respuestarq.Close()
        End Try

        REM --- Mostramos el contenido del directorio
        REM --- ahora sabemos lo que hay en el directorio
        Dim listaficheros() As String
        ' Drops the first seven characters of the listing, turns each CRLF into "?" and splits on
        ' it. A trailing CRLF leaves an empty last entry, which the name-prefix test below
        ' rejects. A listing shorter than seven characters makes Substring throw.
        listaficheros = Split(Replace(DATOS_FTP.Substring(7, Len(DATOS_FTP) - 7), vbCrLf, "?"), "?")
        Dim CONTADOR As Integer
        For CONTADOR = 0 To listaficheros.Count - 1
            ' Waits 50 ms before each name, including names that are later skipped, so long
            ' listings take noticeable time on the UI thread.
            Threading.Thread.Sleep(50)
            ' RUTA_DENTRO_DE returns Nothing for any name that would resolve outside the local
            ' global folder, and that file is then skipped.
            Dim destino As String = RUTA_DENTRO_DE("C:\JalvaBex\LanraTro\fotos\ws\global\", listaficheros(CONTADOR))
            ' All three checks must pass: the path stays inside the folder, the name starts with
            ' GLOBAL_ plus the WS variable plus an underscore, and no local copy exists yet. For
            ' example, with WS = 12, GLOBAL_12_a.jpg matches but GLOBAL_123_a.jpg does not.
            If destino IsNot Nothing AndAlso listaficheros(CONTADOR).StartsWith("GLOBAL_" & LEER_VARIABLE("WS") & "_") And File.Exists(destino) = False Then
                ' The download comes before the remote deletions, so a failed download throws
                ' before anything is removed from the server.
                My.Computer.Network.DownloadFile("ftp://files.example/public_html/applanratro/server/php/files/" & listaficheros(CONTADOR), destino, user, pass)
                Dim X As New ClaseFTP("files.example", user, pass)

                ' The same name is removed from three remote folders: the base folder, then
                ' thumbnail, then medium.
                X.eliminarFichero("ftp://files.example/public_html/applanratro/server/php/files/" & listaficheros(CONTADOR))
                Threading.Thread.Sleep(50)
                X.eliminarFichero("ftp://files.example/public_html/applanratro/server/php/files/thumbnail/" & listaficheros(CONTADOR))

                Threading.Thread.Sleep(50)
                X.eliminarFichero("ftp://files.example/public_html/applanratro/server/php/files/medium/" & listaficheros(CONTADOR))
                X = Nothing

                Threading.Thread.Sleep(50)
                ' The row is matched by file name alone, escaped with MySqlHelper.EscapeString. On
                ' failure only a warning is shown and the loop goes on; the local copy already
                ' exists, so File.Exists skips that file on later runs.
                If MODIFICAR_DATOS_WS("UPDATE `fotos` SET bajada_b = 1 WHERE foto='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Path.GetFileName(listaficheros(CONTADOR))) & "'") = False Then
                    XtraMessageBox.Show("Se encontró un error al intentar eliminar las fotos de la nube.", "Mysql", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                End If

            End If

        Next

    End Sub

    ''' <summary>
    ''' Returns the full destination path only if it lies strictly inside carpeta, and Nothing
    ''' otherwise. Adding the trailing separator keeps a sibling such as ...\global2\x from matching
    ''' the prefix ...\global. A name such as ..\x.jpg, a rooted name, or an empty name (which
    ''' resolves to the folder itself) gives Nothing. Invalid characters make GetFullPath throw,
    ''' which is caught and also gives Nothing.
    ''' </summary>
    Private Function RUTA_DENTRO_DE(ByVal carpeta As String, ByVal nombre As String) As String
        Try
            Dim baseCompleta As String = Path.GetFullPath(carpeta)
            If Not baseCompleta.EndsWith(Path.DirectorySeparatorChar.ToString) Then
                baseCompleta &= Path.DirectorySeparatorChar
            End If
            Dim destino As String = Path.GetFullPath(Path.Combine(baseCompleta, nombre))
            If destino.StartsWith(baseCompleta, StringComparison.OrdinalIgnoreCase) AndAlso destino.Length > baseCompleta.Length Then
                Return destino
            End If
        Catch ex As Exception
        End Try
        Return Nothing
    End Function

    Private Sub btnTicket_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTicket.Click

        ' Opens the same address as the MENU08 case in evento_click.
        ABRIR_DIRECCION("https://portal.example/auth-login")

    End Sub

    Private Sub btnProformasWS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Delegates to the main form's ribbon handler for the same action.
        PantallaPrincipal.btnPRO_ItemClick(Nothing, Nothing)

    End Sub

    Private Sub TimerBALIZA_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerBALIZA.Tick

        ' When lbl10 reads exactly "Consultas Online ( 0 )", the tick only sets the gray colour
        ' and does not toggle.
        If lbl10.Text = "Consultas Online ( 0 )" Then
            lbl10.Appearance.ForeColor = Color.FromArgb(132, 141, 149)
            Exit Sub
        End If

        ' Otherwise the colour alternates between yellow and gray on each tick, driven by Baliza.
        If Baliza = 0 Then
            Baliza = 1
            lbl10.Appearance.ForeColor = Color.FromArgb(251, 234, 21)
        Else
            Baliza = 0
            lbl10.Appearance.ForeColor = Color.FromArgb(132, 141, 149)
        End If
    End Sub

    ''' <summary>
    ''' Hover styling. Tag is overwritten with "MENU00" on whichever label is hovered; the click
    ''' handlers pass their own literal codes to evento_click and do not read Tag.
    ''' </summary>
    Sub setear_encima(ByVal X As DevExpress.XtraEditors.LabelControl)
        X.Tag = "MENU00"
        X.ForeColor = Color.FromArgb(187, 192, 196)
        X.Cursor = Cursors.Hand
    End Sub

    ''' <summary>
    ''' Sets ForeColor back to the base gray. On lbl12 or lbl13 this replaces the yellow or red set
    ''' in ACTUALIZAR_MIS_INDICADORES until the next refresh. The blinking labels use
    ''' Appearance.ForeColor instead.
    ''' </summary>
    Sub setear_salida(ByVal X As DevExpress.XtraEditors.LabelControl)
        X.ForeColor = Color.FromArgb(132, 141, 149)
        X.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Dispatches on the upper-cased code; an unknown code does nothing. For grid views, the shared
    ''' variables (title, SQL view, table name, filter flags) are assigned first so they are in
    ''' place when PantallaPrincipal.ACTUALIZAR_GRILLA_PANEL runs.
    ''' </summary>
    Sub evento_click(ByVal tag As String)
        Select Case tag.ToUpper
            Case "MENU00" 'PRESUPUESTOS
                TituloVentana = "Presupuestos - Todos"
                VistaSQL = "SELECT * FROM [VISTA PRE]"
                ModoAddSimple = False
                NombreTablaGrillaPanel = "Presupuestos"
                EsProveedor = False
                FiltrosGrilla = True
                PantallaPrincipal.ACTUALIZAR_GRILLA_PANEL(NombreTablaGrillaPanel)
                PantallaPrincipal.POSICIONAR_NODO("Presupuestos")

                ' Checked after the grid refresh, so the delete button reflects the rows just
                ' loaded.
                If GrillaPanel.GridView1.RowCount > 0 Then
                    PantallaPrincipal.btnDelPre.Enabled = True
                Else
                    PantallaPrincipal.btnDelPre.Enabled = False
                End If

                ' Resets the duplicate marker and three filter radio groups, then ARMAR_CONSULTA
                ' rebuilds the query from those selections; the order of these lines matters.
                IdPreDuplicado = "-1"
                FiltroGrillaPresupuestos.RadioGroup1.SelectedIndex = 0
                FiltroGrillaPresupuestos.RadioGroup2.SelectedIndex = 0
                FiltroGrillaPresupuestos.RadioGroup3.SelectedIndex = 2
                FiltroGrillaPresupuestos.ARMAR_CONSULTA()

            Case "MENU01" 'ORDENES
                TituloVentana = "Ordenes de Trabajo - Todas"
                VistaSQL = "SELECT * FROM [VISTA OT]"
                ModoAddSimple = False
                FiltrosGrilla = True
                NombreTablaGrillaPanel = "Ot"
                PantallaPrincipal.ACTUALIZAR_GRILLA_PANEL(NombreTablaGrillaPanel)
                PantallaPrincipal.RibbonControl1.SelectedPage = PantallaPrincipal.RibbonPage11

                If GrillaPanel.GridView1.RowCount > 0 Then
                    PantallaPrincipal.btnDelOT.Enabled = True
                Else
                    PantallaPrincipal.btnDelOT.Enabled = False
                End If

            ' MENU02 and MENU03 load the same view and differ only in the RadioGroup1 index (0
            ' here, 2 below). Neither sets TituloVentana, so the previous title carries over.
            Case "MENU02"
                VistaSQL = "SELECT * FROM [VISTA OT] ORDER BY FECHA_VENC"
                ModoAddSimple = False
                FiltrosGrilla = True
                NombreTablaGrillaPanel = "Vencimientos OT"
                PantallaPrincipal.ACTUALIZAR_GRILLA_PANEL(NombreTablaGrillaPanel)
                PantallaPrincipal.RibbonControl1.SelectedPage = PantallaPrincipal.RibbonPage11
                FiltroGrillaVencOt.RadioGroup1.SelectedIndex = 0

            Case "MENU03"
                VistaSQL = "SELECT * FROM [VISTA OT] ORDER BY FECHA_VENC"
                ModoAddSimple = False
                FiltrosGrilla = True
                NombreTablaGrillaPanel = "Vencimientos OT"
                PantallaPrincipal.ACTUALIZAR_GRILLA_PANEL(NombreTablaGrillaPanel)
                PantallaPrincipal.RibbonControl1.SelectedPage = PantallaPrincipal.RibbonPage11
                FiltroGrillaVencOt.RadioGroup1.SelectedIndex = 2

            ' FiltrosGrilla is not assigned here, so it keeps whatever value the previous grid
            ' view left.
            Case "MENU04"
                TituloVentana = "Repuestos Pendientes - Todos"
                VistaSQL = "SELECT * FROM [VISTA REPUESTOS PENDIENTES] ORDER BY OT"
                ModoAddSimple = False
                NombreTablaGrillaPanel = "Repuestos Pendientes"
                PantallaPrincipal.ACTUALIZAR_GRILLA_PANEL(NombreTablaGrillaPanel)
                PantallaPrincipal.RibbonControl1.SelectedPage = PantallaPrincipal.RibbonPage11

            Case "MENU05" 'TURNOS DE HOY
                ' TurnosViaPre is cleared before the appointments panel is shown.
                TurnosViaPre = False
                PantallaPrincipal.MOSTRAR_FORM("PanelTurnos")
                PantallaPrincipal.POSICIONAR_NODO("Turnos")
                PanelTurnos.txtCriterio.Select()
                PantallaPrincipal.RibbonControl1.SelectedPage = PantallaPrincipal.RibbonPage12

            Case "MENU06"
                ' MENU06 and MENU07 open the same dialog and differ only in EsProveedor, which is
                ' set before ShowDialog. Dispose makes the next open start from a fresh instance.
                EsProveedor = False
                SaldosPendientes.ShowDialog()
                SaldosPendientes.Dispose()

            Case "MENU07"
                EsProveedor = True
                SaldosPendientes.ShowDialog()
                SaldosPendientes.Dispose()

            Case "MENU08"
                ABRIR_DIRECCION("https://portal.example/auth-login")

            ' Creates the WS, bak and global folders when they are missing, waiting 250 ms after
            ' each creation. It then downloads the photos and opens the global folder through the
            ' shell. Any failure restores the cursor and shows a generic error message.
            Case "MENU09" 'FOTOS WS
                Try
                    If Directory.Exists("C:\JalvaBex\LanraTro\fotos\WS") = False Then
                        Directory.CreateDirectory("C:\JalvaBex\LanraTro\fotos\WS")
                        Threading.Thread.Sleep(250)
                    End If

                    If Directory.Exists("C:\JalvaBex\LanraTro\fotos\WS\bak") = False Then
                        Directory.CreateDirectory("C:\JalvaBex\LanraTro\fotos\WS\bak")
                        Threading.Thread.Sleep(250)
                    End If

                    If Directory.Exists("C:\JalvaBex\LanraTro\fotos\WS\global") = False Then
                        Directory.CreateDirectory("C:\JalvaBex\LanraTro\fotos\WS\global")
                        Threading.Thread.Sleep(250)
                    End If

                    Cursor = Cursors.WaitCursor
                    ' Server path and credentials are passed straight to BAJAR_FOTOS_ALMACEN_WS,
                    ' which uses them both for the listing and for each download.
                    BAJAR_FOTOS_ALMACEN_WS("ftp://files.example/public_html/applanratro/server/php/files/", "ftpuser", "FTP_PASSWORD_PLACEHOLDER")
                    Cursor = Cursors.Default
                    System.Diagnostics.Process.Start(PathPRG & "fotos\ws\global")
                Catch
                    Cursor = Cursors.Default
                    XtraMessageBox.Show("Hubo un error al descargar los reportes, inténtelo nuevamente o comuníquese con el administrador.", "Actualizaciones", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            ' MENU10, MENU11 and MENU18 only forward to main-form ribbon handlers with no sender
            ' or arguments.
            Case "MENU10"
                PantallaPrincipal.btnSyncWsPro_ItemClick(Nothing, Nothing)

            Case "MENU11"
                PantallaPrincipal.btnReportesEstadisticos_ItemClick(Nothing, Nothing)

            Case "MENU18"
                PantallaPrincipal.btnSyncWsInspeccion_ItemClick(Nothing, Nothing)

        End Select

    End Sub

    ''' <summary>
    ''' Each label has the same three handlers: the click passes a fixed MENU code, and the hover
    ''' and leave handlers apply the shared styling.
    ''' </summary>
    Private Sub lbl00_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl00.Click
        evento_click("MENU00")

    End Sub

    Private Sub lbl00_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl00.MouseHover
        setear_encima(sender)
    End Sub

    Private Sub lbl00_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl00.MouseLeave
        setear_salida(sender)
    End Sub

    Private Sub lbl01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl01.Click
        evento_click("MENU01")
    End Sub

    Private Sub lbl01_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl01.MouseHover
        setear_encima(sender)
    End Sub

    Private Sub lbl01_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl01.MouseLeave
        setear_salida(sender)
    End Sub

    Private Sub lbl02_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl02.Click
        evento_click("MENU02")
    End Sub

    Private Sub lbl02_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl02.MouseHover
        setear_encima(sender)
    End Sub

    Private Sub lbl02_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl02.MouseLeave
        setear_salida(sender)
    End Sub

    Private Sub lbl03_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl03.Click
        evento_click("MENU03")
    End Sub

    Private Sub lbl03_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl03.MouseHover
        setear_encima(sender)
    End Sub

    Private Sub lbl03_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl03.MouseLeave
        setear_salida(sender)
    End Sub

    Private Sub lbl04_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl04.Click
        evento_click("MENU04")
    End Sub

    Private Sub lbl04_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl04.MouseHover
        setear_encima(sender)
    End Sub

    Private Sub lbl04_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl04.MouseLeave
        setear_salida(sender)
    End Sub

    Private Sub lbl05_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl05.Click
        evento_click("MENU05")
    End Sub

    Private Sub lbl05_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl05.MouseHover
        setear_encima(sender)
    End Sub

    Private Sub lbl05_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl05.MouseLeave
        setear_salida(sender)
    End Sub

    Private Sub lbl06_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl06.Click
        evento_click("MENU06")
    End Sub

    Private Sub lbl06_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl06.MouseHover
        setear_encima(sender)
    End Sub

    Private Sub lbl06_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl06.MouseLeave
        setear_salida(sender)
    End Sub

    Private Sub lbl07_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl07.Click
        evento_click("MENU07")
    End Sub

    Private Sub lbl07_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl07.MouseHover
        setear_encima(sender)
    End Sub

    Private Sub lbl07_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl07.MouseLeave
        setear_salida(sender)
    End Sub

    Private Sub lbl08_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl08.Click
        evento_click("MENU08")
    End Sub

    Private Sub lbl08_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl08.MouseHover
        setear_encima(sender)
    End Sub

    Private Sub lbl08_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl08.MouseLeave
        setear_salida(sender)
    End Sub

    Private Sub lbl09_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl09.Click
        evento_click("MENU09")
    End Sub

    Private Sub lbl09_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl09.MouseHover
        setear_encima(sender)
    End Sub

    Private Sub lbl09_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl09.MouseLeave
        setear_salida(sender)
    End Sub

    ''' <summary>
    ''' Despite the lbl0 prefix in the names, these handlers are wired to lbl10 and map to MENU10.
    ''' </summary>
    Private Sub lbl0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl10.Click
        evento_click("MENU10")
    End Sub

    Private Sub lbl0_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl10.MouseHover
        setear_encima(sender)
    End Sub

    Private Sub lbl0_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl10.MouseLeave
        setear_salida(sender)
    End Sub

    Private Sub btnPanelOt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPanelOt.Click
        ' Opens the work-order panel in the main form directly, without going through
        ' evento_click.
        PantallaPrincipal.MOSTRAR_FORM("PanelOT")
    End Sub

    Private Sub btnPanelOt_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPanelOt.MouseHover
        setear_encima(sender)
    End Sub

    Private Sub btnPanelOt_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPanelOt.MouseLeave
        setear_salida(sender)
    End Sub

    Private Sub lbl11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl11.Click
        ' msOtRepuesto is set before the tracking dialog opens: "T" here, "T1" from lbl12 and "T2"
        ' from lbl13.
        msOtRepuesto = "T"
        SeguimientoRepuestos.ShowDialog()
        SeguimientoRepuestos.Dispose()
    End Sub

    Private Sub lbl11_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl11.MouseHover
        setear_encima(sender)
    End Sub

    Private Sub lbl11_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl11.MouseLeave
        setear_salida(sender)
    End Sub

    Private Sub lbl12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl12.Click
        ' lbl12 does nothing when OT_SEGREP is not "S"; in that case ACTUALIZAR_MIS_INDICADORES
        ' also hides it.
        If PARAMETRO_SISTEMA("OT_SEGREP") = "S" Then
            msOtRepuesto = "T1"
            SeguimientoRepuestos.ShowDialog()
            SeguimientoRepuestos.Dispose()
        End If
    End Sub

    Private Sub lbl12_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl12.MouseHover
        setear_encima(sender)
    End Sub

    Private Sub lbl12_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl12.MouseLeave
        setear_salida(sender)
    End Sub

    Private Sub lbl13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl13.Click
        If PARAMETRO_SISTEMA("OT_SEGREP") = "S" Then
            msOtRepuesto = "T2"
            SeguimientoRepuestos.ShowDialog()
            SeguimientoRepuestos.Dispose()
        Else

            ' The fallback loads the same pending-parts grid as MENU04, but positions the tree
            ' node instead of switching the ribbon page.
            TituloVentana = "Repuestos Pendientes - Todos"
            VistaSQL = "SELECT * FROM [VISTA REPUESTOS PENDIENTES] ORDER BY OT"
            ModoAddSimple = False
            NombreTablaGrillaPanel = "Repuestos Pendientes"
            PantallaPrincipal.ACTUALIZAR_GRILLA_PANEL(NombreTablaGrillaPanel)
            PantallaPrincipal.POSICIONAR_NODO("Repuestos Pendientes")

        End If
    End Sub

    Private Sub lbl13_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl13.MouseHover
        setear_encima(sender)
    End Sub

    Private Sub lbl13_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl13.MouseLeave
        setear_salida(sender)
    End Sub

    Private Sub lbl14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl14.Click
        ' lbl14 maps to MENU11.
        evento_click("MENU11")
    End Sub

    Private Sub lbl14_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl14.MouseHover
        setear_encima(sender)
    End Sub

    Private Sub lbl14_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl14.MouseLeave
        setear_salida(sender)
    End Sub

    Private Sub lbl16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl16.Click
        ' RepLanratro is set before every dialog opened from lbl15, lbl16 and lbl17.
        ' LinkLabelRep_LinkClicked does not set it, so that dialog opens with whatever value was
        ' set last.
        RepLanratro = True
        RepuestosWeb.ShowDialog()
        RepuestosWeb.Dispose()
    End Sub

    Private Sub lbl16_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl16.MouseHover
        setear_encima(sender)
    End Sub

    Private Sub lbl16_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl16.MouseLeave
        setear_salida(sender)
    End Sub

    ''' <summary>
    ''' These handlers also cover lbl17, which has its own hover and leave handlers too, so both
    ''' run. The result is the same because each sets the same values.
    ''' </summary>
    Private Sub lbl15_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl15.MouseHover, lbl17.MouseHover
        setear_encima(sender)
    End Sub

    Private Sub lbl15_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl15.MouseLeave, lbl17.MouseLeave
        setear_salida(sender)
    End Sub

    Private Sub lbl15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl15.Click
        ' lbl15 and lbl17 have identical bodies: both clear RepLanratro before opening the dialog.
        RepLanratro = False
        RepuestosWeb.ShowDialog()
        RepuestosWeb.Dispose()
    End Sub

    Private Sub lbl17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl17.Click
        RepLanratro = False
        RepuestosWeb.ShowDialog()
        RepuestosWeb.Dispose()
    End Sub

    Private Sub lbl17_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl17.MouseHover
        setear_encima(sender)
    End Sub

    Private Sub lbl17_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl17.MouseLeave
        setear_salida(sender)
    End Sub

    Private Sub PanelCentral_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The captions are set before the form is first shown; the button caption is three lines,
        ' with the last chosen by ModoPruebas.
        LEER_REPUESTOS_WEB()

        SimpleButton1.Text = "Probar servidor ARCA" & Chr(13) & Chr(10) & "Hacé Clic Acá" & Chr(13) & Chr(10) & IIf(ModoPruebas, "(Testing)", "(Producc)")
    End Sub

    Sub LEER_REPUESTOS_WEB()
        ' Fixed captions; the counts shown on other labels are not appended here.
        lbl15.Text = "Mis Repuestos Publicados"
        lbl16.Text = "Repuestos Red LanraTro"
        lbl17.Text = "Publicaciones prox. a Vencer"
    End Sub

    Private Sub lbl18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl18.Click
        ' lbl18 maps to MENU18.
        evento_click("MENU18")
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Runs TEST_ARCA; the Load handler labels this button with the current mode.
        TEST_ARCA()
    End Sub

End Class
