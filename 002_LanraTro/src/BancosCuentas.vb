''' <summary>
''' Lists and edits the bank accounts of one entity, picked in a lookup combo whose source depends
''' on TipoTitular: supplier, client or own company. Load fills the entity combo, then the bank and
''' account-type lookups, then tblBC, which stays bound to the grid; each later change of entity
''' reloads tblBC in place through CreateDataTableBC(True). Each CreateDataTable method has to run
''' once with Refrescar False to add its columns; later calls with True only clear and refill the
''' rows through CreateRow. GridViewBC_ValidateRow checks each edited row, rejects a repeated bank
''' and CBU, and writes it straight to the database. The Delete key removes rows, and the form
''' closes only through CERRAR.
''' </summary>
Public Class BancosCuentas
    Dim tblEMPRESAS As New DataTable("EMPRESAS")
    Dim tblENTIDADES As New DataTable("ENTIDADES")
    ''' <summary>
    ''' Backing table of the grid; the same instance is refilled on refresh, so the grid follows it
    ''' without being bound again.
    ''' </summary>
    Dim tblBC As New DataTable("BANCO-CUENTA")
    Dim tblBANCOS As New DataTable("BANCOS")
    Dim tblCUENTAS As New DataTable("TIPO CUENTAS BANCO")
    ''' <summary>
    ''' Set only when the form opens in add mode; it picks the starting entity in Load and is passed
    ''' to CARGAR_COMBOBOX for every entity combo.
    ''' </summary>
    Dim mbAddNewFlag As Boolean
    ''' <summary>
    ''' Holds the chosen entity ID, or 0 when none is valid; Load and the combo's EditValueChanged
    ''' handler keep it in step.
    ''' </summary>
    Dim IdRegistroActualCombo As Integer = IdRegistroActual
    ''' <summary>
    ''' Stays False until CERRAR sets it, so FormClosing blocks a user close from the window's own
    ''' close button.
    ''' </summary>
    Dim m_cancelar As Boolean = False

    Private Sub BancosCuentas_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A user close is cancelled unless it came through CERRAR; closes for other reasons, such
        ' as the application shutting down, pass through.
        If m_cancelar = False AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
        ' If the grid row being edited fails validation, its edit is dropped so the pending
        ' changes are discarded rather than saved.
        If Not GridViewBC.UpdateCurrentRow Then
            GridViewBC.CancelUpdateCurrentRow()
        End If
    End Sub

    Private Sub BancosCuentas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                ' F12 closes the form the same way as the "(F12) Salir" button.
                CERRAR()
            Case Else
        End Select
    End Sub

    Private Sub BancosCuentas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'MODIFICAR
        IdRegistroActualCombo = IdRegistroActual
        'NUEVO
        If ModoAddSimple Then
            mbAddNewFlag = True
        End If


        'ENTIDADES
        LLENAR_COMBO_ENTIDADES(False)
        ' The entity combo is loaded twice, first with Refrescar False and then with True, both
        ' through CARGAR_COMBOBOX.
        LLENAR_COMBO_ENTIDADES(True)

        ' Setting EditValue fires GridLookUpEditENTIDADES_EditValueChanged; tblBC has no columns
        ' yet at this point, so that handler only enables or disables the grid and does not reload
        ' it.
        If mbAddNewFlag Then
            GridLookUpEditENTIDADES.EditValue = 0
        Else
            GridLookUpEditENTIDADES.EditValue = IdRegistroActual
        End If
        ' Both lookups have to be built before the grid is bound, so that ID_BANCO and ID_TCB show
        ' their names as soon as the rows appear.
        RepositoryItemGridLookUpEditBANCOS.DataSource = CreateDataTableBANCOS(False)
        RepositoryItemGridLookUpEditTCB.DataSource = CreateDataTableCUENTAS(False)

        'CONFIGURO EL CAMPO DE BUSQUEDA DEL COMBO A DEMANDA
        RepositoryItemGridLookUpEditBANCOS.ImmediatePopup = True


        ' First load of tblBC: adds its columns and reads the accounts of the entity now in the
        ' combo; every later reload comes from EditValueChanged.
        GridControlBC.DataSource = CreateDataTableBC(False)

    End Sub

    ''' <summary>
    ''' Turns a row read from the database into a value array for DataTable.Rows.Add; each case must
    ''' list its fields in the same order as the columns its CreateDataTable method adds, or values
    ''' land in the wrong columns. An unknown table name gives Nothing.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Dim Vector_dr() As Object
        Select Case Tabla
            Case "BANCO-CUENTA"
                ReDim Vector_dr(9)
                Vector_dr(0) = dr("ID_BC")
                Vector_dr(1) = dr("TITULAR")
                Vector_dr(2) = dr("ID_BANCO")
                Vector_dr(3) = dr("NRO_CUENTA")
                Vector_dr(4) = dr("NRO_CBU")
                Vector_dr(5) = dr("ID_TCB")
                Vector_dr(6) = dr("PROPIA_B")
                Vector_dr(7) = dr("ID_ENTIDAD")
                Vector_dr(8) = dr("OBSERVACIONES")
                Vector_dr(9) = dr("TIPO")
                Return Vector_dr
            Case "BANCOS"
                ReDim Vector_dr(1)
                Vector_dr(0) = dr("ID_BANCO")
                Vector_dr(1) = dr("BANCO_COMPLETO")
                Return Vector_dr
            Case "TIPO CUENTAS BANCO"
                ReDim Vector_dr(1)
                Vector_dr(0) = dr("ID_TCB")
                Vector_dr(1) = dr("TCB")
                Return Vector_dr
        End Select
        Return Nothing
    End Function

#Region "EMPRESAS HELP"
    ''' <summary>
    ''' Fills the entity combo with companies for own accounts (TipoTitular "U").
    ''' </summary>
    Public Function CreateDataTableEMPRESAS(ByVal Refrescar As Boolean) As DataTable
        Return CARGAR_COMBOBOX(tblEMPRESAS, GridLookUpEditENTIDADES, "EMPRESAS", "ID_EMPRESA", "EMPRESA", "Empresa", mbAddNewFlag, Refrescar)
    End Function
#End Region

#Region "BANCOS HELP"
    ''' <summary>
    ''' Fills tblBANCOS from [VISTA BANCOS] sorted by name and returns it. With Refrescar False it
    ''' adds the columns and also sets up the banks lookup; a second False call would add the same
    ''' columns again and fail. With True it only clears and refills the rows, so the lookup keeps
    ''' its setup.
    ''' </summary>
    Public Function CreateDataTableBANCOS(ByVal Refrescar As Boolean) As DataTable
        If Refrescar = False Then
            tblBANCOS.Columns.Add("ID_BANCO", Type.GetType("System.Int32"))
            tblBANCOS.Columns.Add("BANCO_COMPLETO", Type.GetType("System.String"))
        Else
            tblBANCOS.Rows.Clear()
        End If
        Dim strCon As String
        Dim strSQL As String
        Dim da As SqlClient.SqlDataAdapter
        Dim dst As DataSet
        Dim i As Integer
        Dim bPasoControl As Boolean


        strSQL = "Select * from [VISTA BANCOS] ORDER BY BANCO_COMPLETO"

        strCon = USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows
        Dim cn As New SqlClient.SqlConnection(strCon)
        da = New SqlClient.SqlDataAdapter(strSQL, cn)

        dst = New DataSet("consulta")

        ' bPasoControl is set but never read afterwards.
        bPasoControl = True
        Try
            Try
                cn.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableBANCOS", Err.Number, ex.Message, True, False)
            End Try
            ' When Open failed, the error has already been reported and the fill is skipped, so
            ' the table comes back with no rows.
            If cn.State = ConnectionState.Open Then
                Try
                    da.Fill(dst, "consulta")
                    ' The connection is closed as soon as Fill returns; the rows are then copied
                    ' from the DataSet without it.
                    cn.Close()
                    For i = 0 To dst.Tables("consulta").Rows.Count - 1
                        tblBANCOS.Rows.Add(CreateRow("BANCOS", dst.Tables("consulta").Rows(i)))
                    Next
                    If Refrescar = False Then
                        ' ID_BANCO is added as a hidden column so it can serve as ValueMember
                        ' while the popup shows only the bank name.
                        Dim aColumnID As DevExpress.XtraGrid.Columns.GridColumn = RepositoryItemGridLookUpEditBANCOS.View.Columns.AddField("ID_BANCO")
                        aColumnID.VisibleIndex = 0
                        aColumnID.Visible = False
                        Dim aColumn As DevExpress.XtraGrid.Columns.GridColumn = RepositoryItemGridLookUpEditBANCOS.View.Columns.AddField("BANCO_COMPLETO")
                        With aColumn
                            .VisibleIndex = 1
                            .Caption = "Banco"
                            .Width = 90
                            .OptionsColumn.AllowSize = False
                            .OptionsColumn.AllowMove = False
                            .OptionsColumn.AllowShowHide = False
                        End With

                        With RepositoryItemGridLookUpEditBANCOS
                            .DataSource = tblBANCOS
                            ' With ValueMember ID_BANCO, the grid cell stores the bank ID and
                            ' shows BANCO_COMPLETO; an empty cell shows this prompt.
                            .NullText = "[Elija un Banco]"
                            .ValueMember = "ID_BANCO"
                            .DisplayMember = "BANCO_COMPLETO"
                        End With

                    End If


                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableBANCOS", Err.Number, ex.Message, True, False)
                End Try
            End If
            cn.Dispose()
        Catch ex As Exception
            PROCESAR_ERROR("CreateDataTableBANCOS", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        Return tblBANCOS
    End Function
#End Region

#Region "TIPO CUENTAS HELP"
    ''' <summary>
    ''' Fills tblCUENTAS from [TIPO CUENTAS BANCO] sorted by TCB, following the same first-call and
    ''' refresh rules as CreateDataTableBANCOS, and sets up the account-type lookup on the first
    ''' call.
    ''' </summary>
    Public Function CreateDataTableCUENTAS(ByVal Refrescar As Boolean) As DataTable
        If Refrescar = False Then
            tblCUENTAS.Columns.Add("ID_TCB", Type.GetType("System.Int32"))
            tblCUENTAS.Columns.Add("TCB", Type.GetType("System.String"))
        Else
            tblCUENTAS.Rows.Clear()
        End If
        Dim strCon As String
        Dim strSQL As String
        Dim da As SqlClient.SqlDataAdapter
        Dim dst As DataSet
        Dim i As Integer
        Dim bPasoControl As Boolean


        strSQL = "Select * from [TIPO CUENTAS BANCO] ORDER BY TCB"

        strCon = USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows
        Dim cn As New SqlClient.SqlConnection(strCon)
        da = New SqlClient.SqlDataAdapter(strSQL, cn)

        dst = New DataSet("consulta")

        bPasoControl = True
        Try
            Try
                cn.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableCUENTAS", Err.Number, ex.Message, True, False)
            End Try
            If cn.State = ConnectionState.Open Then
                Try
                    da.Fill(dst, "consulta")
                    cn.Close()
                    For i = 0 To dst.Tables("consulta").Rows.Count - 1
                        tblCUENTAS.Rows.Add(CreateRow("TIPO CUENTAS BANCO", dst.Tables("consulta").Rows(i)))
                    Next
                    If Refrescar = False Then
                        Dim aColumnID As DevExpress.XtraGrid.Columns.GridColumn = RepositoryItemGridLookUpEditTCB.View.Columns.AddField("ID_TCB")
                        aColumnID.VisibleIndex = 0
                        aColumnID.Visible = False
                        Dim aColumn As DevExpress.XtraGrid.Columns.GridColumn = RepositoryItemGridLookUpEditTCB.View.Columns.AddField("TCB")
                        With aColumn
                            .VisibleIndex = 1
                            .Caption = "TCB"
                            .Width = 90
                            .OptionsColumn.AllowSize = False
                            .OptionsColumn.AllowMove = False
                            .OptionsColumn.AllowShowHide = False
                        End With

                        With RepositoryItemGridLookUpEditTCB
                            .DataSource = tblCUENTAS
                            .NullText = "[Elija un Tipo]"
                            .ValueMember = "ID_TCB"
                            .DisplayMember = "TCB"
                        End With

                    End If


                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableCUENTAS", Err.Number, ex.Message, True, False)
                End Try
            End If
            cn.Dispose()
        Catch ex As Exception
            PROCESAR_ERROR("CreateDataTableCUENTAS", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        Return tblCUENTAS
    End Function
#End Region

#Region "BANCO-CUENTA"
    ''' <summary>
    ''' Loads the accounts of the entity in the combo and of the current holder type into tblBC. The
    ''' columns are added only on the first call; later calls clear the rows first. On a failed open
    ''' or read the table is returned empty. Lookup columns are not configured here.
    ''' </summary>
    Public Function CreateDataTableBC(ByVal Refrescar As Boolean) As DataTable
        If Refrescar = False Then
            tblBC.Columns.Add("ID_BC", Type.GetType("System.Int32"))
            tblBC.Columns.Add("TITULAR", Type.GetType("System.String"))
            tblBC.Columns.Add("ID_BANCO", Type.GetType("System.Int32"))
            tblBC.Columns.Add("NRO_CUENTA", Type.GetType("System.String"))
            tblBC.Columns.Add("NRO_CBU", Type.GetType("System.String"))
            tblBC.Columns.Add("ID_TCB", Type.GetType("System.Int32"))
            tblBC.Columns.Add("PROPIA_B", Type.GetType("System.Boolean"))
            tblBC.Columns.Add("ID_ENTIDAD", Type.GetType("System.Int32"))
            tblBC.Columns.Add("OBSERVACIONES", Type.GetType("System.String"))
            tblBC.Columns.Add("TIPO", Type.GetType("System.String"))
        Else
            tblBC.Rows.Clear()
        End If
        Dim strCon As String
        Dim strSQL As String
        Dim da As SqlClient.SqlDataAdapter
        Dim dst As DataSet
        Dim i As Integer
        Dim bPasoControl As Boolean

        strSQL = "Select * from [BANCO-CUENTA] where ID_ENTIDAD=@ID_ENTIDAD and TIPO=@TIPO"

        strCon = USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows
        Dim cn As New SqlClient.SqlConnection(strCon)
        da = New SqlClient.SqlDataAdapter(strSQL, cn)
        ' The entity is taken straight from the combo's EditValue, so this has to run after the
        ' combo has a value; with 0 the query finds no rows.
        da.SelectCommand.Parameters.AddWithValue("@ID_ENTIDAD", GridLookUpEditENTIDADES.EditValue)
        ' A TipoTitular of Nothing is sent as an empty string, which gives no rows instead of a
        ' null parameter.
        da.SelectCommand.Parameters.AddWithValue("@TIPO", If(TipoTitular, ""))

        dst = New DataSet("consulta")

        bPasoControl = True
        Try
            Try
                cn.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableBC", Err.Number, ex.Message, True, False)
            End Try
            If cn.State = ConnectionState.Open Then
                Try
                    da.Fill(dst, "consulta")
                    cn.Close()
                    For i = 0 To dst.Tables("consulta").Rows.Count - 1
                        tblBC.Rows.Add(CreateRow("BANCO-CUENTA", dst.Tables("consulta").Rows(i)))
                    Next

                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableBC", Err.Number, ex.Message, True, False)
                End Try
            End If
            cn.Dispose()
        Catch ex As Exception
            PROCESAR_ERROR("CreateDataTableBC", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        Return tblBC
    End Function
#End Region

#Region "COMBO"
    Private Sub GridLookUpEditENTIDADES_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridLookUpEditENTIDADES.EditValueChanged
        ' No entity, ID 0 or the "N/A" entry disables the grid, so no account can be added without
        ' an owner.
        If IsNothing(GridLookUpEditENTIDADES.EditValue) = True Or CInt(GridLookUpEditENTIDADES.EditValue) = 0 Or GridLookUpEditENTIDADES.Text = "N/A" Then
            GridControlBC.Enabled = False
            IdRegistroActualCombo = 0
        Else
            IdRegistroActualCombo = GridLookUpEditENTIDADES.EditValue
            GridControlBC.Enabled = True
        End If
        ' The reload waits until Load has added tblBC's columns; an early refresh would clear and
        ' fill a table that has no columns.
        If tblBC.Columns.Count > 0 Then CreateDataTableBC(True)
    End Sub

    ''' <summary>
    ''' Adds a new company through the shared single-record dialog and then selects it in the entity
    ''' combo. Only "EMPRESAS" is handled, and it needs the TBL_ADD permission.
    ''' </summary>
    Private Sub ADD_ITEM(ByVal TablaCombo As String)
        Select Case UCase(TablaCombo)
            Case "EMPRESAS"
                'Valido Permisos
                If AUTORIZAR_PERMISO("TBL_ADD") = False Then
                    DevExpress.XtraEditors.XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                'Tabla para Agregar y Completo
                mRegistroSimple.frmCaption = "Empresas"
                mRegistroSimple.frmLabel = "Empresa"
                mRegistroSimple.frmNombreTabla = "EMPRESAS"
                mRegistroSimple.frmNombreIdRegistro = "ID_EMPRESA"
                mRegistroSimple.frmNombreRegistro = "EMPRESA"

                AgregaItem = True
                IdNexoItem = 0

                'Refresco el DataTable a utilizar con los nuevos datos
                If ValorNuevoSimple <> "" Then
                    Exit Sub
                End If
                ValorNuevoSimple = ""
                RegistroSimple.ShowDialog()

                RegistroSimple.Dispose()
                'SI CANCELO O NO AGREGO REGISTRO
                If ValorNuevoSimple = "" Then
                    Exit Sub
                End If

                'REFRESCO EL COMBO
                LLENAR_COMBO_ENTIDADES(True)

                If ValorNuevoSimple Is Nothing = False Then
                    'ID DEL NUEVO REGISTRO
                    Me.GridLookUpEditENTIDADES.EditValue = DEVOLUCION_PRIMARIA("EMPRESAS", "EMPRESA", "ID_EMPRESA", ValorNuevoSimple, True)
                End If
                ' The form caption takes the new name, and the shared value is then cleared for
                ' the next caller.
                Me.Text = ValorNuevoSimple
                ValorNuevoSimple = ""
        End Select
    End Sub

    Private Sub GridLookUpEditENTIDADES_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditENTIDADES.ButtonClick
        Select Case e.Button.Index
            ' Button 0 (the combo's own drop-down) is left to the control; button 1 adds a
            ' company.
            Case 0
            Case 1
                Call ADD_ITEM("EMPRESAS")
            Case Else
        End Select
    End Sub

    Private Sub GridLookUpEditENTIDADES_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditENTIDADES.KeyDown
        ' Keys.Add is the numeric keypad plus key.
        If e.KeyCode = Keys.Add Then
            Call ADD_ITEM("EMPRESAS")
        End If
    End Sub
#End Region

#Region "GRID BANCO-CUENTA"
    Private Sub GridViewBC_InvalidRowException(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.InvalidRowExceptionEventArgs) Handles GridViewBC.InvalidRowException
        ' Stops the grid's own error dialog after an invalid row; ValidateRow has already shown
        ' its column error or message box.
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.NoAction
    End Sub
    Private Sub GridViewBC_InitNewRow(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.InitNewRowEventArgs) Handles GridViewBC.InitNewRow
        Dim GridView As DevExpress.XtraGrid.Views.Grid.GridView = sender
    End Sub

    Private Sub GridViewBC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewBC.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                'SUPR = ELIMINAR FILA ACTUAL
                ELIMINAR_FILA_ACTUAL()
            Case Else
        End Select
    End Sub

    Private Sub GridViewBC_ValidatingEditor(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles GridViewBC.ValidatingEditor

        Dim DetailView As DevExpress.XtraGrid.Views.Grid.GridView = sender
        ' Removes any column error left by a failed ValidateRow as soon as a cell editor is
        ' validated again.
        DetailView.ClearColumnErrors()
        Dim FocusedColumn As String = DetailView.FocusedColumn.FieldName.ToUpper

        Select Case FocusedColumn
            Case "ID_BANCO"
            Case "NRO_CUENTA"
        End Select
    End Sub

    ''' <summary>
    ''' Checks the grid row and saves it. The holder, bank, CBU and account type are required, in
    ''' that order, and only the first missing one is marked. A new row is inserted and an existing
    ''' one updated. On any failure the row stays invalid and open for editing.
    ''' </summary>
    Private Sub GridViewBC_ValidateRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) Handles GridViewBC.ValidateRow
        Dim DetailView As DevExpress.XtraGrid.Views.Grid.GridView = sender
        DetailView.ClearColumnErrors()
        Dim tmpPROPIA_B As Integer
        Dim CantRegistros As Integer


        '1ER CONTROL.- TITULAR
        If e.Row("TITULAR").ToString = Nothing Then
            DetailView.SetColumnError(DetailView.Columns("TITULAR"), "Debe ingresar al menos un titular.")
            e.Valid = False
            Exit Sub
        End If

        '2DO CONTROL.- BANCO
        If e.Row("ID_BANCO").ToString = Nothing Then
            DetailView.SetColumnError(DetailView.Columns("ID_BANCO"), "Debe ingresar al menos un banco.")
            e.Valid = False
            Exit Sub
        End If

        '3ER CONTROL.- CBU
        If e.Row("NRO_CBU").ToString = Nothing Then
            DetailView.SetColumnError(DetailView.Columns("NRO_CBU"), "El número de CBU es obligatorio.")
            e.Valid = False
            Exit Sub
        End If

        '4TO CONTROL.- TIPO DE CUENTA
        If e.Row("ID_TCB").ToString = Nothing Then
            DetailView.SetColumnError(DetailView.Columns("ID_TCB"), "Especifíque el tipo de cuenta bancaria.")
            e.Valid = False
            Exit Sub
        End If

        ' For own accounts (TipoTitular "U") every account is stored as the owner's own.
        If TipoTitular = "U" Then
            e.Row("PROPIA_B") = 1
        End If
        '6TO CONTROL.- PROPIA
        Select Case e.Row("PROPIA_B").ToString.ToUpper
            Case ""
                tmpPROPIA_B = 0
            Case "FALSE", "FALSO"
                tmpPROPIA_B = 0
            Case "TRUE", "VERDADERO"
                tmpPROPIA_B = 1
        End Select
        ' The row is always tied to the entity selected now, whatever it held before.
        e.Row("ID_ENTIDAD") = GridLookUpEditENTIDADES.EditValue
        If e.Row("OBSERVACIONES").ToString = Nothing Then e.Row("OBSERVACIONES") = "(Sin detallar)"
        '5TO CONTROL.- existencia del CBU tanto en proveedor como en cliente
        ' A stored row counts itself only while its stored bank and CBU are still the ones entered.
        If DetailView.IsNewItemRow(DetailView.FocusedRowHandle) Then CantRegistros = 0 Else CantRegistros = CONSULTAR_CBU("Select count(*) from [BANCO-CUENTA] WHERE ID_BC=@ID_BC and ID_ENTIDAD=@ID_ENTIDAD and ID_BANCO=@ID_BANCO and NRO_CBU=@NRO_CBU AND TIPO=@TIPO", e.Row)
        ' The duplicate rule: the number of stored rows with this entity, bank, CBU and type may
        ' not exceed CantRegistros. Example: stored row 5 saved unchanged gives 1 against 1 and
        ' passes; row 5 changed to the bank and CBU of row 7 gives 1 against 0; a new row with an
        ' existing pair gives 1 against 0. Both of these are rejected.
        If CANTIDAD_REGISTROS("Select ID_ENTIDAD,ID_BANCO,TIPO,NRO_CBU from [BANCO-CUENTA] WHERE ID_ENTIDAD=" & GridLookUpEditENTIDADES.EditValue & " and ID_BANCO=" & e.Row("ID_BANCO").ToString & " and NRO_CBU='" & Replace(e.Row("NRO_CBU").ToString, "'", "''") & "' AND TIPO='" & TipoTitular & "'") > CantRegistros Then
            DevExpress.XtraEditors.XtraMessageBox.Show("El número de CBU y Banco respectivamente ya se encuentran ingresados, debe verificar dicha información.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Valid = False
            Exit Sub
        End If
        '*******************************************************************************************************************************************
        If e.RowHandle < 0 Then
            Try
                If Not EJECUTAR_SQL("insert into [BANCO-CUENTA] (TITULAR,ID_BANCO,NRO_CUENTA,NRO_CBU,ID_TCB,PROPIA_B,ID_ENTIDAD,OBSERVACIONES,TIPO) values ( '" & Replace(e.Row("TITULAR").ToString, "'", "''") & "'," & e.Row("ID_BANCO").ToString & ",'" & Replace(e.Row("NRO_CUENTA").ToString, "'", "''") & "','" & Replace(e.Row("NRO_CBU").ToString, "'", "''") & "'," & e.Row("ID_TCB").ToString & "," & tmpPROPIA_B & "," & e.Row("ID_ENTIDAD").ToString & ",'" & Replace(e.Row("OBSERVACIONES").ToString, "'", "''") & "','" & TipoTitular & "')") Then : DevExpress.XtraEditors.XtraMessageBox.Show("No se pudo guardar el registro.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error) : e.Valid = False : Exit Sub : End If
                ' The ID made by the database is read back as the highest ID_BC with the same
                ' entity, bank, CBU and type. Later edits and deletes of this grid row need it to
                ' find their record.
                e.Row("ID_BC") = CInt(CONSULTAR_CBU("Select TOP 1 ID_BC from [BANCO-CUENTA] WHERE ID_ENTIDAD=@ID_ENTIDAD and ID_BANCO=@ID_BANCO and NRO_CBU=@NRO_CBU AND TIPO=@TIPO ORDER BY ID_BC DESC", e.Row))
            Catch ex As Exception
                ' Errors thrown by the INSERT or the ID read-back are rethrown with their full
                ' text rather than reported through the row's error state.
                Throw New Exception("system row: " + ex.ToString())
            End Try
        End If
        If e.RowHandle > -1 Then
            Try
                ' The update is keyed on the row's ID_BC and rewrites every column, including the
                ' entity and type of the current screen.
                If Not EJECUTAR_SQL("update [BANCO-CUENTA] set TITULAR='" & Replace(e.Row("TITULAR").ToString, "'", "''") & "',ID_BANCO=" & e.Row("ID_BANCO").ToString & ",NRO_CUENTA='" & Replace(e.Row("NRO_CUENTA").ToString, "'", "''") & "',NRO_CBU='" & Replace(e.Row("NRO_CBU").ToString, "'", "''") & "',ID_TCB=" & e.Row("ID_TCB").ToString & ",PROPIA_B=" & tmpPROPIA_B & ",ID_ENTIDAD=" & e.Row("ID_ENTIDAD").ToString & ",OBSERVACIONES='" & Replace(e.Row("OBSERVACIONES").ToString, "'", "''") & "',TIPO='" & TipoTitular & "' WHERE ID_BC=" & e.Row("ID_BC").ToString) Then : DevExpress.XtraEditors.XtraMessageBox.Show("No se pudo guardar el registro.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error) : e.Valid = False : Exit Sub : End If
            Catch ex As Exception
                Throw New Exception("Update error :" + ex.ToString())
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Runs Consulta with the row's ID_BC, entity, bank and CBU and the holder type as parameters
    ''' and gives its first value.
    ''' </summary>
    Private Function CONSULTAR_CBU(ByVal Consulta As String, ByVal Fila As Object) As Object
        Using cn As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
            Dim cm As New SqlClient.SqlCommand(Consulta, cn)
            ' The same five parameters go with every query; a query that does not name one of
            ' them, such as the insert read-back without @ID_BC, just ignores it.
            cm.Parameters.AddWithValue("@ID_BC", Fila("ID_BC"))
            cm.Parameters.AddWithValue("@ID_ENTIDAD", Fila("ID_ENTIDAD"))
            cm.Parameters.AddWithValue("@ID_BANCO", Fila("ID_BANCO"))
            ' The CBU is passed as text, matching how the INSERT and UPDATE store it.
            cm.Parameters.AddWithValue("@NRO_CBU", Fila("NRO_CBU").ToString)
            cm.Parameters.AddWithValue("@TIPO", If(TipoTitular, ""))
            cn.Open()
            ' ExecuteScalar gives the first column of the first row, or Nothing when no row
            ' matches; Using closes the connection even when returning from inside it.
            Return cm.ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' Deletes the focused stored account after the user confirms. Group rows and the new-item row
    ''' are skipped. The grid row is removed only when the database DELETE reports success.
    ''' </summary>
    Public Sub ELIMINAR_FILA_ACTUAL()
        Dim currentView As DevExpress.XtraGrid.Views.Grid.GridView
        currentView = GridControlBC.FocusedView

        If currentView.FocusedRowHandle < 0 Then Exit Sub
        If currentView.IsNewItemRow(currentView.FocusedRowHandle) = True Then
            Exit Sub
        End If
        If DevExpress.XtraEditors.XtraMessageBox.Show("Desea eliminar el registro con CBU [ " & currentView.GetRowCellValue(currentView.FocusedRowHandle, "NRO_CBU") & " ] ?", "Eliminación", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Cancel Then Exit Sub
        ' Deleting from the database first means a failed DELETE leaves the row visible, so the
        ' grid never shows less than what is stored.
        If Not ELIMINAR_REGISTRO_GENERAL("DELETE from [BANCO-CUENTA] where ID_BC=" & currentView.GetRowCellValue(currentView.FocusedRowHandle, "ID_BC")) Then : DevExpress.XtraEditors.XtraMessageBox.Show("No se pudo eliminar el registro.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error) : Else : currentView.DeleteRow(currentView.FocusedRowHandle) : currentView.LayoutChanged()
        End If
    End Sub


    ''' <summary>
    ''' Chooses the entity source and label by TipoTitular: "P" suppliers, "C" clients, "U" own
    ''' companies. "T" or any other value leaves the combo unfilled and the label unchanged.
    ''' </summary>
    Private Sub LLENAR_COMBO_ENTIDADES(ByVal Refrescar As Boolean)
        Select Case TipoTitular
            Case "P"
                lblEntidad.Text = "Proveedor"
                CreateDataTableENTIDADESPROVEEDOR(Refrescar)
            Case "C"
                lblEntidad.Text = "Cliente"
                CreateDataTableENTIDADESCLIENTE(Refrescar)
            Case "T"

            Case "U"
                lblEntidad.Text = "Cuenta Propia"
                CreateDataTableEMPRESAS(Refrescar)
        End Select
    End Sub
    Public Function CreateDataTableENTIDADESCLIENTE(ByVal Refrescar As Boolean) As DataTable
        Return CARGAR_COMBOBOX(tblENTIDADES, GridLookUpEditENTIDADES, "VISTA ENTIDADES CLIENTE", "ID_ENTIDAD", "ENTIDAD_COMPLETA", "Entidades Activas", mbAddNewFlag, Refrescar)
    End Function
    Public Function CreateDataTableENTIDADESPROVEEDOR(ByVal Refrescar As Boolean) As DataTable
        Return CARGAR_COMBOBOX(tblENTIDADES, GridLookUpEditENTIDADES, "VISTA ENTIDADES PROVEEDOR", "ID_ENTIDAD", "ENTIDAD_COMPLETA", "Entidades Activas", mbAddNewFlag, Refrescar)
    End Function

    Private Sub RepositoryItemGridLookUpEditBANCOS_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemGridLookUpEditBANCOS.ButtonClick
        Select Case e.Button.Index
            ' Button 1 opens the bank maintenance form in add mode. ModoAddSimple is reset
            ' afterwards so later uses of that form open in their normal mode.
            Case 1
                AgregaItem = True
                IdNexoItem = 0
                ValorNuevoSimple = ""
                ModoAddSimple = True
                AbmBancos.ShowDialog()
                AbmBancos.Dispose()
                ModoAddSimple = False

                ' An empty ValorNuevoSimple means no bank was added, so the lookup is not
                ' reloaded.
                If ValorNuevoSimple = "" Then
                    Exit Sub
                End If
                System.Windows.Forms.Application.DoEvents()
                PantallaPrincipal.Cursor = Cursors.WaitCursor
                ' Reloads the bank list with Refrescar True, which refills the existing table
                ' without adding its columns or lookup setup again.
                CreateDataTableBANCOS(True)
                PantallaPrincipal.Cursor = Cursors.Default

                If ValorNuevoSimple Is Nothing = False Then
                    ' The returned value goes into the cell editor still open in the grid, if
                    ' there is one, and the shared value is then cleared.
                    If GridViewBC.ActiveEditor IsNot Nothing Then GridViewBC.ActiveEditor.EditValue = ValorNuevoSimple
                End If
                ValorNuevoSimple = ""

        End Select
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Buttons are matched by caption text, so a renamed caption stops the exit button working.
        Select Case e.Button.Caption
            Case "(F12) Salir"
                CERRAR()
            Case Else
        End Select
    End Sub

    Private Sub CERRAR()
        ' Raises the flag first so FormClosing lets this close go through.
        m_cancelar = True
        Me.Close()
    End Sub
#End Region

End Class
