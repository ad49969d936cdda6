' Edits a single row of the PLAN CUENTAS table, or creates a new one, in a form that works in one
' of two modes chosen once at load from ModoAddSimple and held in mbAddNewFlag. Load fills the
' parent-account, account-type and currency lookups, then loads the current record into tbl and
' binds the editors to it. Closing the form, whether directly or through "Guardar y Cerrar", runs
' FormClosing, which uses the flags m_cambios, m_confirmar and m_guardar to decide whether to call
' ACTUALIZAR_REGISTRO. That function validates the input and then runs an INSERT or UPDATE. The
' index order of Campos ties together the column types of tbl, the row arrays CreateRow builds and
' the column list of the INSERT.
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Columns

Public Class PropiedadesCuenta

    ''' <summary>
    ''' When True, closing with pending changes asks before saving. "Guardar y Cerrar" clears it so
    ''' the save happens without a prompt, and a failed save sets it back to True so the next close
    ''' asks again.
    ''' </summary>
    Private m_confirmar As Boolean = True
    ''' <summary>
    ''' Without this flag FormClosing neither prompts nor saves. It is set by any key other than F12
    ''' and by "Guardar y Cerrar".
    ''' </summary>
    Private m_cambios As Boolean = False
    ''' <summary>
    ''' Holds whether the record should be written on close. ACTUALIZAR_REGISTRO sets it to True on
    ''' entry and to False at each validation exit.
    ''' </summary>
    Private m_guardar As Boolean = False
    ''' <summary>
    ''' Also the key CreateRow matches on, so the literal "PLAN CUENTAS" passed to CreateRow in
    ''' CreateDataTable must stay equal to this value.
    ''' </summary>
    Private Const NombreTabla As String = "PLAN CUENTAS"
    ''' <summary>
    ''' Holds the single record being edited. The code and name editors are bound to its columns.
    ''' </summary>
    Dim tbl As New DataTable(NombreTabla)
    Dim tblCuentas As New DataTable("CUENTAS")
    Dim tblTC As New DataTable("TIPOS CUENTA")
    Dim tblMonedas As New DataTable("MONEDAS")
    ''' <summary>
    ''' True in add mode. It selects the query, the bindings, the INSERT or UPDATE statement and
    ''' whether F12 may close the form.
    ''' </summary>
    Dim mbAddNewFlag As Boolean
    Dim Cambios As Boolean = True
    ''' <summary>
    ''' Comes from RECIBE_B of the account selected in the tree when the form loads.
    ''' ACTUALIZAR_REGISTRO reads it to decide on a confirmation prompt.
    ''' </summary>
    Dim RecibeMov As Boolean
    ''' <summary>
    ''' Index order matters: index 0 is the key and is used only in WHERE clauses, while indexes 1
    ''' to 11 give the INSERT column order, CreateRow's positions and the column types in
    ''' CreateDataTable.
    ''' </summary>
    Dim Campos() As String = {"ID_PLAN", _
                           "PLAN_NRO", _
                           "PLAN_NOMBRE", _
                           "PLAN_SUMA", _
                           "RECIBE_B", _
                           "MONEDA_B", _
                           "REFERENCIA_B", _
                           "CTACTE_B", _
                           "MEMO", _
                           "ID_TIP_CTA", _
                           "ID_MONEDA", _
                           "CAJA_B"}

    Public Sub New()
        InitializeComponent()
        DevExpress.Skins.SkinManager.EnableFormSkins()
    End Sub

    ''' <summary>
    ''' F12 closes the form, except in add mode, where it does nothing. Every other key marks the
    ''' form as changed, so a later close prompts to save.
    ''' </summary>
    Private Sub PropiedadesCuenta_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                If mbAddNewFlag Then Exit Sub
                Me.Close()
            Case Else
                m_cambios = True
        End Select
    End Sub

    Private Sub PropiedadesCuenta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The mode is read once here. If the global flag is off, mbAddNewFlag keeps its default of
        ' False and the form edits an existing record.
        If USR_VariablesGlobalesProyecto.ModoAddSimple Then mbAddNewFlag = True
        ' CreateDataTableCUENTAS must run before CreateDataTable because it resets the parent
        ' lookup's EditValue to Nothing, which would wipe the parent that CreateDataTable sets in
        ' edit mode.
        CreateDataTableCUENTAS(False)
        CreateDataTableTC(False)
        CreateDataTableMonedas(False)
        CreateDataTable()
        If mbAddNewFlag Then
            ' A fixed default code is prefilled for the user to overwrite. The duplicate check in
            ' ACTUALIZAR_REGISTRO still applies to it.
            txtCodigo.Text = "60001000"
            ' In add mode the parent lookup takes the selected tree node's tag directly. In edit
            ' mode it takes the PLAN_SUMA that DEVOLUCION_PRIMARIA returns for that tag.
            GridLookUpEditCUENTAS.Text = PlanDeCuentas.ARBOL.SelectedNode.Tag
            txtCodigo.Select()
            ' The type and currency defaults are resolved from the fixed names "N/A" and
            ' "1-Pesos". The same two lookups are repeated in chkSistFinanzas_CheckStateChanged
            ' and ACTUALIZAR_REGISTRO.
            GridLookUpEditTC.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("TIPO CUENTAS", "TIP_CTA", "ID_TIP_CTA", "N/A", True)
            GridLookUpEditMONEDAS.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("MONEDAS", "NOMBRE", "ID_MONEDA", "1-Pesos", True)
        Else
            GridLookUpEditCUENTAS.Text = USR_SQL.DEVOLUCION_PRIMARIA(NombreTabla, "PLAN_NRO", "PLAN_SUMA", PlanDeCuentas.ARBOL.SelectedNode.Tag, True)
            BOTONERA.Select()
            ' The code cannot be changed in edit mode. The UPDATE still writes it back, keyed by
            ' ID_PLAN.
            txtCodigo.Enabled = False
        End If
        ' The result is compared as text so that both the English "False" and the Spanish "Falso"
        ' renderings count as false. Any other text, including an empty string, makes RecibeMov
        ' True.
        Dim Recibe As String = USR_SQL.DEVOLUCION_PRIMARIA(NombreTabla, "PLAN_NRO", "RECIBE_B", PlanDeCuentas.ARBOL.SelectedNode.Tag, True)
        If Recibe = "False" Or Recibe = "Falso" Then
            RecibeMov = False
        Else
            RecibeMov = True
        End If
    End Sub

    ''' <summary>
    ''' Copies a query row into an object array in the column order of the target table: all 12
    ''' Campos fields for NombreTabla, and three fields for "CUENTAS" (the RECIBE_B the query also
    ''' returns is dropped). Any other name returns Nothing.
    ''' </summary>
    Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Select Case Tabla
            Case NombreTabla
                Dim row(11) As Object
                row(0) = dr(Campos(0))
                row(1) = dr(Campos(1))
                row(2) = dr(Campos(2))
                row(3) = dr(Campos(3))
                row(4) = dr(Campos(4))
                row(5) = dr(Campos(5))
                row(6) = dr(Campos(6))
                row(7) = dr(Campos(7))
                row(8) = dr(Campos(8))
                row(9) = dr(Campos(9))
                row(10) = dr(Campos(10))
                row(11) = dr(Campos(11))
                Return row
            Case "CUENTAS"
                Dim row(2) As Object
                row(0) = dr("ID_PLAN")
                row(1) = dr("PLAN_NRO")
                row(2) = dr("PLAN_NOMBRE")
                Return row
        End Select
        Return Nothing
    End Function

    Public Function CreateDataTable() As DataTable
        ' Columns are added in Campos order with matching types. If they already exist, the first
        ' Add throws and the Catch skips the rest, leaving the earlier schema in place.
        Dim campo As Integer = 0
        Try
            tbl.Columns.Add(Campos(campo), GetType(Integer)) : campo += 1
            tbl.Columns.Add(Campos(campo), GetType(Integer)) : campo += 1
            tbl.Columns.Add(Campos(campo), GetType(String)) : campo += 1
            tbl.Columns.Add(Campos(campo), GetType(Integer)) : campo += 1
            tbl.Columns.Add(Campos(campo), GetType(Boolean)) : campo += 1
            tbl.Columns.Add(Campos(campo), GetType(Boolean)) : campo += 1
            tbl.Columns.Add(Campos(campo), GetType(Boolean)) : campo += 1
            tbl.Columns.Add(Campos(campo), GetType(Boolean)) : campo += 1
            tbl.Columns.Add(Campos(campo), GetType(String)) : campo += 1
            tbl.Columns.Add(Campos(campo), GetType(Integer)) : campo += 1
            tbl.Columns.Add(Campos(campo), GetType(Integer)) : campo += 1
            tbl.Columns.Add(Campos(campo), GetType(Boolean))
        Catch
            Err.Clear()
        End Try
        Dim strSQL As String
        If mbAddNewFlag Then
            ' Add mode queries ID_PLAN = 0 instead of the current record, so the editors are not
            ' filled from the record selected elsewhere.
            strSQL = "Select * from [" & "PLAN CUENTAS" & "] where " & Campos(0) & "=0"
        Else
            strSQL = "Select * from [" & "PLAN CUENTAS" & "] where " & Campos(0) & "=@id"
        End If
        Dim sqlConexion As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim sqlComando As New SqlClient.SqlDataAdapter(strSQL, sqlConexion)
        ' A Nothing IdRegistroActual is sent as an empty string.
        If Not mbAddNewFlag Then sqlComando.SelectCommand.Parameters.AddWithValue("@id", If(USR_VariablesGlobalesProyecto.IdRegistroActual, ""))
        Dim datos As New DataSet("consulta")
        Try
            Try
                ' If the open fails, the error is reported and the State check below skips the
                ' fill, so tbl is returned with no rows.
                sqlConexion.Open()
            Catch ex As Exception
                KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
            End Try
            If sqlConexion.State = ConnectionState.Open Then
                Try
                    sqlComando.Fill(datos, "consulta")
                    sqlConexion.Close()
                    For i As Integer = 0 To datos.Tables("consulta").Rows.Count - 1
                        tbl.Rows.Add(CreateRow("PLAN CUENTAS", datos.Tables("consulta").Rows(i)))
                    Next
                    ' The bindings are added on every call, so the method is meant to run once per
                    ' form.
                    txtCodigo.DataBindings.Add("EditValue", tbl, Campos(1))
                    txtNombre.DataBindings.Add("EditValue", tbl, Campos(2))
                    If mbAddNewFlag = False Then
                        ' Edit mode reads row 0, so an empty result throws here and is reported by
                        ' the inner Catch. The Boolean columns compare to 0 through VB conversion:
                        ' False is 0 and leaves the box unchecked, while True (-1) checks it.
                        GridLookUpEditCUENTAS.EditValue = tbl.Rows(0).Item("PLAN_SUMA").ToString
                        If tbl.Rows(0).Item("RECIBE_B") = 0 Then chkRecibeMov.CheckState = CheckState.Unchecked Else chkRecibeMov.CheckState = CheckState.Checked
                        If tbl.Rows(0).Item("MONEDA_B") = 0 Then chkEsMonetaria.CheckState = CheckState.Unchecked Else chkEsMonetaria.CheckState = CheckState.Checked
                        If tbl.Rows(0).Item("REFERENCIA_B") = 0 Then chkDetallaRef.CheckState = CheckState.Unchecked Else chkDetallaRef.CheckState = CheckState.Checked
                        If tbl.Rows(0).Item("CTACTE_B") = 0 Then chkDetallaCtaCte.CheckState = CheckState.Unchecked Else chkDetallaCtaCte.CheckState = CheckState.Checked
                        ' Memo, type and currency are bound only in edit mode. In add mode these
                        ' editors keep the defaults set in Load.
                        txtMemo.DataBindings.Add("EditValue", tbl, Campos(8))
                        GridLookUpEditTC.DataBindings.Add("EditValue", tbl, Campos(9))
                        GridLookUpEditMONEDAS.DataBindings.Add("EditValue", tbl, Campos(10))
                        If tbl.Rows(0).Item("CAJA_B") = 0 Then chkSistFinanzas.CheckState = CheckState.Unchecked Else chkSistFinanzas.CheckState = CheckState.Checked
                    Else
                        ' In add mode every flag starts unchecked. When the state actually
                        ' changes, unchecking chkSistFinanzas hides the type and currency lookups
                        ' through its CheckStateChanged handler.
                        chkSistFinanzas.CheckState = CheckState.Unchecked
                        chkRecibeMov.CheckState = CheckState.Unchecked
                        chkEsMonetaria.CheckState = CheckState.Unchecked
                        chkDetallaRef.CheckState = CheckState.Unchecked
                        chkDetallaCtaCte.CheckState = CheckState.Unchecked
                    End If
                Catch ex As Exception
                    KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
                End Try
            End If
            ' Runs after both the success path and the failed-open path, because the inner Try
            ' blocks catch their own errors.
            sqlConexion.Dispose()
        Catch
            KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        Return tbl
    End Function

    Public Function CreateDataTableMonedas(ByVal Refrescar As Boolean) As DataTable
        ' Delegates the filling of tblMonedas and the currency lookup to CARGAR_COMBOBOX, passing
        ' the mode and the refresh flag, and returns whatever that call returns.
        Return KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblMonedas, GridLookUpEditMONEDAS, "MONEDAS", "ID_MONEDA", "NOMBRE", "Monedas", mbAddNewFlag, Refrescar)
    End Function

    Public Function CreateDataTableTC(ByVal Refrescar As Boolean) As DataTable
        ' Same as CreateDataTableMonedas, but for the account-type lookup and tblTC.
        Return KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblTC, GridLookUpEditTC, "TIPO CUENTAS", "ID_TIP_CTA", "TIP_CTA", "Tipo de Cuenta", mbAddNewFlag, Refrescar)
    End Function

    Public Function CreateDataTableCUENTAS(ByVal Refrescar As Boolean) As DataTable
        ' The first build creates the three string columns. A refresh clears only the rows,
        ' keeping the columns and the grid columns added below.
        If Refrescar = False Then
            tblCuentas.Columns.Add("ID_PLAN", GetType(String))
            tblCuentas.Columns.Add("PLAN_NRO", GetType(String))
            tblCuentas.Columns.Add("PLAN_NOMBRE", GetType(String))
        Else
            tblCuentas.Rows.Clear()
        End If
        Dim strSQL As String
        ' Only accounts whose RECIBE_B is not 1 are offered as parents, sorted by name.
        strSQL = "Select ID_PLAN,PLAN_NRO,PLAN_NOMBRE,RECIBE_B from [PLAN CUENTAS] where RECIBE_B <> 1 order by PLAN_NOMBRE"
        Dim sqlConexion As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim sqlComando As New SqlClient.SqlDataAdapter(strSQL, sqlConexion)
        Dim datos As New DataSet("consulta")
        Try
            Try
                sqlConexion.Open()
            Catch ex As Exception
                KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableCUENTAS", Err.Number, ex.Message, True, False)
            End Try
            If sqlConexion.State = ConnectionState.Open Then
                Try
                    sqlComando.Fill(datos, "consulta")
                    sqlConexion.Close()
                    For i As Integer = 0 To datos.Tables("consulta").Rows.Count - 1
                        tblCuentas.Rows.Add(CreateRow("CUENTAS", datos.Tables("consulta").Rows(i)))
                    Next
                    ' Grid columns are added only on the first build, so refreshing does not
                    ' duplicate them. ID_PLAN is present but hidden.
                    If Refrescar = False Then
                        Dim col1 As GridColumn = GridLookUpEditCUENTAS.Properties.View.Columns.AddField("ID_PLAN")
                        col1.VisibleIndex = 0
                        col1.Caption = "?"
                        col1.Visible = False
                        Dim col2 As GridColumn = GridLookUpEditCUENTAS.Properties.View.Columns.AddField("PLAN_NRO")
                        col2.VisibleIndex = 1
                        col2.Width = 100
                        col2.Caption = "Cuenta N°"
                        Dim col3 As GridColumn = GridLookUpEditCUENTAS.Properties.View.Columns.AddField("PLAN_NOMBRE")
                        col3.VisibleIndex = 2
                        col3.Caption = "Nombre de la Cuenta"
                        col3.Width = 318
                    End If
                    ' ValueMember is PLAN_NRO, so the lookup's EditValue is the parent's account
                    ' number, which ACTUALIZAR_REGISTRO writes to PLAN_SUMA. The second
                    ' DisplayMember assignment, PLAN_NOMBRE, is the one that stays in effect.
                    With GridLookUpEditCUENTAS.Properties
                        .DataSource = tblCuentas
                        .DisplayMember = "Cuentas"
                        .NullText = "[Elija un Item]"
                        .ValueMember = "PLAN_NRO"
                        .DisplayMember = "PLAN_NOMBRE"
                        .View.BestFitColumns()
                    End With
                    ' This clears the selection after every fill, which is why Load sets the
                    ' parent value only after this method has run.
                    GridLookUpEditCUENTAS.EditValue = Nothing
                Catch ex As Exception
                    KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableCUENTAS", Err.Number, ex.Message, True, False)
                End Try
            End If
            sqlConexion.Dispose()
        Catch
            KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTableCUENTAS", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        Return tblCuentas
    End Function

    ''' <summary>
    ''' Checking the box shows the type and currency lookups and focuses the type. Unchecking hides
    ''' them and resets them to the "N/A" and "1-Pesos" defaults, so the saved row carries those
    ''' values.
    ''' </summary>
    Private Sub chkSistFinanzas_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSistFinanzas.CheckStateChanged
        Select Case chkSistFinanzas.CheckState
            Case CheckState.Checked
                GridLookUpEditTC.Visible = True
                GridLookUpEditMONEDAS.Visible = True
                GridLookUpEditTC.Select()
            Case CheckState.Unchecked
                GridLookUpEditTC.Visible = False
                GridLookUpEditMONEDAS.Visible = False
                GridLookUpEditTC.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("TIPO CUENTAS", "TIP_CTA", "ID_TIP_CTA", "N/A", True)
                GridLookUpEditMONEDAS.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("MONEDAS", "NOMBRE", "ID_MONEDA", "1-Pesos", True)
        End Select
    End Sub

    Private Sub PropiedadesCuenta_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Only user closes with pending changes are handled. Other closes and unchanged forms
        ' close without saving.
        If e.CloseReason = CloseReason.UserClosing AndAlso m_cambios Then
            If m_confirmar Then
                ' Yes saves, No closes without saving, and Cancel keeps the form open.
                Select Case DevExpress.XtraEditors.XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
                    Case System.Windows.Forms.DialogResult.Yes
                        m_guardar = True
                    Case System.Windows.Forms.DialogResult.No
                        m_guardar = False
                    Case System.Windows.Forms.DialogResult.Cancel
                        e.Cancel = True
                End Select
            ElseIf e.CloseReason <> CloseReason.UserClosing Then
                m_guardar = True
            End If
            ' A failed save cancels the close and turns the prompt back on, so the user can
            ' correct the input and close again.
            If m_guardar Then
                If ACTUALIZAR_REGISTRO() = False Then
                    e.Cancel = True
                    m_confirmar = True
                End If
            End If
        End If
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Select Case e.Button.Caption
            ' Me.Close raises FormClosing with UserClosing, and these three flags make that
            ' handler save without asking.
            Case "Guardar y Cerrar" 'yes,save,accept,ok
                m_cambios = True
                m_confirmar = False
                m_guardar = True
                Me.Close()
            Case "Volver" 'no,no,cancel,cancel
                ' Closes without setting any flags, so a save prompt appears only if a key press
                ' earlier set m_cambios.
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Returns True after a successful insert or update. It returns False after any failed check, a
    ''' "No" answer or an exception, and every validation exit moves focus to the offending control.
    ''' </summary>
    Private Function ACTUALIZAR_REGISTRO() As Boolean
        Try
            m_guardar = True
            ' Empty code or name stops the save with a warning.
            If txtCodigo.Text = "" Then
                If DevExpress.XtraEditors.XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtCodigo.Focus()
                    m_guardar = False
                    Return False
                End If
            End If
            If txtNombre.Text = "" Then
                If DevExpress.XtraEditors.XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtNombre.Focus()
                    m_guardar = False
                    Return False
                End If
            End If
            ' An empty type or currency falls back to the "N/A" and "1-Pesos" defaults before
            ' saving.
            If GridLookUpEditTC.EditValue = Nothing Then GridLookUpEditTC.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("TIPO CUENTAS", "TIP_CTA", "ID_TIP_CTA", "N/A", True)
            If GridLookUpEditMONEDAS.EditValue = Nothing Then GridLookUpEditMONEDAS.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("MONEDAS", "NOMBRE", "ID_MONEDA", "1-Pesos", True)
            ' Add mode rejects any existing row with the same code. Quotes are doubled so the
            ' typed code fits inside the SQL literal.
            If mbAddNewFlag Then
                If USR_SQL.CANTIDAD_REGISTROS("Select PLAN_NRO from [PLAN CUENTAS] where PLAN_NRO='" & Replace(txtCodigo.Text, "'", "''") & "'") > 0 Then
                    If DevExpress.XtraEditors.XtraMessageBox.Show("El código de cuenta ya fué ingresado en el sistema ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                        txtCodigo.Focus()
                        m_guardar = False
                        Return False
                    End If
                End If
            ElseIf USR_SQL.CANTIDAD_REGISTROS("Select PLAN_NRO from [PLAN CUENTAS] where PLAN_NRO='" & Replace(txtCodigo.Text, "'", "''") & "'") > 0 And USR_SQL.DEVOLUCION_PRIMARIA(NombreTabla, "PLAN_NRO", "ID_PLAN", txtCodigo.Text, True) <> USR_VariablesGlobalesProyecto.IdRegistroActual.ToString Then
                If DevExpress.XtraEditors.XtraMessageBox.Show("No se puede Agregar la nueva Cuenta debido a que el Número de Cuenta ingresado ya existe en el Plan de Cuentas.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtCodigo.Focus()
                    m_guardar = False
                    Return False
                End If
            End If
            ' Asks for confirmation when the account selected in the tree receives postings and
            ' the box is checked. Answering No cancels the save.
            If RecibeMov And chkRecibeMov.CheckState = CheckState.Checked Then
                If DevExpress.XtraEditors.XtraMessageBox.Show("La presente Cuenta Suma en una Cuenta de Orden Superior." & System.Environment.NewLine & System.Environment.NewLine & _
                                                              "Desea Continuar con la Actualización de la Cuenta ?", _
                                                              "Validación", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.No Then
                    chkRecibeMov.Select()
                    m_guardar = False
                    Return False
                End If
            End If
            ' Warns when other accounts already have this code as their PLAN_SUMA, meaning the
            ' account has dependents while set to receive postings.
            If chkRecibeMov.CheckState = CheckState.Checked Then
                If USR_SQL.CANTIDAD_REGISTROS("Select PLAN_SUMA from [PLAN CUENTAS] where PLAN_SUMA='" & Replace(txtCodigo.Text, "'", "''") & "'") > 0 Then
                    If DevExpress.XtraEditors.XtraMessageBox.Show("La presente Cuenta Suma tiene Activa la Propiedad de Recibir Asientos pero a su vez Existen Cuentas que dependen de la misma." & System.Environment.NewLine & System.Environment.NewLine & _
                                                                  "Desea Continuar con la Actualización de la Cuenta ?", _
                                                                  "Validación", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.No Then
                        chkRecibeMov.Select()
                        m_guardar = False
                        Return False
                    End If
                End If
            End If
            Dim Conexion As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            Dim sqlcomando As New SqlClient.SqlCommand
            Dim strSQL As String
            ' The INSERT lists Campos 1 to 11, and the values match them by position. The flag
            ' columns get literal 1 or 0, while the other columns are parameters. Example: with
            ' only "Recibe" checked, the values become
            ' (@codigo,@nombre,@suma,1,0,0,0,@memo,@tc,@moneda,0).
            If mbAddNewFlag Then
                strSQL = "insert into [PLAN CUENTAS] ("

                strSQL &= Campos(1) & ","
                strSQL &= Campos(2) & ","
                strSQL &= Campos(3) & ","
                strSQL &= Campos(4) & ","
                strSQL &= Campos(5) & ","
                strSQL &= Campos(6) & ","
                strSQL &= Campos(7) & ","
                strSQL &= Campos(8) & ","
                strSQL &= Campos(9) & ","
                strSQL &= Campos(10) & ","
                strSQL &= Campos(11)


                strSQL &= ") values ("

                strSQL &= "@codigo,"
                strSQL &= "@nombre,"
                strSQL &= "@suma,"
                If chkRecibeMov.CheckState = CheckState.Checked Then
                    strSQL &= "1,"
                Else
                    strSQL &= "0,"
                End If
                If chkEsMonetaria.CheckState = CheckState.Checked Then
                    strSQL &= "1,"
                Else
                    strSQL &= "0,"
                End If
                If chkDetallaRef.CheckState = CheckState.Checked Then
                    strSQL &= "1,"
                Else
                    strSQL &= "0,"
                End If
                If chkDetallaCtaCte.CheckState = CheckState.Checked Then
                    strSQL &= "1,"
                Else
                    strSQL &= "0,"
                End If
                strSQL &= "@memo,"
                strSQL &= "@tc,"
                strSQL &= "@moneda,"
                If chkSistFinanzas.CheckState = CheckState.Checked Then
                    strSQL &= "1"
                Else
                    strSQL &= "0"
                End If
                strSQL &= ")"

            Else
                ' The UPDATE sets the same eleven bracketed columns as the INSERT. Its WHERE on
                ' ID_PLAN is appended further down.
                strSQL = "update [PLAN CUENTAS] SET "
                strSQL &= "[" & Campos(1) & "]=@codigo,"
                strSQL &= "[" & Campos(2) & "]=@nombre,"
                strSQL &= "[" & Campos(3) & "]=@suma,"
                If chkRecibeMov.CheckState = CheckState.Checked Then
                    strSQL &= "[" & Campos(4) & "]=1,"
                Else
                    strSQL &= "[" & Campos(4) & "]=0,"
                End If
                If chkEsMonetaria.CheckState = CheckState.Checked Then
                    strSQL &= "[" & Campos(5) & "]=1,"
                Else
                    strSQL &= "[" & Campos(5) & "]=0,"
                End If
                If chkDetallaRef.CheckState = CheckState.Checked Then
                    strSQL &= "[" & Campos(6) & "]=1,"
                Else
                    strSQL &= "[" & Campos(6) & "]=0,"
                End If
                If chkDetallaCtaCte.CheckState = CheckState.Checked Then
                    strSQL &= "[" & Campos(7) & "]=1,"
                Else
                    strSQL &= "[" & Campos(7) & "]=0,"
                End If
                strSQL &= "[" & Campos(8) & "]=@memo,"
                strSQL &= "[" & Campos(9) & "]=@tc,"
                strSQL &= "[" & Campos(10) & "]=@moneda,"
                If chkSistFinanzas.CheckState = CheckState.Checked Then
                    strSQL &= "[" & Campos(11) & "]=1"
                Else
                    strSQL &= "[" & Campos(11) & "]=0"
                End If
            End If

            If mbAddNewFlag = True Then
            Else
                ' Only the UPDATE gets a WHERE clause, keyed by the same IdRegistroActual that
                ' CreateDataTable loaded.
                strSQL &= " WHERE " & Campos(0) & "=@id"
            End If
            Conexion.Open()
            sqlcomando = New SqlClient.SqlCommand(strSQL, Conexion)
            sqlcomando.Parameters.AddWithValue("@codigo", If(txtCodigo.Text, ""))
            sqlcomando.Parameters.AddWithValue("@nombre", If(txtNombre.Text, ""))
            ' @suma is the parent's PLAN_NRO, the lookup's ValueMember. @tc and @moneda are the
            ' raw EditValues of their lookups.
            sqlcomando.Parameters.AddWithValue("@suma", GridLookUpEditCUENTAS.EditValue)
            sqlcomando.Parameters.AddWithValue("@memo", If(txtMemo.Text, ""))
            sqlcomando.Parameters.AddWithValue("@tc", GridLookUpEditTC.EditValue)
            sqlcomando.Parameters.AddWithValue("@moneda", GridLookUpEditMONEDAS.EditValue)
            If Not mbAddNewFlag Then sqlcomando.Parameters.AddWithValue("@id", If(USR_VariablesGlobalesProyecto.IdRegistroActual, ""))
            ' The statement runs through ExecuteReader. Closing the connection next also ends the
            ' reader, whether or not the statement fails.
            Try
                Dim DR As SqlClient.SqlDataReader = sqlcomando.ExecuteReader()
            Finally
                Conexion.Close()
            End Try
            ' In add mode the saved code is published through ValorNuevoSimple for use outside the
            ' form.
            If mbAddNewFlag Then USR_VariablesGlobalesProyecto.ValorNuevoSimple = txtCodigo.Text
            Return True
        Catch Ex As Exception
            MessageBox.Show(Ex.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

End Class
