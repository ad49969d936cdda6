' Handles the quote form's button bar, the F11 and F12 shortcuts, and the side dialogs for loading
' items, the event log, photos, attachments and email. Every action keys its event-log entries and
' folders on the reference "PRC-X-" plus talonario, a dash and number. Saving, closing, voiding
' and reopening either change screen state in place or set the m_cambios, m_confirmar, m_guardar
' and m_cancelar flags before closing the form. After any item-loading dialog closes, the code
' rebuilds the article lookup and the item table, then recalculates the totals. Buttons are
' addressed by caption text or by index, so both must stay in step with the BOTONERA layout.
Imports LanraTro.USR_SQL
Imports LanraTro.USR_VariablesGlobalesProyecto
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraScheduler
Imports System.IO
Imports LanraTro.Krn_Imagenes
Imports DevExpress.XtraGrid.Views.Grid
Imports <xmlns:ns="Email">
Imports LanraTro.Krn_Sucesos
Imports System.Threading
Imports System.Net.Mail
Imports System.Management
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class Presupuestos
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Prints Remito.rpt through the Reportes dialog in dialog mode with three copies. The report
    ''' is filtered to the ID_PRE that matches the talonario and number on screen.
    ''' </summary>
    Private Sub EMITIR_REMITO()

        Me.Cursor = Cursors.WaitCursor

        With Reportes

            .RPT_Name = PathRPT & "Remito.rpt"

            ' CInt throws if either box is not numeric, and it drops leading zeros. For example, a
            ' talonario of "0001" is searched as TALONARIO='1'. DEVOLUCION_PRIMARIA_SQL returns
            ' the ID_PRE column of the matched row.
            .RPT_FiltroSQL = "{VISTA_PRE.ID_PRE}=" & USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_PRE,TALONARIO,NRO from [PRE] where TALONARIO='" & CInt(txtNroTalonario.Text) & "' and NRO='" & CInt(txtNroComprobante.Text) & "'", "ID_PRE")

            .RPT_ModoImpresion = ModoDeImpresion.Dialogo
            .RPT_CopiasImpresion = 3
            ' Parameters are joined with "&". EMPRESA_DETALLE puts the three company lines on
            ' separate lines using CR LF. DIAS_PRE is the day count from the issue date to the due
            ' date, so the 1st to the 15th gives 14.
            .RPT_Parametros = "EMPRESA=" & msEmpresa & "&NRO_PRE=" & txtNroTalonario.Text & " - " & txtNroComprobante.Text & "&EMPRESA_DETALLE=" & msLinea1 & ChrW(13) & ChrW(10) & msLinea2 & ChrW(13) & ChrW(10) & msLinea3 & "&DIAS_PRE=" & DateDiff(DateInterval.Day, txtFechaComprobante.DateTime, txtFechaVencimiento.DateTime)
            .ShowDialog()
            .Dispose()

        End With

        ' The wait cursor set at the start stays on until the report dialog has been closed and
        ' disposed.
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub Presupuestos_ResizeEnd(sender As System.Object, e As System.EventArgs) Handles Me.ResizeEnd
    End Sub

    ''' <summary>
    ''' Passes the quote id to EsquemaAuto through the global IdPreRepuestos and shows that dialog
    ''' modally. Once it closes, the catalogue and items are reloaded and the totals recalculated.
    ''' </summary>
    Private Sub btnCargaRapida_Click(sender As System.Object, e As System.EventArgs) Handles btnCargaRapida.Click

        USR_VariablesGlobalesProyecto.IdPreRepuestos = IdNexoItemLocal

        With EsquemaAuto
            .ShowDialog()
            .Dispose()
        End With

        'Carga el catalogo de ITEMS
        RepositoryItemGridLookUpEditARTICULOS.DataSource = CreateDataTableARTICULOS(True)

        CreateDataTableCC_ITEMS(True)

        ' In this file, ActualizarImportes is always set to True immediately before each call to
        ' ACTUALIZAR_IMPORTES.
        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()

    End Sub

    ''' <summary>
    ''' Requires the VER_SUC_PRE permission. It sets the shared mRefSuceso to this quote's reference
    ''' before opening the Sucesos dialog, then refreshes the event button once the dialog closes.
    ''' </summary>
    Private Sub btnSucesos_Click(sender As System.Object, e As System.EventArgs) Handles btnSucesos.Click

        If Not AUTORIZAR_PERMISO("VER_SUC_PRE") Then

            XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub

        End If

        mRefSuceso = "PRC-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text

        With Sucesos
            .ShowDialog()
            .Dispose()
        End With

        ACTUALIZAR_BOTON_SUCESOS()

    End Sub

    ''' <summary>
    ''' Toggles the item grid between 212 and 441 pixels high. Any height above 212 counts as
    ''' expanded and collapses the grid, so the icon ends as Lupa16 when collapsed and Lupa32 when
    ''' expanded.
    ''' </summary>
    Private Sub btnZoom_Click(sender As System.Object, e As System.EventArgs) Handles btnZoom.Click

        If GridControlITEMS.Height > 212 Then
            GridControlITEMS.Height = 212
            btnZoom.Image = My.Resources.Lupa16
            Exit Sub
        End If

        GridControlITEMS.Height = 441
        btnZoom.Image = My.Resources.Lupa32


    End Sub

    ''' <summary>
    ''' Dispatches on the clicked button's caption, so each Case string must match the caption
    ''' exactly. The F11 button reads "(F11) Guardar" for a new quote and "(F11) Guardar y Salir"
    ''' once GUARDAR_NUEVO has run.
    ''' </summary>
    Private Sub BOTONERA_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick

        CaptionBotonera = e.Button.Caption
        Dim listaDestinatarios As String

        ' Commits any cell still being edited in the item grid, so the saves below include it.
        GridViewITEMS.CloseEditor()

        Select Case e.Button.Caption

        Case "Guardar"
            ' A failed save stops here. A successful one ends the handler with no further screen
            ' change.
            If Not ACTUALIZAR_REGISTRO() Then Exit Sub
        Case "(F11) Guardar"
            GUARDAR_NUEVO()

        Case "(F11) Guardar y Salir"
            GUARDAR()


        Case "(F12) Salir"

            CERRAR()

        Case "Imprimir Presupuesto"
            If AUTORIZAR_PERMISO("VE_REIM_PRE") Then

                ' The quote is saved before printing, so the printout matches the stored data. A
                ' failed save prints nothing.
                If Not ACTUALIZAR_REGISTRO() Then Exit Sub

                EMITIR_PRESUPUESTO()

            Else

                XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            End If


        Case "Anular Presupuesto"

            If AUTORIZAR_PERMISO("VE_ANUL_PRE") Then

                If XtraMessageBox.Show("Desea anular el presupuesto actual ?", "Anular presupuesto", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ' A failed update (EJECUTAR_SQL reports it) ends the void before any of the
                    ' screen state below changes.
                    If Not EJECUTAR_SQL("update [PRE] set ANULADA_B=1 where ID_PRE=" & tbl.Rows(0)("ID_PRE")) Then Exit Sub
                    ' Buttons are found by index, so reordering BOTONERA changes which button is
                    ' hidden. GUARDAR_NUEVO also shows button 3 only while txtCerrado is hidden.
                    BOTONERA.Properties.Buttons(3).Visible = False
                    txtAnulada.Visible = True
                    CONTROL_DESHABILITAR()

                    'SE AGREGO LA ANULACION AL LOG DE SUCESOS
                    INGRESAR_SUCESO(msUsuarioActivo, "PRC-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text, "Anulación Presupuesto")

                    ACTUALIZAR_BOTON_SUCESOS()

                    ' btnEliminTurnos being visible is taken to mean an appointment is linked.
                    ' After a void the user is always asked; after a close, only when DEL_TUR is
                    ' "S".
                    If btnEliminTurnos.Visible Then

                        If XtraMessageBox.Show("El presente presupuesto posee un turno asociado, desea desasignar el turno ahora ?", "Eliminación de Turno", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                            DESASIGNAR_TURNO()
                        End If

                    End If

                End If

            Else

                XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            End If

        Case "Cerrar Presupuesto"

            If AUTORIZAR_PERMISO("VE_CERR_PRE") Then

                If XtraMessageBox.Show("Desea cerrar el presupuesto actual ?", "Cerrar presupuesto", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ' Closing the quote also closes every OT row with the same ID_PRE. The two
                    ' updates run as separate statements, so a failed OT update puts the quote's
                    ' CERRADO_B back.
                    If Not EJECUTAR_SQL("update [PRE] set CERRADO_B=1 where ID_PRE=" & IdNexoItemLocal) Then Exit Sub
                    If Not EJECUTAR_SQL("update [OT] set CERRADA_B=1 where ID_PRE=" & IdNexoItemLocal) Then
                        EJECUTAR_SQL("update [PRE] set CERRADO_B=0 where ID_PRE=" & IdNexoItemLocal)
                        Exit Sub
                    End If

                    ' After a close, button 2 is hidden and button 5 shown. GUARDAR_NUEVO likewise
                    ' shows button 2 only while txtAnulada is hidden.
                    BOTONERA.Properties.Buttons(2).Visible = False

                    BOTONERA.Properties.Buttons(5).Visible = True
                    txtCerrado.Visible = True

                    CONTROL_DESHABILITAR()

                    'SE AGREGO AL CIERRE AL LOGS DE SUCESOS
                    INGRESAR_SUCESO(msUsuarioActivo, "PRC-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text, "Cierre Presupuesto")

                    'ACTUALIZA BOTON HISTORIAL
                    ACTUALIZAR_BOTON_SUCESOS()

                    'SI EL PARAMETRO DEL SISTEMA ESTA TILDADO, HACE LO SIGUIENTE..., SINO NO PREGUNTA NI EJECUTA.
                    If PARAMETRO_SISTEMA("DEL_TUR") = "S" Then

                        If btnEliminTurnos.Visible Then

                            If XtraMessageBox.Show("El presente presupuesto posee un turno asociado, desea desasignar el turno ahora ?", "Eliminación de Turno", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                                DESASIGNAR_TURNO()
                            End If

                        End If

                    End If

                End If

            Else

                XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            End If


        Case "Enviar Email"

            ' The flag is cleared before saving, so ACTUALIZAR_REGISTRO treats the quote as an
            ' existing record.
            mbAddNewFlag = False

            If Not ACTUALIZAR_REGISTRO() Then Exit Sub

            'crea adjuntos
            If Not Directory.Exists(USR_VariablesGlobalesProyecto.PathIMGFOTOS & NroPropiedad) Then
                ' NroPropiedad is not rebuilt in this case. The folder uses whatever reference the
                ' photo or attachment handlers last stored.
                Directory.CreateDirectory(USR_VariablesGlobalesProyecto.PathIMGFOTOS & NroPropiedad)
                Thread.Sleep(150)
            End If

            If Directory.Exists(USR_VariablesGlobalesProyecto.PathIMGFOTOS & NroPropiedad) Then

                If Not Directory.Exists(USR_VariablesGlobalesProyecto.PathIMGFOTOS & NroPropiedad & "\adjuntos") Then

                    ' Repeats the creation with a 150 ms pause until the adjuntos folder shows as
                    ' existing.
                    Do
                        Directory.CreateDirectory(USR_VariablesGlobalesProyecto.PathIMGFOTOS & NroPropiedad & "\adjuntos")
                        Thread.Sleep(150)

                    Loop Until Directory.Exists(USR_VariablesGlobalesProyecto.PathIMGFOTOS & NroPropiedad & "\adjuntos")

                End If

            End If

            '(MODIF-web)  17/10/2014 -----------------------------------------------------------
            EnviarEmailPresupuesto.ShowDialog()

            ' Recipients are joined with ";". With the client unchecked and one extra address, the
            ' logged list starts with a separator, as in ";otro".
            listaDestinatarios = ""

            With EnviarEmailPresupuesto

                If .CheckEditCliente.Checked Then
                    listaDestinatarios = .GridLookUpEditCLIENTES.Text
                End If

                If Not CStr(.txtEmailOtros.Text) = "" Then
                    listaDestinatarios = listaDestinatarios & ";" & .txtEmailOtros.Text
                End If

                If Not CStr(.txtEmailOtros2.Text) = "" Then
                    listaDestinatarios = listaDestinatarios & ";" & .txtEmailOtros2.Text
                End If
            End With
            '(MODIF-web)  17/10/2014 -----------------------------------------------------------

            ' The dialog's Salir (F12) leaves mbCancelar True and a send that went out leaves it
            ' False, so only a send is logged.
            If Not mbCancelar Then
                INGRESAR_SUCESO(msUsuarioActivo, "PRC-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text, "Envío Presupuesto vía Email: " & listaDestinatarios)
                ACTUALIZAR_BOTON_SUCESOS()
            End If
            ' The dialog is read after ShowDialog returns and is disposed only after its fields
            ' have been used.
            EnviarEmailPresupuesto.Dispose()

        Case "Reabrir Presupuesto"
            If AUTORIZAR_PERMISO("VE_REA_PRE") Then

                If XtraMessageBox.Show("Desea reabrir el presupuesto actual ?", "Reabrir presupuesto", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ' Reopening clears both the closed and voided flags in one statement, so it
                    ' also reverses a void.
                    If Not EJECUTAR_SQL("update [PRE] set CERRADO_B=0,ANULADA_B=0 where ID_PRE=" & IdNexoItemLocal) Then Exit Sub

                    ' Discards any pending edit in the item grid before the form closes.
                    GridViewITEMS.CancelUpdateCurrentRow()

                    'SE AGREGO LA REAPERTURA AL LOG DE SUCESOS
                    INGRESAR_SUCESO(msUsuarioActivo, "PRC-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text, "Reabrir Presupuesto")

                    ACTUALIZAR_BOTON_SUCESOS()

                    ' Sets the same three flags as GUARDAR and then closes the form. Exit Sub
                    ' leaves the handler straight after Close.
                    m_cambios = True
                    m_confirmar = False
                    m_guardar = True
                    Me.Close()

                    Exit Sub

                End If

            Else

                XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            End If

    End Select

    End Sub

    ''' <summary>
    ''' The form's own KeyDown only sees keys pressed inside child controls when KeyPreview is on.
    ''' </summary>
    Private Sub Presupuestos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode

            Case Keys.F12
                CERRAR()
            Case Keys.F11
                ' F11 follows the caption of button 0, so it behaves exactly like clicking that
                ' button.
                CaptionBotonera = BOTONERA.Properties.Buttons(0).Caption
                If BOTONERA.Properties.Buttons(0).Caption = "(F11) Guardar y Salir" Then
                    GUARDAR()
                Else
                    GUARDAR_NUEVO()
                End If

        End Select


    End Sub

    ''' <summary>
    ''' Throws away the grid's pending row edit and marks the form as cancelled with no changes and
    ''' nothing to save before closing.
    ''' </summary>
    Private Sub CERRAR()
        GridViewITEMS.CancelUpdateCurrentRow()
        m_cancelar = True
        m_cambios = False
        m_confirmar = False
        m_guardar = False
        Me.Close()

    End Sub

    ''' <summary>
    ''' After the first successful save, switches the form from new-record mode to consultation
    ''' mode. Everything below runs only when ACTUALIZAR_REGISTRO returns True.
    ''' </summary>
    Private Sub GUARDAR_NUEVO()

        If ACTUALIZAR_REGISTRO() Then

            XtraMessageBox.Show("Cambios guardados correctamente.", "Validación", System.Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' The void and close buttons reappear only if the quote is not already voided or
            ' closed.
            If Not txtAnulada.Visible Then BOTONERA.Properties.Buttons(2).Visible = True
            If Not txtCerrado.Visible Then BOTONERA.Properties.Buttons(3).Visible = True
            BOTONERA.Properties.Buttons(4).Visible = True
            BOTONERA.Properties.Buttons(6).Visible = True

            'SE AGREGO EL ALTA AL LOG DE SUCESOS
            INGRESAR_SUCESO(msUsuarioActivo, "PRC-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text, "Alta Presupuesto")
            ACTUALIZAR_BOTON_SUCESOS()


            mbAddNewFlag = False
            ' The suffix is added once, because the F11 caption changes below and neither the
            ' button nor the key reaches GUARDAR_NUEVO again.
            Me.Text = Me.Text & " - CONSULTA"
            btnGestionTurnos.Visible = True  'BOTON GESTION DE TURNOS

            ActualizarImportes = True
            ACTUALIZAR_IMPORTES()
            BOTONERA.Properties.Buttons(0).Caption = "(F11) Guardar y Salir"
            BOTONERA.Properties.Buttons(1).Visible = False
            GridControlITEMS.Enabled = True
            PanelControlPIE.Enabled = True
            GroupControlACCIONES.Visible = True

            ' CONTROL_TURNOS runs before the closed or voided check, so CONTROL_DESHABILITAR gets
            ' the last word on control state.
            CONTROL_TURNOS()

            If txtCerrado.Visible Or txtAnulada.Visible Then CONTROL_DESHABILITAR()

            ' ACTUALIZAR_REGISTRO has just written this TALONARIO and NRO to the [PRE] row whose
            ' ID_PRE is IdNexoItemLocal, so that is the quote's id.
            IdPreFacturas = IdNexoItemLocal

            ' Any row in [PRE-CP] for this quote locks the entity selector. Zero rows unlock it.
            If CANTIDAD_REGISTROS("Select ID_PRE from [PRE-CP] where ID_PRE=" & IdPreFacturas) > 0 Then  'SE HABILITA SI NO EXISTEN CHEQUES CARGADOS.
                GridLookUpEditEntidades.Enabled = False
            Else
                GridLookUpEditEntidades.Enabled = True
            End If

            ACTUALIZAR_BOTON_FACTURAS()

            GroupControlIMPORTES.Visible = True
            BOTONERA.Properties.Buttons(7).Visible = True

        End If

    End Sub

    ''' <summary>
    ''' Closes while marking the form as changed and to be saved, without asking for confirmation.
    ''' </summary>
    Private Sub GUARDAR()

        m_cambios = True
        m_confirmar = False
        m_guardar = True
        Me.Close()

    End Sub

    Private Sub btnPaquetes_Click(sender As System.Object, e As System.EventArgs) Handles btnPaquetes.Click

        USR_VariablesGlobalesProyecto.IdPreRepuestos = IdNexoItemLocal
        ' Unlike the two loaders below, this one also sets ModoAddSimple to False before showing
        ' SelectorPaquete.
        USR_VariablesGlobalesProyecto.ModoAddSimple = False

        With SelectorPaquete
            .ShowDialog()
            .Dispose()
        End With

        RepositoryItemGridLookUpEditARTICULOS.DataSource = CreateDataTableARTICULOS(True)
        CreateDataTableCC_ITEMS(True)

        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()

        ' Moves focus to the last visible row of the reloaded item grid.
        GridViewITEMS.MoveLastVisible()

    End Sub

    Private Sub btnFotos_Click(sender As System.Object, e As System.EventArgs) Handles btnFotos.Click

        Try
            ' Rebuilds the shared reference and reloads the image root from the P_IMG parameter,
            ' so the folder matches the quote on screen.
            NroPropiedad = "PRC-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text

            PathIMGFOTOS = USR_SQL.PARAMETRO_SISTEMA("P_IMG")
            CREO_CARPETA_FOTOS(PathIMGFOTOS & NroPropiedad)

            Dim Archivo As String
            Dim i As Integer = 0

            ' Subfolders are not included, so files under adjuntos are not counted among the photos. Slots
            ' fill from index 0 and VerNroFotoMaxPre ends as the file count.
            For Each Archivo In My.Computer.FileSystem.GetFiles(USR_SQL.PARAMETRO_SISTEMA("P_IMG") & NroPropiedad & "\", FileIO.SearchOption.SearchTopLevelOnly, "*.*")
                ' Only top-level files are listed, so anything under adjuntos is not counted as a
                ' photo. Slots fill from index 0, and VerNroFotoMaxPre ends as the file count;
                ' three files use slots 0 to 2 and give 3.
                VerFotosPre(i) = Archivo
                i += 1
            Next

            VerNroFotoMaxPre = i

            ' A root that does not start with C: is treated as a network location. Its existence
            ' is checked only when the stored FOTOS path for this reference is also off C:.
            If Not PathIMGFOTOS.ToUpper.StartsWith("C:") Then

                ' Single quotes in the talonario and number are doubled before being placed in the
                ' SQL literal.
                Dim path As String = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select REFERENCIA,PATH_ARCHIVO from FOTOS where REFERENCIA=" & "'" & "PRC-X-" & Replace(txtNroTalonario.Text, "'", "''") & "-" & Replace(txtNroComprobante.Text, "'", "''") & "'", "PATH_ARCHIVO")

                If Not path.ToUpper.StartsWith("C:") Then  'si no apunta a la C: valida qe exista la ruta en RED

                    If Not Directory.Exists(PathIMGFOTOS) Then

                        ' An OK-only message box returns OK, so once it is shown the handler
                        ' always ends without opening the photo manager.
                        If XtraMessageBox.Show("Se detectó problemas con el directorio " & PathIMGFOTOS.ToUpper & " , verifique la conexión de red y la ruta de acceso a los archivos, también los permisos de recurso compartido de Windows en el servidor LanraTro.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                            btnFotos.Focus()
                            Exit Sub
                        End If

                    End If

                End If

                ' Disposing the default instance first means the next reference to GestorFotos
                ' creates a fresh form, so ShowDialog never runs on a used instance.
                GestorFotos.Dispose()
                GestorFotos.ShowDialog()
                GestorFotos.Dispose()

            Else

                GestorFotos.Dispose()
                GestorFotos.ShowDialog()
                GestorFotos.Dispose()
            End If

        Catch ex As Exception

            ' Two messages appear: the raw error text, then the generic file-access warning.
            MsgBox(Err.Description)
            XtraMessageBox.Show("Se detectó problemas con el acceso a los archivos, verifique las conexiones e inténtelo nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try


    End Sub

    ''' <summary>
    ''' Runs the same network-path check as btnFotos without listing photos, then makes sure the
    ''' adjuntos folder exists and opens it in Explorer.
    ''' </summary>
    Private Sub btnAbrirArchivos_Click(sender As System.Object, e As System.EventArgs) Handles btnAbrirArchivos.Click


        Try
            NroPropiedad = "PRC-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text

            PathIMGFOTOS = USR_SQL.PARAMETRO_SISTEMA("P_IMG")

            If Not PathIMGFOTOS.ToUpper.StartsWith("C:") Then

                Dim path As String = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select REFERENCIA,PATH_ARCHIVO from FOTOS where REFERENCIA=" & "'" & "PRC-X-" & Replace(txtNroTalonario.Text, "'", "''") & "-" & Replace(txtNroComprobante.Text, "'", "''") & "'", "PATH_ARCHIVO")

                If Not path.ToUpper.StartsWith("C:") Then 'si no apunta a la C: valida qe exista la ruta en RED

                    If Not Directory.Exists(PathIMGFOTOS) Then

                        If XtraMessageBox.Show("Se detectó problemas con el directorio " & PathIMGFOTOS.ToUpper & " , verifique la conexión de red y la ruta de acceso a los archivos, también los permisos de recurso compartido de Windows en el servidor LanraTro.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                            btnFotos.Focus()
                            Exit Sub
                        End If

                    End If

                End If

            End If

            CREO_CARPETA_ADJUNTOS(PathIMGFOTOS & NroPropiedad)
            Thread.Sleep(150)
            System.Diagnostics.Process.Start("explorer.exe", USR_VariablesGlobalesProyecto.PathIMGFOTOS & NroPropiedad & "\adjuntos")


        Catch ex As Exception

            MsgBox(Err.Description)
            XtraMessageBox.Show("Se detectó problemas con el acceso a los archivos, verifique las conexiones e inténtelo nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try


    End Sub

    ''' <summary>
    ''' Creates the folder if it is missing. Failures are reported here and not rethrown, so
    ''' btnFotos still goes on to list files.
    ''' </summary>
    Private Sub CREO_CARPETA_FOTOS(ByVal Path As String)

        Try

            If Not Directory.Exists(Path) Then
                Directory.CreateDirectory(Path)
                Thread.Sleep(150)
            End If

        Catch ex As Exception

            MsgBox(Err.Description)
            XtraMessageBox.Show("Se detectó problemas al crear la carpeta de fotos " & Path & " , verifique las conexiones e inténtelo nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try


    End Sub

    ''' <summary>
    ''' This method has no error handler, so a failing CreateDirectory reaches the caller.
    ''' </summary>
    Private Sub CREO_CARPETA_ADJUNTOS(ByVal Path As String)

        ' The base folder is created when it is missing, and also when adjuntos already exists. In
        ' that second case CreateDirectory leaves the existing folder as it is.
        If Not Directory.Exists(Path) OrElse Directory.Exists(Path & "\adjuntos") Then

            Directory.CreateDirectory(Path)
            Thread.Sleep(150)

        End If

        ' adjuntos is created only under a base folder that exists, retrying every 150 ms until it
        ' appears.
        If Directory.Exists(Path) Then

            If Not Directory.Exists(Path & "\adjuntos") Then

                Do
                    Directory.CreateDirectory(Path & "\adjuntos")
                    Thread.Sleep(150)

                Loop Until Directory.Exists(Path & "\adjuntos")

            End If

        End If

    End Sub

    ''' <summary>
    ''' PathIMGFOTOS is not reloaded from P_IMG here, so the copy goes under whatever root was last
    ''' stored.
    ''' </summary>
    Private Sub btnAdjuntarArchivos_Click(sender As System.Object, e As System.EventArgs) Handles btnAdjuntarArchivos.Click

        NroPropiedad = "PRC-X-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text

        CREO_CARPETA_ADJUNTOS(PathIMGFOTOS & NroPropiedad)

        Dim archivo As String
        Dim c As Integer = 0

        OpenFileDialog1.Title = "Adjuntar Archivos al Presupuesto"

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then

            For Each archivo In OpenFileDialog1.FileNames

                ' c advances once per pass, so FileNames(c) is the same path the For Each has just
                ' given.
                archivo = OpenFileDialog1.FileNames(c).ToString

                ' With Resume Next, a failed copy is reported and cleared, and the loop goes on.
                ' If the second of three files is locked, one message appears and the first and
                ' third are still copied.
                On Error Resume Next

                ' Overwrite is on, so a file with the same name already in adjuntos is replaced.
                File.Copy(archivo, PathIMGFOTOS & NroPropiedad & "\adjuntos\" & Path.GetFileName(archivo), True)
                If Err.Number <> 0 Then
                    XtraMessageBox.Show("No se pudo adjuntar el archivo " & archivo & " : " & Err.Description, "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Err.Clear()
                End If
                Thread.Sleep(150)

                c += 1

            Next

        End If

    End Sub

    ''' <summary>
    ''' Same sequence as btnCargaRapida, but the id is handed to EsquemaCalbeDor. The catalogue,
    ''' items and totals are refreshed afterwards.
    ''' </summary>
    Private Sub btnCargaAvanzada_Click(sender As System.Object, e As System.EventArgs) Handles btnCargaAvanzada.Click

        USR_VariablesGlobalesProyecto.IdPreRepuestos = IdNexoItemLocal

        With EsquemaCalbeDor
            .ShowDialog()
            .Dispose()
        End With

        RepositoryItemGridLookUpEditARTICULOS.DataSource = CreateDataTableARTICULOS(True)
        CreateDataTableCC_ITEMS(True)

        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()

    End Sub

End Class
