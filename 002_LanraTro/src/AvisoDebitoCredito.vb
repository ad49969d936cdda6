''' <summary>
''' Shows one debit or credit note from table AVISOS DC, either as a new note to enter or as an
''' existing one to view, and on saving writes the note plus a matching CTACTE line. Load fills the
''' entity and cost-centre lookups, then CreateDataTable loads the row (or the server date and next
''' number for a new note), then BloquearNroMOV locks that number, which FormClosed releases. Saving
''' happens during closing: GUARDAR and CERRAR set the m_ flags and call Close, and FormClosing
''' reads those flags. It then either runs ACTUALIZAR_REGISTRO and AgregarComprobanteCtaCte,
''' deleting the inserted note if the second fails, or deletes notes by reference.
''' COMPONER_REFERENCIA builds the Referencia that links both tables, and the globals EnNegro,
''' EsProveedor, mbAvisoDebito and IdRegistroActual decide prefixes, lock keys, debit or credit
''' sides and which row is loaded.
''' </summary>
Public Class AvisoDebitoCredito
    Const NombreTabla As String = "AVISOS DC"
    ''' <summary>
    ''' True makes FormClosing ask whether to save; CERRAR and GUARDAR set it False so their close
    ''' goes straight to the chosen branch.
    ''' </summary>
    Private m_confirmar As Boolean = True
    ''' <summary>
    ''' Set True only by GUARDAR; FormClosing uses it to tell a save request from a plain close.
    ''' </summary>
    Private m_cambios As Boolean = False
    ''' <summary>
    ''' Whether FormClosing should run the save; ACTUALIZAR_REGISTRO also clears it when a required
    ''' field is missing.
    ''' </summary>
    Private m_guardar As Boolean = False
    ''' <summary>
    ''' New-entry mode, taken from ModoAddSimple in Load; it picks the SQL, the lookup loading mode,
    ''' the window caption and whether closing may save or delete.
    ''' </summary>
    Private mbAddNewFlag As Boolean
    Private tbl As New DataTable(NombreTabla)
    Private tblEntidades As New DataTable("ENTIDADES")
    Private tblCC As New DataTable("CC")
    Private FG As New KRN_FuncionesGenerales.FuncionesGenerales
    ''' <summary>
    ''' Column order matters: CreateRow, the column types in CreateDataTable and the Campos(n)
    ''' indexes in the INSERT and UPDATE all assume this exact sequence of twelve names.
    ''' </summary>
    Private Campos() As String = {"ID_DC", "FECHA", "TALONARIO", "NRO", "ID_ENTIDAD", "IMPORTE", "REFERENCIA", "N_B", "DEBITO_B", "ANULADO_B", "FECHA_VENC", "ID_CC"}
    ''' <summary>
    ''' Built by COMPONER_REFERENCIA and written to both AVISOS DC and CTACTE; in EnNegro mode it is
    ''' left unchanged, so from the start it stays empty.
    ''' </summary>
    Private Referencia As String = ""
    ''' <summary>
    ''' Set when the connection fails in CreateDataTable or by CERRAR; when it is set, FormClosing's
    ''' no-changes branch lets the form close instead of cancelling.
    ''' </summary>
    Private m_cancelar As Boolean = False
    ''' <summary>
    ''' True only after BloquearNroMOV succeeded, so FormClosed removes only a lock this form took
    ''' itself.
    ''' </summary>
    Private m_bloqueado As Boolean = False

    ''' <summary>
    ''' Copies the twelve Campos columns of a source row, in order, into an array that
    ''' DataRowCollection.Add accepts, so tbl gets the same values by position; any table name other
    ''' than NombreTabla returns Nothing.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Select Case Tabla
            Case NombreTabla
                ' Upper bound 11 gives twelve slots, one per Campos entry.
                Dim f(11) As Object
                f(0) = dr(Campos(0))
                f(1) = dr(Campos(1))
                f(2) = dr(Campos(2))
                f(3) = dr(Campos(3))
                f(4) = dr(Campos(4))
                f(5) = dr(Campos(5))
                f(6) = dr(Campos(6))
                f(7) = dr(Campos(7))
                f(8) = dr(Campos(8))
                f(9) = dr(Campos(9))
                f(10) = dr(Campos(10))
                f(11) = dr(Campos(11))
                Return f

        End Select
        Return Nothing
    End Function
    ''' <summary>
    ''' Releases the lock taken in Load, keyed like BloquearNroMOV ("?" or the table name) and the
    ''' shown number, masked to width 8.
    ''' </summary>
    Private Sub AvisoDebitoCredito_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' When Load closed early because the lock was refused, this stays False and another user's
        ' lock is left alone.
        If m_bloqueado Then
            If USR_VariablesGlobalesProyecto.EnNegro Then
                USR_SQL.BORRAR_BLOQUEO("?", USR_SQL.MASCARA_CEROS(txtNroMOV.Text, 8))
            Else
                USR_SQL.BORRAR_BLOQUEO(NombreTabla, USR_SQL.MASCARA_CEROS(txtNroMOV.Text, 8))
            End If
        End If
        FG = Nothing
    End Sub

    ''' <summary>
    ''' F12 closes without saving and F11 saves; both go through the same routines as the toolbar
    ''' buttons.
    ''' </summary>
    Private Sub AvisoDebitoCredito_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                CERRAR()
            Case Keys.F11
                GUARDAR()
        End Select
    End Sub

    Private Sub AvisoDebitoCredito_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Must be decided before the CreateDataTable calls below, which pass it on and use it to
        ' choose the query.
        If USR_VariablesGlobalesProyecto.ModoAddSimple Then
            mbAddNewFlag = True
        End If

        ' The lookups get their lists before CreateDataTable binds their EditValue to the
        ' ID_ENTIDAD and ID_CC columns of tbl.
        CreateDataTableENTIDADES(False)
        CreateDataTableCC(False)
        ' Fills txtNroMOV and, for an existing note, sets EnNegro from the row; BloquearNroMOV
        ' reads both for its key, so it has to run after this.
        CreateDataTable()

        ' If the data could not be loaded or the number cannot be locked, the form closes before
        ' anything is shown.
        If m_cancelar OrElse Not BloquearNroMOV() Then
            CERRAR()
            Exit Sub
        End If
        m_bloqueado = True

        ' Company name, tax id and VAT condition come from the global session values, not from the
        ' note.
        txtEMPRESA.Text = USR_VariablesGlobalesProyecto.msEmpresa
        txtCUIT_EMPRESA.Text = USR_VariablesGlobalesProyecto.msCuitEmpresa
        lblConIva.Text = USR_VariablesGlobalesProyecto.msIvaEmpresa

        If mbAddNewFlag Then
            Me.Text = Me.Text & " - NUEVO"
            ' Starts the type combo on Proveedor or Cliente to match the current EsProveedor
            ' value.
            If USR_VariablesGlobalesProyecto.EsProveedor Then
                txtTE.SelectedIndex = 1
            Else
                txtTE.SelectedIndex = 0
            End If

            GridLookUpEditENTIDADES.Select()
            If USR_VariablesGlobalesProyecto.IdRegistroActual = -2 Or USR_VariablesGlobalesProyecto.IdRegistroActual = -3 Then
                If USR_VariablesGlobalesProyecto.EnNegro Then
                    txtLETRA.ForeColor = Color.Red
                    txtLETRA.BackColor = Color.Transparent
                    CARGAR_TALONARIO()
                End If
            End If

            ' Picks the book number and the next free note number; in EnNegro mode it returns at
            ' once, so the number from CreateDataTable stays and the book field stays blank.
            CARGAR_TALONARIO()
            ' When opened from the entity grid panel, the entity of the focused grid row is
            ' preselected and the cursor goes to the amount.
            If USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel = "Entidades" Then
                GridLookUpEditENTIDADES.EditValue = GrillaPanel.GridView1.GetRowCellValue(GrillaPanel.GridView1.FocusedRowHandle, "ID_ENTIDAD")
                txtImporte.Select()
            End If
        Else
            Me.Text = Me.Text & " - CONSULTA"
            ' Hiding Confirmar also disables F11, because GUARDAR returns when that button is not
            ' visible; the renamed "Volver" button is handled like Salir in BOTONERA_ButtonClick.
            BOTONERA.Properties.Buttons(1).Visible = False
            BOTONERA.Properties.Buttons(0).Caption = "Volver"
            If (Not USR_VariablesGlobalesProyecto.EnNegro) Then
                txtLETRA.ForeColor = Color.Black
                txtLETRA.BackColor = Color.Transparent
            Else
                txtLETRA.ForeColor = Color.Red
                txtLETRA.BackColor = Color.Transparent
            End If

            PanelControl2.Enabled = False
        End If

        ' The same form serves both kinds of note; mbAvisoDebito also decides the reference
        ' prefix, the number series and the DEBE or HABER side.
        If USR_VariablesGlobalesProyecto.mbAvisoDebito Then
            lblEtiqueta.Text = "AVISO DEBITO"
        Else
            lblEtiqueta.Text = "AVISO CREDITO"
        End If

        ' With the Presupuestos form open, the user picks whether the note goes to its client
        ' (Yes) or its insurer (No), and the lookup is then locked; AgregarComprobanteCtaCte also
        ' prefixes the concept with that budget's number.
        If SIS_FuncionesGenerales.EstaAbierto(Presupuestos) Then
            If DevExpress.XtraEditors.XtraMessageBox.Show("A quién desea aplicar el comprobante ?, seleccione (SI) para el cliente ? o (NO) para el seguro.", "Validación", Windows.Forms.MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                GridLookUpEditENTIDADES.EditValue = Presupuestos.GridLookUpEditEntidades.EditValue
            Else
                GridLookUpEditENTIDADES.EditValue = Presupuestos.GridLookUpEditSEGUROS.EditValue
            End If
            GridLookUpEditENTIDADES.Enabled = False
            txtImporte.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Builds tbl's columns, loads the note row into it and fills the form fields from it (or, for
    ''' a new note, from the server date and the next number). It always returns tbl, and errors are
    ''' only reported, except a failed connection, which sets m_cancelar so Load closes the form.
    ''' </summary>
    Public Function CreateDataTable() As DataTable
        Dim j As Integer = 0
        ' If this runs again on the same tbl, the first Add throws on the duplicate column name
        ' and the Catch keeps the existing columns.
        Try
            tbl.Columns.Add(Campos(j), GetType(Integer))
            j += 1
            tbl.Columns.Add(Campos(j), GetType(Date))
            j += 1
            tbl.Columns.Add(Campos(j), GetType(Integer))
            j += 1
            tbl.Columns.Add(Campos(j), GetType(Integer))
            j += 1
            tbl.Columns.Add(Campos(j), GetType(Integer))
            j += 1
            tbl.Columns.Add(Campos(j), GetType(Double))
            j += 1
            tbl.Columns.Add(Campos(j), GetType(String))
            j += 1
            tbl.Columns.Add(Campos(j), GetType(Boolean))
            j += 1
            tbl.Columns.Add(Campos(j), GetType(Boolean))
            j += 1
            tbl.Columns.Add(Campos(j), GetType(Boolean))
            j += 1
            tbl.Columns.Add(Campos(j), GetType(Date))
            j += 1
            tbl.Columns.Add(Campos(j), GetType(Integer))
        Catch
            Err.Clear()
        End Try

        Dim Sql As String
        ' New mode queries a fixed ID_DC of 0, and its field values come from the server date and
        ' number series rather than from a row.
        If mbAddNewFlag Then
            Sql = "Select * from [AVISOS DC] where " & Campos(0) & "=0"
        Else
            Sql = "Select * from [AVISOS DC] where " & Campos(0) & "=@ID_DC"
        End If

        Dim cnAplicacion As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim da As New SqlClient.SqlDataAdapter(Sql, cnAplicacion)
        ' The parameter is added only in view mode, the only case whose SQL contains @ID_DC.
        If Not mbAddNewFlag Then da.SelectCommand.Parameters.AddWithValue("@ID_DC", USR_VariablesGlobalesProyecto.IdRegistroActual)
        Dim ds As New System.Data.DataSet("consulta")

        Try
            Try
                cnAplicacion.Open()
            Catch ex As Exception
                KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
                m_cancelar = True
            End Try

            ' If the connection could not be opened, the error is reported and Load closes the
            ' form.
            If (cnAplicacion.State = ConnectionState.Open) Then
                Try
                    da.Fill(ds, "consulta")
                    cnAplicacion.Close()

                    ' Rows are copied through CreateRow so the values land by position in the
                    ' columns built above.
                    For j = 0 To ds.Tables("consulta").Rows.Count - 1
                        tbl.Rows.Add(CreateRow(NombreTabla, ds.Tables("consulta").Rows(j)))
                    Next

                    ' New notes use the server date for both the note date and the due date; in
                    ' view mode both come from row 0, and if no row matched, Rows(0) throws and
                    ' the inner Catch reports it.
                    If mbAddNewFlag Then
                        txtFechaEnLetras.Text = Format$(FG.DEVOLVER_FECHA_SERVER(False), "dddd, dd MMMM yyyy")
                        txtFecha.Text = FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False))
                        txtFechaVencimiento.Text = FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False))
                    Else
                        txtFechaEnLetras.Text = Format$(tbl.Rows(0).Item("FECHA"), "dddd, dd MMMM yyyy")
                        txtFecha.Text = tbl.Rows(0).Item("FECHA")
                        txtFechaVencimiento.Text = tbl.Rows(0).Item("FECHA_VENC")
                    End If

                    ' The next number depends on the series: DEVOLUCION_PROXIMO_AD for debits and
                    ' DEVOLUCION_PROXIMO_AC for credits, masked to width 8.
                    If mbAddNewFlag Then
                        If USR_VariablesGlobalesProyecto.mbAvisoDebito Then
                            txtNroMOV.Text = USR_SQL.MASCARA_CEROS(USR_SQL.DEVOLUCION_PROXIMO_AD(), 8)
                        Else
                            txtNroMOV.Text = USR_SQL.MASCARA_CEROS(USR_SQL.DEVOLUCION_PROXIMO_AC(), 8)
                        End If
                    Else
                        ' In view mode the book number is masked to width 4 and followed by " - ";
                        ' the stored concept is read back from CTACTE by the note's reference, and
                        ' the editable fields are disabled.
                        txtNroTalonario.Text = USR_SQL.MASCARA_CEROS(tbl.Rows(0).Item("TALONARIO"), 4) & " - "
                        txtNroMOV.Text = USR_SQL.MASCARA_CEROS(tbl.Rows(0).Item("NRO"), 8)
                        txtImporte.Text = tbl.Rows(0).Item("IMPORTE")
                        txtObservaciones.Text = USR_SQL.DEVOLUCION_PRIMARIA("CTACTE", "REFERENCIA", "CONCEPTO", tbl.Rows(0).Item("REFERENCIA"), True)
                        PanelControl2.Enabled = False
                        txtImporte.Enabled = False
                        txtObservaciones.Enabled = False
                    End If
                    ' Binding makes the lookups show the loaded row's entity and cost centre.
                    GridLookUpEditENTIDADES.DataBindings.Add("EditValue", tbl, Campos(4))
                    GridLookUpEditCC.DataBindings.Add("EditValue", tbl, Campos(11))
                    ' For a new note the steps below are skipped, so EnNegro and the Cliente or
                    ' Proveedor choice keep their current global values.
                    If mbAddNewFlag Then Exit Try
                    ' The global EnNegro is overwritten from the stored note: N_B 0 gives False
                    ' and any other value gives True, which changes the lock key and the letter
                    ' colour used afterwards.
                    If tbl.Rows(0).Item("N_B") = 0 Then
                        USR_VariablesGlobalesProyecto.EnNegro = False
                    Else
                        USR_VariablesGlobalesProyecto.EnNegro = True
                    End If

                    ' Any entity type other than "Cliente" is shown as Proveedor; setting the text
                    ' raises txtTE_EditValueChanged, which updates EsProveedor and reloads the
                    ' entity list.
                    If USR_SQL.DEVOLUCION_PRIMARIA("ENTIDADES", "ID_ENTIDAD", "TIPO_ENTIDAD", tbl.Rows(0).Item("ID_ENTIDAD"), False) = "Cliente" Then
                        txtTE.Text = "Cliente"
                    Else
                        txtTE.Text = "Proveedor"
                    End If
                Catch E As Exception
                    KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, E.Message, True, False)
                End Try
            End If
            ' Disposed inside the outer Try, so an exception before this line skips it and goes to
            ' the outer Catch.
            cnAplicacion.Dispose()
        Catch
            KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        Return tbl
    End Function

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        DevExpress.Skins.SkinManager.EnableFormSkins()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' The entity list comes from the supplier view or the client view, depending on EsProveedor;
    ''' Refrescar is True when called again after a type change.
    ''' </summary>
    Public Function CreateDataTableENTIDADES(ByVal Refrescar As Boolean) As DataTable
        If USR_VariablesGlobalesProyecto.EsProveedor Then
            Return LanraTro.KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblEntidades, GridLookUpEditENTIDADES, "VISTA ENTIDADES PROVEEDOR", "ID_ENTIDAD", "ENTIDAD_PAGO", "Entidades Disponibles", mbAddNewFlag, Refrescar)
        End If
        Return LanraTro.KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblEntidades, GridLookUpEditENTIDADES, "VISTA ENTIDADES CLIENTE", "ID_ENTIDAD", "ENTIDAD_PAGO", "Entidades Disponibles", mbAddNewFlag, Refrescar)
    End Function
    Private Sub GridLookUpEditENTIDADES_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLookUpEditENTIDADES.EditValueChanged
        If GridLookUpEditENTIDADES.Text.StartsWith("[") Or GridLookUpEditENTIDADES.Text = "" Then Exit Sub
    End Sub

    ''' <summary>
    ''' Cost-centre list for GridLookUpEditCC, loaded the same way as the entity list.
    ''' </summary>
    Public Function CreateDataTableCC(ByVal Refrescar As Boolean) As DataTable
        Return KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblCC, GridLookUpEditCC, "CENTRO COSTO", "ID_CC", "CC", "Centro de Costo", mbAddNewFlag, Refrescar)
    End Function
    ''' <summary>
    ''' Returns False and warns when the number is already registered as locked; otherwise it
    ''' records this user's lock and returns True. The lock key is "?" in EnNegro mode or the table
    ''' name otherwise, as in FormClosed, and any exception also returns False, which makes Load
    ''' close the form.
    ''' </summary>
    Public Function BloquearNroMOV() As Boolean
        Try
            If USR_VariablesGlobalesProyecto.EnNegro Then
                If USR_SQL.REGISTRO_BLOQUEADO("?", txtNroMOV.Text) Then
                    DevExpress.XtraEditors.XtraMessageBox.Show("El aviso de Débito/Crédito de comprobantes está siendo utilizado por otro usuario, inténtelo nuevamente.", "Validación", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                    Return False
                Else
                    USR_SQL.INGRESAR_BLOQUEO("?", txtNroMOV.Text)
                    Return True
                End If
            Else
                If USR_SQL.REGISTRO_BLOQUEADO(NombreTabla, txtNroMOV.Text) Then
                    DevExpress.XtraEditors.XtraMessageBox.Show("El aviso de Débito/Crédito de comprobantes está siendo utilizado por otro usuario, inténtelo nuevamente.", "Validación", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                    Return False
                Else
                    USR_SQL.INGRESAR_BLOQUEO(NombreTabla, txtNroMOV.Text)
                    Return True
                End If
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function


    Private Sub txtLETRA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtLETRA.MouseDown
    End Sub
    ''' <summary>
    ''' Sets the book number from CONTROL_CLAVE (TAL_AD or TAL_AC, width 4) and the next note number
    ''' (width 8). If AVISOS DC already holds a note of the same kind (DEBITO_B 1 or 0) with that
    ''' number, it shows a message and fetches again, repeating until the number is unused. EnNegro
    ''' mode leaves both fields as they are.
    ''' </summary>
    Private Sub CARGAR_TALONARIO()
        If USR_VariablesGlobalesProyecto.EnNegro Then
            Exit Sub
        End If

        If USR_VariablesGlobalesProyecto.mbAvisoDebito Then
ReCargarAD:
            txtNroTalonario.Text = USR_SQL.MASCARA_CEROS(CInt(USR_SQL.CONTROL_CLAVE("TAL_AD", "N")), 4)
            txtNroMOV.Text = USR_SQL.MASCARA_CEROS(USR_SQL.DEVOLUCION_PROXIMO_AD(), 8)
            ' CInt turns the masked text back into a plain number, so "00000123" is compared as
            ' 123.
            If USR_SQL.CANTIDAD_REGISTROS("SELECT NRO FROM [AVISOS DC] WHERE DEBITO_B=1 AND NRO=" & CInt(txtNroMOV.Text)) > 0 Then
                MsgBox("Recarga AD...")
                GoTo ReCargarAD
            End If
        Else
ReCargarAC:
            txtNroTalonario.Text = USR_SQL.MASCARA_CEROS(CInt(USR_SQL.CONTROL_CLAVE("TAL_AC", "N")), 4)
            txtNroMOV.Text = USR_SQL.MASCARA_CEROS(USR_SQL.DEVOLUCION_PROXIMO_AC(), 8)
            If USR_SQL.CANTIDAD_REGISTROS("SELECT NRO FROM [AVISOS DC] WHERE DEBITO_B=0 AND NRO=" & CInt(txtNroMOV.Text)) > 0 Then
                MsgBox("Recarga AC...")
                GoTo ReCargarAC
            End If
        End If
    End Sub


    ''' <summary>
    ''' The text "Cliente" sets EsProveedor False and any other text sets it True; the entity list
    ''' is then reloaded from the matching view with Refrescar True.
    ''' </summary>
    Private Sub txtTE_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTE.EditValueChanged
        If txtTE.Text = "Cliente" Then
            USR_VariablesGlobalesProyecto.EsProveedor = False
        Else
            USR_VariablesGlobalesProyecto.EsProveedor = True
        End If
        CreateDataTableENTIDADES(True)
    End Sub
    ''' <summary>
    ''' The prefix comes from two flags: client debit ADC, client credit ACC, supplier debit ADP,
    ''' supplier credit ACP. For example, a client debit with book "0003" and number "00000123"
    ''' gives "ADC-X-0003-00000123". In EnNegro mode no branch assigns anything, so Referencia keeps
    ''' its previous value.
    ''' </summary>
    Private Sub COMPONER_REFERENCIA()
        If Not USR_VariablesGlobalesProyecto.EsProveedor Then
            If USR_VariablesGlobalesProyecto.EnNegro Then
            Else
                If USR_VariablesGlobalesProyecto.mbAvisoDebito Then
                    Referencia = "ADC-X-" & txtNroTalonario.Text & "-" & txtNroMOV.Text.Trim
                Else
                    Referencia = "ACC-X-" & txtNroTalonario.Text & "-" & txtNroMOV.Text.Trim
                End If
            End If
        Else
            If USR_VariablesGlobalesProyecto.EnNegro Then
            Else
                If USR_VariablesGlobalesProyecto.mbAvisoDebito Then
                    Referencia = "ADP-X-" & txtNroTalonario.Text & "-" & txtNroMOV.Text.Trim
                Else
                    Referencia = "ACP-X-" & txtNroTalonario.Text & "-" & txtNroMOV.Text.Trim
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Validates the form, builds the reference, then inserts or updates the AVISOS DC row; for an
    ''' insert it stores the new ID_DC in ValorNuevoSimple for FormClosing's rollback. False means
    ''' nothing was saved (or a validation failed), and FormClosing then keeps the form open.
    ''' </summary>
    Private Function ACTUALIZAR_REGISTRO() As Boolean
        Try
            m_guardar = True
            ' An empty text or a text starting with "[" counts as no entity chosen.
            If GridLookUpEditENTIDADES.Text = "" Or GridLookUpEditENTIDADES.Text.StartsWith("[") Then
                If DevExpress.XtraEditors.XtraMessageBox.Show("Faltan datos...", "Validación", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    GridLookUpEditENTIDADES.Select()
                    m_guardar = False
                    Return False
                End If
            End If

            If GridLookUpEditCC.Text = "" Or GridLookUpEditCC.Text.StartsWith("[") Then
                If DevExpress.XtraEditors.XtraMessageBox.Show("Faltan datos...", "Validación", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    GridLookUpEditCC.Select()
                    m_guardar = False
                    Return False
                End If
            End If

            ' The text is compared as a number; text that cannot be converted throws and ends in
            ' the outer Catch, which shows the message and returns False.
            If txtImporte.Text <= 0 Then
                If DevExpress.XtraEditors.XtraMessageBox.Show("El importe ingresado debe ser mayor de cero.", "Validación", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    m_guardar = False
                    Return False
                End If
            End If

            ' An empty due date defaults to the server date, which always passes the check that
            ' follows.
            If txtFechaVencimiento.Text = "" Then
                txtFechaVencimiento.Text = FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False))
            End If

            ' The due date is compared with the server date, not with txtFecha.
            If CDate(txtFechaVencimiento.Text) < CDate(FORMATO_FECHA((FG.DEVOLVER_FECHA_SERVER(False)))) Then
                If DevExpress.XtraEditors.XtraMessageBox.Show("La fecha de vencimiento no puede ser menor que la fecha del comprobante.", "Validación", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtFechaVencimiento.Select()
                    Return False
                End If
            End If

            ' Referencia must be current before the reference checks and before it is written in
            ' the SQL below.
            COMPONER_REFERENCIA()
            ' These two checks look at this note's reference only: a row in VISTA CTACTE with it
            ' that is an ADP- reference and PROVEEDOR_B not 1, or an ADC- reference and
            ' PROVEEDOR_B = 1, blocks the save.
            If (USR_SQL.DEVOLUCION_PRIMARIA_PARAMETROS("SELECT COUNT(*) FROM [VISTA CTACTE] WHERE (REFERENCIA LIKE N'ADP-%') AND (PROVEEDOR_B <> 1) AND REFERENCIA=@p0", Referencia) > 0) Then
                If DevExpress.XtraEditors.XtraMessageBox.Show("La refencia del comprobante cliente es erroneo, cierre e intente nuevamente.", "Validación", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    Return False
                End If
            End If
            If (USR_SQL.DEVOLUCION_PRIMARIA_PARAMETROS("SELECT COUNT(*) FROM [VISTA CTACTE] WHERE (REFERENCIA LIKE N'ADC-%') AND (PROVEEDOR_B = 1) AND REFERENCIA=@p0", Referencia) > 0) Then
                If DevExpress.XtraEditors.XtraMessageBox.Show("La refencia del comprobante proveedor es erroneo, cierre e intente nuevamente.", "Validación", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    Return False
                End If
            End If


            Dim cnAplicacion As SqlClient.SqlConnection
            Dim Sql As String
            Dim dr As SqlClient.SqlDataReader = Nothing
            Dim nuevoId As Object = Nothing
            cnAplicacion = New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            Dim cm As New SqlClient.SqlCommand

            ' ID_DC is left out of the column list; the database assigns it and SCOPE_IDENTITY
            ' returns it. The values must follow the same order as the column names: N_B from
            ' EnNegro, DEBITO_B from mbAvisoDebito and ANULADO_B fixed at 0.
            If mbAddNewFlag Then
                Sql = "insert into [" & NombreTabla & "] ("
                Sql &= Campos(1) & ","
                Sql &= Campos(2) & ","
                Sql &= Campos(3) & ","
                Sql &= Campos(4) & ","
                Sql &= Campos(5) & ","
                Sql &= Campos(6) & ","
                Sql &= Campos(7) & ","
                Sql &= Campos(8) & ","
                Sql &= Campos(9) & ","
                Sql &= Campos(10) & ","
                Sql &= Campos(11)
                Sql &= ") values ("
                Sql &= "@FECHA,"
                cm.Parameters.AddWithValue("@FECHA", FORMATO_FECHA(txtFecha.Text))
                Sql &= "@TALONARIO,"
                cm.Parameters.AddWithValue("@TALONARIO", CInt(txtNroTalonario.Text))
                Sql &= "@NRO,"
                cm.Parameters.AddWithValue("@NRO", CInt(txtNroMOV.Text))
                Sql = Sql & "@ID_ENTIDAD,"
                cm.Parameters.AddWithValue("@ID_ENTIDAD", GridLookUpEditENTIDADES.EditValue)
                Sql &= "@IMPORTE,"
                cm.Parameters.AddWithValue("@IMPORTE", FORMATO_IMPORTE(txtImporte.Text))
                Sql &= "@REFERENCIA,"
                cm.Parameters.AddWithValue("@REFERENCIA", Referencia)
                If USR_VariablesGlobalesProyecto.EnNegro Then
                    Sql &= "1,"
                Else
                    Sql &= "0,"
                End If
                If USR_VariablesGlobalesProyecto.mbAvisoDebito Then
                    Sql &= "1,"
                Else
                    Sql &= "0,"
                End If
                Sql &= "0,"
                Sql &= "@FECHA_VENC,"
                cm.Parameters.AddWithValue("@FECHA_VENC", FORMATO_FECHA(txtFechaVencimiento.Text))
                Sql = Sql & "@ID_CC"
                cm.Parameters.AddWithValue("@ID_CC", GridLookUpEditCC.EditValue)
                Sql &= ")"
                ' The second statement in the batch returns the new identity as an int, which the
                ' reader below takes as its first row.
                Sql &= "; SELECT CAST(SCOPE_IDENTITY() AS INT)"
            Else
                ' The update rewrites the same fields except ANULADO_B and FECHA_VENC, which keep
                ' their stored values.
                Sql = "update [" & NombreTabla & "] SET "
                Sql &= "[" & Campos(1) & "]=@FECHA,"
                cm.Parameters.AddWithValue("@FECHA", FORMATO_FECHA(txtFecha.Text))
                Sql &= "[" & Campos(2) & "]=@TALONARIO,"
                cm.Parameters.AddWithValue("@TALONARIO", CInt(txtNroTalonario.Text))
                Sql &= "[" & Campos(3) & "]=@NRO,"
                cm.Parameters.AddWithValue("@NRO", CInt(txtNroMOV.Text))
                Sql = Sql & "[" & Campos(4) & "]=@ID_ENTIDAD,"
                cm.Parameters.AddWithValue("@ID_ENTIDAD", GridLookUpEditENTIDADES.EditValue)
                Sql &= "[" & Campos(5) & "]=@IMPORTE,"
                cm.Parameters.AddWithValue("@IMPORTE", FORMATO_IMPORTE(txtImporte.Text))
                Sql &= "[" & Campos(6) & "]=@REFERENCIA,"
                cm.Parameters.AddWithValue("@REFERENCIA", Referencia)
                If USR_VariablesGlobalesProyecto.EnNegro Then
                    Sql &= "[" & Campos(7) & "]=1,"
                Else
                    Sql &= "[" & Campos(7) & "]=0,"
                End If
                If USR_VariablesGlobalesProyecto.mbAvisoDebito Then
                    Sql &= "[" & Campos(8) & "]=1,"
                Else
                    Sql &= "[" & Campos(8) & "]=0,"
                End If
                Sql = Sql & "[" & Campos(11) & "]=@ID_CC"
                cm.Parameters.AddWithValue("@ID_CC", GridLookUpEditCC.EditValue)
            End If
            If mbAddNewFlag Then
            Else
                ' Only the update gets a WHERE clause, keyed on the record id the form was opened
                ' with.
                Sql &= " WHERE " & Campos(0) & "=@ID_DC"
                cm.Parameters.AddWithValue("@ID_DC", USR_VariablesGlobalesProyecto.IdRegistroActual)
            End If

            Try
                cnAplicacion.Open()
                cm.CommandText = Sql
                cm.Connection = cnAplicacion
                ' ExecuteReader serves both statements so that the insert's SCOPE_IDENTITY row can
                ' be read; for an update nothing is read.
                dr = cm.ExecuteReader
                If mbAddNewFlag AndAlso dr.Read() Then nuevoId = dr(0)
            Finally
                ' The Finally releases the reader, command and connection even when the statement
                ' fails, before the outer Catch reports the error.
                If dr IsNot Nothing Then dr.Close()
                cm.Dispose()
                cnAplicacion.Close()
                cnAplicacion.Dispose()
            End Try
            If mbAddNewFlag Then
                ' The new ID_DC is found by looking up the reference, so each reference must match
                ' a single row of AVISOS DC. A note without a reference takes the ID returned by
                ' the insert.
                If Referencia = "" Then
                    USR_VariablesGlobalesProyecto.ValorNuevoSimple = nuevoId
                Else
                    USR_VariablesGlobalesProyecto.ValorNuevoSimple = USR_SQL.DEVOLUCION_PRIMARIA(NombreTabla, "REFERENCIA", "ID_DC", Referencia, True)
                End If
            End If

            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Only new notes are saved or cleaned up here; closing a viewed note does nothing extra. The
    ''' user-closing branch saves, cancels or deletes according to the m_ flags, and a close from
    ''' any other cause deletes the AVISOS DC rows with this note's reference.
    ''' </summary>
    Private Sub AvisoDebitoCredito_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If mbAddNewFlag = False Then
            Exit Sub
        End If

        Dim msg As String = ""
        If e.CloseReason = CloseReason.UserClosing Then
            If m_cambios Then
                If m_confirmar Then
                    ' Yes saves, No closes without saving, and Cancel keeps the form open.
                    Select Case DevExpress.XtraEditors.XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
                        Case Windows.Forms.DialogResult.Yes
                            m_guardar = True
                        Case Windows.Forms.DialogResult.No
                            m_guardar = False
                        Case Windows.Forms.DialogResult.Cancel

                            e.Cancel = True
                        Case Windows.Forms.DialogResult.Abort

                        Case Windows.Forms.DialogResult.Retry

                        Case Windows.Forms.DialogResult.Ignore

                    End Select
                Else
                    m_guardar = True
                End If

                ' The save has two steps. If ACTUALIZAR_REGISTRO fails, the close is cancelled so
                ' the user can correct the data. If the CTACTE insert fails, the note just
                ' inserted is deleted by its new ID_DC, the error is shown, and the form stays
                ' open.
                If m_guardar Then
                    If ACTUALIZAR_REGISTRO() = False Then
                        e.Cancel = True
                        Exit Sub
                    End If
                    Try
                        AgregarComprobanteCtaCte()
                    Catch ex As Exception
                        Try
                            Using cnBorrar As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
                                Dim cmBorrar As New SqlClient.SqlCommand("DELETE from [AVISOS DC] where [ID_DC]=@ID_DC", cnBorrar)
                                cmBorrar.Parameters.AddWithValue("@ID_DC", USR_VariablesGlobalesProyecto.ValorNuevoSimple)
                                cnBorrar.Open()
                                cmBorrar.ExecuteNonQuery()
                            End Using
                        Catch
                            KRN_ManejoDeErrores.PROCESAR_ERROR("AvisoDebitoCredito_FormClosing", Err.Number, Err.Description, True, False)
                            Err.Clear()
                        End Try
                        MessageBox.Show(ex.Message, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                        Exit Sub
                    End Try

                End If
            Else
                ' With no changes, the close is cancelled unless CERRAR or a failed load set
                ' m_cancelar, so closing the window directly keeps it open; a new note's rows with
                ' this reference are still deleted when the reference is not empty.
                If Not m_cancelar Then e.Cancel = True
                If mbAddNewFlag Then
                    COMPONER_REFERENCIA()
                    If Referencia <> "" AndAlso Not USR_SQL.ELIMINAR_REGISTRO_GENERAL("DELETE from [AVISOS DC] where [REFERENCIA]='" & Referencia & "'") Then Stop
                End If


            End If
        Else
            ' A close not started by the user also removes any AVISOS DC rows carrying this note's
            ' reference.
            COMPONER_REFERENCIA()
            If Not USR_SQL.ELIMINAR_REGISTRO_GENERAL("DELETE from [AVISOS DC] where [REFERENCIA]='" & Referencia & "'") Then Stop
        End If
    End Sub

''' <summary>
''' Inserts the current-account line for the saved note; it composes the reference again so CTACTE
''' gets the same value as AVISOS DC. Any error is rethrown with its details so that FormClosing can
''' delete the note.
''' </summary>
Public Sub AgregarComprobanteCtaCte()
        Try

            Dim strControlCuit As String

            ' The entity's CUIT is read from ENTIDADES for the NRO_CUIT column.
            strControlCuit = USR_SQL.DEVOLUCION_PRIMARIA("ENTIDADES", "ID_ENTIDAD", "CUIT", GridLookUpEditENTIDADES.EditValue, False)

            COMPONER_REFERENCIA()

            Dim strControlHaber, strControlDebe As String
            ' The side depends on note kind and entity type: client debit and supplier credit go
            ' to DEBE, client credit and supplier debit go to HABER. For example, a client debit
            ' of 150 sets DEBE to FORMATO_IMPORTE of 150 and HABER to "0".
            If USR_VariablesGlobalesProyecto.mbAvisoDebito Then
                If Not USR_VariablesGlobalesProyecto.EsProveedor Then
                    strControlHaber = 0
                    strControlDebe = FORMATO_IMPORTE(txtImporte.Text)
                Else
                    strControlHaber = FORMATO_IMPORTE(txtImporte.Text)
                    strControlDebe = 0
                End If
            Else
                If Not USR_VariablesGlobalesProyecto.EsProveedor Then
                    strControlHaber = FORMATO_IMPORTE(txtImporte.Text)
                    strControlDebe = 0
                Else
                    strControlHaber = 0
                    strControlDebe = FORMATO_IMPORTE(txtImporte.Text)
                End If
            End If
            ' PROVEEDOR_B is 1 for suppliers; ACTUALIZAR_REGISTRO's reference checks read this
            ' same flag through VISTA CTACTE.
            Dim strControlProv As Integer
            If USR_VariablesGlobalesProyecto.EsProveedor Then
                strControlProv = 1
            Else
                strControlProv = 0
            End If

            ' Only an empty concept is replaced, giving for example "ADC-X-0003-00000123 Aviso de
            ' Débito "; the appended text adds nothing because it is empty there.
            If USR_VariablesGlobalesProyecto.mbAvisoDebito Then
                If txtObservaciones.Text = "" Then txtObservaciones.Text = Referencia & " Aviso de Débito " & txtObservaciones.Text
            Else
                If txtObservaciones.Text = "" Then txtObservaciones.Text = Referencia & " Aviso de Crédito " & txtObservaciones.Text
            End If

            ' When a budget form is open, the concept becomes "P-" plus its number plus "-" plus
            ' the concept.
            If SIS_FuncionesGenerales.EstaAbierto(Presupuestos) Then
                txtObservaciones.Text = "P-" & Presupuestos.txtNroComprobante.Text & "-" & txtObservaciones.Text
            End If
            '2.1.2 Insertar el comprobante en la tabla de cta-cte
            Dim SqlInsert As String = "insert into [CTACTE] (NRO_CUIT,FECHA_PAGO,FECHA_COMPROBANTE,CONCEPTO,DEBE,HABER,REFERENCIA,CONTROL,PROVEEDOR_B,ID_ENTIDAD,SALDADO_B,FECHA_VENCIMIENTO,REF_CTACTE) values (" &
                  "@NRO_CUIT," &
                  "@FECHA_PAGO," &
                  "@FECHA_COMPROBANTE," &
                  "@CONCEPTO," &
                  "@DEBE," &
                  "@HABER," &
                  "@REFERENCIA," &
                  "@CONTROL," &
                  "@PROVEEDOR_B," &
                  "@ID_ENTIDAD," &
                  "0," &
                  "@FECHA_VENCIMIENTO," &
                  "@REF_CTACTE" &
                  ")"

            Using cnCtaCte As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
                Using cmCtaCte As New SqlClient.SqlCommand(SqlInsert, cnCtaCte)
                    ' A Nothing CUIT is sent as an empty string, because AddWithValue with Nothing
                    ' would leave the parameter without a value.
                    cmCtaCte.Parameters.AddWithValue("@NRO_CUIT", If(strControlCuit, String.Empty))
                    ' Both payment and document dates use the server date, called with True,
                    ' unlike the False used elsewhere in this class.
                    cmCtaCte.Parameters.AddWithValue("@FECHA_PAGO", FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(True)))
                    cmCtaCte.Parameters.AddWithValue("@FECHA_COMPROBANTE", FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(True)))
                    cmCtaCte.Parameters.AddWithValue("@CONCEPTO", txtObservaciones.Text)
                    cmCtaCte.Parameters.AddWithValue("@DEBE", strControlDebe)
                    cmCtaCte.Parameters.AddWithValue("@HABER", strControlHaber)
                    cmCtaCte.Parameters.AddWithValue("@REFERENCIA", Referencia)
                    ' REFERENCIA, CONTROL and REF_CTACTE all receive the same reference, which is
                    ' the value ACTUALIZAR_REGISTRO checks through VISTA CTACTE.
                    cmCtaCte.Parameters.AddWithValue("@CONTROL", Referencia)
                    cmCtaCte.Parameters.AddWithValue("@PROVEEDOR_B", strControlProv)
                    cmCtaCte.Parameters.AddWithValue("@ID_ENTIDAD", GridLookUpEditENTIDADES.EditValue)
                    cmCtaCte.Parameters.AddWithValue("@FECHA_VENCIMIENTO", FORMATO_FECHA(txtFechaVencimiento.Text))
                    cmCtaCte.Parameters.AddWithValue("@REF_CTACTE", Referencia)
                    cnCtaCte.Open()
                    cmCtaCte.ExecuteNonQuery()
                End Using
            End Using

        Catch ex As Exception
            Throw New Exception("AgregarComprobanteCtaCte Insert error: " & ex.ToString)

        End Try
    End Sub

    ''' <summary>
    ''' Buttons are told apart by their caption, so these strings must match the designer captions
    ''' exactly, including "Volver" set in Load.
    ''' </summary>
    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Dim ClickBoton As String = e.Button.Caption
        Select Case ClickBoton
            Case "(F11) Confirmar"
                GUARDAR()
            Case "(F12) Salir", "Volver"
                ' Leaving a new note deletes any AVISOS DC rows with its reference before closing;
                ' in EnNegro mode the reference is empty and nothing is deleted.
                If mbAddNewFlag Then
                    COMPONER_REFERENCIA()
                    If Referencia <> "" AndAlso Not USR_SQL.ELIMINAR_REGISTRO_GENERAL("DELETE from [AVISOS DC] where [REFERENCIA]='" & Referencia & "'") Then Stop
                End If
                CERRAR()
        End Select
    End Sub
    ''' <summary>
    ''' These flags steer FormClosing into its no-changes branch without cancelling, so the form
    ''' closes with no save prompt.
    ''' </summary>
    Private Sub CERRAR()
        m_cambios = False
        m_confirmar = False
        m_guardar = False
        m_cancelar = True
        Me.Close()
    End Sub
    ''' <summary>
    ''' Works only while Confirmar is visible, which is new mode; the flags make FormClosing save
    ''' without asking.
    ''' </summary>
    Private Sub GUARDAR()
        If Not BOTONERA.Properties.Buttons(1).Visible Then Exit Sub
        m_cambios = True
        m_confirmar = False
        m_guardar = True
        Me.Close()
    End Sub
End Class
