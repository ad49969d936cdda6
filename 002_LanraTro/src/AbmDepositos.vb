' Edits a single row of the DEPOSITOS table, or adds a new one, through bound editors and a lookup
' of localities. On load it fills a local localities table for the lookup editor, then loads the
' record selected by USR_VariablesGlobalesProyecto.IdRegistroActual (or a fixed id 0 in add mode)
' into tbl and binds each editor to one of its columns. The Guardar and Salir actions only set the
' flag fields and call Close; FormClosing reads those flags to decide whether to ask the user,
' save through ACTUALIZAR_REGISTRO, or cancel the close. The shared ModoAddSimple,
' IdRegistroActual and ValorNuevoSimple values carry the mode and the id of a new row between this
' form and the forms it opens or is opened from.
Imports DevExpress.XtraEditors.Controls
Imports System.Windows.Forms

Public Class AbmDepositos

    Const NombreTabla As String = "DEPOSITOS"

    ''' <summary>
    ''' Together with m_cambios, m_guardar and m_cancelar, this flag is set by CERRAR and GUARDAR
    ''' and read in FormClosing; when false, saving happens without the Yes/No/Cancel prompt.
    ''' </summary>
    Private m_confirmar As Boolean = True
    Private m_cambios As Boolean = False
    Private m_guardar As Boolean = False
    ''' <summary>
    ''' Holds the loaded DEPOSITOS row; its first row is the current position for all editor
    ''' bindings.
    ''' </summary>
    Dim tbl As DataTable = New DataTable(NombreTabla)
    Dim tblLocalidades As DataTable = New DataTable("VISTA LOCALIDADES")


    ''' <summary>
    ''' Column order used everywhere: CreateRow copies values in this order, CreateDataTable adds
    ''' columns with matching types, and ACTUALIZAR_REGISTRO builds SQL from these positions, so
    ''' reordering must touch all three.
    ''' </summary>
    Dim Campos() As String = New String() {"ID_DEPOSITO", "CODIGO", "DEPOSITO", "ID_LOCALIDAD", "DIRECCION", "ACTIVO_B"}
    ''' <summary>
    ''' Add mode, taken from ModoAddSimple at load; it selects the query in CreateDataTable and
    ''' INSERT versus UPDATE on save.
    ''' </summary>
    Private mbAddNewFlag As Boolean
    Private mbCerrar As Boolean = False
    Private m_cancelar As Boolean = False

    ''' <summary>
    ''' Turns a fetched row into an Object array for DataTable.Rows.Add, with values in the target
    ''' table's column order; an unknown table name returns Nothing.
    ''' </summary>
    Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Select Case Tabla
            Case NombreTabla
                Dim myRowData() = New Object() {dr(Campos(0)), dr(Campos(1)), dr(Campos(2)), dr(Campos(3)), dr(Campos(4)), dr(Campos(5))}
                Return myRowData
            Case "VISTA LOCALIDADES"
                Dim myRowData() = New Object() {dr("ID_LOCALIDAD"), dr("LOCALIDAD"), dr("PROVINCIA"), dr("PAIS")}
                Return myRowData
        End Select

        Return Nothing
    End Function

    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
        DevExpress.Skins.SkinManager.EnableFormSkins()
    End Sub

    ''' <summary>
    ''' Localities are loaded before the depot row, so the lookup already has its data source when
    ''' ID_LOCALIDAD is bound to it.
    ''' </summary>
    Private Sub AbmDepositos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If USR_VariablesGlobalesProyecto.ModoAddSimple = True Then
            mbAddNewFlag = True
        End If
        CreateDataTableLOCALIDADES(False)
        CreateDataTable()
        Me.txtCodigo.Select()
        ' A new record starts with the enabled box checked; this runs after binding, so it
        ' overrides the bound value.
        If mbAddNewFlag = True Then
            CheckEditHabilitado.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' F12 exits without saving and F11 saves and closes, the same as the two BOTONERA buttons.
    ''' </summary>
    Private Sub AbmDepositos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                CERRAR()
            Case Keys.F11
                GUARDAR()
        End Select
    End Sub

    Public Function CreateDataTable() As DataTable

        ' col tracks the Campos index as each column is added with its type.
        Dim col As Integer = 0
        Try
            tbl.Columns.Add(Campos(col), GetType(System.Int32))
            col = col + 1
            tbl.Columns.Add(Campos(col), GetType(System.String))
            col = col + 1
            tbl.Columns.Add(Campos(col), GetType(System.String))
            col = col + 1
            tbl.Columns.Add(Campos(col), GetType(System.Int32))
            col = col + 1
            tbl.Columns.Add(Campos(col), GetType(System.String))
            col = col + 1
            tbl.Columns.Add(Campos(col), GetType(System.Boolean))
        Catch
            Err.Clear()
        End Try

        Dim strSelect As String
        ' Add mode filters on a fixed id 0 instead of the current record; edit mode passes
        ' IdRegistroActual as the @id parameter.
        If mbAddNewFlag = True Then
            strSelect = "Select * from [" & NombreTabla & "] where " & Campos(0) & "=0"
        Else
            strSelect = "Select * from [" & NombreTabla & "] where " & Campos(0) & "=@id"
        End If
        Dim cn As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim da As New SqlClient.SqlDataAdapter(strSelect, cn)
        If mbAddNewFlag = False Then da.SelectCommand.Parameters.AddWithValue("@id", USR_VariablesGlobalesProyecto.IdRegistroActual)
        Dim dsData As New DataSet("consulta")
        Try
            Try
                cn.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
            End Try

            ' If the connection failed, the error is reported, nothing is bound, and the form
            ' shows blank fields.
            If cn.State = ConnectionState.Open Then
                Try
                    da.Fill(dsData, "consulta")
                    cn.Close()
                    ' Rows are copied into tbl rather than filling tbl directly, so tbl keeps the
                    ' column types declared above.
                    For i As Integer = 0 To dsData.Tables("consulta").Rows.Count - 1
                        tbl.Rows.Add(CreateRow(NombreTabla, dsData.Tables("consulta").Rows(i)))
                    Next

                    ' Each editor binds its EditValue to one Campos column of tbl; the lookup's
                    ' EditValue is an ID_LOCALIDAD because the lookup's ValueMember is set to that
                    ' column.
                    Me.txtCodigo.DataBindings.Add("EditValue", tbl, Campos(1))
                    Me.txtNombre.DataBindings.Add("EditValue", tbl, Campos(2))
                    Me.GridLookUpEditLocalidades.DataBindings.Add("EditValue", tbl, Campos(3))
                    Me.txtDireccion.DataBindings.Add("EditValue", tbl, Campos(4))
                    Me.CheckEditHabilitado.DataBindings.Add("EditValue", tbl, Campos(5))

                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
                End Try
            End If
            cn.Dispose()
        Catch
            PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        Return tbl

    End Function
    ''' <summary>
    ''' Refrescar False builds the schema and the lookup's grid columns once; Refrescar True only
    ''' clears the rows and reloads them, keeping columns and the data source setup.
    ''' </summary>
    Public Function CreateDataTableLOCALIDADES(ByVal Refrescar As Boolean) As DataTable

        If Refrescar = False Then
            tblLocalidades.Columns.Add("ID_LOCALIDAD", GetType(System.Int32))
            ' The id column gets a "?" caption, and its grid column is hidden below, so users
            ' choose by name while the editor stores the id.
            tblLocalidades.Columns("ID_LOCALIDAD").Caption = "?"
            tblLocalidades.Columns.Add("LOCALIDAD", GetType(System.String))
            tblLocalidades.Columns("LOCALIDAD").Caption = "Localidad"
            tblLocalidades.Columns.Add("PROVINCIA", GetType(System.String))
            tblLocalidades.Columns("PROVINCIA").Caption = "Provincia"
            tblLocalidades.Columns.Add("PAIS", GetType(System.String))
            tblLocalidades.Columns("PAIS").Caption = "País"

        Else
            tblLocalidades.Rows.Clear()
        End If

        Dim strSelect As String = "Select ID_LOCALIDAD,LOCALIDAD,PROVINCIA,PAIS from [VISTA LOCALIDADES]"

        Dim cn As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim da As New SqlClient.SqlDataAdapter(strSelect, cn)


        Dim dsData As New DataSet("consulta")
        Try
            Try
                cn.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableLOCALIDADES", Err.Number, ex.Message, True, False)
            End Try

            If cn.State = ConnectionState.Open Then
                Try
                    da.Fill(dsData, "consulta")
                    cn.Close()
                    For i As Integer = 0 To dsData.Tables("consulta").Rows.Count - 1
                        tblLocalidades.Rows.Add(CreateRow("VISTA LOCALIDADES", dsData.Tables("consulta").Rows(i)))
                    Next
                    ' Grid columns are added only on the first load; adding them again on refresh
                    ' would duplicate them in the dropdown.
                    If Refrescar = False Then
                        Dim c1 As DevExpress.XtraGrid.Columns.GridColumn = Me.GridLookUpEditLocalidades.Properties.View.Columns.AddField("ID_LOCALIDAD")
                        c1.VisibleIndex = 0
                        c1.Caption = "?"
                        c1.Visible = False

                        Dim c2 As DevExpress.XtraGrid.Columns.GridColumn = Me.GridLookUpEditLocalidades.Properties.View.Columns.AddField("LOCALIDAD")
                        c2.VisibleIndex = 1
                        c2.Caption = "Localidad"

                        Dim c3 As DevExpress.XtraGrid.Columns.GridColumn = Me.GridLookUpEditLocalidades.Properties.View.Columns.AddField("PROVINCIA")
                        c3.VisibleIndex = 2
                        c3.Caption = "Provincia"

                        Dim c4 As DevExpress.XtraGrid.Columns.GridColumn = Me.GridLookUpEditLocalidades.Properties.View.Columns.AddField("PAIS")
                        c4.VisibleIndex = 3
                        c4.Caption = "País"
                    End If

                    With Me.GridLookUpEditLocalidades.Properties
                        .DataSource = tblLocalidades
                        .DisplayMember = "Localidad"
                        .NullText = "[Elija un Item]"
                        .ValueMember = "ID_LOCALIDAD"
                        .DisplayMember = "LOCALIDAD"
                        .View.BestFitColumns()
                    End With

                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableLOCALIDADES", Err.Number, ex.Message, True, False)
                End Try
            End If
            cn.Dispose()
        Catch
            PROCESAR_ERROR("CreateDataTableLOCALIDADES", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        Return tblLocalidades

    End Function

    ''' <summary>
    ''' Opens AbmLocalidades in add mode and, when it reports a new id through ValorNuevoSimple,
    ''' reloads the localities and selects that id in the lookup.
    ''' </summary>
    Private Sub ADD_ITEM(ByVal TablaCombo As String)
        USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
        USR_VariablesGlobalesProyecto.ModoEdicionSimple = True
        Select Case UCase(TablaCombo)
            Case "LOCALIDADES"
                USR_VariablesGlobalesProyecto.ModoAddSimple = True
                If USR_VariablesGlobalesProyecto.ValorNuevoSimple <> "" Then Exit Sub
                USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
                AbmLocalidades.ShowDialog()
                AbmLocalidades.Dispose()
                ' Add mode is switched off right after the dialog closes so later forms do not
                ' start in add mode.
                USR_VariablesGlobalesProyecto.ModoAddSimple = False
                ' An empty ValorNuevoSimple after the dialog means nothing was added, so the list
                ' is not reloaded.
                If USR_VariablesGlobalesProyecto.ValorNuevoSimple = "" Then Exit Sub
                CreateDataTableLOCALIDADES(True)
                ' The new id comes back as a string, and CInt converts it, e.g. "15" becomes 15,
                ' to match the Int32 ValueMember.
                If USR_VariablesGlobalesProyecto.ValorNuevoSimple IsNot Nothing Then Me.GridLookUpEditLocalidades.EditValue = CInt(USR_VariablesGlobalesProyecto.ValorNuevoSimple)
                USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
        End Select


    End Sub

    ''' <summary>
    ''' Only closes with reason UserClosing are checked; with m_cambios False and m_cancelar False
    ''' the close is cancelled, so leaving without saving goes through CERRAR, which sets
    ''' m_cancelar.
    ''' </summary>
    Private Sub AbmDepositos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            If m_cambios = True Then
                If m_confirmar = True Then
                    Select Case DevExpress.XtraEditors.XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", System.Windows.Forms.MessageBoxButtons.YesNoCancel, System.Windows.Forms.MessageBoxIcon.Information)
                        Case System.Windows.Forms.DialogResult.Yes
                            m_guardar = True
                        Case System.Windows.Forms.DialogResult.No
                            m_guardar = False
                        Case System.Windows.Forms.DialogResult.Cancel
                            e.Cancel = True
                    End Select
                Else
                    m_guardar = True
                End If
                If m_guardar = True Then
                    ' A failed save cancels the close, so the user stays on the form with the
                    ' invalid field focused.
                    If ACTUALIZAR_REGISTRO() = False Then e.Cancel = True
                End If
            Else
                If m_cancelar = False Then e.Cancel = True
            End If

        End If
    End Sub

    ''' <summary>
    ''' Button index 1 opens the add-locality dialog; index 0 has no action.
    ''' </summary>
    Private Sub GridLookUpEditLocalidades_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditLocalidades.ButtonClick
        Select Case e.Button.Index
            Case 0 'Edit

            Case 1 'Add
                ADD_ITEM("LOCALIDADES")
        End Select

    End Sub

    Private Sub GridLookUpEditLocalidades_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditLocalidades.KeyDown
        ' Keys.Add is the numeric keypad plus key, a shortcut for the same add-locality dialog.
        If e.KeyCode = Keys.Add Then ADD_ITEM("LOCALIDADES")
    End Sub

    ''' <summary>
    ''' Validates the editors, checks that CODIGO is not taken by another row, then runs a
    ''' parameterized INSERT or UPDATE; returns True on success and False on any failed check or
    ''' exception, leaving m_guardar False for validation failures.
    ''' </summary>
    Private Function ACTUALIZAR_REGISTRO() As Boolean

        Try
            Dim strSQL As String

            m_guardar = True

            ' A blank code or name stops the save after the warning is dismissed, with focus moved
            ' to the empty field.
            If txtCodigo.Text = "" Then
                If DevExpress.XtraEditors.XtraMessageBox.Show("Faltan datos...", "Validación", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    Me.txtCodigo.Focus()
                    m_guardar = False
                    Return False
                End If
            End If

            If txtNombre.Text = "" Then
                If DevExpress.XtraEditors.XtraMessageBox.Show("Faltan datos...", "Validación", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    Me.txtNombre.Focus()
                    m_guardar = False
                    Return False
                End If
            End If

            ' A blank address is stored as "S/D" instead of an empty string.
            If txtDireccion.Text = "" Then
                txtDireccion.Text = "S/D"
            End If

            ' An empty locality is replaced with the value DEVOLUCION_PRIMARIA returns for the
            ' "N/A" entry of LOCALIDADES, so @idLocalidad is not left empty.
            If GridLookUpEditLocalidades.Text = "" Then
                GridLookUpEditLocalidades.EditValue = DEVOLUCION_PRIMARIA("LOCALIDADES", "LOCALIDAD", "ID_LOCALIDAD", "N/A", True)
            End If


            If mbAddNewFlag = True Then
                ' Any existing row with the same code blocks an insert; single quotes are doubled
                ' so the code fits inside the SQL string literal.
                If CANTIDAD_REGISTROS("Select CODIGO from [DEPOSITOS] where CODIGO='" & Replace(txtCodigo.Text, "'", "''") & "'") > 0 Then
                    If DevExpress.XtraEditors.XtraMessageBox.Show("El registro ya fué ingresado en el sistema ...", "Validación", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                        Me.txtCodigo.Focus()
                        m_guardar = False
                        Return False
                    End If
                End If
            Else
                ' When editing, a matching code blocks the save only if it belongs to a different
                ' id: editing id 7 with code "A1" owned by id 7 compares "7" to "7" and passes,
                ' but if id 3 owns "A1" the save stops. And evaluates both sides, so both queries
                ' always run.
                If CANTIDAD_REGISTROS("Select CODIGO from [DEPOSITOS] where CODIGO='" & Replace(txtCodigo.Text, "'", "''") & "'") > 0 And DEVOLUCION_PRIMARIA(NombreTabla, "CODIGO", "ID_DEPOSITO", txtCodigo.Text, True) <> USR_VariablesGlobalesProyecto.IdRegistroActual.ToString Then
                    If DevExpress.XtraEditors.XtraMessageBox.Show("El registro ya fué ingresado en el sistema ...", "Validación", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                        Me.txtCodigo.Focus()
                        m_guardar = False
                        Return False
                    End If
                End If
            End If

            Dim cn As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            Dim cmd As New SqlClient.SqlCommand()

            If mbAddNewFlag Then
                strSQL = "insert into [DEPOSITOS] ("
                strSQL = strSQL & Campos(1) & ","
                strSQL = strSQL & Campos(2) & ","
                strSQL = strSQL & Campos(3) & ","
                strSQL = strSQL & Campos(4) & ","
                strSQL += Campos(5)
                strSQL += ") values ("
                strSQL = strSQL & "@codigo,"
                strSQL = strSQL & "@nombre,"
                strSQL = strSQL & "@idLocalidad,"
                strSQL = strSQL & "@direccion,"
                strSQL += "@activo"
                strSQL += ")"
            Else
                strSQL = "update [DEPOSITOS] SET "
                strSQL += "[" & Campos(1) & "]=@codigo,"
                strSQL += "[" & Campos(2) & "]=@nombre,"
                strSQL += "[" & Campos(3) & "]=@idLocalidad,"
                strSQL += "[" & Campos(4) & "]=@direccion,"
                strSQL += "[" & Campos(5) & "]=@activo"
            End If

            If mbAddNewFlag Then
            Else
                ' Only updates get the WHERE clause, limiting the change to the row loaded as
                ' IdRegistroActual.
                strSQL += " WHERE " & Campos(0) & "=@id"
            End If

            Try
            cn.Open()
            cmd = New SqlClient.SqlCommand(strSQL, cn)
            cmd.Parameters.AddWithValue("@codigo", txtCodigo.Text)
            cmd.Parameters.AddWithValue("@nombre", txtNombre.Text)
            cmd.Parameters.AddWithValue("@idLocalidad", GridLookUpEditLocalidades.EditValue)
            cmd.Parameters.AddWithValue("@direccion", txtDireccion.Text)
            ' CInt of a Boolean in VB gives -1 for checked and 0 for unchecked, and that integer
            ' is what is sent for ACTIVO_B.
            cmd.Parameters.AddWithValue("@activo", CInt(CheckEditHabilitado.Checked))
            If Not mbAddNewFlag Then cmd.Parameters.AddWithValue("@id", USR_VariablesGlobalesProyecto.IdRegistroActual)
            Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
            cn.Close()
            Finally
                cmd.Dispose()
                cn.Dispose()
            End Try

            ' After an insert the new row's ID_DEPOSITO is found by its code and placed in
            ' ValorNuevoSimple, so the form that opened this one can select it, as ADD_ITEM does
            ' for localities.
            If mbAddNewFlag Then
                USR_VariablesGlobalesProyecto.ValorNuevoSimple = DEVOLUCION_PRIMARIA(NombreTabla, "CODIGO", "ID_DEPOSITO", txtCodigo.Text, False)
            End If

            Return True

        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Buttons are matched by their caption text, so renaming a caption disconnects its action.
        Select Case (e.Button.Caption)
            Case "(F11) Guardar y Cerrar"
                GUARDAR()
            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub
    ''' <summary>
    ''' Marks the close as a plain exit: no changes, no prompt, no save, and m_cancelar lets
    ''' FormClosing allow it.
    ''' </summary>
    Private Sub CERRAR()
        m_cambios = False
        m_confirmar = False
        m_guardar = False
        m_cancelar = True
        Me.Close()
    End Sub
    ''' <summary>
    ''' Marks changes and skips the prompt, so FormClosing saves directly and stays open if
    ''' ACTUALIZAR_REGISTRO returns False.
    ''' </summary>
    Private Sub GUARDAR()
        m_cambios = True
        m_confirmar = False
        m_guardar = True
        Me.Close()
    End Sub
End Class
