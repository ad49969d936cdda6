' Lets the user add or edit one row of the BANCOS table, which holds a bank name and a locality
' id, and write it back to SQL Server. On load the form copies the global add-mode flag, fills a
' locality lookup from a view, and then loads the current bank row into a local DataTable bound to
' the name box and the lookup. Saving runs only through closing: GUARDAR and CERRAR set the m_
' flags and call Close, and FormClosing reads those flags to decide whether to call
' ACTUALIZAR_REGISTRO. A failed save cancels the close.
Imports System.Data
Imports System.Data.SqlClient

Public Class AbmBancos

#Region "Declaraciones"
    ''' <summary>
    ''' Serves both as the local DataTable name and as the SQL table name, and CreateRow dispatches
    ''' on it.
    ''' </summary>
    Private Const NombreTabla As String = "BANCOS"

    ''' <summary>
    ''' When True, FormClosing asks before saving. GUARDAR and CERRAR clear it so their closes never
    ''' prompt.
    ''' </summary>
    Private m_confirmar As Boolean = True
    ''' <summary>
    ''' Marks that a close should go through the save path. Only GUARDAR sets it True.
    ''' </summary>
    Private m_cambios As Boolean = False
    ''' <summary>
    ''' Decides in FormClosing whether ACTUALIZAR_REGISTRO runs. It is reset to False whenever
    ''' validation rejects the data.
    ''' </summary>
    Private m_guardar As Boolean = False
    Dim tbl As DataTable = New DataTable(NombreTabla)
    Dim tblLocalidades As DataTable = New DataTable("VISTA LOCALIDADES")
    ''' <summary>
    ''' Index 0 is the key, 1 the bank name and 2 the locality id. Queries, bindings and CreateRow
    ''' all index into this array, so reordering it changes every one of them.
    ''' </summary>
    Dim Campos() As String = {"ID_BANCO", "BANCO", "ID_LOCALIDAD"}
    ''' <summary>
    ''' Copied from ModoAddSimple once in Load, so later changes to the global, such as the ones
    ''' ADD_ITEM makes, do not switch this form between insert and update.
    ''' </summary>
    Dim mbAddNewFlag As Boolean
    ''' <summary>
    ''' Builds the value array for one local table in that table's column order. Any table name
    ''' other than the two handled returns Nothing.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Select Case Tabla
            Case NombreTabla
                Return New Object() {dr(Campos(0)), dr(Campos(1)), dr(Campos(2))}
            Case "VISTA LOCALIDADES"
                Return New Object() {dr("ID_LOCALIDAD"), dr("LOCALIDAD"), dr("PROVINCIA"), dr("PAIS")}
        End Select
        Return Nothing
    End Function

#End Region

#Region "Variables"

    Private mbCerrar As Boolean = False
    ''' <summary>
    ''' With no pending changes, a user close is let through only after CERRAR has set this;
    ''' otherwise FormClosing cancels it.
    ''' </summary>
    Private m_cancelar As Boolean = False

#End Region

#Region "Procedimientos, Funciones Locales"
    Public Sub New()

        Call InitializeComponent()
        Call DevExpress.Skins.SkinManager.EnableFormSkins()

    End Sub

    ''' <summary>
    ''' F12 closes without saving and F11 saves and closes, the same as the two BOTONERA captions.
    ''' </summary>
    Private Sub AbmBancos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                CERRAR()
            Case Keys.F11
                GUARDAR()
        End Select
    End Sub

    Private Sub AbmBancos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        If ModoAddSimple = True Then
            mbAddNewFlag = True
        End If

        ' Localities load first so the lookup already has its data source and columns when
        ' CreateDataTable binds ID_LOCALIDAD to it.
        Call CreateDataTableLOCALIDADES(False)
        Call CreateDataTable()

        ' The title suffix shows the mode chosen above.
        If mbAddNewFlag Then Me.Text += " - NUEVO" Else Me.Text += " - MODIFICACION"

        txtBanco.Select()
    End Sub

    Public Function CreateDataTable() As DataTable

        ' Columns.Add throws when a column name already exists, and the Catch swallows that, so a
        ' repeated call keeps the existing schema.
        Dim contador As Integer = 0
        Try

            tbl.Columns.Add(Campos(contador), GetType(Integer))
            contador = contador + 1
            tbl.Columns.Add(Campos(contador), GetType(String))
            contador = contador + 1
            tbl.Columns.Add(Campos(contador), GetType(String))

        Catch
            Err.Clear()

        End Try

        Dim qs As String
        Dim dtAdapter As SqlDataAdapter
        Dim dSet As DataSet
        Dim Fila As Integer

        ' In add mode the key filter is 0, so tbl receives no existing rows unless a bank with
        ' ID_BANCO 0 exists. Edit mode loads the row whose key is IdRegistroActual.
        If mbAddNewFlag Then
            qs = "Select * from [" + NombreTabla + "]" + " where " + Campos(0) + "=0"
        Else
            qs = "Select * from [" + NombreTabla + "]" + " where " + Campos(0) + "=@id"
        End If

        Dim conSQL As SqlConnection = New SqlConnection(CadenaConexionSQLWindows)

        dtAdapter = New SqlDataAdapter(qs, conSQL)
        If Not mbAddNewFlag Then dtAdapter.SelectCommand.Parameters.AddWithValue("@id", IdRegistroActual)

        dSet = New DataSet("consulta")

        Try
            Try
                conSQL.Open()
            Catch ex As Exception
                Call PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
                ' CERRAR sets m_cancelar, so this queued close passes FormClosing without a save
                ' prompt. In add mode the form stays open.
                If Not mbAddNewFlag Then Me.BeginInvoke(New MethodInvoker(AddressOf CERRAR))
            End Try
            ' If Open failed, the error is shown, nothing is filled or bound, and an edit form
            ' closes once it has loaded.
            If conSQL.State = ConnectionState.Open Then
                Try
                    ' Filling into a separate DataSet and copying through CreateRow keeps only the
                    ' three Campos columns, in order, in tbl.
                    dtAdapter.Fill(dSet, "consulta")
                    conSQL.Close()

                    For Fila = 0 To dSet.Tables("consulta").Rows.Count - 1
                        tbl.Rows.Add(CreateRow(NombreTabla, dSet.Tables("consulta").Rows(Fila)))
                    Next

                    ' Bindings are added only after a successful fill. Adding the same property
                    ' binding a second time throws, so this method is meant to run once per form.
                    txtBanco.DataBindings.Add("EditValue", tbl, Campos(1))
                    GridLookUpEditLocalidades.DataBindings.Add("EditValue", tbl, Campos(2))
                Catch ex As Exception
                    Call PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
                End Try
            End If
            conSQL.Dispose()

        Catch
            Call PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()

        End Try

        ' The table is returned even when loading failed; it is then empty or only partly filled.
        Return tbl

    End Function


    ''' <summary>
    ''' With Refrescar False it defines the table and grid columns and fills them. With True it only
    ''' clears the rows and reloads them, keeping the existing columns.
    ''' </summary>
    Public Function CreateDataTableLOCALIDADES(ByVal Refrescar As Boolean) As DataTable

        If Refrescar = False Then
            tblLocalidades.Columns.Add("ID_LOCALIDAD", GetType(String))
            ' These captions belong to the DataTable. The lookup grid gets its own captions below.
            tblLocalidades.Columns("ID_LOCALIDAD").Caption = "?"
            tblLocalidades.Columns.Add("LOCALIDAD", GetType(String))
            tblLocalidades.Columns("LOCALIDAD").Caption = "Localidad"
            tblLocalidades.Columns.Add("PROVINCIA", GetType(String))
            tblLocalidades.Columns("PROVINCIA").Caption = "Provincia"
            tblLocalidades.Columns.Add("PAIS", GetType(String))
            tblLocalidades.Columns("PAIS").Caption = "País"
        Else
            tblLocalidades.Rows.Clear()
        End If

        Dim qs As String
        Dim dtAdapter As SqlDataAdapter
        Dim dSet As DataSet
        Dim Fila As Integer

        qs = "Select ID_LOCALIDAD,LOCALIDAD,PROVINCIA,PAIS from [VISTA LOCALIDADES]"

        Dim conSQL As SqlConnection = New SqlConnection(CadenaConexionSQLWindows)

        dtAdapter = New SqlDataAdapter(qs, conSQL)

        dSet = New DataSet("consulta")

        Try
            Try
                conSQL.Open()
            Catch ex As Exception
                Call PROCESAR_ERROR("CreateDataTableLOCALIDADES", Err.Number, ex.Message, True, False)
            End Try
            If conSQL.State = ConnectionState.Open Then
                Try
                    dtAdapter.Fill(dSet, "consulta")
                    conSQL.Close()

                    For Fila = 0 To dSet.Tables("consulta").Rows.Count - 1
                        tblLocalidades.Rows.Add(CreateRow("VISTA LOCALIDADES", dSet.Tables("consulta").Rows(Fila)))
                    Next

                    If Refrescar = False Then
                        Dim columnIdLocalidad As DevExpress.XtraGrid.Columns.GridColumn
                        ' The id column is hidden in the grid but stays in the data because it is
                        ' the lookup's value member.
                        columnIdLocalidad = GridLookUpEditLocalidades.Properties.View.Columns.AddField("ID_LOCALIDAD")
                        columnIdLocalidad.VisibleIndex = 0
                        columnIdLocalidad.Caption = "?"
                        columnIdLocalidad.Visible = False

                        Dim columnLocalidad As DevExpress.XtraGrid.Columns.GridColumn
                        columnLocalidad = GridLookUpEditLocalidades.Properties.View.Columns.AddField("LOCALIDAD")
                        columnLocalidad.VisibleIndex = 1
                        columnLocalidad.Caption = "Localidad"

                        Dim columnProvincia As DevExpress.XtraGrid.Columns.GridColumn
                        columnProvincia = GridLookUpEditLocalidades.Properties.View.Columns.AddField("PROVINCIA")
                        columnProvincia.VisibleIndex = 2
                        columnProvincia.Caption = "Provincia"

                        Dim columnPais As DevExpress.XtraGrid.Columns.GridColumn
                        columnPais = GridLookUpEditLocalidades.Properties.View.Columns.AddField("PAIS")
                        columnPais.VisibleIndex = 3
                        columnPais.Caption = "País"

                    End If

                    ' The data source is reassigned on every call, so a refresh shows the reloaded
                    ' rows.
                    With GridLookUpEditLocalidades.Properties
                        .DataSource = tblLocalidades
                        .DisplayMember = "Localidad"
                        .NullText = "[Elija un Item]"
                        ' EditValue therefore holds ID_LOCALIDAD. That same value is bound to tbl
                        ' and sent as @localidad when saving and when looking for duplicates.
                        .ValueMember = "ID_LOCALIDAD"
                        .DisplayMember = "LOCALIDAD"
                        .View.BestFitColumns()
                    End With

                    If mbAddNewFlag = True Then
                        ' In add mode every load and refresh resets the lookup to the id
                        ' DEVOLUCION_PRIMARIA returns for "N/A". ADD_ITEM then overrides it with
                        ' the newly created locality.
                        GridLookUpEditLocalidades.EditValue = DEVOLUCION_PRIMARIA("LOCALIDADES", "LOCALIDAD", "ID_LOCALIDAD", "N/A", True)
                    End If

                Catch ex As Exception
                    Call PROCESAR_ERROR("CreateDataTableLOCALIDADES", Err.Number, ex.Message, True, False)
                End Try
            End If
            conSQL.Dispose()

        Catch
            Call PROCESAR_ERROR("CreateDataTableLOCALIDADES", Err.Number, Err.Description, True, False)
            Err.Clear()

        End Try

        Return tblLocalidades

    End Function

    ''' <summary>
    ''' Opens the locality form modally in add mode, reloads the lookup and selects the locality
    ''' that form reported through ValorNuevoSimple.
    ''' </summary>
    Private Sub ADD_ITEM(ByVal TablaCombo As String)

        ' The shared value is cleared first so that a value left by another form is not taken as a
        ' new locality.
        ValorNuevoSimple = ""
        ModoEdicionSimple = True

        Select Case UCase(TablaCombo)

            Case "LOCALIDADES"

                If AUTORIZAR_PERMISO("TBL_ADD") = False Then
                    XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If

                ModoAddSimple = True

                If ValorNuevoSimple = "" Then
                    ValorNuevoSimple = ""
                    ' The dialog blocks until it closes. A non-empty ValorNuevoSimple afterwards
                    ' means a locality was created, and an empty one means the user cancelled.
                    AbmLocalidades.ShowDialog()
                    AbmLocalidades.Dispose()
                    ' The global add flag is turned off again so that forms opened later are not
                    ' in add mode.
                    ModoAddSimple = False
                    If ValorNuevoSimple = "" Then Exit Sub

                    Call CreateDataTableLOCALIDADES(True)
                    If Not ValorNuevoSimple Is Nothing Then GridLookUpEditLocalidades.EditValue = ValorNuevoSimple
                    ValorNuevoSimple = ""
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Validates the inputs, rejects a duplicate bank/locality pair, and inserts or updates the
    ''' row. A False result makes FormClosing cancel the close so the user can correct the data.
    ''' </summary>
    Private Function ACTUALIZAR_REGISTRO() As Boolean

        Try

            m_guardar = True

            If txtBanco.Text = "" Then
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtBanco.Focus()
                    m_guardar = False
                    Return False
                End If
            End If

            If GridLookUpEditLocalidades.Text = "" Then
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    GridLookUpEditLocalidades.Focus()
                    m_guardar = False
                    Return False
                End If
            End If

            ' A duplicate means the same bank name in the same locality. The lookup returns the
            ' first matching ID_BANCO as a string, or Nothing when none exists.
            Dim idExistente As String = BUSCAR_ID_BANCO()

            If mbAddNewFlag Then
                If idExistente IsNot Nothing Then
                    If XtraMessageBox.Show("El registro ya fué ingresado en el sistema ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                        txtBanco.Focus()
                        m_guardar = False
                        Return False
                    End If
                End If
            Else
                ' When editing, a match is allowed only if it is the record being edited. For
                ' IdRegistroActual 5, a found id of "5" passes and "7" is rejected.
                If idExistente IsNot Nothing _
                    AndAlso idExistente <> IdRegistroActual.ToString Then
                    If XtraMessageBox.Show("El registro ya fué ingresado en el sistema ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                        txtBanco.Focus()
                        m_guardar = False
                        Return False
                    End If
                End If
            End If

            Dim conSQL As SqlConnection
            Dim comandoSQL As New SqlCommand
            Dim strSQL As String
            Dim drSQL As SqlDataReader

            conSQL = New SqlConnection(CadenaConexionSQLWindows)
            strSQL = ""

            ' Insert supplies only the name and locality, so ID_BANCO comes from the database.
            ' Update appends a WHERE on the key below.
            If mbAddNewFlag Then
                strSQL = "insert into [" + NombreTabla + "] ("
                strSQL = strSQL + Campos(1) + ","
                strSQL = strSQL + Campos(2)
                strSQL = strSQL + ") values ("
                strSQL = strSQL + "@banco,"
                strSQL = strSQL + "@localidad"
                strSQL = strSQL + ")"
            Else
                strSQL = "update [" + NombreTabla + "] SET "
                strSQL = strSQL + "[" + Campos(1) & "]=@banco,"
                strSQL = strSQL + "[" + Campos(2) + "]=@localidad"
            End If

            If mbAddNewFlag Then
            Else
                strSQL = strSQL + " WHERE " & Campos(0) & "=@id"
            End If
            conSQL.Open()
            Try
                comandoSQL = New SqlCommand(strSQL, conSQL)
                comandoSQL.Parameters.AddWithValue("@banco", txtBanco.Text)
                comandoSQL.Parameters.AddWithValue("@localidad", GridLookUpEditLocalidades.EditValue)
                If Not mbAddNewFlag Then comandoSQL.Parameters.AddWithValue("@id", IdRegistroActual)
                ' The statement runs here. The number of affected rows is not checked.
                drSQL = comandoSQL.ExecuteReader
            Finally
                conSQL.Close()
            End Try

            'Devuelve Id del registro Ingresado para posicionar el puntero en la grilla luego del mismo:
            If mbAddNewFlag Then
                ' The duplicate check found no earlier row with this name/locality pair, so this
                ' lookup finds the row just inserted. Its id is left for the caller to position
                ' its grid.
                ValorNuevoSimple = BUSCAR_ID_BANCO()
            End If
            Return True

        Catch ex As Exception
            ' Any exception, including a failed connection open, is shown and returns False, which
            ' keeps the form open.
            MessageBox.Show(ex.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Uses ExecuteScalar, which returns only the first column of the first matching row. The
    ''' result is returned as a string, or Nothing when there is no match or a DBNull.
    ''' </summary>
    Private Function BUSCAR_ID_BANCO() As String
        Using conSQL As New SqlConnection(CadenaConexionSQLWindows)
            Using comandoSQL As New SqlCommand("SELECT " + Campos(0) + " from [" + NombreTabla + "]" _
                            + " where " + Campos(1) + "=@banco and " + Campos(2) + "=@localidad", conSQL)
                comandoSQL.Parameters.AddWithValue("@banco", txtBanco.Text)
                comandoSQL.Parameters.AddWithValue("@localidad", GridLookUpEditLocalidades.EditValue)
                conSQL.Open()
                Dim resultado As Object = comandoSQL.ExecuteScalar()
                If resultado Is Nothing OrElse IsDBNull(resultado) Then Return Nothing
                Return resultado.ToString
            End Using
        End Using
    End Function

    Private Sub GridLookUpEditLocalidades_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditLocalidades.KeyDown

        ' The keypad plus key offers to create a locality without leaving the lookup.
        If e.KeyCode = Keys.Add Then
            Call ADD_ITEM("LOCALIDADES")
        End If

    End Sub

    Private Sub GridLookUpEditLocalidades_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditLocalidades.ButtonClick

        ' Only the editor button at index 1 starts adding a locality.
        Select Case e.Button.Index

            Case 1
                Call ADD_ITEM("LOCALIDADES")

        End Select

    End Sub

    ''' <summary>
    ''' Only user-initiated closes are handled. GUARDAR arrives with m_cambios True and m_confirmar
    ''' False, so it saves without asking and cancels the close if the save fails. CERRAR arrives
    ''' with m_cambios False and m_cancelar True, so it closes. A close that came through neither is
    ''' cancelled.
    ''' </summary>
    Private Sub AbmBancos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If e.CloseReason = CloseReason.UserClosing Then

            If m_cambios Then
                If (m_confirmar) Then
                    ' Yes saves, No closes without saving, and Cancel keeps the form open.
                    Select Case XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
                        Case Windows.Forms.DialogResult.Yes
                            m_guardar = True
                        Case Windows.Forms.DialogResult.No
                            m_guardar = False
                        Case Windows.Forms.DialogResult.Cancel
                            e.Cancel = True
                        Case Else

                    End Select
                ElseIf (Not (e.CloseReason = CloseReason.UserClosing)) Then
                    m_guardar = True
                End If

                If m_guardar Then
                    If Not ACTUALIZAR_REGISTRO() Then e.Cancel = True
                End If

            Else


                If Not m_cancelar Then e.Cancel = True
            End If

        End If

    End Sub

#End Region

#Region "Subs y Funciones"

    ''' <summary>
    ''' Clears the save flags and sets m_cancelar so FormClosing lets the form close without saving.
    ''' </summary>
    Private Sub CERRAR()
        m_cambios = False
        m_confirmar = False
        m_guardar = False
        m_cancelar = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sets the flags so FormClosing saves without prompting. If validation fails the form stays
    ''' open.
    ''' </summary>
    Private Sub GUARDAR()
        m_cambios = True
        m_confirmar = False
        m_guardar = True
        Me.Close()
    End Sub

#End Region

    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick

        ' Buttons are matched by caption text, so changing a caption in the designer disconnects
        ' its action.
        Select Case e.Button.Caption
            Case "(F11) Guardar y Cerrar"
                GUARDAR()
            Case "(F12) Salir"
                CERRAR()
        End Select

    End Sub

End Class
