' Shows one record of the [TARJETAS CREDITO] table so it can be added or edited, and writes it
' back to SQL Server. On load, the add or edit mode comes from the global ModoAddSimple. The bank
' and locality lookup lists are filled first. CreateDataTable then loads the record into tbl and
' binds the editors to its columns. F11/F12 and the button bar only set the m_ flags and call
' Close; FormClosing reads those flags and decides whether ACTUALIZAR_REGISTRO validates and runs
' the INSERT or UPDATE. After an insert, the new key is left in the global ValorNuevoSimple for
' whoever opened the form.
Imports LanraTro.KRN_FuncionesComboBox, LanraTro.KRN_ManejoDeErrores
Imports LanraTro.USR_VariablesGlobalesProyecto, LanraTro.USR_SQL
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Public Class AbmTarjetasCredito
    ''' <summary>
    ''' Used both as the DataTable name and as the key CreateRow matches on.
    ''' </summary>
    Const NombreTabla As String = "TARJETAS CREDITO"

#Region "Declaraciones de variables/objetos"

    ''' <summary>
    ''' When False, FormClosing skips the "save changes?" question and relies on m_guardar as
    ''' already set.
    ''' </summary>
    Private m_confirmar As Boolean = True
    ''' <summary>
    ''' True only after GUARDAR. FormClosing treats it as "there is something to save".
    ''' </summary>
    Private m_cambios As Boolean = False
    ''' <summary>
    ''' Decides in FormClosing whether ACTUALIZAR_REGISTRO runs. ACTUALIZAR_REGISTRO sets it back to
    ''' False on every validation failure.
    ''' </summary>
    Private m_guardar As Boolean = False


    ''' <summary>
    ''' Holds the single record being edited; its columns are the binding sources of the editors.
    ''' </summary>
    Dim tbl As New DataTable(NombreTabla)
    Dim tblBancos As New DataTable("VISTA BANCOS")
    Dim tblLocalidades As New DataTable("VISTA LOCALIDADES")
    ''' <summary>
    ''' Column order is relied on everywhere by index: 0 is the key, 1 to 6 map to the editors in
    ''' CreateDataTable, CreateRow and both SQL builders.
    ''' </summary>
    Dim Campos() As String = {"ID_TARJETA", "TARJETA", "NRO_COMERCIO", "ID_BANCO", "DIRECCION", "TELEFONOS", "ID_LOCALIDAD"}

    ''' <summary>
    ''' True means insert a new card, False means update the row whose key is IdRegistroActual.
    ''' </summary>
    Dim mbAddNewFlag As Boolean
    Dim mbCerrar As Boolean = False


#End Region

    Public Sub New()
        InitializeComponent()
        DevExpress.Skins.SkinManager.EnableFormSkins()
    End Sub

#Region "ENLACE DE CAMPOS-MODELO"


    ''' <summary>
    ''' Copies the seven Campos columns of a query row into an array in Campos order, ready for
    ''' tbl.Rows.Add.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()

        Select Case Tabla
            Case NombreTabla

                Dim arr As Object() = {dr(Campos(0)), dr(Campos(1)), dr(Campos(2)), dr(Campos(3)), dr(Campos(4)), dr(Campos(5)), dr(Campos(6))}
                Return arr

        End Select

        ' Any other table name yields Nothing.
        Return Nothing


    End Function


#End Region

#Region "Eventos de Controles"

    ''' <summary>
    ''' F11 saves and closes, F12 closes without saving, the same as the two buttons in BOTONERA.
    ''' </summary>
    Private Sub AbmTarjetasCredito_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.F11
                GUARDAR()
            Case Keys.F12
                CERRAR()
        End Select
    End Sub

    ''' <summary>
    ''' Set only by CERRAR; it lets FormClosing close a form that has no pending changes.
    ''' </summary>
    Dim m_cancelar As Boolean = False

#End Region

    Private Sub AbmTarjetasCredito_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' The add/edit mode is read from a global set by the caller. Any value other than True
        ' leaves the form in edit mode on IdRegistroActual.
        If ModoAddSimple = True Then
            mbAddNewFlag = True
        End If


        ' The lookup lists are filled before the record is bound, so the ids bound in
        ' CreateDataTable are set on editors whose lists are already loaded.
        CreateDataTableBANCOS(False)
        CreateDataTableLOCALIDADES(False)
        CreateDataTable()
        If mbAddNewFlag = True Then
            Me.Text += " - NUEVO"
        Else
            Me.Text += " - MODIFICACION"
        End If

        txtTarjeta.Select()

    End Sub

#Region "Funciones"
    ''' <summary>
    ''' Builds the schema of tbl, reads the record into it and binds the editors. Errors are
    ''' reported through PROCESAR_ERROR and the table is returned either way.
    ''' </summary>
    Function CreateDataTable() As DataTable


        Dim index As Integer = 0

        Try


            ' index walks Campos in step with the columns, so the column types follow the Campos
            ' order: Int32 for the ids, String for text.
            tbl.Columns.Add(Campos(index), GetType(System.Int32))   'ID
            index += 1

            tbl.Columns.Add(Campos(index), GetType(System.String)) 'TARJETA
            index += 1

            tbl.Columns.Add(Campos(index), GetType(System.String)) 'NRO_COMERCIO
            index += 1

            tbl.Columns.Add(Campos(index), GetType(System.Int32)) 'ID_BANCO
            index += 1


            tbl.Columns.Add(Campos(index), GetType(System.String)) 'DIRECCION
            index += 1

            tbl.Columns.Add(Campos(index), GetType(System.String)) 'TELEFONOS
            index += 1

            tbl.Columns.Add(Campos(index), GetType(System.Int32)) 'ID_LOCALIDAD
        Catch
            ' A second call makes Columns.Add throw DuplicateNameException; it is swallowed here
            ' and the existing schema is kept.
            Err.Clear()
        End Try


        Dim strSql As String

        If mbAddNewFlag Then
            ' A new record uses key 0, so only an existing row with ID_TARJETA 0 would be loaded;
            ' otherwise tbl stays empty.
            strSql = "Select * from [TARJETAS CREDITO] where " & Campos(0) & "=0"
        Else
            ' IdRegistroActual is concatenated into the SQL as the key of the record being edited.
            strSql = "Select * from [TARJETAS CREDITO] where " & Campos(0) & "=" & IdRegistroActual
        End If




        Dim conection As New SqlConnection(CadenaConexionSQLWindows)
        Dim da As New SqlDataAdapter(strSql, conection)
        Dim ds As New DataSet("consulta")

        Try

            Try
                conection.Open()

            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
            End Try


            ' If Open failed, the error is reported and the controls below are never
            ' bound.
            If conection.State = ConnectionState.Open Then
                Try
                    da.Fill(ds, "consulta")

                    ' The adapter has already filled ds, so the connection is closed before the
                    ' rows are copied and bound.
                    conection.Close()

                    ' Each row of the query becomes a row of tbl; for an edit this is normally the
                    ' one matching key.
                    For i As Integer = 0 To ds.Tables("consulta").Rows.Count - 1

                        tbl.Rows.Add(CreateRow(NombreTabla, ds.Tables("consulta").Rows(i)))

                    Next

                    ' Binding EditValue to the tbl columns makes the editors show, and write back
                    ' into, the current row of tbl.
                    txtTarjeta.DataBindings.Add("EditValue", tbl, Campos(1))
                    txtNroComercio.DataBindings.Add("EditValue", tbl, Campos(2))
                    GridLookUpEditBANCOS.DataBindings.Add("EditValue", tbl, Campos(3))
                    txtDireccion.DataBindings.Add("EditValue", tbl, Campos(4))
                    txtTelefonos.DataBindings.Add("EditValue", tbl, Campos(5))
                    GridLookUpEditLocalidades.DataBindings.Add("EditValue", tbl, Campos(6))

                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)

                End Try

            End If
            ' Reached whether or not Open succeeded, so the connection is released in both cases.
            conection.Dispose()
        Catch
            PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        Return tbl

    End Function

    ''' <summary>
    ''' Loads the bank/account view into tblBancos and GridLookUpEditBANCOS, keyed by ID_BC;
    ''' Refrescar is passed through to reload.
    ''' </summary>
    Function CreateDataTableBANCOS(ByVal Refrescar As Boolean) As DataTable
        Dim tabla As String = "VISTA BANCO-CUENTA-PROPIAS"
        Dim Campo1 As String = "ID_BC"
        Dim Campo2 As String = "BANCO_COMPLETO"
        Dim Campo1_Name As String = "Banco - Cuentas Propias"


        Return CARGAR_COMBOBOX(tblBancos, _
                                GridLookUpEditBANCOS, _
                                tabla, _
                                Campo1, _
                                Campo2, _
                                Campo1_Name, _
                                mbAddNewFlag, _
                                Refrescar _
                                )



    End Function
    ''' <summary>
    ''' Same as CreateDataTableBANCOS for localities, keyed by ID_LOCALIDAD; ADD_ITEM calls it with
    ''' True after a new locality is saved.
    ''' </summary>
    Function CreateDataTableLOCALIDADES(ByVal Refrescar As Boolean) As DataTable
        Dim tabla As String = "VISTA LOCALIDADES"
        Dim Campo1 As String = "ID_LOCALIDAD"
        Dim Campo2 As String = "LOCALIDAD_COMPLETA"
        Dim Campo1_Name As String = "Localidades"

        Return CARGAR_COMBOBOX(tblLocalidades, _
                        GridLookUpEditLocalidades, _
                        tabla, _
                        Campo1, _
                        Campo2, _
                        Campo1_Name, _
                        mbAddNewFlag, _
                        Refrescar _
                        )


    End Function

#End Region


#Region "Actualizacion de registros"

    ''' <summary>
    ''' Opens AbmLocalidades modally to add a locality, then reloads the list and selects the new
    ''' one. It uses the shared globals ModoAddSimple and ValorNuevoSimple as the channel between
    ''' the two forms.
    ''' </summary>
    Private Sub ADD_ITEM(ByVal TablaCombo As String)
        ValorNuevoSimple = ""
        ModoEdicionSimple = True
        Select Case UCase(TablaCombo)
            Case "LOCALIDADES"

                ' Without the TBL_ADD permission the dialog is not opened.
                If AUTORIZAR_PERMISO("TBL_ADD") = False Then
                    XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If

                ' Makes the dialog start in add mode; it is reset to False once the dialog
                ' returns.
                ModoAddSimple = True
                If ValorNuevoSimple <> "" Then
                    'Form ya abierto
                    Exit Sub
                End If

                ValorNuevoSimple = ""

                AbmLocalidades.ShowDialog()
                AbmLocalidades.Dispose()
                ModoAddSimple = False

                ' An empty value means the dialog stored no new key, so there is nothing to reload
                ' or select.
                If ValorNuevoSimple = "" Then
                    Exit Sub

                End If

                ' The list is reloaded first so that the new key exists in it before it becomes
                ' the EditValue.
                CreateDataTableLOCALIDADES(True)

                If ValorNuevoSimple IsNot Nothing Then
                    GridLookUpEditLocalidades.EditValue = ValorNuevoSimple

                End If
                ValorNuevoSimple = ""


        End Select

    End Sub

    ''' <summary>
    ''' Button 0 does nothing here; button 1 adds a new locality.
    ''' </summary>
    Private Sub GridLookUpEditLocalidades_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditLocalidades.ButtonClick
        Select Case e.Button.Index
            Case 0
            Case 1
                ADD_ITEM("LOCALIDADES")
        End Select

    End Sub

    ''' <summary>
    ''' Keys.Add, the numeric-keypad plus, is a shortcut for adding a locality.
    ''' </summary>
    Private Sub GridLookUpEditLocalidades_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditLocalidades.KeyDown
        If e.KeyCode = Keys.Add Then
            ADD_ITEM("LOCALIDADES")
        End If

    End Sub

    ''' <summary>
    ''' Every close by the user passes through here, and the m_ flags decide the outcome.
    ''' </summary>
    Private Sub AbmTarjetasCredito_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing


        ' After GUARDAR, m_confirmar is False, so the else branch runs and m_guardar stays True
        ' from GUARDAR. After a plain window close with no changes, m_cancelar is False and the
        ' close is cancelled.
        If e.CloseReason = Windows.Forms.CloseReason.UserClosing Then
            If m_cambios = True Then
                If m_confirmar = True Then

                    Select Case XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
                        Case Windows.Forms.DialogResult.Yes
                            m_guardar = True
                        Case Windows.Forms.DialogResult.No
                            m_guardar = False
                        Case Windows.Forms.DialogResult.Cancel
                            e.Cancel = True
                    End Select


                Else
                    ' Inside this branch CloseReason is already UserClosing, so m_guardar keeps
                    ' the value GUARDAR gave it.
                    If e.CloseReason <> Windows.Forms.CloseReason.UserClosing Then
                        m_guardar = True
                    End If
                End If


                If m_guardar = True Then
                    If Not ACTUALIZAR_REGISTRO() Then
                        e.Cancel = True
                        ' A failed save keeps the form open, and m_confirmar goes back to True so
                        ' the next close asks before saving.
                        m_confirmar = True
                    End If

                End If


            Else
                ' Only CERRAR sets m_cancelar, so the form closes only through F12/Salir or a
                ' successful save.
                If m_cancelar = False Then
                    e.Cancel = True
                End If
            End If

        End If

    End Sub


    ''' <summary>
    ''' Validates the editors, rejects a duplicate card name for the same bank, then runs the INSERT
    ''' or UPDATE. It returns True only if the statement ran, and any exception is shown and gives
    ''' False.
    ''' </summary>
    Private Function ACTUALIZAR_REGISTRO() As Boolean

        Try
            m_guardar = True

            ' Each required field is checked in turn; the first empty one gets focus and the save
            ' stops there.
            If txtTarjeta.Text = "" Then
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtTarjeta.Focus()
                    m_guardar = False
                    Return False
                End If
            End If
            If txtNroComercio.Text = "" Then
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtNroComercio.Focus()
                    m_guardar = False
                    Return False
                End If
            End If


            ' Lookup text starting with "[" is treated the same as no selection.
            If GridLookUpEditBANCOS.Text = "" Or GridLookUpEditBANCOS.Text.StartsWith("[") Then
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    GridLookUpEditBANCOS.Focus()
                    m_guardar = False
                    Return False
                End If
            End If


            If GridLookUpEditLocalidades.Text = "" Or GridLookUpEditLocalidades.Text.StartsWith("[") Then
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    GridLookUpEditLocalidades.Focus()
                    m_guardar = False
                    Return False
                End If
            End If

            '************validaciones de existencia*************
            If mbAddNewFlag Then

                '/VALIDAR DATO UNICO EN NUEVO REGISTRO


                If CANTIDAD_REGISTROS("Select TARJETA,ID_BANCO from [TARJETAS CREDITO] where TARJETA='" & txtTarjeta.Text.Replace("'", "''") & "' AND ID_BANCO=" & GridLookUpEditBANCOS.EditValue) > 0 Then

                    ' Reached in add mode when a row with the same TARJETA and ID_BANCO already
                    ' exists; quotes in the name are doubled for the SQL literal.
                    If XtraMessageBox.Show("El registro ya fué ingresado en el sistema ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                        txtTarjeta.Focus()
                        m_guardar = False
                        Return False
                    End If
                End If


            Else


                '/VALIDAR DATO UNICO EN ACTUALIZAR REGISTRO
                If CANTIDAD_REGISTROS("Select TARJETA,ID_BANCO from [TARJETAS CREDITO] where TARJETA='" & txtTarjeta.Text.Replace("'", "''") & "' AND ID_BANCO=" & GridLookUpEditBANCOS.EditValue) > 0 And DEVOLUCION_PRIMARIA_SQL("SELECT * from [TARJETAS CREDITO] where TARJETA='" & txtTarjeta.Text.Replace("'", "''") & "' and ID_BANCO=" & GridLookUpEditBANCOS.EditValue, "ID_TARJETA") <> IdRegistroActual.ToString Then
                    ' Reached in edit mode only when a match exists whose ID_TARJETA differs from
                    ' IdRegistroActual. For example, editing key 5 and finding key 5 passes;
                    ' finding key 7 lands here.
                    If XtraMessageBox.Show("El registro ya fué ingresado en el sistema ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                        txtTarjeta.Focus()
                        m_guardar = False
                        Return False
                    End If
                End If

            End If




            Dim db As New SqlConnection(CadenaConexionSQLWindows)
            Dim cm As New SqlCommand

            Dim strSQL As String

            If mbAddNewFlag Then

                ' The text fields go through parameters, while the two lookup ids are concatenated
                ' into the SQL.
                strSQL = "insert into [TARJETAS CREDITO] ("
                strSQL &= Campos(1) & ","
                strSQL &= Campos(2) & ","
                strSQL &= Campos(3) & ","
                strSQL &= Campos(4) & ","
                strSQL &= Campos(5) & ","
                strSQL &= Campos(6)
                strSQL &= ") values ("
                strSQL &= "@TARJETA,"
                strSQL &= "@NRO_COMERCIO,"
                strSQL &= GridLookUpEditBANCOS.EditValue & ","
                strSQL &= "@DIRECCION,"
                strSQL &= "@TELEFONOS,"
                strSQL &= GridLookUpEditLocalidades.EditValue

                strSQL &= ")"
            Else

                ' Same columns as the insert; the WHERE on IdRegistroActual is appended below.
                strSQL = "update [TARJETAS CREDITO] SET "
                strSQL &= "[" & Campos(1) & "]=@TARJETA,"
                strSQL &= "[" & Campos(2) & "]=@NRO_COMERCIO,"
                strSQL &= "[" & Campos(3) & "]=" & GridLookUpEditBANCOS.EditValue & ","
                strSQL &= "[" & Campos(4) & "]=@DIRECCION,"
                strSQL &= "[" & Campos(5) & "]=@TELEFONOS,"
                strSQL &= "[" & Campos(6) & "]=" & GridLookUpEditLocalidades.EditValue

            End If


            If mbAddNewFlag Then

            Else

                ' Limits the update to the record loaded at start.
                strSQL &= " WHERE " & Campos(0) & "=" & IdRegistroActual

            End If


            Try
                db.Open()
                cm = New SqlCommand(strSQL, db)
                cm.Parameters.AddWithValue("@TARJETA", txtTarjeta.Text)
                cm.Parameters.AddWithValue("@NRO_COMERCIO", txtNroComercio.Text)
                cm.Parameters.AddWithValue("@DIRECCION", txtDireccion.Text)
                cm.Parameters.AddWithValue("@TELEFONOS", txtTelefonos.Text)
                ' The statement runs through ExecuteReader, and the connection is disposed in
                ' Finally even if it throws.
                Dim dr As SqlDataReader = cm.ExecuteReader()
            Finally
                db.Dispose()
            End Try

            If mbAddNewFlag Then
                ' The new key is found by name and bank, which the duplicate check above keeps
                ' unique, and is left for the caller to select.
                ValorNuevoSimple = DEVOLUCION_PRIMARIA_SQL("SELECT * from [TARJETAS CREDITO] where TARJETA='" & txtTarjeta.Text.Replace("'", "''") & "' and ID_BANCO=" & GridLookUpEditBANCOS.EditValue, "ID_TARJETA")

            End If

            Return True
        Catch ex As Exception
            ' Any exception in validation or saving ends here, and the form stays open because
            ' False is returned.
            MessageBox.Show(ex.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

#End Region

#Region "Botonera"


    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick

        ' The buttons are matched by caption, so a changed caption text stops the button from
        ' working.
        Select Case e.Button.Caption
            Case "(F11) Guardar y Cerrar"
                GUARDAR()
            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub

    ''' <summary>
    ''' Clears the change flags and sets m_cancelar so FormClosing lets the form close without
    ''' saving.
    ''' </summary>
    Private Sub CERRAR()
        m_cambios = False
        m_confirmar = False
        m_guardar = False
        m_cancelar = True
        Me.Close()

    End Sub

    ''' <summary>
    ''' Marks changes to save without asking; FormClosing then runs ACTUALIZAR_REGISTRO and stays
    ''' open if it fails.
    ''' </summary>
    Private Sub GUARDAR()
        m_cambios = True
        m_confirmar = False
        m_guardar = True
        Me.Close()
    End Sub


#End Region


End Class
