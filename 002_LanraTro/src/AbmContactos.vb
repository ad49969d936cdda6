' Edits one contact row, either a new one or the one whose ID is IdRegistroActual, and saves it on
' close. Load fills the category and locality lookups first, then loads the contact into tbl and
' binds each editor to one of its columns. F11 or the save button calls GUARDAR, which sets the
' flags and closes the form. FormClosing then runs ACTUALIZAR_REGISTRO to validate the editors and
' issue an INSERT or UPDATE, and cancels the close if that fails. ADD_ITEM opens a dialog to add a
' lookup entry, reloads that lookup and selects the new entry through the shared ValorNuevoSimple.
Option Explicit On
Imports DevExpress.XtraEditors

Public Class AbmContactos

#Region "Declaraciones"

    ''' <summary>
    ''' Serves as the DataTable name, the SQL table name and the key CreateRow matches on, so all
    ''' three must stay equal.
    ''' </summary>
    Private Const NombreTabla As String = "CONTACTOS"
    ''' <summary>
    ''' When True, FormClosing asks whether to save. GUARDAR and CERRAR both clear it.
    ''' </summary>
    Private m_confirmar As Boolean = True
    ''' <summary>
    ''' Set only by GUARDAR. It is cleared by CERRAR and by a failed save, and a user close with it
    ''' False is cancelled unless m_cancelar is set.
    ''' </summary>
    Private m_cambios As Boolean = False
    ''' <summary>
    ''' Tells FormClosing to save. ACTUALIZAR_REGISTRO sets it on entry and clears it when
    ''' validation rejects the data.
    ''' </summary>
    Private m_guardar As Boolean = False
    Private tbl As New DataTable(NombreTabla)
    Private tblCategorias As New DataTable("CATEGORIAS CNT")
    Private tblLocalidades As New DataTable("VISTA LOCALIDADES")
    ''' <summary>
    ''' The order matters. Index 0 is the key, CreateDataTable adds the columns in this order,
    ''' CreateRow copies values in this order, and the INSERT lists indexes 1 to 9 only.
    ''' </summary>
    Dim Campos() As String = {"ID_CONTACTO", "CONTACTO", "ID_CAT_CNT", "DIRECCION", "TEL_PAR", "TEL_CEL", "TEL_TRA", "ID_LOCALIDAD", "EMAIL", "OBSERVACIONES"}
    ''' <summary>
    ''' Chooses add or edit mode. It is set in Load from ModoAddSimple and read by the queries, the
    ''' lookup loaders and the save.
    ''' </summary>
    Private mbAddNewFlag As Boolean
    Private mbCerrar As Boolean = False
    ''' <summary>
    ''' Set only by CERRAR, so that a user close with no pending save is allowed through.
    ''' </summary>
    Private m_cancelar As Boolean = False


#End Region

#Region "Metodos del Form"

    Public Sub New()

        InitializeComponent()
        DevExpress.Skins.SkinManager.EnableFormSkins()

    End Sub

    ''' <summary>
    ''' Builds a value array in the column order of the named table, ready for DataRow.Add. An
    ''' unknown table name returns Nothing.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As System.Data.DataRow) As Object()

        Select Case Tabla
            Case NombreTabla
                Return New Object() {dr.Item(Campos(0)), dr.Item(Campos(1)), dr.Item(Campos(2)), dr.Item(Campos(3)), dr.Item(Campos(4)), dr.Item(Campos(5)), dr.Item(Campos(6)), dr.Item(Campos(7)), dr.Item(Campos(8)), dr.Item(Campos(9))}
            Case "VISTA LOCALIDADES"
                Return New Object() {dr.Item("ID_LOCALIDAD"), dr.Item("LOCALIDAD"), dr.Item("PROVINCIA"), dr.Item("PAIS")}
            Case Else
                Return Nothing
        End Select

    End Function

    ''' <summary>
    ''' F11 and F12 do the same as the two toolbar buttons: save and close, or close without saving.
    ''' </summary>
    Private Sub AbmContactos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode
            Case Keys.F11
                GUARDAR()
            Case Keys.F12
                CERRAR()

        End Select

    End Sub

    ''' <summary>
    ''' The add flag must be set before the lookups load, because both loaders read it to preselect
    ''' defaults. The lookups load before the contact so the editors already have their lists when
    ''' the ID columns are bound.
    ''' </summary>
    Private Sub AbmContactos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If ModoAddSimple Then
            Me.mbAddNewFlag = True
        End If

        CreateDataTableCATEGORIAS(False)
        CreateDataTableLOCALIDADES(False)
        CreateDataTable()

        If mbAddNewFlag = True Then
            Me.Text = Me.Text + " - NUEVO"
        Else
            Me.Text = Me.Text + " - MODIFICACION"
        End If

        Me.BOTONERA.Select()

    End Sub


    ''' <summary>
    ''' If the columns already exist, the first Add throws on the duplicate name and the empty Catch
    ''' keeps the existing schema. Both IDs of the contact itself and of the category are Integer,
    ''' while ID_LOCALIDAD is String to match the String ID column of the localities lookup.
    ''' </summary>
    Public Function CreateDataTable() As DataTable

        Dim n As Integer = 0

        Try
            tbl.Columns.Add(Campos(n), GetType(Integer))
            n = n + 1
            tbl.Columns.Add(Campos(n), GetType(String))
            n = n + 1
            tbl.Columns.Add(Campos(n), GetType(Integer))
            n = n + 1
            tbl.Columns.Add(Campos(n), GetType(String))
            n = n + 1
            tbl.Columns.Add(Campos(n), GetType(String))
            n = n + 1
            tbl.Columns.Add(Campos(n), GetType(String))
            n = n + 1
            tbl.Columns.Add(Campos(n), GetType(String))
            n = n + 1
            tbl.Columns.Add(Campos(n), GetType(String))
            n = n + 1
            tbl.Columns.Add(Campos(n), GetType(String))
            n = n + 1
            tbl.Columns.Add(Campos(n), GetType(String))
        Catch
            Err.Clear()
        End Try

        Dim SQL_SELECT As String

        If mbAddNewFlag Then
            ' In add mode the filter uses ID 0 instead of IdRegistroActual. The bindings below are
            ' added either way, so the editors are wired to tbl whether or not a row comes back.
            SQL_SELECT = "Select * from [" & NombreTabla & "] where " & Campos(0) & "=0"
        Else
            ' For example, IdRegistroActual 42 gives "Select * from [CONTACTOS] where
            ' ID_CONTACTO=42".
            SQL_SELECT = "Select * from [" & NombreTabla & "] where " & Campos(0) & "=" & IdRegistroActual
        End If


        'Genero las nuevas conexiones
        Dim cnConsulta As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Dim daConsulta As New SqlClient.SqlDataAdapter(SQL_SELECT, cnConsulta)
        Dim dsConsulta As New DataSet("consulta")
        Dim i As Integer

        Try
            'Obtengo la tabla del servidor
            Try
                cnConsulta.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
            End Try


            ' An Open failure is reported to the user. Nothing is filled or bound, and the
            ' empty table is returned.
            If cnConsulta.State = ConnectionState.Open Then
                Try
                    daConsulta.Fill(dsConsulta, "consulta")
                    ' The connection is closed as soon as Fill finishes, before the rows are
                    ' copied and bound.
                    cnConsulta.Close()

                    For i = 0 To dsConsulta.Tables("consulta").Rows.Count() - 1
                        ' Copying through CreateRow puts each value into the typed column of tbl
                        ' with the same name.
                        tbl.Rows.Add(CreateRow(NombreTabla, dsConsulta.Tables("consulta").Rows(i)))
                    Next

                    ' Each editor's EditValue follows the current row of tbl. Saving reads the
                    ' editors' Text and EditValue, not tbl.
                    Me.txtContacto.DataBindings.Add("EditValue", tbl, Campos(1))
                    Me.GridLookUpEditCategorias.DataBindings.Add("EditValue", tbl, Campos(2))
                    Me.txtDireccion.DataBindings.Add("EditValue", tbl, Campos(3))
                    Me.txtTelPar.DataBindings.Add("EditValue", tbl, Campos(4))
                    Me.txtTelCel.DataBindings.Add("EditValue", tbl, Campos(5))
                    Me.txtTelLab.DataBindings.Add("EditValue", tbl, Campos(6))
                    Me.GridLookUpEditLocalidades.DataBindings.Add("EditValue", tbl, Campos(7))
                    Me.txtEmail.DataBindings.Add("EditValue", tbl, Campos(8))
                    Me.txtObservaciones.DataBindings.Add("EditValue", tbl, Campos(9))

                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
                End Try
            End If
            cnConsulta.Dispose()
        Catch
            PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        ' The table may be empty, for example after a failed Open or a query with no match.
        Return tbl

    End Function

    ''' <summary>
    ''' Passes the category table, its editor, the source table, the value and display columns, the
    ''' caption, the add flag and the refresh flag to CARGAR_COMBOBOX, and returns what it returns.
    ''' </summary>
    Public Function CreateDataTableCATEGORIAS(ByVal Refrescar As Boolean) As DataTable

        Return CARGAR_COMBOBOX(tblCategorias, Me.GridLookUpEditCategorias, "CATEGORIAS CNT", "ID_CAT_CNT", "CAT_CNT", "Categoría", mbAddNewFlag, Refrescar)

    End Function

    ''' <summary>
    ''' With Refrescar False, the first load, it builds the schema and the grid columns. With True
    ''' it only clears the rows and reloads them, keeping the existing columns.
    ''' </summary>
    Public Function CreateDataTableLOCALIDADES(ByVal Refrescar As Boolean) As DataTable

        If Refrescar = False Then
            With tblLocalidades
                .Columns.Add("ID_LOCALIDAD", GetType(String))
                .Columns("ID_LOCALIDAD").Caption = "?"
                .Columns.Add("LOCALIDAD", GetType(String))
                .Columns("LOCALIDAD").Caption = "Localidad"
                .Columns.Add("PROVINCIA", GetType(String))
                .Columns("PROVINCIA").Caption = "Provincia"
                .Columns.Add("PAIS", GetType(String))
                .Columns("PAIS").Caption = "País"
            End With
        Else
            tblLocalidades.Rows.Clear()
        End If

        'Declaro las variables
        Dim SQL_SELECT As String = "Select ID_LOCALIDAD,LOCALIDAD,PROVINCIA,PAIS from [VISTA LOCALIDADES]"

        'Genero las nuevas conexiones
        Dim cnConsulta As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Dim daConsulta As New SqlClient.SqlDataAdapter(SQL_SELECT, cnConsulta)
        Dim dsConsulta As New DataSet("consulta")
        Dim i As Integer

        Try
            Try
                cnConsulta.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableLOCALIDADES", Err.Number, ex.Message, True, False)
            End Try
            If cnConsulta.State = ConnectionState.Open Then
                Try
                    daConsulta.Fill(dsConsulta, "consulta")
                    cnConsulta.Close()

                    For i = 0 To dsConsulta.Tables("consulta").Rows.Count() - 1
                        tblLocalidades.Rows.Add(CreateRow("VISTA LOCALIDADES", dsConsulta.Tables("consulta").Rows(i)))
                    Next

                    If Refrescar = False Then
                        'Mapeo los campos actuales del GridView
                        With GridLookUpEditLocalidades.Properties.View
                            ' The ID column is added but hidden, so the lookup can return it as
                            ' the value while the user sees locality, province and country.
                            Dim id_loc As DevExpress.XtraGrid.Columns.GridColumn = .Columns.AddField("ID_LOCALIDAD")
                            id_loc.VisibleIndex = 0
                            id_loc.Caption = "?"
                            id_loc.Visible = False
                            Dim loc As DevExpress.XtraGrid.Columns.GridColumn = .Columns.AddField("LOCALIDAD")
                            loc.VisibleIndex = 1
                            loc.Caption = "Localidad"
                            Dim prov As DevExpress.XtraGrid.Columns.GridColumn = .Columns.AddField("PROVINCIA")
                            prov.VisibleIndex = 2
                            prov.Caption = "Provincia"
                            Dim pais As DevExpress.XtraGrid.Columns.GridColumn = .Columns.AddField("PAIS")
                            pais.VisibleIndex = 3
                            pais.Caption = "País"
                        End With
                    End If

                    'Asigno la tabla al combo
                    With GridLookUpEditLocalidades.Properties
                        ' DisplayMember is assigned twice. The later value, LOCALIDAD, is the one
                        ' in effect.
                        .DataSource = tblLocalidades
                        .DisplayMember = "Localidad"
                        .NullText = "[Elija un Item]"
                        .ValueMember = "ID_LOCALIDAD"
                        .DisplayMember = "LOCALIDAD"
                        .View.BestFitColumns()
                    End With

                    ' In add mode the editor starts on the value DEVOLUCION_PRIMARIA returns for
                    ' the "N/A" locality. This also runs on a refresh, but ADD_ITEM then
                    ' overwrites it with the new locality.
                    If mbAddNewFlag Then
                        Me.GridLookUpEditLocalidades.EditValue = DEVOLUCION_PRIMARIA("LOCALIDADES", "LOCALIDAD", "ID_LOCALIDAD", "N/A", True)
                    End If

                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableLOCALIDADES", Err.Number, ex.Message, True, False)
                End Try
            End If

            cnConsulta.Dispose()

        Catch
            PROCESAR_ERROR("CreateDataTableLOCALIDADES", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        Return tblLocalidades

    End Function

    ''' <summary>
    ''' Data moves only through shared variables. ValorNuevoSimple is emptied, a dialog runs
    ''' modally, and if it is still empty afterwards the method returns without reloading anything.
    ''' </summary>
    Private Sub ADD_ITEM(ByVal TablaCombo As String)

        ValorNuevoSimple = ""

        'Activo permisos elevados de Alta de Items para este form
        ModoEdicionSimple = True

        Select Case UCase$(TablaCombo)
            Case "CATEGORIAS CNT"

                If AUTORIZAR_PERMISO("TBL_ADD") = False Then
                    XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If

                ' These shared settings tell the generic RegistroSimple dialog which table and
                ' columns to add to, and the caption and label to show.
                mRegistroSimple.frmCaption = "Categorías Contacto"
                mRegistroSimple.frmLabel = "Categoría"
                mRegistroSimple.frmNombreTabla = "CATEGORIAS CNT"
                mRegistroSimple.frmNombreIdRegistro = "ID_CAT_CNT"
                mRegistroSimple.frmNombreRegistro = "CAT_CNT"
                AgregaItem = True
                IdNexoItem = 0

                If ValorNuevoSimple <> "" Then Exit Sub
                ValorNuevoSimple = ""
                RegistroSimple.ShowDialog()
                RegistroSimple.Dispose()

                If ValorNuevoSimple = "" Then Exit Sub
                ' The category list is reloaded so that the new entry exists in the lookup before
                ' it is selected.
                Me.CreateDataTableCATEGORIAS(True)

                If ValorNuevoSimple IsNot Nothing Then
                    ' Here ValorNuevoSimple holds the category text, so its ID is looked up by
                    ' CAT_CNT before it is assigned.
                    Me.GridLookUpEditCategorias.EditValue = DEVOLUCION_PRIMARIA("CATEGORIAS CNT", "CAT_CNT", "ID_CAT_CNT", ValorNuevoSimple, True)
                End If

                ValorNuevoSimple = ""

            Case "LOCALIDADES"

                If AUTORIZAR_PERMISO("TBL_ADD") = False Then
                    XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If

                ' This puts AbmLocalidades into add mode for the dialog. It is reset right after,
                ' because this form's own Load also reads the same flag.
                ModoAddSimple = True

                If ValorNuevoSimple <> "" Then Exit Sub
                ValorNuevoSimple = ""

                AbmLocalidades.ShowDialog()
                AbmLocalidades.Dispose()
                ModoAddSimple = False

                If ValorNuevoSimple = "" Then Exit Sub
                Me.CreateDataTableLOCALIDADES(True)

                If ValorNuevoSimple IsNot Nothing Then
                    ' Unlike the category branch, ValorNuevoSimple is assigned directly, so here
                    ' it is used as the locality ID.
                    Me.GridLookUpEditLocalidades.EditValue = ValorNuevoSimple
                End If

                ValorNuevoSimple = ""
        End Select

    End Sub

    ''' <summary>
    ''' Returns True only after the row is written. Each rejection shows a message, focuses the name
    ''' field, clears m_guardar and returns False, so FormClosing keeps the form open.
    ''' </summary>
    Private Function ACTUALIZAR_REGISTRO() As Boolean

        Dim cm As SqlClient.SqlCommand
        Dim cn As SqlClient.SqlConnection
        Dim SQL_ALTER As String
        Dim rd As SqlClient.SqlDataReader

        Try
            m_guardar = True

            If Me.txtContacto.Text = "" Then
                ' An OK-only message box returns OK, so this branch runs whenever the name is
                ' empty.
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = System.Windows.Forms.DialogResult.OK Then
                    Me.txtContacto.Focus()
                    m_guardar = False
                    Return False
                End If
            End If

            ' An empty category or locality is replaced by the "N/A" entry's ID, so the two IDs
            ' concatenated into the SQL below always have a value.
            If Me.GridLookUpEditCategorias.Text = "" Then
                Me.GridLookUpEditCategorias.EditValue = DEVOLUCION_PRIMARIA("CATEGORIAS CNT", "CAT_CNT", "ID_CAT_CNT", "N/A", True)
            End If

            If Convert.ToString(Me.GridLookUpEditLocalidades.EditValue) = "" Then
                Me.GridLookUpEditLocalidades.EditValue = DEVOLUCION_PRIMARIA("LOCALIDADES", "LOCALIDAD", "ID_LOCALIDAD", "N/A", True)
            End If

            If mbAddNewFlag Then
                ' Single quotes are doubled inside the literal. For example, O'Neil is searched as
                ' 'O''Neil'. In add mode any existing contact with the same name rejects the save.
                If CANTIDAD_REGISTROS("Select CONTACTO from [CONTACTOS] where CONTACTO='" & Replace(Me.txtContacto.Text, "'", "''") & "'") > 0 Then
                    If XtraMessageBox.Show("El registro ya fué ingresado en el sistema ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = System.Windows.Forms.DialogResult.OK Then
                        Me.txtContacto.Focus()
                        m_guardar = False
                        Return False
                    End If
                End If
            Else
                ' In edit mode a name match is rejected only when it belongs to another row.
                ' Editing ID 7 while keeping the name of ID 7 passes, because the lookup returns
                ' "7". A name owned by ID 9 is rejected.
                If CANTIDAD_REGISTROS("Select CONTACTO from [CONTACTOS] where CONTACTO='" & Replace(Me.txtContacto.Text, "'", "''") & "'") > 0 And DEVOLUCION_PRIMARIA(NombreTabla, "CONTACTO", "ID_CONTACTO", Me.txtContacto.Text, True) <> IdRegistroActual.ToString Then
                    If XtraMessageBox.Show("El registro ya fué ingresado en el sistema ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = System.Windows.Forms.DialogResult.OK Then
                        Me.txtContacto.Focus()
                        m_guardar = False
                        Return False
                    End If
                End If
            End If

            cn = New SqlClient.SqlConnection(CadenaConexionSQLWindows)
            cm = New SqlClient.SqlCommand

            If mbAddNewFlag Then
                SQL_ALTER = "insert into [" & NombreTabla & "] ("
                SQL_ALTER += Campos(1) & ","
                SQL_ALTER += Campos(2) & ","
                SQL_ALTER += Campos(3) & ","
                SQL_ALTER += Campos(4) & ","
                SQL_ALTER += Campos(5) & ","
                SQL_ALTER += Campos(6) & ","
                SQL_ALTER += Campos(7) & ","
                SQL_ALTER += Campos(8) & ","
                SQL_ALTER += Campos(9)
                SQL_ALTER += ") values ("
                SQL_ALTER += "@CONTACTO,"
                ' The category and locality IDs go into the SQL text, while the other seven fields
                ' are sent as parameters.
                SQL_ALTER += Me.GridLookUpEditCategorias.EditValue & ","
                SQL_ALTER += "@DIRECCION,"
                SQL_ALTER += "@TEL_PAR,"
                SQL_ALTER += "@TEL_CEL,"
                SQL_ALTER += "@TEL_TRA,"
                SQL_ALTER += Me.GridLookUpEditLocalidades.EditValue & ","
                SQL_ALTER += "@EMAIL,"
                SQL_ALTER += "@OBSERVACIONES"
                SQL_ALTER += ")"
            Else
                SQL_ALTER = "update [" & NombreTabla & "] SET "
                SQL_ALTER += "[" & Campos(1) & "]=@CONTACTO,"
                SQL_ALTER += "[" & Campos(2) & "]=" & Me.GridLookUpEditCategorias.EditValue & ","
                SQL_ALTER += "[" & Campos(3) & "]=@DIRECCION,"
                SQL_ALTER += "[" & Campos(4) & "]=@TEL_PAR,"
                SQL_ALTER += "[" & Campos(5) & "]=@TEL_CEL,"
                SQL_ALTER += "[" & Campos(6) & "]=@TEL_TRA,"
                SQL_ALTER += "[" & Campos(7) & "]=" & Me.GridLookUpEditLocalidades.EditValue & ","
                SQL_ALTER += "[" & Campos(8) & "]=@EMAIL,"
                SQL_ALTER += "[" & Campos(9) & "]=@OBSERVACIONES"
            End If

            If mbAddNewFlag = True Then
                'nada
            Else
                ' Without this WHERE the UPDATE would change every row. It always targets
                ' IdRegistroActual.
                SQL_ALTER += " WHERE " & Campos(0) & "=" & IdRegistroActual
            End If

            cn.Open()
            cm = New SqlClient.SqlCommand(SQL_ALTER, cn)
            cm.Parameters.AddWithValue("@CONTACTO", Me.txtContacto.Text)
            cm.Parameters.AddWithValue("@DIRECCION", Me.txtDireccion.Text)
            cm.Parameters.AddWithValue("@TEL_PAR", Me.txtTelPar.Text)
            cm.Parameters.AddWithValue("@TEL_CEL", Me.txtTelCel.Text)
            cm.Parameters.AddWithValue("@TEL_TRA", Me.txtTelLab.Text)
            cm.Parameters.AddWithValue("@EMAIL", Me.txtEmail.Text)
            cm.Parameters.AddWithValue("@OBSERVACIONES", Me.txtObservaciones.Text)
            rd = cm.ExecuteReader
            cn.Close()

            If mbAddNewFlag Then
                ' The new ID is found again by name, which the duplicate check above keeps unique.
                ' It is stored in ValorNuevoSimple, the same shared variable ADD_ITEM reads after
                ' its dialogs close.
                ValorNuevoSimple = DEVOLUCION_PRIMARIA(NombreTabla, "CONTACTO", "ID_CONTACTO", Me.txtContacto.Text, True)
            End If

            Return True

        Catch ex As Exception
            ' Any exception is shown and reported as False, so the caller treats it like a failed
            ' validation.
            MessageBox.Show(ex.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Finally
            If rd IsNot Nothing Then rd.Close()
            If cm IsNot Nothing Then cm.Dispose()
            If cn IsNot Nothing Then cn.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Button 0 is ignored. Button 1 opens the add dialog for categories.
    ''' </summary>
    Private Sub GridLookUpEditCategorias_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditCategorias.ButtonClick

        Dim index As Integer = e.Button.Index

        Select Case index
            Case 0
                'nada
            Case 1
                ADD_ITEM("CATEGORIAS CNT")
        End Select

    End Sub

    ''' <summary>
    ''' Button 0 is ignored. Button 1 opens the add dialog for localities.
    ''' </summary>
    Private Sub GridLookUpEditLocalidades_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditLocalidades.ButtonClick

        Dim index As Integer = e.Button.Index

        Select Case index
            Case 0
                'nada
            Case 1
                ADD_ITEM("LOCALIDADES")
        End Select

    End Sub

    ''' <summary>
    ''' Keys.Add is the numeric keypad plus key. It is a shortcut for the add button.
    ''' </summary>
    Private Sub GridLookUpEditCategorias_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditCategorias.KeyDown

        Select Case e.KeyCode
            Case Keys.Add
                ADD_ITEM("CATEGORIAS CNT")
        End Select

    End Sub

    Private Sub GridLookUpEditLocalidades_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditLocalidades.KeyDown

        Select Case e.KeyCode
            Case Keys.Add
                ADD_ITEM("LOCALIDADES")
        End Select

    End Sub

    ''' <summary>
    ''' Closes for any reason other than UserClosing skip every check below and never save.
    ''' </summary>
    Private Sub AbmContactos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If e.CloseReason = CloseReason.UserClosing Then

            If m_cambios Then

                If m_confirmar Then
                    ' Yes saves, No closes without saving, and Cancel keeps the form open.
                    Dim res As DialogResult = XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
                    Select Case res
                        Case DialogResult.Yes
                            m_guardar = True
                        Case DialogResult.No
                            m_guardar = False
                        Case DialogResult.Cancel
                            e.Cancel = True
                    End Select
                ElseIf e.CloseReason <> CloseReason.UserClosing Then
                    m_guardar = True
                End If

                ' On the GUARDAR path m_guardar keeps the True that GUARDAR set, so the save runs
                ' without a prompt.
                If m_guardar Then
                    ' A failed validation or save cancels the close, so the user stays on the form
                    ' with the entered data. ACTUALIZAR_REGISTRO has already reset m_guardar,
                    ' and m_cambios is cleared so a later title-bar close is cancelled.
                    If ACTUALIZAR_REGISTRO() = False Then
                        e.Cancel = True
                        m_cambios = False
                    End If
                End If

            Else

                ' With no pending save, only a close started by CERRAR gets through. A plain
                ' title-bar close is cancelled.
                If Not m_cancelar Then
                    e.Cancel = True
                End If

            End If
        End If

    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick

        ' Buttons are matched by caption text, so renaming a caption without changing it here
        ' disables that button.
        Select Case e.Button.Caption
            Case "(F11) Guardar y Cerrar"
                GUARDAR()
            Case "(F12) Salir"
                CERRAR()
        End Select

    End Sub

    ''' <summary>
    ''' Clearing m_cambios and setting m_cancelar lets FormClosing allow the close without saving
    ''' anything.
    ''' </summary>
    Private Sub CERRAR()

        m_cambios = False
        m_confirmar = False
        m_guardar = False
        m_cancelar = True
        Me.Close()

    End Sub

    ''' <summary>
    ''' Setting m_cambios and clearing m_confirmar send FormClosing straight to ACTUALIZAR_REGISTRO,
    ''' with no question asked.
    ''' </summary>
    Private Sub GUARDAR()

        m_cambios = True
        m_confirmar = False
        m_guardar = True
        Me.Close()

    End Sub


#End Region

End Class
