' Edits a single locality record in a DevExpress form: the province and country lookups are filled
' first, then one LOCALIDADES row is loaded into a local DataTable that the editors bind to. Add
' or edit mode comes from the shared ModoAddSimple flag at Load, and edit mode targets the row
' whose id is in IdRegistroActual. Saving runs through FormClosing: GUARDAR and CERRAR set the
' private flags and call Close, and the closing handler decides whether ACTUALIZAR_REGISTRO runs
' and whether a failed save keeps the form open. ValorNuevoSimple is shared with the
' RegistroSimple dialog: it carries back a newly added province or country, and receives the new
' locality id after an insert.
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports System.Data.SqlClient
Imports System.Math
Imports DevExpress.XtraGrid.Columns


Public Class AbmLocalidades


#Region " Metodos "

    ''' <summary>
    ''' Maps a database row to an object array in the same order as Campos, which is also the column
    ''' order of tbl, so the result can go straight to tbl.Rows.Add; any table name other than
    ''' NombreTabla gets Nothing.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        'Aqui se definen los campos y los lugares donde Obtener y Asignar los Datos
        Select Case Tabla
            Case NombreTabla
                'El Orden de los campos Debe ser el mismo que en el Select
                Dim miRow(4) As Object
                miRow(0) = dr.Item(Campos(0))
                miRow(1) = dr.Item(Campos(1))
                miRow(2) = dr.Item(Campos(2))
                miRow(3) = dr.Item(Campos(3))
                miRow(4) = dr.Item(Campos(4))
                Return miRow
        End Select
        Return Nothing
    End Function

#End Region

#Region " Propiedades  Privadas"

    ''' <summary>
    ''' When True, closing with pending changes asks Yes/No/Cancel first; GUARDAR and CERRAR clear
    ''' it so their close goes through without a prompt.
    ''' </summary>
    Private m_confirmar As Boolean = True
    ''' <summary>
    ''' FormClosing only saves or prompts while this is True; GUARDAR sets it and CERRAR clears it.
    ''' </summary>
    Private m_cambios As Boolean = False
    ''' <summary>
    ''' Set while a save is being attempted and cleared again when validation rejects the data.
    ''' </summary>
    Private m_guardar As Boolean = False

#End Region

#Region "DataTables"

    ''' <summary>
    ''' One-row buffer for the record being edited; the editors bind to its columns in
    ''' CreateDataTable.
    ''' </summary>
    Dim tbl As New DataTable(NombreTabla)
    Dim tblProvincias As New DataTable("PROVINCIAS")
    Dim tblPaises As New DataTable("PAISES")

#End Region

#Region "Campos"
    Const NombreTabla As String = "LOCALIDADES"
    ''' <summary>
    ''' Order matters: CreateRow, the tbl columns and the SQL below all address fields by these
    ''' indexes, so 0 is the id, 1 the name, 2 the province, 3 the postal code and 4 the country.
    ''' </summary>
    Private Campos() As String = {"ID_LOCALIDAD", "LOCALIDAD", "ID_PROVINCIA", "COD_POSTAL", "ID_PAIS"}
    Dim mbAddNewFlag As Boolean 'Es True cuando se está creando una ficha nueva
    Dim mbCerrar As Boolean = False 'Indica cuándo está la ficha en estado de Cierre
    Private m_cancelar As Boolean = False
#End Region

#Region " Construccion - Destruccion  Ciclo vida GC"

    Public Sub New()
        'Este llamado es exigido por el Diseñador de Windows Forms.
        InitializeComponent()

        ' Lets the DevExpress skin also paint the form's title bar and border.
        DevExpress.Skins.SkinManager.EnableFormSkins()
    End Sub
#End Region

#Region " Metodos Base Ver30 "

#Region "           LOCALIDADES"

    'Devuelve TRUE cuando todo esta bien o FALSE cuando hay un problema
    Private Function ACTUALIZAR_REGISTRO() As Boolean
        ' Any exception from the checks or the SQL ends up in the outer Catch, which shows the
        ' message and returns False, so a close triggered by saving is cancelled.
        Try

            m_guardar = True

            'validacion
            If Me.txtLocalidad.Text = "" Or Convert.ToString(Me.GridLookUpEditProvincias.EditValue) = "" Or Convert.ToString(Me.GridLookUpEditPaises.EditValue) = "" Then
                ' The field is focused and False is returned once the message is dismissed with
                ' OK, which stops the save.
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = System.Windows.Forms.DialogResult.OK Then
                    Me.txtLocalidad.Focus()
                    m_guardar = False
                    Return False
                End If
            End If


            ' An empty postal code is stored as "0", and the text box is changed too, so the user
            ' sees the value that was saved.
            If Me.txtCodPostal.Text = "" Then
                Me.txtCodPostal.Text = "0"
            End If

            If mbAddNewFlag Then
                'MODO ALTA

                If CANTIDAD_REGISTROS("Select LOCALIDAD,ID_PROVINCIA from [VISTA LOCALIDADES] where LOCALIDAD='" & Replace(Me.txtLocalidad.Text, "'", "''") & "' and ID_PROVINCIA=" & Me.GridLookUpEditProvincias.EditValue) > 0 Then
                    If XtraMessageBox.Show("El registro ya fue ingresado en el sistema ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = System.Windows.Forms.DialogResult.OK Then
                        Me.txtLocalidad.Focus()
                        m_guardar = False
                        Return False
                    End If
                End If

            Else
                'MODO EDICION
                Dim duplicados As Integer
                ' In edit mode the current row is left out of the count with <>@ID, so saving
                ' record 7 with its own unchanged name counts 0, while a name already used by
                ' another row of that province counts 1 or more.
                Using cnDup As New SqlConnection(CadenaConexionSQLWindows)
                    Dim cmDup As New SqlCommand("Select count(*) from [" & NombreTabla & "] where " & Campos(1) & "=@LOCALIDAD and " & Campos(2) & "=@ID_PROVINCIA and " & Campos(0) & "<>@ID", cnDup)
                    cmDup.Parameters.AddWithValue("@LOCALIDAD", Me.txtLocalidad.Text)
                    cmDup.Parameters.AddWithValue("@ID_PROVINCIA", Me.GridLookUpEditProvincias.EditValue)
                    cmDup.Parameters.AddWithValue("@ID", IdRegistroActual)
                    cnDup.Open()
                    duplicados = CInt(cmDup.ExecuteScalar())
                End Using
                If duplicados > 0 Then
                    If XtraMessageBox.Show("El registro ya fue ingresado en el sistema ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = System.Windows.Forms.DialogResult.OK Then
                        Me.txtLocalidad.Focus()
                        m_guardar = False
                        Return False
                    End If
                End If
            End If

            '-------------------------------------------------------------------------------
            ' <GUARDAR>
            Dim nCon As New SqlConnection(CadenaConexionSQLWindows)
            Dim cm As New SqlCommand
            Dim consulta As String

            If mbAddNewFlag Then


                ' With province 5 and country 1 this builds insert into [LOCALIDADES]
                ' (LOCALIDAD,ID_PROVINCIA,COD_POSTAL,ID_PAIS) values (@LOCALIDAD,5,@COD_POSTAL,1);
                ' the two lookup ids are written into the text and the two text fields are passed
                ' as parameters.
                consulta = "insert into [" & NombreTabla & "] ("
                consulta = consulta & Campos(1) & ","
                consulta = consulta & Campos(2) & ","
                consulta = consulta & Campos(3) & ","
                consulta = consulta & Campos(4)
                consulta = consulta & ") values ("
                consulta = consulta & "@LOCALIDAD,"
                consulta = consulta & Me.GridLookUpEditProvincias.EditValue & ","
                consulta = consulta & "@COD_POSTAL,"
                consulta = consulta & Me.GridLookUpEditPaises.EditValue
                consulta = consulta & ")"

            Else


                ' Builds the same field list as an update; the WHERE on @ID is added below only in
                ' edit mode, giving ... [ID_PAIS]=1 WHERE ID_LOCALIDAD=@ID.
                consulta = "update [" & NombreTabla & "] SET "
                consulta = consulta & "[" & Campos(1) & "]=@LOCALIDAD,"
                consulta = consulta & "[" & Campos(3) & "]=@COD_POSTAL,"
                consulta = consulta & "[" & Campos(2) & "]=" & Me.GridLookUpEditProvincias.EditValue & ","
                consulta = consulta & "[" & Campos(4) & "]=" & Me.GridLookUpEditPaises.EditValue


            End If

            If mbAddNewFlag Then
                'Insert
            Else
                consulta = consulta & " WHERE " & Campos(0) & "=@ID"
            End If

            'Dar Funcionamiento del Procedimiento
            Try
                nCon.Open()
                cm = New SqlCommand(consulta, nCon)
                cm.Parameters.AddWithValue("@LOCALIDAD", Me.txtLocalidad.Text)
                cm.Parameters.AddWithValue("@COD_POSTAL", Me.txtCodPostal.Text)
                If Not mbAddNewFlag Then cm.Parameters.AddWithValue("@ID", IdRegistroActual)
                ' The statement runs through a reader that is closed at once; it has to be closed
                ' before the same connection runs the ExecuteScalar below.
                Dim dr0 As SqlDataReader = cm.ExecuteReader
                dr0.Close()

                If mbAddNewFlag Then

                    ' The new record's id is found again by looking up the name and province just
                    ' saved, and is left in ValorNuevoSimple.
                    cm.CommandText = "Select " & Campos(0) & " from [" & NombreTabla & "] where " & Campos(1) & "=@LOCALIDAD and " & Campos(2) & "=@ID_PROVINCIA"
                    ' The select reuses the @LOCALIDAD parameter already on the command and adds
                    ' only the province.
                    cm.Parameters.AddWithValue("@ID_PROVINCIA", Me.GridLookUpEditProvincias.EditValue)
                    ' Convert.ToString turns a Nothing or DBNull result into "", so
                    ' ValorNuevoSimple is empty if the row is not found.
                    ValorNuevoSimple = Convert.ToString(cm.ExecuteScalar())

                End If
            Finally
                ' Runs even when the SQL throws, so the connection is released before the
                ' exception reaches the outer Catch.
                cm.Dispose()
                nCon.Dispose()
            End Try

            ' </GUARDAR>
            '-------------------------------------------------------------------------------

            Return True

        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString(), "error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Return False
        End Try

    End Function

#End Region

#End Region

#Region " Metodos Form"


    ''' <summary>
    ''' Builds tbl's columns, loads the record's row and binds the editors to it; Load calls it
    ''' after both lookups are filled.
    ''' </summary>
    Public Function CreateDataTable() As DataTable

        Dim nCampo As Integer = 0

        ' Adding columns that already exist throws, and the error is swallowed here, so a second
        ' call keeps the existing schema and goes on to reload.
        Try

            tbl.Columns.Add(Campos(nCampo), GetType(Int32)) : nCampo += 1
            tbl.Columns.Add(Campos(nCampo), GetType(String)) : nCampo += 1
            tbl.Columns.Add(Campos(nCampo), GetType(String)) : nCampo += 1
            tbl.Columns.Add(Campos(nCampo), GetType(Int32)) : nCampo += 1
            tbl.Columns.Add(Campos(nCampo), GetType(String))


        Catch
            Err.Clear()
        End Try

        Dim Consulta As String

        ' Add mode selects by id 0 instead of IdRegistroActual, and only the edit query takes the
        ' @ID parameter.
        If mbAddNewFlag Then
            Consulta = "Select * from [" & NombreTabla & "] where " & Campos(0) & "=0"
        Else
            Consulta = "Select * from [" & NombreTabla & "] where " & Campos(0) & "=@ID"
        End If

        'Creo los objetos para que se conecten con la base
        Dim nConPirulo As New SqlConnection(CadenaConexionSQLWindows)
        Dim dbAdapterPirulo As New SqlDataAdapter(Consulta, nConPirulo)
        If Not mbAddNewFlag Then dbAdapterPirulo.SelectCommand.Parameters.AddWithValue("@ID", IdRegistroActual)
        Dim dbDataSetPirulo As New DataSet("consulta")

        Try

            'Nos CONECTAMOS a la base
            Try

                ' If opening fails, the error is reported and the State check that follows skips
                ' loading and binding, so tbl is returned without new rows.
                nConPirulo.Open()

            Catch ex As Exception

                ' An open failure is reported. The State check below then skips filling and
                ' binding.
                PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)

            End Try

            'si la conexion fue exitosa...
            If nConPirulo.State = ConnectionState.Open Then

                'LLENO EL DATA SET
                Try

                    'lleno el dataset, si es que existe la tabla en la base
                    dbAdapterPirulo.Fill(dbDataSetPirulo, "consulta")

                    'me desconecto de la base
                    nConPirulo.Close()

                    'busco los datos
                    For j As Integer = 0 To (dbDataSetPirulo.Tables("consulta").Rows.Count - 1)

                        ' Rows are copied through CreateRow so that the order of values matches
                        ' tbl's columns, not the order of the columns SELECT * returns.
                        tbl.Rows.Add(Me.CreateRow(NombreTabla, dbDataSetPirulo.Tables("consulta").Rows(j)))

                    Next

                    If mbAddNewFlag Then
                        ' A new locality gets its country preset from DEVOLUCION_PRIMARIA on
                        ' PAISES with the name ARGENTINA, and the name and country editors stay
                        ' unbound.
                        Me.GridLookUpEditPaises.EditValue = DEVOLUCION_PRIMARIA("PAISES", "PAIS", "ID_PAIS", "ARGENTINA", True)
                    Else
                        Me.txtLocalidad.DataBindings.Add("EditValue", tbl, Campos(1))
                        Me.GridLookUpEditPaises.DataBindings.Add("EditValue", tbl, Campos(4))
                    End If

                    ' Postal code and province are bound in both modes; in edit mode they show the
                    ' loaded row.
                    Me.txtCodPostal.DataBindings.Add("EditValue", tbl, Campos(3))
                    Me.GridLookUpEditProvincias.DataBindings.Add("EditValue", tbl, Campos(2))


                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
                End Try

            End If

            'me desconecto de la base
            nConPirulo.Dispose()

        Catch

            PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()

        End Try

        Return tbl

    End Function


    ''' <summary>
    ''' Fills tblProvincias and the province lookup through CARGAR_COMBOBOX; Refrescar is True only
    ''' when ADD_ITEM reloads it after adding a province.
    ''' </summary>
    Public Function CreateDataTablePROVINCIAS(ByVal Refrescar As Boolean) As DataTable

        Return CARGAR_COMBOBOX(tblProvincias, Me.GridLookUpEditProvincias, "PROVINCIAS", "ID_PROVINCIA", "PROVINCIA", "Provincia", mbAddNewFlag, Refrescar)

    End Function

    Public Function CreateDataTablePAISES(ByVal Refrescar As Boolean) As DataTable

        Return CARGAR_COMBOBOX(tblPaises, Me.GridLookUpEditPaises, "PAISES", "ID_PAIS", "PAIS", "Pais", mbAddNewFlag, Refrescar)

    End Function

#End Region

#Region " Metodos Generales"

    ''' <summary>
    ''' F11 saves and closes and F12 closes without saving, the same actions as the two BOTONERA
    ''' buttons.
    ''' </summary>
    Private Sub AbmLocalidades_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode

            Case Keys.F11

                GUARDAR()

            Case Keys.F12

                CERRAR()

        End Select

    End Sub

    Private Sub AbmLocalidades_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Only the True case is copied, so mbAddNewFlag starts False and the form opens in edit
        ' mode unless the shared flag asks for add mode.
        If ModoAddSimple = True Then
            mbAddNewFlag = True
        End If

        ' The lookups are loaded before CreateDataTable, so the bound EditValues can be matched
        ' against their lists.
        Me.CreateDataTablePROVINCIAS(False)
        Me.CreateDataTablePAISES(False)
        Me.CreateDataTable()

        Dim mRe As New KRN_Registro
        ' Stored form settings are applied after the data is loaded and before the form is
        ' centred.
        mRe.LEER_SETEOS_FORM("LanraTro", Me.Name, Me)
        mRe = Nothing

        Centrar(Me)
        Me.txtLocalidad.Select()

    End Sub

    ''' <summary>
    ''' Opens the shared RegistroSimple dialog to add a province or country, configured through
    ''' mRegistroSimple; the dialog reports a new name in ValorNuevoSimple, which is cleared first
    ''' so an empty value afterwards means nothing was added.
    ''' </summary>
    Private Sub ADD_ITEM(ByVal TablaCombo As String)

        ValorNuevoSimple = ""
        ModoEdicionSimple = True

        Select Case UCase(TablaCombo)

            Case "PROVINCIAS"


                mRegistroSimple.frmCaption = "Provincias"
                mRegistroSimple.frmLabel = "Provincia"
                mRegistroSimple.frmNombreTabla = "PROVINCIAS"
                mRegistroSimple.frmNombreIdRegistro = "ID_PROVINCIA"
                mRegistroSimple.frmNombreRegistro = "PROVINCIA"

                AgregaItem = True
                IdNexoItem = 0
                If ValorNuevoSimple = "" Then
                    ValorNuevoSimple = ""
                    RegistroSimple.ShowDialog()
                    RegistroSimple.Dispose()
                    If ValorNuevoSimple <> "" Then

                        ' After the list is refreshed, the new item is selected by looking up its
                        ' id from its name, the form caption shows that name, and the shared value
                        ' is cleared for the next use.
                        Me.CreateDataTablePROVINCIAS(True)
                        If ValorNuevoSimple Is Nothing = False Then Me.GridLookUpEditProvincias.EditValue = DEVOLUCION_PRIMARIA("PROVINCIAS", "PROVINCIA", "ID_PROVINCIA", ValorNuevoSimple, True)
                        Me.Text = ValorNuevoSimple
                        ValorNuevoSimple = ""

                    Else
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If

            Case "PAISES"


                mRegistroSimple.frmCaption = "Paises"
                mRegistroSimple.frmLabel = "País"
                mRegistroSimple.frmNombreTabla = "PAISES"
                mRegistroSimple.frmNombreIdRegistro = "ID_PAIS"
                mRegistroSimple.frmNombreRegistro = "PAIS"

                AgregaItem = True
                IdNexoItem = 0
                If ValorNuevoSimple = "" Then
                    ValorNuevoSimple = ""
                    RegistroSimple.ShowDialog()
                    RegistroSimple.Dispose()
                    If ValorNuevoSimple <> "" Then

                        ' Same steps as the province case, on PAISES and the country lookup.
                        Me.CreateDataTablePAISES(True)
                        If ValorNuevoSimple Is Nothing = False Then Me.GridLookUpEditPaises.EditValue = DEVOLUCION_PRIMARIA("PAISES", "PAIS", "ID_PAIS", ValorNuevoSimple, True)
                        Me.Text = ValorNuevoSimple
                        ValorNuevoSimple = ""

                    Else
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If

        End Select

    End Sub

#End Region

#Region " Eventos Generales "


    Private Sub btnGUARDAR_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)

        ' On a successful save the form is disposed and closed; on failure the error message has
        ' already been shown and the form stays open.
        If ACTUALIZAR_REGISTRO() = True Then
            mbCerrar = True
            Me.Dispose()
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Only a user close is handled: with pending changes, the user is asked first when m_confirmar
    ''' is set, otherwise the save goes ahead; a Cancel answer or a failed ACTUALIZAR_REGISTRO sets
    ''' e.Cancel and keeps the form open.
    ''' </summary>
    Private Sub AbmLocalidades_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        'Si cerro el usuario
        If e.CloseReason = CloseReason.UserClosing Then
            'Si hay cambios
            If m_cambios Then
                If m_confirmar Then
                    Select Case XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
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

                If m_guardar Then
                    If ACTUALIZAR_REGISTRO() = False Then e.Cancel = True
                End If
            End If
        End If


    End Sub

    Private Sub GridLookUpEditProvincias_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditProvincias.ButtonClick

        ' Button 0 is the editor's own drop-down; button 1 adds a new province.
        Select Case e.Button.Index
            Case 0
                'Handled By Editor
            Case 1 'Button del Usuario
                ADD_ITEM("PROVINCIAS")
        End Select

    End Sub

    Private Sub GridLookUpEditPaises_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditPaises.ButtonClick

        Select Case e.Button.Index
            Case 0
                'Handled By Editor
            Case 1 'Button del Usuario
                ADD_ITEM("PAISES")
        End Select

    End Sub

    Private Sub GridLookUpEditProvincias_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditProvincias.KeyDown
        ' The numeric keypad plus key also opens the add dialog for the focused lookup.
        If e.KeyCode = Keys.Add Then ADD_ITEM("PROVINCIAS")
    End Sub

    Private Sub GridLookUpEditPaises_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditPaises.KeyDown
        If e.KeyCode = Keys.Add Then ADD_ITEM("PAISES")
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick

        ' Buttons are told apart by caption, so these strings must match the captions of
        ' BOTONERA's buttons exactly.
        Select Case e.Button.Caption

            Case "(F11) Guardar y Cerrar"
                GUARDAR()

            Case "(F12) Salir"
                CERRAR()

        End Select

    End Sub

    ''' <summary>
    ''' Clears the change and confirm flags before closing, so FormClosing lets the form close
    ''' without saving or asking.
    ''' </summary>
    Private Sub CERRAR()
        m_cambios = False
        m_confirmar = False
        m_guardar = False
        m_cancelar = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Marks changes as pending with no confirmation, so the Close call makes FormClosing run
    ''' ACTUALIZAR_REGISTRO right away, and a failed save cancels the close.
    ''' </summary>
    Private Sub GUARDAR()
        m_cambios = True
        m_confirmar = False
        m_guardar = True
        Me.Close()
    End Sub

#End Region


End Class
