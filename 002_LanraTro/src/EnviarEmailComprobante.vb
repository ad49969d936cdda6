' Lets the user email the electronic PDF voucher for the current reference g_REFERENCIA. On load
' it fills a client lookup, that client's contact list, and a default subject and body. F11 or the
' send button run GUARDAR, which closes the form only after ENVIAR_EMAILS returns True.
' ENVIAR_EMAILS resolves the voucher's entity name through two view lookups, builds the PDF path
' from it and hands the addresses and file to SendMailPresupuesto. Several lookups share one
' convention: DEVOLUCION_PRIMARIA_SQL returns "..." when there is no row. Side buttons list local
' files and open a per-document attachments folder, which is created on demand.
Imports System.Data.SqlClient
Imports System.IO
Imports DevExpress.XtraEditors
Public Class EnviarEmailComprobante

    ''' <summary>
    ''' Set only by CERRAR; the FormClosing handler cancels user closes while it is False.
    ''' </summary>
    Private m_cancelar As Boolean = False
    ''' <summary>
    ''' The form refuses every user close, including the title-bar X, unless CERRAR has set
    ''' m_cancelar first.
    ''' </summary>
    Private Sub EnviarEmailComprobante_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Only UserClosing is checked, so closes for other reasons, such as Windows shutdown or
        ' the application exiting, still go through.
        If Not m_cancelar AndAlso e.CloseReason = CloseReason.UserClosing Then 'Si no se ha pulsado el boton Cerrar
            e.Cancel = True
        End If
    End Sub

    Private ArchivoPDF As String
    ''' <summary>
    ''' F11 and F12 mirror the two BOTONERA buttons; these keys reach the form only if KeyPreview is
    ''' enabled, since focus normally sits on a child control.
    ''' </summary>
    Private Sub EnviarEmailComprobante_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11
                mbCancelar = False
                GUARDAR()
            Case Keys.F12
                mbCancelar = True
                CERRAR()
        End Select
    End Sub
    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Dispatch is by button caption text, so changing a caption in the designer disconnects
        ' its action.
        Select Case e.Button.Caption
            Case "(F11) Enviar Emails y Cerrar"
                GUARDAR()
            Case "(F12) Salir"
                mbCancelar = True
                CERRAR()
        End Select
    End Sub
    Private Sub CERRAR()

        m_cancelar = True
        Me.Close()

    End Sub
    ''' <summary>
    ''' Leaves the form open when validation or sending fails, so the user can correct the fields
    ''' and retry.
    ''' </summary>
    Private Sub GUARDAR()

        If Not ENVIAR_EMAILS() Then Exit Sub
        mbCancelar = False
        CERRAR()

    End Sub

    'Duplica las comillas simples de un valor de texto para usarlo en una consulta SQL
    Private Function TextoSQL(ByVal Valor As String) As String
        ' Example: O'Brien becomes O''Brien, which SQL Server reads back as one quote inside a
        ' string literal.
        Return Replace(Valor, "'", "''")
    End Function

    Private Function ENVIAR_EMAILS() As Boolean

        ' The send is blocked only when all four address fields are empty; the client fields count
        ' only while the client option is checked.
        If (Not CheckEditCliente.Checked Or (txtContactosCliente.Text = "" And txtEmailCliente.Text = "")) And txtEmailOtros.Text = "" And txtEmailOtros2.Text = "" Then
            XtraMessageBox.Show("Debe ingresar al menos una dirección de correo.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtEmailOtros.Select()
            Return False
        End If
        '
        PantallaPrincipal.Cursor = Cursors.WaitCursor
        Me.Cursor = Cursors.WaitCursor
        '
        Dim REFENTIDAD = DEVOLUCION_PRIMARIA_SQL("Select REFERENCIA,REF_ENTIDAD,ENTIDAD from [VISTA CP] where REFERENCIA='" & TextoSQL(g_REFERENCIA) & "'", "ENTIDAD")
        REFENTIDAD = DEVOLUCION_PRIMARIA_SQL("Select ENTIDAD,ENTIDAD_COMPLETA from [VISTA ENTIDADES] where ENTIDAD='" & TextoSQL(REFENTIDAD) & "'", "ENTIDAD_COMPLETA")

        ' The code treats "..." from DEVOLUCION_PRIMARIA_SQL as no row; a missing document gives it
        ' at both steps. Exit Function then returns False.
        If REFENTIDAD = "..." Then
            PantallaPrincipal.Cursor = Cursors.Default
            Me.Cursor = Cursors.Default
            XtraMessageBox.Show("No se encontró la entidad del comprobante.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Function
        End If
        '
        'Si existe la FC.PDF
        Dim ArchivoPDF As String = PARAMETRO_SISTEMA("FEPPDF") & g_REFERENCIA & "-" & Replace(REFENTIDAD, "/", "") & ".pdf"
        If File.Exists(ArchivoPDF) = False Then
            PantallaPrincipal.Cursor = Cursors.Default
            Me.Cursor = Cursors.Default
            XtraMessageBox.Show("El comprobante PDF: " & ArchivoPDF & " no se encuentra en el directorio especificado.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Function
        End If
        '
        '*************************************************************************************
        'Enviar Email
        Dim GV5_FEMAIL_RECEPTOR As String = ""
        Dim arr As String() = Nothing
        If File.Exists(ArchivoPDF) Then 'Existe el PDF, puedo enviar el email
            If CheckEditCliente.Checked = True Then
                ' Contact entries come from CARGAR_CONTACTOS as CONTACTO > EMAIL, and only arr(1),
                ' the part after the separator, is kept. The entry "Ninguno" passes the length
                ' test but splits into one element, so it yields an empty receptor.
                If txtContactosCliente.Text.Length > 6 Then
                    GV5_FEMAIL_RECEPTOR = txtContactosCliente.Text
                    arr = Split(GV5_FEMAIL_RECEPTOR, " > ")
                    If arr.Length > 1 Then GV5_FEMAIL_RECEPTOR = arr(1) Else GV5_FEMAIL_RECEPTOR = ""
                Else
                    GV5_FEMAIL_RECEPTOR = ""
                End If
            Else
                GV5_FEMAIL_RECEPTOR = ""
            End If
            '
            Dim emailTO3, emailTO4, EmailTO As String
            Dim emailCC1, emailCC2 As String
            emailTO3 = txtEmailOtros.Text
            emailTO4 = txtEmailOtros2.Text

            ' The stored address filled by CheckEditCliente_CheckedChanged goes as its own
            ' recipient, apart from the chosen contact.
            If CheckEditCliente.Checked Then EmailTO = txtEmailCliente.Text Else EmailTO = ""
            emailCC1 = ""
            emailCC2 = ""
            '
            System.Windows.Forms.Application.DoEvents()
            ' Arguments go in this order: the SMTP_USR parameter, a title built from
            ' TITULOEMPRESA, subject, body, the contact address, the two free addresses, the
            ' stored client address, two empty CC values and the PDF path.
            If Not SendMailPresupuesto(USR_SQL.PARAMETRO_SISTEMA("SMTP_USR"), "Envío Comprobante Electrónico Taller " & USR_SQL.PARAMETRO_SISTEMA("TITULOEMPRESA"), txtAsunto.Text, txtMensaje.Text, GV5_FEMAIL_RECEPTOR, emailTO3, emailTO4, EmailTO, emailCC1, emailCC2, ArchivoPDF) Then
                PantallaPrincipal.Cursor = Cursors.Default
                Me.Cursor = Cursors.Default
                ' The message has only an OK button, so after it closes the function returns False
                ' and the form stays open.
                If XtraMessageBox.Show("Hubo errores al enviar el correo, inténtelo nuevamente o comuníquese con el administrador del sistema.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    Return False
                End If
            End If

            '*************************************************************************************
            'Informacion de envio exitoso
            System.Windows.Forms.Application.DoEvents()
            PantallaPrincipal.Cursor = Cursors.Default
            Me.Cursor = Cursors.Default
            XtraMessageBox.Show("El comprobante se envió correctamente.", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        '
        Return True
    End Function
    ''' <summary>
    ''' Backs the client lookup and is passed to CARGAR_COMBOBOX by CreateDataTableENTIDADES.
    ''' </summary>
    Private tblENTIDADES As New DataTable("ENTIDADES")
    Private Sub EnviarEmailComprobante_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        'CARGO Grilla LOOKUP clientes
        CreateDataTableENTIDADES(False)
        'ID DEL CLIENTE DEL COMPROBANTE-----------
        Dim IdEntidadCP As String = DEVOLUCION_PRIMARIA_SQL("Select REFERENCIA,ID_ENTIDAD from [VISTA CP] where REFERENCIA='" & TextoSQL(g_REFERENCIA) & "'", "ID_ENTIDAD")
        ' When the voucher has a client, the lookup is preset to it and its contacts are loaded;
        ' otherwise both stay empty and the user picks a client.
        If IdEntidadCP <> "..." Then
            GridLookUpEditCLIENTES.EditValue = IdEntidadCP

            CARGAR_CONTACTOS(CInt(GridLookUpEditCLIENTES.EditValue), txtContactosCliente)
        End If

        ' Patent and claim number are read with two separate queries; a missing row puts the
        ' literal "..." into the subject.
        txtAsunto.Text = "Adjunto Comprobante " & g_REFERENCIA & " - " & DEVOLUCION_PRIMARIA_SQL("Select PATENTE,REFERENCIA from [VISTA CP ADICIONALES] where REFERENCIA='" & TextoSQL(g_REFERENCIA) & "'", "PATENTE") & " - Nro. Siniestro:" & DEVOLUCION_PRIMARIA_SQL("Select NRO_SINIESTRO,REFERENCIA from [VISTA CP ADICIONALES] where REFERENCIA='" & TextoSQL(g_REFERENCIA) & "'", "NRO_SINIESTRO")
        ' Chr(13) & Chr(10) is a Windows line break, so the body is the FEEMAILFIN text, a blank
        ' line, "Atte." and the company title on its own line.
        txtMensaje.Text = PARAMETRO_SISTEMA("FEEMAILFIN") & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Atte." & Chr(13) & Chr(10) & PARAMETRO_SISTEMA("TITULOEMPRESA")

        txtMensaje.Focus()

        NroPropiedad = g_REFERENCIA
    End Sub

    ''' <summary>
    ''' Refrescar is passed through to CARGAR_COMBOBOX along with the shared tblENTIDADES table, the
    ''' lookup control, the view name, and the ID_ENTIDAD and ENTIDAD columns.
    ''' </summary>
    Public Function CreateDataTableENTIDADES(ByVal Refrescar As Boolean) As DataTable
        CreateDataTableENTIDADES = KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblENTIDADES, GridLookUpEditCLIENTES, "VISTA ENTIDADES", "ID_ENTIDAD", "ENTIDAD", "Cliente", False, Refrescar)
    End Function
    'Adjuntar Archivos---------------------------------------------------------------------------------------------------------------------
    Private Sub btnAdjuntarArchivos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdjuntarArchivos.Click
        Dim nombre_archivo As String
        Dim temp As Integer

        ' The voucher key is built as CPCLI-FCC- followed by txtLETRA, txtNroTalonario and
        ' txtNroComprobante of ComprobantesItem, joined by dashes, and is mapped to its PRE
        ' reference.
        Dim STR_VISTA As String = "Select PRE,CP from [VISTA PRE-CP] WHERE CP='CPCLI-FCC-" & TextoSQL(ComprobantesItem.txtLETRA.Text) & "-" & TextoSQL(ComprobantesItem.txtNroTalonario.Text) & "-" & TextoSQL(ComprobantesItem.txtNroComprobante.Text) & "'"
        Dim cpNumeros As String = DEVOLUCION_PRIMARIA_SQL(STR_VISTA, "PRE")
        ' Example: a PRE value PRCLI-X-0005 becomes PRC-X-0005, the folder name under P_IMG; "..."
        ' passes through unchanged and is checked below.
        cpNumeros = Replace(cpNumeros, "PRCLI-X-", "PRC-X-")

        PathIMGFOTOS = PARAMETRO_SISTEMA("P_IMG")

        temp = 0

        OpenFileDialog1.Title = "Adjuntar Archivos al Comprobante"
        If cpNumeros <> "..." Then
            ' The dialog opens in P_IMG plus the folder name plus \adjuntos, the same folder that
            ' btnAbrirArchivos_Click creates and opens. Without a match, the dialog's default
            ' start folder is used.
            OpenFileDialog1.InitialDirectory = (PathIMGFOTOS & cpNumeros) & "\" & "adjuntos"
        End If

        OpenFileDialog1.FileName = ""
        Dim file As String
        'Creo LISTA en LISTVIEW si dio OK y eligio archivos
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then

            ' temp counts in step with the loop, so FileNames(temp) is the same path as file. Each
            ' item is keyed by its full path, shows only the file name with image 0, and keeps the
            ' full path in ToolTipText for opening later. Picking the same file twice adds a
            ' second item, and Items(key) then updates the first match.
            For Each file In OpenFileDialog1.FileNames

                nombre_archivo = OpenFileDialog1.FileNames(temp).ToString()
                ListViewArchivos.Items.Add(nombre_archivo, IO.Path.GetFileName(nombre_archivo), 0)
                ListViewArchivos.Items(nombre_archivo).ToolTipText = nombre_archivo

                temp += 1

            Next
        End If
    End Sub
    'Boton: Borrar lista de archivos seleccionados-------------------------------------------------------------------------------------------------------------------
    Private Sub btnBorrarLista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBorrarLista.Click
        ListViewArchivos.Items.Clear()
    End Sub
    'Listview Abrir elemento de la lista en su correspondiente aplicacion de Windows
    Private Sub ListViewArchivos_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)

        If Me.ListViewArchivos.SelectedItems.Count > 0 Then
            Dim item As ListViewItem
            item = Me.ListViewArchivos.SelectedItems.Item(0)
            ' Process.Start with a bare file path opens the file in the program Windows associates
            ' with its extension.
            System.Diagnostics.Process.Start(item.ToolTipText)
        End If
    End Sub
    Private Sub ListViewArchivos_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Delete
                ' Delete removes only the first selected item, even when several are selected.
                ListViewArchivos.Items.Remove(ListViewArchivos.SelectedItems.Item(0))
            Case Else
        End Select
    End Sub

    Private Sub CheckEditCliente_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckEditCliente.CheckedChanged

        ' Unchecking only hides these fields. txtEmailCliente keeps its text, but ENVIAR_EMAILS
        ' reads it only while the option is checked.
        If CheckEditCliente.Checked Then
            GridLookUpEditCLIENTES.Visible = True
            lblcntcliente.Visible = True
            txtContactosCliente.Visible = True
            lblCliente2.Visible = True
            txtEmailCliente.Visible = True

            ' "..." means the voucher has no row, so it is cleared rather than taken as an
            ' address.
            txtEmailCliente.Text = DEVOLUCION_PRIMARIA_SQL("Select REFERENCIA,EMAIL from [VISTA CP] where REFERENCIA='" & TextoSQL(g_REFERENCIA) & "'", "EMAIL")
            If txtEmailCliente.Text = "..." Then txtEmailCliente.Text = ""
            ' An address longer than four characters is locked against editing; a shorter or empty
            ' value stays editable so the user can type one.
            If Len(txtEmailCliente.Text) > 4 Then
                txtEmailCliente.Enabled = False
            End If

        Else
            GridLookUpEditCLIENTES.Visible = False
            lblcntcliente.Visible = False
            txtContactosCliente.Visible = False
            lblCliente2.Visible = False
            txtEmailCliente.Visible = False

        End If

    End Sub
    'Cargar ComboBox Contactos por Entidad-------------------------------------------------------------------------------
    Private Function CARGAR_CONTACTOS(ByVal IdEntidad As Integer, ByVal LISTA As DevExpress.XtraEditors.ComboBoxEdit)
        ' Returns CANTIDAD, which stays 0, after a successful load, and -1 after the error has
        ' been reported through PROCESAR_ERROR.
        Dim CANTIDAD As Double
        Dim cn As SqlConnection = Nothing
        Try
            LISTA.Properties.Items.Clear()

            ' "Ninguno" is always the first entry, so the list is never empty, and ENVIAR_EMAILS
            ' turns that choice into an empty receptor.
            LISTA.Properties.Items.Add("Ninguno")

            cn = New SqlConnection(CadenaConexionSQLWindows)
            Dim cmm As New SqlCommand
            cn.Open()
            cmm = New SqlCommand("SELECT * from [ENTIDADES-CONTACTOS] WHERE ID_ENTIDAD=" & IdEntidad, cn)
            Dim dr As SqlDataReader = cmm.ExecuteReader()

            While dr.Read()
                ' The " > " separator here is what ENVIAR_EMAILS splits on to recover the address.
                LISTA.Properties.Items.Add(dr.Item("CONTACTO") & " > " & dr.Item("EMAIL"))
            End While
            cn.Close()
            Return CANTIDAD
        Catch
            ' On any failure the connection is closed before the error is reported.
            If cn IsNot Nothing Then cn.Close()
            PROCESAR_ERROR("CARGAR_CONTACTOS", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return -1
        End Try
    End Function
    Private Sub GridLookUpEditCLIENTES_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles GridLookUpEditCLIENTES.EditValueChanged
        ' Values starting with "[" are skipped before CInt; every other value is taken as an
        ' integer entity id.
        If GridLookUpEditCLIENTES.EditValue.ToString.StartsWith("[") Then Exit Sub
        CARGAR_CONTACTOS(CInt(GridLookUpEditCLIENTES.EditValue), txtContactosCliente)
    End Sub

    Private Sub btnAbrirArchivos_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnAbrirArchivos.Click

        Try
            Dim STR_VISTA As String = "Select PRE,CP from [VISTA PRE-CP] WHERE CP='CPCLI-FCC-" & TextoSQL(ComprobantesItem.txtLETRA.Text) & "-" & TextoSQL(ComprobantesItem.txtNroTalonario.Text) & "-" & TextoSQL(ComprobantesItem.txtNroComprobante.Text) & "'"
            Dim cpNumeros As String = DEVOLUCION_PRIMARIA_SQL(STR_VISTA, "PRE")
            cpNumeros = Replace(cpNumeros, "PRCLI-X-", "PRC-X-")

            Dim path As String = ""
            PathIMGFOTOS = PARAMETRO_SISTEMA("P_IMG")
            '
            If cpNumeros = "..." Then 'Si no hay datos de la vista,voy a la unidad c
                path = "C:\"
                Process.Start("explorer.exe", path)
                Exit Sub
            End If
            ' When P_IMG is not on drive C, the FOTOS path for the reference is checked too. The
            ' network warning appears, and nothing is opened, only if that path is also off drive
            ' C and P_IMG does not exist. A missing FOTOS row gives "...", which counts as off
            ' drive C.
            If PathIMGFOTOS.ToUpper.StartsWith("C:") = False Then

                Dim RUTA_FTP As String
                Dim RUTA_FTP2 As String = DEVOLUCION_PRIMARIA_SQL("Select REFERENCIA,PATH_ARCHIVO from FOTOS where REFERENCIA='" & TextoSQL(cpNumeros) & "'", "PATH_ARCHIVO")
                '
                RUTA_FTP = RUTA_FTP2

                If RUTA_FTP.ToUpper.StartsWith("C:") = False Then
                    If Directory.Exists(PathIMGFOTOS) = False Then
                        If XtraMessageBox.Show("Se detectó problemas con el directorio " & PathIMGFOTOS.ToUpper & " , verifique la conexión de red y la ruta de acceso a los archivos, también los permisos de recurso compartido de Windows en el servidor LanraTro.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                            Exit Sub
                        End If
                    End If
                End If
                '
            End If

            ' Creates the document folder and its adjuntos subfolder, then pauses before opening
            ' Explorer there.
            CREO_CARPETA_ADJUNTOS(PathIMGFOTOS & cpNumeros)
            System.Threading.Thread.Sleep(150)
            Process.Start("explorer.exe", PathIMGFOTOS & cpNumeros & "\" & "adjuntos")
            '
        Catch ex As Exception
            ' Any exception shows its description first and then the general access warning.
            MsgBox(Err.Description)
            XtraMessageBox.Show("Se detectó problemas con el acceso a los archivos, verifique las conexiones e inténtelo nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub
    ''' <summary>
    ''' Trace: if adjuntos already exists, the first test is true, CreateDirectory on the existing
    ''' base does nothing and the re-test exits. If the base is missing, it is created and the
    ''' re-test turns false, so the loop makes adjuntos. If the base exists without adjuntos, the
    ''' loop runs directly, repeating the create with a 150 ms pause until the folder exists.
    ''' </summary>
    Private Sub CREO_CARPETA_ADJUNTOS(ByVal Path As String)
        If IO.Directory.Exists(Path) = False OrElse IO.Directory.Exists(Path & "\" & "adjuntos") = True Then
            IO.Directory.CreateDirectory(Path)
            System.Threading.Thread.Sleep(150)
            If IO.Directory.Exists(Path) = False OrElse IO.Directory.Exists(Path & "\" & "adjuntos") = True Then Exit Sub
        End If
        Do
            IO.Directory.CreateDirectory(Path & "\" & "adjuntos")
            System.Threading.Thread.Sleep(150)
        Loop Until IO.Directory.Exists(Path & "\" & "adjuntos") = True

    End Sub

End Class
