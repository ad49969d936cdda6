''' <summary>
''' Emails a budget as a PDF to the client, the insurer and up to two extra addresses, reading the
''' budget's number, vehicle, dates and entities from the open Presupuestos form. Load fills two
''' lookup tables from the same entity view, split by CLASE_ENTIDAD, and lists files already in the
''' attachments folder under PathIMGFOTOS and NroPropiedad. Ticking a recipient box shows its lookup
''' and a contact combo whose items read "CONTACTO &gt; EMAIL". F11 or the send button runs GUARDAR,
''' then ENVIAR_EMAILS: collect addresses, render the PDF through Reportes, hand its path to
''' SendMailPresupuesto, log the event, and close through CERRAR.
''' </summary>
Public Class EnviarEmailPresupuesto

    '30/12/2011 - Adjuntos y Detalle de contacto en el envío

    '-----------------------------------------------------
    ' DEFINICION DE VARIABLES LOCALES
    '-----------------------------------------------------
    Private tblCLIENTES As New DataTable("CLIENTES")
    ''' <summary>
    ''' Rows come only from CreateDataTableSEGUROS; the column layout must match the three-element
    ''' array CreateRow builds for "SEGUROS".
    ''' </summary>
    Private tblSEGUROS As New DataTable("SEGUROS")
    Dim m_cancelar As Boolean = False
    ''' <summary>
    ''' Holds the PDF file name between the report setup and the mail call, so the path given to
    ''' SendMailPresupuesto is the same one Reportes was told to write.
    ''' </summary>
    Dim ArchivoPDF As String
    '-----------------------------------------------------
    ' FIN DE DEFINICION DE VARIABLES LOCALES
    '-----------------------------------------------------

    Private Sub EnviarEmailPresupuesto_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Releases the photo manager window opened from btnFotos_Click so it does not stay open
        ' after this form is gone.
        GestorFotos.Dispose()
    End Sub

    Private Sub EnviarEmailPresupuesto_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only CERRAR sets m_cancelar, so the title-bar close button and Alt+F4 are ignored. The
        ' user closes it only through F12, the Salir button or a successful send. m_cancelar is never
        ' reset, so once it is set every later close goes through.
        If m_cancelar = False AndAlso e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
    End Sub
    ''' <summary>
    ''' F11 and F12 repeat the two BOTONERA buttons, so the send and exit paths are identical
    ''' whichever way they are triggered.
    ''' </summary>
    Private Sub EnviarEmailPresupuesto_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Windows.Forms.Keys.F11
                mbCancelar = False
                GUARDAR()
            Case Windows.Forms.Keys.F12
                mbCancelar = True
                CERRAR()
        End Select
    End Sub

    Private Sub EnviarEmailPresupuesto_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateDataTableCLIENTES(False)
        CreateDataTableSEGUROS(False)

        ' The subject is built from the Presupuestos form's talonario, comprobante number, the
        ' vehicle value looked up through DEVOLUCION_PRIMARIA and the claim number; e.g. talonario
        ' 1 and number 250 give "Envío presupuesto N° 1-250 Dom.: ...".
        txtAsunto.Text = "Envío presupuesto N° " & Presupuestos.txtNroTalonario.Text & "-" & Presupuestos.txtNroComprobante.Text & " Dom.: " & DEVOLUCION_PRIMARIA("VEHICULOS", "ID_VEHICULO", "PATENTE", Presupuestos.GridLookUpEditVEHICULOS.EditValue, False) & " Siniestro: " & Presupuestos.txtNroSiniestro.Text & " de " & PARAMETRO_SISTEMA("TITULOEMPRESA")
        txtMensaje.Focus()
        Me.Location = New Point(0, 0)
        ' Load relies on NroPropiedad and PathIMGFOTOS already holding values for this budget;
        ' btnFotos_Click below is where this form recomputes them.
        GroupControl4.Text = " Adjuntos disponibles en " & NroPropiedad
        CARGAR_ADJUNTOS()


        lblCliente.Text = Presupuestos.GridLookUpEditEntidades.Text
        lblSeguro.Text = Presupuestos.GridLookUpEditSEGUROS.Text

    End Sub
    ''' <summary>
    ''' Copies the three query columns into an object array in the same order the DataTable columns
    ''' were added, so Rows.Add can take it directly. Both table names map the same fields; any
    ''' other name returns Nothing.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Select Case Tabla
            Case "CLIENTES"
                Dim nRow(2) As Object
                nRow(0) = dr.Item("ID_ENTIDAD")
                nRow(1) = dr.Item("EMAIL")
                nRow(2) = dr.Item("CLASE_ENTIDAD")
                Return nRow
            Case "SEGUROS"
                Dim nRow(2) As Object
                nRow(0) = dr.Item("ID_ENTIDAD")
                nRow(1) = dr.Item("EMAIL")
                nRow(2) = dr.Item("CLASE_ENTIDAD")
                Return nRow
        End Select
        Return Nothing
    End Function
    ''' <summary>
    ''' Refrescar = False is meant for the first call only: it adds the three columns and the grid
    ''' columns, and DataTable.Columns.Add throws on a repeated name. Refrescar = True only clears
    ''' rows and reloads them into the existing layout.
    ''' </summary>
    Public Function CreateDataTableCLIENTES(ByVal Refrescar As Boolean) As DataTable
        If Not Refrescar Then
            tblCLIENTES.Columns.Add("ID_ENTIDAD", GetType(System.String))
            tblCLIENTES.Columns.Add("EMAIL", GetType(System.String))
            tblCLIENTES.Columns.Add("CLASE_ENTIDAD", GetType(System.String))
        Else
            tblCLIENTES.Rows.Clear()
        End If
        Dim i As Integer
        ' Clients are every entity in the view whose class is not 'Seguro' and that has a
        ' non-empty EMAIL; CreateDataTableSEGUROS takes the complementary 'Seguro' set, so no row
        ' lands in both lookups.
        Dim pQuery = "Select ID_ENTIDAD,EMAIL,CLASE_ENTIDAD from [VISTA ENTIDADES CLIENTE] WHERE CLASE_ENTIDAD <> 'Seguro' and EMAIL <> ''"
        Dim conec As New System.Data.SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Dim adap As New SqlClient.SqlDataAdapter(pQuery, conec)
        Dim ds As New DataSet("consulta")
        Try
            Try
                conec.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableCLIENTES", Err.Number, ex.Message, True, False)
            End Try
            ' If the connection fails to open, the error is reported, leaving the table empty and
            ' the lookup without a data source.
            If conec.State = ConnectionState.Open Then
                Try
                    adap.Fill(ds, "consulta")
                    conec.Close()
                    For i = 0 To ds.Tables("consulta").Rows.Count - 1
                        tblCLIENTES.Rows.Add(CreateRow("CLIENTES", ds.Tables("consulta").Rows(i)))
                    Next i
                    If Not Refrescar Then 'Solo la primera vez agrego los campos
                        Dim Col As DevExpress.XtraGrid.Columns.GridColumn
                        Col = GridLookUpEditCLIENTES.Properties.View.Columns.AddField("ID_ENTIDAD")
                        Col.VisibleIndex = 0
                        Col.Caption = "?"
                        Col.Visible = False

                        Dim Col2 As DevExpress.XtraGrid.Columns.GridColumn
                        Col2 = GridLookUpEditCLIENTES.Properties.View.Columns.AddField("EMAIL")
                        Col2.VisibleIndex = 1
                        Col2.Caption = "Email Cliente"
                    End If
                    ' ValueMember is the entity id, so EditValue can be set from the Presupuestos
                    ' form's entity id, while the later DisplayMember assignment makes the box
                    ' show, and its Text return, the EMAIL column.
                    With GridLookUpEditCLIENTES.Properties
                        .DataSource = tblCLIENTES
                        .DisplayMember = "Email Clientes"
                        .NullText = "[Elija un Item]"
                        .ValueMember = "ID_ENTIDAD"
                        .DisplayMember = "EMAIL"
                        .View.BestFitColumns()
                    End With
                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableCLIENTES", Err.Number, ex.Message, True, False)
                End Try
            End If
            conec.Dispose()
        Catch ex As Exception
            PROCESAR_ERROR("CreateDataTableCLIENTES", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        Return tblCLIENTES
    End Function
    ''' <summary>
    ''' Mirrors CreateDataTableCLIENTES with the same Refrescar rules, but fills tblSEGUROS with
    ''' entities of class 'Seguro' and binds GridLookUpEditSEGUROS.
    ''' </summary>
    Public Function CreateDataTableSEGUROS(ByVal Refrescar As Boolean) As DataTable
        If Not Refrescar Then
            tblSEGUROS.Columns.Add("ID_ENTIDAD", GetType(System.String))
            tblSEGUROS.Columns.Add("EMAIL", GetType(System.String))
            tblSEGUROS.Columns.Add("CLASE_ENTIDAD", GetType(System.String))
        Else
            tblSEGUROS.Rows.Clear()
        End If
        Dim i As Integer
        Dim pQuery = "Select ID_ENTIDAD,EMAIL,CLASE_ENTIDAD from [VISTA ENTIDADES CLIENTE] WHERE CLASE_ENTIDAD='Seguro' and EMAIL <> ''"
        Dim conec As New System.Data.SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Dim adap As New SqlClient.SqlDataAdapter(pQuery, conec)
        Dim ds As New DataSet("consulta")
        Try
            Try
                conec.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableSEGUROS", Err.Number, ex.Message, True, False)
            End Try
            If conec.State = ConnectionState.Open Then
                Try
                    adap.Fill(ds, "consulta")
                    conec.Close()
                    For i = 0 To ds.Tables("consulta").Rows.Count - 1
                        tblSEGUROS.Rows.Add(CreateRow("SEGUROS", ds.Tables("consulta").Rows(i)))
                    Next i
                    If Not Refrescar Then 'Solo la primera vez agrego los campos
                        Dim Col As DevExpress.XtraGrid.Columns.GridColumn
                        Col = GridLookUpEditSEGUROS.Properties.View.Columns.AddField("ID_ENTIDAD")
                        Col.VisibleIndex = 0
                        Col.Caption = "?"
                        Col.Visible = False

                        Dim Col2 As DevExpress.XtraGrid.Columns.GridColumn
                        Col2 = GridLookUpEditSEGUROS.Properties.View.Columns.AddField("EMAIL")
                        Col2.VisibleIndex = 1
                        Col2.Caption = "Email Seguro"
                    End If
                    ' The second DisplayMember assignment is the one in effect, so
                    ' GridLookUpEditSEGUROS.Text yields the insurer's EMAIL, which ENVIAR_EMAILS
                    ' reads as the recipient.
                    With GridLookUpEditSEGUROS.Properties
                        .DataSource = tblSEGUROS
                        .DisplayMember = "Email Seguros"
                        .NullText = "[Elija un Item]"
                        .ValueMember = "ID_ENTIDAD"
                        .DisplayMember = "EMAIL"
                        .View.BestFitColumns()
                    End With
                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableSEGUROS", Err.Number, ex.Message, True, False)
                End Try
            End If
            conec.Dispose()
        Catch ex As Exception
            PROCESAR_ERROR("CreateDataTableSEGUROS", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        Return tblSEGUROS
    End Function

    ''' <summary>
    ''' Runs alongside CheckEditCliente_CheckedChanged for the same checkbox; this handler
    ''' preselects the budget's own entity by id, the other loads its contacts and shows the contact
    ''' combo.
    ''' </summary>
    Private Sub CheckEditCliente_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckEditCliente.EditValueChanged
        GridLookUpEditCLIENTES.Visible = CheckEditCliente.Checked
        If CheckEditCliente.Checked = True Then
            GridLookUpEditCLIENTES.EditValue = Presupuestos.GridLookUpEditEntidades.EditValue
            GridLookUpEditCLIENTES.Select()
        End If
    End Sub
    ''' <summary>
    ''' Both extra-address boxes are shown or hidden together; ENVIAR_EMAILS reads them only while
    ''' the box is ticked, so text left in them is ignored when it is cleared.
    ''' </summary>
    Private Sub CheckEditOtros_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckEditOtros.EditValueChanged
        txtEmailOtros.Visible = CheckEditOtros.Checked
        txtEmailOtros2.Visible = CheckEditOtros.Checked
        If CheckEditOtros.Checked = True Then
            txtEmailOtros.Focus()
        End If
    End Sub
    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Select Case e.Button.Caption
            Case "(F11) Enviar Emails y Cerrar"
                GUARDAR()
            Case "(F12) Salir"
                mbCancelar = True
                CERRAR()
        End Select
    End Sub
    ''' <summary>
    ''' Setting m_cancelar before Close lets FormClosing accept the close, which it otherwise
    ''' cancels.
    ''' </summary>
    Private Sub CERRAR()
        m_cancelar = True
        Me.Close()
    End Sub
    ''' <summary>
    ''' EnviandoEmail is disposed on both outcomes; the form only closes when ENVIAR_EMAILS returns
    ''' True, so after a failed send or a failed validation the user stays on the form to retry.
    ''' </summary>
    Private Sub GUARDAR()
        If Not ENVIAR_EMAILS() Then
            EnviandoEmail.Dispose()
            Exit Sub
        Else
            EnviandoEmail.Dispose()
        End If
        mbCancelar = False
        CERRAR()
    End Sub

    Private Function ENVIAR_EMAILS() As Boolean
        Dim EmailCliente As String
        Dim EmailSeguro As String
        Dim EmailOtrosEmail1 As String
        Dim EmailOtrosEmail2 As String
        Dim ContactoCliente As String
        Dim ContactoSeguro As String

        '*****************************************************************************
        'Busco si hay Email de la Entidad cliente para enviar el Presupuesto
        '*****************************************************************************
        If CheckEditCliente.Checked Then
            EmailCliente = GridLookUpEditCLIENTES.Text
            ' The length test drops empty or near-empty combo text. "Ninguno" has seven characters
            ' and passes it, but it holds no " > ", so Split returns one element, UBound is 0 and
            ' the contact becomes "". An item "NAME > MAIL" splits into two parts and keeps MAIL
            ' as the contact address.
            If txtContactosCliente.Text.Length > 6 Then
                ContactoCliente = txtContactosCliente.Text
                Dim CadenaResults() As String
                CadenaResults = Split(ContactoCliente, " > ")
                If UBound(CadenaResults) >= 1 Then
                    ContactoCliente = CadenaResults(1)
                Else
                    ContactoCliente = ""
                End If
            Else
                ContactoCliente = ""
            End If
        Else
            EmailCliente = ""
        End If
        '*****************************************************************************
        'Busco si hay Email del Seguro para enviar el Presupuesto
        '*****************************************************************************
        If CheckEditSeguro.Checked Then
            EmailSeguro = GridLookUpEditSEGUROS.Text
            ' Same parsing as for the client contact: only the text after " > " is kept, and
            ' "Ninguno" or a short entry gives "".
            If txtContactosSeguro.Text.Length > 6 Then
                ContactoSeguro = txtContactosSeguro.Text
                Dim CadenaResults() As String
                CadenaResults = Split(ContactoSeguro, " > ")
                If UBound(CadenaResults) >= 1 Then
                    ContactoSeguro = CadenaResults(1)
                Else
                    ContactoSeguro = ""
                End If
            Else
                ContactoSeguro = ""
            End If
        Else
            EmailSeguro = ""
        End If
        '*****************************************************************************
        'Busco si hay Emails Adicionales para enviar el Presupuesto
        '*****************************************************************************
        If CheckEditOtros.Checked Then
            EmailOtrosEmail1 = txtEmailOtros.Text
            EmailOtrosEmail2 = txtEmailOtros2.Text
        Else
            EmailOtrosEmail1 = ""
            EmailOtrosEmail2 = ""
        End If
        '*****************************************************************************
        'Verifico que haya algun Email a quien enviar
        '*****************************************************************************
        If EmailCliente = "" And EmailSeguro = "" And EmailOtrosEmail1 = "" And EmailOtrosEmail2 = "" And ContactoCliente = "" And ContactoSeguro = "" Then
            XtraMessageBox.Show("Debe ingresar al menos una dirección de correo.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If
        EnviandoEmail.Show()
        Cursor = Cursors.WaitCursor
        ' Reportes is configured as a unit and shown modally; its settings must all be in place
        ' before ShowDialog, since the PDF is produced while that dialog runs.
        With Reportes
            'Elegir el formato del Presupuesto 
            Select Case RadioGroupTipoPresupuesto.SelectedIndex
                ' Each layout prefers an email-specific report file when it exists and falls back
                ' to the printed one; any other index leaves RPT_Name unchanged.
                Case 0  'Eligió el Presupuesto Común
                    If IO.File.Exists(USR_VariablesGlobalesProyecto.PathRPT & "EmailPre.rpt") Then
                        .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "EmailPre.rpt"
                    Else
                        .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "Pre.rpt"
                    End If
                Case 1  'Eligió el Presupuesto SIN PRECIOS UNITARIOS 
                    If IO.File.Exists(USR_VariablesGlobalesProyecto.PathRPT & "EmailPreSimple.rpt") Then
                        .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "EmailPreSimple.rpt"
                    Else
                        .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "PreSimple.rpt"
                    End If
            End Select
            ' The record filter is the ID_PRE of the PRE row matching this talonario and number.
            ' CInt turns both text fields into integers, so non-numeric text raises an exception
            ' before the query runs.
            .RPT_FiltroSQL = "{VISTA_PRE.ID_PRE}=" & DEVOLUCION_PRIMARIA_SQL("Select ID_PRE,TALONARIO,NRO from [PRE] where TALONARIO='" & CInt(Presupuestos.txtNroTalonario.Text) & "' and NRO='" & CInt(Presupuestos.txtNroComprobante.Text) & "'", "ID_PRE")
            .RPT_ModoImpresion = ModoImpresion.ImpresionRPT
            mImpresionSucursal.NombreImpresora = "Ninguna"
            .RPT_CopiasImpresion = 1
            .RPT_ViaPDF = True
            ' Parameters are passed as name=value pairs joined by "&". DIAS_PRE is the day count
            ' from the comprobante date to the due date, e.g. the 1st to the 16th of a month gives
            ' 15.
            .RPT_Parametros = "EMPRESA=" & msEmpresa &
                              "&NRO_PRE=" & Presupuestos.txtNroTalonario.Text & " - " & Presupuestos.txtNroComprobante.Text &
                              "&EMPRESA_DETALLE=" & msLinea1 & vbNewLine & msLinea2 & vbNewLine & msLinea3 &
                              "&DIAS_PRE=" & DateDiff(DateInterval.Day, CDate(Presupuestos.txtFechaComprobante.DateTime), CDate(Presupuestos.txtFechaVencimiento.DateTime))
            ' The PDF name joins talonario, number and the CadenaFechaCompleta() value; the same
            ' ArchivoPDF is reused below to build the attachment path.
            ArchivoPDF = "Presupuesto " & Presupuestos.txtNroTalonario.Text & "-" & Presupuestos.txtNroComprobante.Text & "-" & CadenaFechaCompleta() & ".pdf"
            .RPT_PathPDF = USR_VariablesGlobalesProyecto.PathRPT & ArchivoPDF

            'Abre el formulario de Reportes
            .ShowDialog()
            .Dispose()
        End With
        Cursor = Cursors.Default
        'DEMORO PARA DARLE TIEMPO A VISUAL BASIC EN GUARDAR EL PDF
        System.Threading.Thread.Sleep(1000)
        Me.Cursor = Cursors.WaitCursor
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        ' SendMailPresupuesto gets the SMTP user parameter, a sender title, subject, body, the
        ' four addresses, the two contact addresses and the full PDF path. An address left as ""
        ' is passed on as is.
        If Not SendMailPresupuesto(PARAMETRO_SISTEMA("SMTP_USR"), "Presupuesto Taller " & PARAMETRO_SISTEMA("TITULOEMPRESA"), txtAsunto.Text, txtMensaje.Text, EmailCliente, EmailSeguro, EmailOtrosEmail1, EmailOtrosEmail2, ContactoCliente, ContactoSeguro, USR_VariablesGlobalesProyecto.PathRPT & ArchivoPDF) Then
            PantallaPrincipal.Cursor = Cursors.Default
            Me.Cursor = Cursors.Default
            EnviandoEmail.Dispose()
            ' The box offers only OK, so closing it returns OK and the function returns False,
            ' leaving the form open through GUARDAR.
            If XtraMessageBox.Show("Hubo errores al enviar el correo, inténtelo nuevamente o comuníquese con el administrador del sistema.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                Return False
            End If
        End If
        Application.DoEvents()
        Me.Cursor = Cursors.Default
        EnviandoEmail.Dispose()
        ' From here on the send counts as successful, and the history entry below is written only
        ' on this path.
        XtraMessageBox.Show("El presupuesto se envió correctamente.", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
        '*****************************************************************************
        'HISTORIAL DE SUCESOS
        Dim mskUsuario As String = msUsuarioActivo
        ' The operation key has the same "PRC-X-talonario-number" shape as NroPropiedad, e.g.
        ' "PRC-X-1-250", so history and the photo folder refer to one budget the same way.
        Dim mskOperacion As String = "PRC-X-" & Presupuestos.txtNroTalonario.Text & "-" & Presupuestos.txtNroComprobante.Text
        ' Only the four main addresses go into the logged text; the contact addresses are sent but
        ' not recorded.
        Dim mskSuceso As String = "Envío Email " & EmailCliente & " / " & EmailSeguro & " / " & EmailOtrosEmail1 & " / " & EmailOtrosEmail2
        INGRESAR_SUCESO(mskUsuario, mskOperacion, mskSuceso)
        Return True
    End Function

    Private Sub btnFotos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFotos.Click
        Dim textofoto As String
        Try
            ' Sets the shared NroPropiedad and PathIMGFOTOS that CARGAR_ADJUNTOS and the
            ' attachment buttons use to build the folder path.
            NroPropiedad = "PRC-X-" & Presupuestos.txtNroTalonario.Text & "-" & Presupuestos.txtNroComprobante.Text
            PathIMGFOTOS = PARAMETRO_SISTEMA("P_IMG")
            'Si no es disco local lo Valido
            If Not PathIMGFOTOS.ToUpper.StartsWith("C:") Then
                Using cnFotos As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
                    cnFotos.Open()
                    Using cmdFotos As New SqlClient.SqlCommand("Select PATH_ARCHIVO from FOTOS where REFERENCIA=@REFERENCIA", cnFotos)
                        cmdFotos.Parameters.AddWithValue("@REFERENCIA", "PRC-X-" & Presupuestos.txtNroTalonario.Text & "-" & Presupuestos.txtNroComprobante.Text)
                        Dim resultadoFoto As Object = cmdFotos.ExecuteScalar()
                        ' ExecuteScalar returns Nothing when no row matches and DBNull when the
                        ' column is null; both become "", which does not start with "C:", so the
                        ' directory check still runs.
                        If resultadoFoto Is Nothing OrElse IsDBNull(resultadoFoto) Then
                            textofoto = ""
                        Else
                            textofoto = resultadoFoto.ToString()
                        End If
                    End Using
                End Using
                If Not textofoto.ToUpper.StartsWith("C:") Then
                    ' A missing image directory stops here with a warning, before the photo
                    ' manager is opened.
                    If System.IO.Directory.Exists(PathIMGFOTOS) = False Then
                        If XtraMessageBox.Show("Se detectó problemas con el directorio " & PathIMGFOTOS.ToUpper & " , verifique la conexión de red y la ruta de acceso a los archivos, también los permisos de recurso compartido de Windows en el servidor LanraTro.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                            btnFotos.Focus()
                            Exit Sub
                        End If
                    End If
                End If
            End If
            ' Disposing before Show makes the photo manager open as a fresh window rather than
            ' reusing an earlier one.
            GestorFotos.Dispose()
            GestorFotos.Show()
        Catch ex As Exception
            MsgBox(Err.Description)
            XtraMessageBox.Show("Se detectó problemas con el acceso a los archivos, verifique las conexiones e inténtelo nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    Private Sub CARGAR_ADJUNTOS()
        Dim strFilePath As String
        Dim strFoundFile As String
        Dim foundFiles() As String
        ListadoArchivos.Items.Clear()
        ' Lists both files and subfolders of the attachments folder, showing names only;
        ' GetFileSystemEntries throws if the folder does not exist, so the caller's path must
        ' point at an existing folder.
        foundFiles = System.IO.Directory.GetFileSystemEntries(PathIMGFOTOS & NroPropiedad & "\adjuntos", "*.*")
        For Each strFilePath In foundFiles
            strFoundFile = System.IO.Path.GetFileName(strFilePath)
            ListadoArchivos.Items.Add(strFoundFile)
        Next strFilePath
        ' Clears any selection left over from the previous listing after the items are reloaded.
        ListadoArchivos.SelectedValue = -1
    End Sub
    Private Sub btnAbrirArchivos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbrirArchivos.Click
        ' Ensures the folder and its adjuntos subfolder exist, since Explorer is pointed straight
        ' at the subfolder.
        CREO_CARPETA_ADJUNTOS(PathIMGFOTOS & NroPropiedad)
        Threading.Thread.Sleep(150)
        System.Diagnostics.Process.Start("explorer.exe", PathIMGFOTOS & NroPropiedad & "\adjuntos")
    End Sub
    Private Sub btnAdjuntarArchivos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdjuntarArchivos.Click
        CREO_CARPETA_ADJUNTOS(PathIMGFOTOS & NroPropiedad)
        Dim strFilePath As String
        Dim j As Integer = 0
        OpenFileDialog1.Title = "Adjuntar Archivos al Presupuesto"
        ' Each chosen file is copied into the adjuntos subfolder under its own name; the True
        ' argument overwrites a file of the same name already there.
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            For Each strFilePath In OpenFileDialog1.FileNames
                ' j walks FileNames in step with the For Each, so strFilePath is reassigned to the
                ' same element it already holds.
                strFilePath = OpenFileDialog1.FileNames(j).ToString
                ' From here a failing copy is skipped and the loop moves on, so one unreadable
                ' file does not stop the rest from being copied.
                On Error Resume Next
                IO.File.Copy(strFilePath, PathIMGFOTOS & NroPropiedad & "\adjuntos\" & System.IO.Path.GetFileName(strFilePath), True)
                Threading.Thread.Sleep(150)
                j += 1
            Next strFilePath
        End If
        ' Reloads the list so newly copied files appear at once.
        CARGAR_ADJUNTOS()
    End Sub
    ''' <summary>
    ''' Creates Path and then its adjuntos subfolder, polling every 150 ms until each exists before
    ''' going on. When Path already exists, only the subfolder is checked and created.
    ''' </summary>
    Private Sub CREO_CARPETA_ADJUNTOS(ByVal Path As String)
        If Not System.IO.Directory.Exists(Path) Then
            Do While Not System.IO.Directory.Exists(Path)
                System.IO.Directory.CreateDirectory(Path)
                Threading.Thread.Sleep(150)
            Loop
            If System.IO.Directory.Exists(Path) Then
                'CREO LA SUBCARPETA "adjuntos"
                Do While Not System.IO.Directory.Exists(Path & "\adjuntos")
                    System.IO.Directory.CreateDirectory(Path & "\adjuntos")
                    Threading.Thread.Sleep(150)
                Loop
            End If
        Else
            If Not System.IO.Directory.Exists(Path & "\adjuntos") Then
                'CREO LA SUBCARPETA "adjuntos"
                Do While Not System.IO.Directory.Exists(Path & "\adjuntos")
                    System.IO.Directory.CreateDirectory(Path & "\adjuntos")
                    Threading.Thread.Sleep(150)
                Loop
            End If
        End If
    End Sub
    Private Sub btnRefrescar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefrescar.Click
        CARGAR_ADJUNTOS()
    End Sub
    ''' <summary>
    ''' Switches the list to MultiSimple on the first click, so each later click toggles one item
    ''' without needing Ctrl.
    ''' </summary>
    Private Sub ListadoArchivos_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListadoArchivos.MouseDown
        ListadoArchivos.SelectionMode = SelectionMode.MultiSimple
    End Sub

    ''' <summary>
    ''' Runs alongside CheckEditCliente_EditValueChanged; unticking clears the contact items, so no
    ''' stale contact is parsed if the box is ticked again for another entity.
    ''' </summary>
    Private Sub CheckEditCliente_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckEditCliente.CheckedChanged
        If CheckEditCliente.Checked = True Then
            CARGAR_CONTACTOS(Presupuestos.GridLookUpEditEntidades.EditValue, txtContactosCliente)
            GridLookUpEditCLIENTES.Visible = True
            txtContactosCliente.Visible = True
            lblcntcliente.Visible = True
            GridLookUpEditCLIENTES.Select()
        Else
            txtContactosCliente.Properties.Items.Clear()
            GridLookUpEditCLIENTES.Visible = False
            txtContactosCliente.Visible = False
            lblcntcliente.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Handles both directions for the insurer in one place: ticking preselects the budget's
    ''' insurer by id, shows the controls and loads its contacts; unticking clears the items and
    ''' hides them.
    ''' </summary>
    Private Sub CheckEditSeguro_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckEditSeguro.EditValueChanged
        GridLookUpEditSEGUROS.Visible = CheckEditSeguro.Checked
        If CheckEditSeguro.Checked = True Then
            GridLookUpEditSEGUROS.EditValue = Presupuestos.GridLookUpEditSEGUROS.EditValue
            GridLookUpEditSEGUROS.Visible = True
            txtContactosSeguro.Visible = True
            lblcntseguro.Visible = True
            GridLookUpEditSEGUROS.Select()
        End If
        If CheckEditSeguro.Checked = True Then
            CARGAR_CONTACTOS(Presupuestos.GridLookUpEditSEGUROS.EditValue, txtContactosSeguro)
        Else
            txtContactosSeguro.Properties.Items.Clear()
            GridLookUpEditSEGUROS.Visible = False
            txtContactosSeguro.Visible = False
            lblcntseguro.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Fills LISTA with "Ninguno" followed by one "CONTACTO &gt; EMAIL" item per row of
    ''' ENTIDADES-CONTACTOS for IdEntidad; ENVIAR_EMAILS splits on that same " &gt; " separator.
    ''' Returns 0.0 on success and -1 after reporting an error.
    ''' </summary>
    Private Function CARGAR_CONTACTOS(ByVal IdEntidad As Integer, ByVal LISTA As DevExpress.XtraEditors.ComboBoxEdit)
        Try
            LISTA.Properties.Items.Clear()
            LISTA.Properties.Items.Add("Ninguno")
            Dim cn As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
            Dim cmd As New SqlClient.SqlCommand()
            cn.Open()
            cmd = New SqlClient.SqlCommand("SELECT * from [ENTIDADES-CONTACTOS] WHERE ID_ENTIDAD=" & IdEntidad, cn)
            Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
            Do While dr.Read
                ' The " > " spacing must match the separator ENVIAR_EMAILS splits on, or the
                ' contact address would not be recovered.
                LISTA.Properties.Items.Add(dr("CONTACTO") & " > " & dr("EMAIL"))
            Loop
            cn.Close()
            Return 0.0
        Catch ex As Exception
            PROCESAR_ERROR("CARGAR_CONTACTOS", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return -1
        End Try
    End Function


End Class
