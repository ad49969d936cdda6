' Edits one row of the VEHICULOS-ESTRUCTURA table, which links a brand, a model and a version by
' their ids. The row is either new or an existing row chosen by the global IdRegistroActual. On
' load the three lookup editors get their lists through CARGAR_COMBOBOX, then CreateDataTable
' reads the row into tbl and binds each editor's EditValue to one of its columns. Saving happens
' inside FormClosing: GUARDAR and CERRAR set the flags m_cambios, m_confirmar, m_guardar and
' m_cancelar and then call Close, and the closing handler reads those flags to decide whether
' ACTUALIZAR_REGISTRO runs and whether the form may close. ADD_ITEM lets the user create a missing
' brand, model or version in a shared dialog and then selects it.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports LanraTro.KRN_FuncionesComboBox
Public Class AbmVehiculosEstructura
    ''' <summary>
    ''' Serves as the SQL table name, as the name of tbl and as the key CreateRow matches on.
    ''' </summary>
    Private Const NombreTabla As String = "VEHICULOS-ESTRUCTURA"
    ''' <summary>
    ''' The closing handler reads these flags: m_confirmar decides whether to ask before saving,
    ''' m_cambios whether there is anything to save, and m_guardar whether the save runs.
    ''' </summary>
    Dim m_confirmar As Boolean = True
    Dim m_cambios As Boolean = False
    Dim m_guardar As Boolean = False
    ''' <summary>
    ''' Holds the rows read for the record and is the data source the three editors are bound to.
    ''' </summary>
    Dim tbl As New DataTable(NombreTabla)

    ''' <summary>
    ''' List tables that CARGAR_COMBOBOX fills for the three lookup editors.
    ''' </summary>
    Dim tblMarcas As New DataTable("MARCAS VEHICULOS")
    Dim tblModelos As New DataTable("MODELOS VEHICULOS")
    Dim tblVersiones As New DataTable("VERSIONES")


    ''' <summary>
    ''' Order matters: index 0 is the record key and indexes 1 to 3 are the brand, model and version
    ''' ids. CreateRow, CreateDataTable and both SQL builders index this array by position.
    ''' </summary>
    Dim Campos() As String = {"ID_VE", "ID_MARCA", "ID_MODELO", "ID_VERSION"}
    ''' <summary>
    ''' Copies the four Campos columns from a database row in the same order tbl's columns are
    ''' added, so the result can go straight into tbl.Rows.Add. Any other table name gives Nothing.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As System.Data.DataRow) As Object()

        Select Case Tabla
            Case NombreTabla
                Return New Object() {dr.Item(Campos(0)), dr.Item(Campos(1)), dr.Item(Campos(2)), dr.Item(Campos(3))}

        End Select
        Return Nothing
    End Function
    ''' <summary>
    ''' True when creating a new record. It is set once in Load from ModoAddSimple and picks which
    ''' SQL each method builds.
    ''' </summary>
    Dim mbAddNewFlag As Boolean
    Dim mbCerrar As Boolean = False
    ''' <summary>
    ''' Set only by CERRAR. It is what lets a close with nothing to save go through.
    ''' </summary>
    Dim m_cancelar As Boolean = False

    Public Sub New()

        ' La llamada a InitializeComponent() es necesaria para el Diseñador de Windows Forms.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        DevExpress.Skins.SkinManager.EnableFormSkins()
    End Sub

    ''' <summary>
    ''' Only closes started by the user are checked. With changes pending, the user is asked Yes, No
    ''' or Cancel, or the save goes ahead without asking when m_confirmar is False. Cancel, or a
    ''' failed save, keeps the form open.
    ''' </summary>
    Private Sub AbmVehiculosEstructura_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            If m_cambios Then
                If m_confirmar Then
                    Select Case XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
                        Case Windows.Forms.DialogResult.Yes
                            m_guardar = True
                        Case Windows.Forms.DialogResult.No
                            m_guardar = False
                        Case Windows.Forms.DialogResult.Cancel
                            e.Cancel = True

                    End Select
                Else
                    m_guardar = True
                End If
                ' If ACTUALIZAR_REGISTRO fails validation or the database call, the close is
                ' cancelled so the user can correct the data.
                If m_guardar Then
                    If Not ACTUALIZAR_REGISTRO() Then
                        e.Cancel = True
                    End If
                End If
            Else
                ' With nothing marked as changed, a close is allowed only after CERRAR. Closing
                ' with the window's close box is cancelled, so the form closes through GUARDAR or
                ' CERRAR.
                If Not m_cancelar Then
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' F12 leaves without saving and F11 saves and closes, the same actions as the two BOTONERA
    ''' buttons.
    ''' </summary>
    Private Sub AbmVehiculosEstructura_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.F12
                CERRAR()
                Exit Sub
            Case System.Windows.Forms.Keys.F11
                GUARDAR()
                Exit Sub
        End Select
    End Sub


    ''' <summary>
    ''' The lists are loaded before CreateDataTable binds the record, so when the ids arrive each
    ''' editor already has the list it shows them from.
    ''' </summary>
    Private Sub AbmVehiculosEstructura_Load(sender As Object, e As EventArgs) Handles Me.Load
        If USR_VariablesGlobalesProyecto.ModoAddSimple = True Then
            mbAddNewFlag = True
        End If

        CreateDataTableMARCAS(False)
        CreateDataTableMODELOS(False)
        CreateDataTableVERSIONES(False)

        CreateDataTable()

        If mbAddNewFlag Then
            ' The caption suffix shows whether the form is creating or modifying a record.
            Text = Text & " - NUEVO"
        Else
            Text = Text & " - MODIFICACION"
        End If

        GridLookUpEditMARCAS.Select()
    End Sub


    ''' <summary>
    ''' Builds tbl's columns, reads the record into it and binds the editors. It returns tbl even
    ''' after a failure, empty in that case.
    ''' </summary>
    Function CreateDataTable() As DataTable


        Dim indiceCampo As Integer = 0
        ' A second call would find the columns already present. The catch swallows that error, but
        ' a failure also stops the remaining columns from being added.
        Try
            tbl.Columns.Add(Campos(indiceCampo), GetType(Integer))
            indiceCampo += 1
            tbl.Columns.Add(Campos(indiceCampo), GetType(Integer))
            indiceCampo += 1
            tbl.Columns.Add(Campos(indiceCampo), GetType(Integer))
            indiceCampo += 1
            tbl.Columns.Add(Campos(indiceCampo), GetType(Integer))
        Catch
            Err.Clear()
        End Try

        Dim mQuery As String
        If mbAddNewFlag = True Then
            ' In add mode only rows whose key is 0 match, and no @id parameter is added (see
            ' below). In edit mode the key comes from IdRegistroActual as a parameter.
            mQuery = "Select * from [VEHICULOS-ESTRUCTURA] where " & Campos(0) & "=0"
        Else
            mQuery = "Select * from [VEHICULOS-ESTRUCTURA] where " & Campos(0) & "=@id"
        End If

        Dim mConnection As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim mDataAdapter As New SqlDataAdapter(mQuery, mConnection)
        If Not mbAddNewFlag Then mDataAdapter.SelectCommand.Parameters.AddWithValue("@id", USR_VariablesGlobalesProyecto.IdRegistroActual)
        Dim mDs As New DataSet("consulta")
        ' Open is tried on its own so that a connection failure shows its message and the fill is
        ' skipped instead of throwing.
        Try
            Try
                mConnection.Open()
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            ' If Open failed, the error is shown to the user. The table stays empty and
            ' no bindings are added.
            If mConnection.State = ConnectionState.Open Then

                Try

                    mDataAdapter.Fill(mDs, "consulta")
                    ' The connection is closed right after Fill, and the copy loop works on the
                    ' DataSet in memory.
                    mConnection.Close()

                    For i = 0 To mDs.Tables("consulta").Rows.Count - 1
                        tbl.Rows.Add(CreateRow(NombreTabla, mDs.Tables("consulta").Rows(i)))
                    Next
                    ' Only the three id columns are bound; the key in Campos(0) is never shown.
                    GridLookUpEditMARCAS.DataBindings.Add("EditValue", tbl, Campos(1))
                    GridLookUpEditMODELOS.DataBindings.Add("EditValue", tbl, Campos(2))
                    GridLookUpEditVERSIONES.DataBindings.Add("EditValue", tbl, Campos(3))
                Catch ex As Exception
                    KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
                End Try
            End If
            ' Reached whether or not the connection opened.
            mConnection.Dispose()
        Catch
            KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        Return tbl
    End Function


    ''' <summary>
    ''' Opens the shared RegistroSimple dialog to add a brand, model or version, then reloads that
    ''' list and selects the new item. The dialog is set up entirely through global variables, and
    ''' its result comes back in ValorNuevoSimple as the name typed.
    ''' </summary>
    Private Sub ADD_ITEM(ByVal TablaCombo As String)

        USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
        ' These globals are what RegistroSimple reads. The caption, label, table, id column and
        ' name column below tell it which table to write to.
        USR_VariablesGlobalesProyecto.ModoEdicionSimple = True

        ' UCase makes the match ignore case. Callers pass names equal to the list table names.
        Select Case UCase(TablaCombo)

            Case "MARCAS VEHICULOS"
                ' Without the TBL_ADD permission the dialog is never shown.
                If USR_SQL.AUTORIZAR_PERMISO("TBL_ADD") = False Then
                    XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If

                USR_VariablesGlobalesProyecto.mRegistroSimple.frmCaption = "Marcas Vehículos"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmLabel = "Marca Vehículos"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreTabla = "MARCAS VEHICULOS"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreIdRegistro = "ID_MARCA"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreRegistro = "MARCA"

                USR_VariablesGlobalesProyecto.AgregaItem = True
                USR_VariablesGlobalesProyecto.IdNexoItem = 0

                ' ValorNuevoSimple was cleared at the top, so this exit runs only if something in
                ' between has set it.
                If USR_VariablesGlobalesProyecto.ValorNuevoSimple <> "" Then Exit Sub

                USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""

                ' Shown modally on the default instance and disposed afterwards, so the next call
                ' gets a fresh dialog.
                RegistroSimple.ShowDialog()
                RegistroSimple.Dispose()

                ' An empty value means nothing was added, so the list is left as it is.
                If USR_VariablesGlobalesProyecto.ValorNuevoSimple = "" Then Exit Sub

                ' The list is reloaded with Refrescar True. Then the new item's id is looked up by
                ' the name in ValorNuevoSimple and assigned to EditValue, which also updates tbl
                ' through the binding.
                CreateDataTableMARCAS(True)
                If USR_VariablesGlobalesProyecto.ValorNuevoSimple IsNot Nothing Then GridLookUpEditMARCAS.EditValue = USR_SQL.DEVOLUCION_PRIMARIA(USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreTabla, USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreRegistro, USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreIdRegistro, USR_VariablesGlobalesProyecto.ValorNuevoSimple, True)
                ' Cleared so a later call does not see this value.
                USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
            ' Same steps as the brand case, writing to MODELOS VEHICULOS and the models editor.
            Case "MODELOS VEHICULOS"
                If USR_SQL.AUTORIZAR_PERMISO("TBL_ADD") = False Then
                    XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If

                USR_VariablesGlobalesProyecto.mRegistroSimple.frmCaption = "Modelos Vehículos"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmLabel = "Modelo Vehículos"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreTabla = "MODELOS VEHICULOS"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreIdRegistro = "ID_MODELO"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreRegistro = "MODELO"

                USR_VariablesGlobalesProyecto.AgregaItem = True
                USR_VariablesGlobalesProyecto.IdNexoItem = 0

                If USR_VariablesGlobalesProyecto.ValorNuevoSimple <> "" Then Exit Sub

                USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""

                RegistroSimple.ShowDialog()
                RegistroSimple.Dispose()

                If USR_VariablesGlobalesProyecto.ValorNuevoSimple = "" Then Exit Sub

                CreateDataTableMODELOS(True)
                If USR_VariablesGlobalesProyecto.ValorNuevoSimple IsNot Nothing Then GridLookUpEditMODELOS.EditValue = USR_SQL.DEVOLUCION_PRIMARIA(USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreTabla, USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreRegistro, USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreIdRegistro, USR_VariablesGlobalesProyecto.ValorNuevoSimple, True)
                USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
            ' Same steps again, for VERSIONES and the versions editor.
            Case "VERSIONES"
                If USR_SQL.AUTORIZAR_PERMISO("TBL_ADD") = False Then
                    XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If

                USR_VariablesGlobalesProyecto.mRegistroSimple.frmCaption = "Versiones Vehículos"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmLabel = "Versión Vehículos"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreTabla = "VERSIONES"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreIdRegistro = "ID_VERSION"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreRegistro = "VERSION"

                USR_VariablesGlobalesProyecto.AgregaItem = True
                USR_VariablesGlobalesProyecto.IdNexoItem = 0

                If USR_VariablesGlobalesProyecto.ValorNuevoSimple <> "" Then Exit Sub

                USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""

                RegistroSimple.ShowDialog()
                RegistroSimple.Dispose()

                If USR_VariablesGlobalesProyecto.ValorNuevoSimple = "" Then Exit Sub

                CreateDataTableVERSIONES(True)
                If USR_VariablesGlobalesProyecto.ValorNuevoSimple IsNot Nothing Then GridLookUpEditVERSIONES.EditValue = USR_SQL.DEVOLUCION_PRIMARIA(USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreTabla, USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreRegistro, USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreIdRegistro, USR_VariablesGlobalesProyecto.ValorNuevoSimple, True)
                USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
        End Select

    End Sub
    ''' <summary>
    ''' Each list's only loader: Load calls it with Refrescar False and ADD_ITEM with True after an
    ''' insert.
    ''' </summary>
    Function CreateDataTableMARCAS(ByVal Refrescar As Boolean) As DataTable
        Return CARGAR_COMBOBOX(tblMarcas, GridLookUpEditMARCAS, "MARCAS VEHICULOS", "ID_MARCA", "MARCA", "Marcas Vehículos", mbAddNewFlag, Refrescar)
    End Function

    Function CreateDataTableMODELOS(ByVal Refrescar As Boolean) As DataTable
        Return CARGAR_COMBOBOX(tblModelos, GridLookUpEditMODELOS, "MODELOS VEHICULOS", "ID_MODELO", "MODELO", "Modelos Vehículo", mbAddNewFlag, Refrescar)
    End Function

    Function CreateDataTableVERSIONES(ByVal Refrescar As Boolean) As DataTable
        Return CARGAR_COMBOBOX(tblVersiones, GridLookUpEditVERSIONES, "VERSIONES", "ID_VERSION", "VERSION", "Versiones Vehículo", mbAddNewFlag, Refrescar)
    End Function


    ''' <summary>
    ''' Validates the three selections, rejects a brand, model and version combination that already
    ''' exists on another record, then inserts or updates. It returns True on success and sets
    ''' m_guardar to False on any rejection.
    ''' </summary>
    Private Function ACTUALIZAR_REGISTRO() As Boolean
        Try
            m_guardar = True

            ' The editors are checked in screen order, and the first empty one gets focus.
            If GridLookUpEditMARCAS.Text = "" Then
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    GridLookUpEditMARCAS.Focus()
                    m_guardar = False
                    Return False
                End If
            End If
            If GridLookUpEditMODELOS.Text = "" Then
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    GridLookUpEditMODELOS.Focus()
                    m_guardar = False
                    Return False
                End If
            End If
            If GridLookUpEditVERSIONES.Text = "" Then
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    GridLookUpEditVERSIONES.Focus()
                    m_guardar = False
                    Return False
                End If
            End If

            ' The ids are formatted with the invariant culture so the condition has no group
            ' separators. With ids 3, 7 and 12 it reads "ID_MARCA=3 AND ID_MODELO=7 AND
            ' ID_VERSION=12".
            Dim idMarca As Integer = Convert.ToInt32(GridLookUpEditMARCAS.EditValue)
            Dim idModelo As Integer = Convert.ToInt32(GridLookUpEditMODELOS.EditValue)
            Dim idVersion As Integer = Convert.ToInt32(GridLookUpEditVERSIONES.EditValue)
            Dim condicion As String = "ID_MARCA=" & idMarca.ToString(Globalization.CultureInfo.InvariantCulture) & " AND ID_MODELO=" & idModelo.ToString(Globalization.CultureInfo.InvariantCulture) & " AND ID_VERSION=" & idVersion.ToString(Globalization.CultureInfo.InvariantCulture)

            If mbAddNewFlag = True Then
                ' For a new record any match is a duplicate.
                If USR_SQL.CANTIDAD_REGISTROS("Select ID_MARCA,ID_MODELO,ID_VERSION from [VEHICULOS-ESTRUCTURA] where " + condicion) > 0 Then
                    If XtraMessageBox.Show("El registro ya fué ingresado en el sistema ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                        GridLookUpEditMARCAS.Select()
                        m_guardar = False
                        Return False
                    End If
                End If

            Else
                ' For an edit, a match counts only if it belongs to another record. With
                ' IdRegistroActual 12, a match whose ID_VE is "12" is the record itself and is
                ' accepted, while "15" is rejected. And evaluates both sides, so the key lookup
                ' runs even when the count is zero.
                If USR_SQL.CANTIDAD_REGISTROS("Select ID_MARCA,ID_MODELO,ID_VERSION from [VEHICULOS-ESTRUCTURA] where " + condicion) > 0 And USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select * from [VEHICULOS-ESTRUCTURA] where " + condicion, "ID_VE") <> USR_VariablesGlobalesProyecto.IdRegistroActual.ToString Then
                    If XtraMessageBox.Show("El registro ya fué ingresado en el sistema ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                        GridLookUpEditMARCAS.Select()
                        m_guardar = False
                        Return False
                    End If
                End If
            End If


            ' Values go in as parameters. The key is not among the insert columns, and for an
            ' update it is used only in the WHERE clause.
            Dim mConnection As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            Dim mCommand As New SqlCommand
            Dim mQuery As String
            If mbAddNewFlag Then

                mQuery = "insert into [VEHICULOS-ESTRUCTURA] ("
                mQuery = mQuery & Campos(1) & ","
                mQuery = mQuery & Campos(2) & ","
                mQuery = mQuery & Campos(3)
                mQuery = mQuery & ") values ("
                mQuery = mQuery & "@marca,"
                mQuery = mQuery & "@modelo,"
                mQuery = mQuery & "@version"
                mQuery = mQuery & ")"

            Else

                mQuery = "update [VEHICULOS-ESTRUCTURA] SET "
                mQuery = mQuery & "[" & Campos(1) & "]=@marca,"

                mQuery = mQuery & "[" & Campos(2) & "]=@modelo,"

                mQuery = mQuery & "[" & Campos(3) & "]=@version"

            End If
            ' Only the update is limited to one row, the one with key IdRegistroActual.
            If mbAddNewFlag Then
            Else
                mQuery = mQuery & " WHERE " & Campos(0) & "=@id"

            End If

            ' Finally closes the connection even if the command throws. The exception then reaches
            ' the outer Catch and the method returns False.
            Try
            mConnection.Open()
            mCommand = New SqlClient.SqlCommand(mQuery, mConnection)
            ' The parameters take the EditValue objects directly. The integers above are used only
            ' in the text of the duplicate condition.
            mCommand.Parameters.AddWithValue("@marca", GridLookUpEditMARCAS.EditValue)
            mCommand.Parameters.AddWithValue("@modelo", GridLookUpEditMODELOS.EditValue)
            mCommand.Parameters.AddWithValue("@version", GridLookUpEditVERSIONES.EditValue)
            If Not mbAddNewFlag Then mCommand.Parameters.AddWithValue("@id", USR_VariablesGlobalesProyecto.IdRegistroActual)

            Dim mDataReader As SqlDataReader = mCommand.ExecuteReader
            Finally
                mConnection.Close()
                mCommand.Dispose()
            End Try

            If mbAddNewFlag Then

                ' The new key is found again by the brand, model and version condition, which the
                ' duplicate check keeps to one row. It is left in ValorNuevoSimple for whoever
                ' opened this form.
                USR_VariablesGlobalesProyecto.ValorNuevoSimple = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select * from [VEHICULOS-ESTRUCTURA] where " + condicion, "ID_VE")


            End If
            Return True
        Catch ex As Exception
            ' Any error ends here. The False result makes FormClosing cancel the close.
            MessageBox.Show(ex.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Button 0 does nothing here. Button 1 opens the add dialog for brands.
    ''' </summary>
    Private Sub GridLookUpEditMARCAS_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditMARCAS.ButtonClick
        Select Case e.Button.Index
            Case 0

            Case 1 'add
                ADD_ITEM("MARCAS VEHICULOS")

        End Select
    End Sub

    Private Sub GridLookUpEditMARCAS_KeyDown(sender As Object, e As KeyEventArgs) Handles GridLookUpEditMARCAS.KeyDown
        ' Keys.Add is the numeric keypad plus key, a shortcut for the same add action.
        If e.KeyCode = Keys.Add Then
            ADD_ITEM("MARCAS VEHICULOS")
        End If
    End Sub

    ''' <summary>
    ''' Same button layout as the brand editor, for models.
    ''' </summary>
    Private Sub GridLookUpEditMODELOS_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditMODELOS.ButtonClick
        Select Case e.Button.Index
            Case 0

            Case 1 'add
                ADD_ITEM("MODELOS VEHICULOS")

        End Select
    End Sub

    Private Sub GridLookUpEditMODELOS_KeyDown(sender As Object, e As KeyEventArgs) Handles GridLookUpEditMODELOS.KeyDown
        If e.KeyCode = Keys.Add Then
            ADD_ITEM("MODELOS VEHICULOS")
        End If
    End Sub

    ''' <summary>
    ''' Same button layout, for versions.
    ''' </summary>
    Private Sub GridLookUpEditVERSIONES_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditVERSIONES.ButtonClick
        Select Case e.Button.Index
            Case 0

            Case 1 'add
                ADD_ITEM("VERSIONES")

        End Select
    End Sub

    Private Sub GridLookUpEditVERSIONES_KeyDown(sender As Object, e As KeyEventArgs) Handles GridLookUpEditVERSIONES.KeyDown
        If e.KeyCode = Keys.Add Then
            ADD_ITEM("VERSIONES")
        End If
    End Sub
    ''' <summary>
    ''' Buttons are told apart by caption text, so renaming a caption disconnects its action.
    ''' </summary>
    Private Sub BOTONERA_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Select Case e.Button.Caption
            Case "(F11) Guardar y Cerrar"
                GUARDAR()
            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub
    ''' <summary>
    ''' Clears the save flags and sets m_cancelar, so FormClosing lets the form close without saving
    ''' or asking.
    ''' </summary>
    Private Sub CERRAR()
        m_cambios = False
        m_confirmar = False
        m_guardar = False

        m_cancelar = True
        Me.Close()
    End Sub
    ''' <summary>
    ''' Marks changes as pending and turns off the prompt, so FormClosing runs ACTUALIZAR_REGISTRO
    ''' directly. If the save fails, the close is cancelled and the form stays open.
    ''' </summary>
    Private Sub GUARDAR()
        m_cambios = True
        m_confirmar = False
        m_guardar = True

        Me.Close()
    End Sub

End Class
