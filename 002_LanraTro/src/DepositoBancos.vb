Imports DevExpress.XtraEditors

Public Class DepositoBancos

    ''' <summary>
    ''' Supplies the server date for the deposit-date presets, the cash-date checks and the bank
    ''' movement dates, and is set to Nothing once the form really closes.
    ''' </summary>
    Dim FG As New KRN_FuncionesGenerales.FuncionesGenerales
    ''' <summary>
    ''' Backs GridLookUpEditBP; its value member ID_BC becomes the account id that GENERAR_DEPOSITO
    ''' writes to the header and to the bank movements.
    ''' </summary>
    Dim tblBP As New DataTable("BANCOS PROPIOS")
    Dim tblCC As New DataTable("CC")

    ''' <summary>
    ''' Backs the value-type lookup inside the grid; the Efectivo-only filter in CreateDataTableTPE
    ''' decides which rows it holds.
    ''' </summary>
    Dim tblTipopagoEntidad As New DataTable("TIPOS PAGO ENTIDAD")
    ''' <summary>
    ''' Mirrors this user's rows in [DEPOSITO-ITEMS] and is the grid's data source; it is reloaded
    ''' from the database after every add, edit or delete.
    ''' </summary>
    Dim tblValores As New DataTable("VALORES")

    ''' <summary>
    ''' Stays False until CERRAR sets it; while False, FormClosing refuses any close the user
    ''' starts, so the form can only be left through F12 or the Salir button.
    ''' </summary>
    Dim m_cancelar As Boolean = False
    ''' <summary>
    ''' Passing Refrescar=False on the first call and True afterwards is handed to the shared combo
    ''' loader, which fills tblBP and binds it to the lookup with ID_BC as value and BANCO_COMPLETO
    ''' as display text.
    ''' </summary>
    Public Function CreateDataTableBP(ByVal Refrescar As Boolean) As DataTable
        CreateDataTableBP = KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblBP, GridLookUpEditBP, "VISTA BANCO-CUENTA-PROPIAS", "ID_BC", "BANCO_COMPLETO", "Banco - Cuentas Propias", True, Refrescar)
    End Function
    Public Function CreateDataTableCC(ByVal Refrescar As Boolean) As DataTable
        CreateDataTableCC = KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblCC, GridLookUpEditCC, "CENTRO COSTO", "ID_CC", "CC", "Centro de Costo", True, Refrescar)
    End Function

    ''' <summary>
    ''' The deposit date is the server date plus one day per 24 hours, so a server day D with "72
    ''' Horas" gives D+3; the date editor stays hidden unless "Manual" is chosen.
    ''' </summary>
    Private Sub txtIntervalo_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIntervalo.SelectedValueChanged
        LabelControl4.Visible = False
        txtFechaDeposito.Visible = False
        Select Case txtIntervalo.Text
            Case "Hoy"
                txtFechaDeposito.EditValue = FG.DEVOLVER_FECHA_SERVER(False)
            Case "24 Horas"
                txtFechaDeposito.EditValue = DateAdd(DateInterval.Day, 1, FG.DEVOLVER_FECHA_SERVER(False))
            Case "48 Horas"
                txtFechaDeposito.EditValue = DateAdd(DateInterval.Day, 2, FG.DEVOLVER_FECHA_SERVER(False))
            Case "72 Horas"
                txtFechaDeposito.EditValue = DateAdd(DateInterval.Day, 3, FG.DEVOLVER_FECHA_SERVER(False))
            Case "96 Horas"
                txtFechaDeposito.EditValue = DateAdd(DateInterval.Day, 4, FG.DEVOLVER_FECHA_SERVER(False))
            Case "120 Horas"
                txtFechaDeposito.EditValue = DateAdd(DateInterval.Day, 5, FG.DEVOLVER_FECHA_SERVER(False))
            ' Manual starts from today's server date and shows the editor and its label with
            ' focus, so the user can type a different date.
            Case "Manual"
                txtFechaDeposito.EditValue = FG.DEVOLVER_FECHA_SERVER(False)
                LabelControl4.Visible = True
                txtFechaDeposito.Visible = True
                txtFechaDeposito.Select()
        End Select
    End Sub
    ''' <summary>
    ''' Closes started by the user are cancelled unless CERRAR set m_cancelar; closes for any other
    ''' reason go through, and FG is released only when the close is not cancelled.
    ''' </summary>
    Private Sub DepositoBancos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If m_cancelar = False AndAlso e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
        If e.Cancel = False Then FG = Nothing
    End Sub
    ''' <summary>
    ''' Turns a query row into an array in the same column order that CreateDataTableTPE and
    ''' CreateDataTableVALORES declare, so Rows.Add lines the values up; any other table name leaves
    ''' the result Nothing.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As System.Data.DataRow) As Object()
        Select Case Tabla
            Case "TIPOS VALORES DEPOSITO"
                CreateRow = New Object() {dr.Item("ID_TD"), dr.Item("TD")}
            Case "VALORES"
                CreateRow = New Object() {dr.Item("ID_RV"), dr.Item("ID_TD"), dr.Item("DETALLE"), dr.Item("IMPORTE"), dr.Item("ID_USUARIO"), dr.Item("ID_COMPROBANTE")}
        End Select
    End Function

    ''' <summary>
    ''' F11 saves and closes, F12 discards and closes; this mirrors the two BOTONERA buttons.
    ''' </summary>
    Private Sub DepositoBancos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11
                GUARDAR()
            Case Keys.F12
                CERRAR()
        End Select
    End Sub

    ''' <summary>
    ''' The order matters: pending items for this user are deleted first, so the grid that
    ''' CreateDataTableVALORES loads starts empty, and the value-type lookup must be bound before
    ''' SeleccionValor is attached to its EditValueChanged.
    ''' </summary>
    Private Sub DepositoBancos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With EnNegro False, CreateDataTableTPE offers every value type, not only 'Efectivo'.
        EnNegro = False
        If EJECUTAR_SQL("Delete from [DEPOSITO-ITEMS] where ID_USUARIO=" & IdUsuarioActivo) = False Then : Stop : End If
        CreateDataTableBP(False) : CreateDataTableCC(False)
        GridControlVALORES.DataSource = CreateDataTableVALORES(False)
        RepositoryItemGridLookUpEditTPE.DataSource = CreateDataTableTPE(False)
        AddHandler RepositoryItemGridLookUpEditTPE.EditValueChanged, AddressOf SeleccionValor
        ' Entry date and deposit date both start at the server date; the "Hoy" interval keeps the
        ' deposit date hidden until Manual is chosen.
        txtFecha.EditValue = FG.DEVOLVER_FECHA_SERVER(False)
        txtFechaDeposito.EditValue = FG.DEVOLVER_FECHA_SERVER(False)
        txtIntervalo.Text = "Hoy"
        GridLookUpEditBP.Select()
    End Sub
    ''' <summary>
    ''' With Refrescar=False it adds the columns and configures the lookup's grid columns, so it
    ''' must run exactly once that way; calling it again with False would try to add ID_TD and TD a
    ''' second time. Later calls with True only clear and refill the rows.
    ''' </summary>
    Public Function CreateDataTableTPE(ByVal Refrescar As Boolean) As DataTable
        If Refrescar = False Then
            tblTipopagoEntidad.Columns.Add("ID_TD", GetType(Integer))
            tblTipopagoEntidad.Columns.Add("TD", GetType(String))
        Else
            tblTipopagoEntidad.Rows.Clear()
        End If
        Dim sql As String
        ' When EnNegro is True the list shrinks to the type whose name is exactly 'Efectivo';
        ' otherwise all types are listed, ordered by name.
        If EnNegro = True Then
            sql = "Select * from [TIPOS VALORES DEPOSITO] WHERE TD='Efectivo' ORDER BY TD"
        Else
            sql = "Select * from [TIPOS VALORES DEPOSITO] ORDER BY TD"
        End If
        Dim miConexion As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Dim miAdaptador As New SqlClient.SqlDataAdapter(sql, miConexion)
        Dim miDS As New DataSet("consulta")
        Try
            ' A failed Open is reported but not rethrown; the State check below then skips the
            ' fill, and the method returns the table as it stood (empty after a refresh).
            Try
                miConexion.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableTPE", Err.Number, ex.Message, True, False)
            End Try
            If miConexion.State = ConnectionState.Open Then
                Try
                    miAdaptador.Fill(miDS, "consulta")
                    miConexion.Close()
                    Dim i As Integer
                    ' Each result row goes through CreateRow so only ID_TD and TD are copied, in
                    ' the column order declared above.
                    For i = 0 To miDS.Tables("consulta").Rows.Count - 1
                        tblTipopagoEntidad.Rows.Add(CreateRow("TIPOS VALORES DEPOSITO", miDS.Tables("consulta").Rows(i)))
                    Next
                    ' Only the first load hides the ID column, shows TD under the caption "Tipo de
                    ' Valor" and sets the null text and the value/display members; a refresh keeps
                    ' the existing setup.
                    If Refrescar = False Then
                        Dim gridColumn11 As DevExpress.XtraGrid.Columns.GridColumn = RepositoryItemGridLookUpEditTPE.View.Columns.AddField("ID_TD")
                        gridColumn11.VisibleIndex = 0 : gridColumn11.Visible = False
                        Dim gridColumn12 As DevExpress.XtraGrid.Columns.GridColumn = RepositoryItemGridLookUpEditTPE.View.Columns.AddField("TD")
                        With gridColumn12
                            .VisibleIndex = 1 : .Caption = "Tipo de Valor" : .Width = 90
                            .OptionsColumn.AllowSize = False : .OptionsColumn.AllowMove = False : .OptionsColumn.AllowShowHide = False
                        End With
                        With RepositoryItemGridLookUpEditTPE
                            .DataSource = tblTipopagoEntidad
                            .NullText = "[Elija un Tipo]"
                            .ValueMember = "ID_TD" : .DisplayMember = "TD"
                        End With
                    End If
                Catch Exp As Exception
                    PROCESAR_ERROR("CreateDataTableTPE", Err.Number, Exp.Message, True, False)
                End Try
            End If
            miConexion.Dispose()
        Catch
            PROCESAR_ERROR("CreateDataTableTPE", Err.Number, Err.Description, True, False) : Err.Clear()
        End Try
        Return tblTipopagoEntidad
    End Function
    ''' <summary>
    ''' Same load pattern as CreateDataTableTPE: columns on the first call only, row clear on later
    ''' calls. Rows come from [DEPOSITO-ITEMS] filtered to the active user, so items pending for
    ''' other users never appear here.
    ''' </summary>
    Public Function CreateDataTableVALORES(ByVal Refrescar As Boolean) As DataTable
        If Refrescar = False Then
            tblValores.Columns.Add("ID_RV", GetType(Integer))
            tblValores.Columns.Add("ID_TD", GetType(Integer))
            tblValores.Columns.Add("DETALLE", GetType(String))
            tblValores.Columns.Add("IMPORTE", GetType(Double))
            tblValores.Columns.Add("ID_USUARIO", GetType(Integer))
            tblValores.Columns.Add("ID_COMPROBANTE", GetType(Integer))
        Else
            tblValores.Rows.Clear()
        End If
        ' The filter is the active user's id, which is also the key that Load and CERRAR delete
        ' by.
        Dim sql As String = "Select * from [DEPOSITO-ITEMS] WHERE ID_USUARIO=" & IdUsuarioActivo
        Dim miConexion As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Dim miAdaptador As New SqlClient.SqlDataAdapter(sql, miConexion)
        Dim miDS As New DataSet("consulta")
        Try
            Try
                miConexion.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableVALORES", Err.Number, ex.Message, True, False)
            End Try
            If miConexion.State = ConnectionState.Open Then
                Try
                    miAdaptador.Fill(miDS, "consulta")
                    miConexion.Close()
                    Dim i As Integer
                    For i = 0 To miDS.Tables("consulta").Rows.Count - 1
                        tblValores.Rows.Add(CreateRow("VALORES", miDS.Tables("consulta").Rows(i)))
                    Next
                Catch Exp As Exception
                    PROCESAR_ERROR("CreateDataTableVALORES", Err.Number, Exp.Message, True, False)
                End Try
            End If
            miConexion.Dispose()
        Catch
            PROCESAR_ERROR("CreateDataTableVALORES", Err.Number, Err.Description, True, False) : Err.Clear()
        End Try
        Return tblValores
    End Function
    ''' <summary>
    ''' Remaining balance is the deposit amount in txtImporte minus every IMPORTE in the grid; for
    ''' an amount of 1000 with rows of 300 and 450 it returns 250. A zero or negative result means
    ''' the items already cover the deposit.
    ''' </summary>
    Public Function SALDO_DEPOSITO() As Double
        ' txtImporte.Text is converted to Double implicitly, so text that is not a number, such as
        ' an empty box, raises a conversion error here.
        Dim Saldo As Double = txtImporte.Text
        Dim i As Integer
        For i = 0 To GridViewValores.RowCount - 1
            Saldo = Saldo - GridViewValores.GetRowCellValue(i, "IMPORTE")
        Next
        Return Saldo
    End Function

    ''' <summary>
    ''' Delete asks for confirmation and ignores the new-item row; the database row goes first, and
    ''' only when that succeeds is the grid row removed and the table reloaded from
    ''' [DEPOSITO-ITEMS].
    ''' </summary>
    Private Sub GridControlVALORES_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridControlVALORES.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                If XtraMessageBox.Show("Desea eliminar el valor seleccionado ?", "Eliminación", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                    If GridViewValores.IsNewItemRow(GridViewValores.FocusedRowHandle) = False Then
                        ' The row is located by its ID_RV; if the delete fails, the grid is left
                        ' untouched.
                        If ELIMINAR_REGISTRO_GENERAL("DELETE from [DEPOSITO-ITEMS] where [ID_RV]=" & GridViewValores.GetRowCellValue(GridViewValores.FocusedRowHandle, "ID_RV")) = False Then Exit Sub
                        GridViewValores.DeleteRow(GridViewValores.FocusedRowHandle) : GridViewValores.LayoutChanged()
                        CreateDataTableVALORES(True)
                    End If
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Runs whenever a value type is picked in the grid's lookup; it checks the balance, records
    ''' the chosen type in IdTD and opens the dialog that matches the type, after which the grid is
    ''' reloaded.
    ''' </summary>
    Private Sub SeleccionValor(ByVal sender As Object, ByVal e As System.EventArgs)
        ' With nothing left to deposit, for example an amount of 1000 already covered by a 1000
        ' row, the focused row is removed and no dialog opens.
        If SALDO_DEPOSITO() <= 0 Then
            If XtraMessageBox.Show("No se puede Incorporar un nuevo Valor, dado que el Importe excedería el Total del Depósito.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                GridViewValores.DeleteRow(GridViewValores.FocusedRowHandle)
                Exit Sub
            End If
        End If
        Dim GLUTD As DevExpress.XtraEditors.GridLookUpEdit = CType(sender, DevExpress.XtraEditors.GridLookUpEdit)
        ' The type id is looked up from the displayed name and kept in the shared IdTD.
        IdTD = DEVOLUCION_PRIMARIA("TIPOS VALORES DEPOSITO", "TD", "ID_TD", GLUTD.Text, True)
        Select Case GLUTD.Text
            Case "Efectivo Caja Diaria"  'Efectivo Caja Diaria
                ' Cash cannot be deposited with a date later than today's server date; focus goes
                ' back to the date editor and no dialog opens.
                If txtFechaDeposito.Text > FG.DEVOLVER_FECHA_SERVER(False) Then
                    If XtraMessageBox.Show("La fecha de depósito en efectivo NO puede ser mayor a la fecha actual.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                        txtFechaDeposito.Select()
                        Exit Sub
                    End If
                End If
                ' A new-item row opens the cash dialog in add mode; an existing row opens it in
                ' edit mode, with IdRegistroActual holding that row's ID_RV.
                If GridViewValores.IsNewItemRow(GridViewValores.FocusedRowHandle) Then
                    ModoAddSimple = True
                Else
                    ModoAddSimple = False : IdRegistroActual = GridViewValores.GetFocusedRowCellValue("ID_RV")
                End If
                ' After the modal dialog closes it is disposed and the grid reloads from
                ' [DEPOSITO-ITEMS], picking up whatever the dialog stored.
                DepositoEfectivo.ShowDialog() : DepositoEfectivo.Dispose() : CreateDataTableVALORES(True)
            ' Same checks and flow as "Efectivo Caja Diaria"; the two differ only when the deposit
            ' is generated.
            Case "Efectivo Caja" 'Efectivo Caja
                If txtFechaDeposito.Text > FG.DEVOLVER_FECHA_SERVER(False) Then
                    If XtraMessageBox.Show("La fecha de depósito en efectivo NO puede ser mayor a la fecha actual.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                        txtFechaDeposito.Select()
                        Exit Sub
                    End If
                End If
                If GridViewValores.IsNewItemRow(GridViewValores.FocusedRowHandle) Then
                    ModoAddSimple = True
                Else
                    ModoAddSimple = False : IdRegistroActual = GridViewValores.GetFocusedRowCellValue("ID_RV")
                End If
                DepositoEfectivo.ShowDialog() : DepositoEfectivo.Dispose() : CreateDataTableVALORES(True)
            ' Cheque types skip the date check and the add/edit flag and go straight to their
            ' selection dialogs, then reload the grid.
            Case "Cheque Tercero"  'Cheque Tercero
                ConsultaChequesTerceros.ShowDialog() : ConsultaChequesTerceros.Dispose() : CreateDataTableVALORES(True)
            Case "Cheque Propio"  'Cheque Propio
                ConsultaChequesPropios.ShowDialog() : ConsultaChequesPropios.Dispose() : CreateDataTableVALORES(True)
        End Select
    End Sub


    ''' <summary>
    ''' Cancels in-grid editing when the balance is used up, and also for any row whose IMPORTE is
    ''' already above zero, so amounts change only through the dialogs and the Delete key.
    ''' </summary>
    Private Sub GridViewValores_ShowingEditor(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridViewValores.ShowingEditor
        If SALDO_DEPOSITO() <= 0 Then
            If XtraMessageBox.Show("No se puede Incorporar un nuevo Valor, dado que el Importe excedería el Total del Depósito.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                e.Cancel = True : Exit Sub
            End If
        End If
        If CDbl(GridViewValores.GetRowCellValue(GridViewValores.FocusedRowHandle, "IMPORTE")) > 0 Then e.Cancel = True
    End Sub
    ''' <summary>
    ''' Validates the form, writes cash and bank movements for cash rows, inserts the [MOV] header
    ''' and its [DET MOV] lines, then updates cheque records. It returns False at the first failing
    ''' step and True only when every step succeeds.
    ''' </summary>
    Private Function GENERAR_DEPOSITO() As Boolean
        ' The checks run in order: amount above zero, account chosen, receipt number entered, and
        ' grid total equal to the amount. Each failure shows a warning, focuses the field and
        ' returns False.
        If txtImporte.Text <= 0 Then
            If XtraMessageBox.Show("Debe ingresar un importe para realizar un Depósito.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                txtImporte.Select()
                Return False
            End If
        End If
        ' An empty text or one starting with "[" is treated as no account, matching the bracketed
        ' null text these lookups show.
        If GridLookUpEditBP.Text = "" Or GridLookUpEditBP.Text.StartsWith("[") = True Then
            If XtraMessageBox.Show("No se ha Ingresado la Cuenta Bancaria del Depósito.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                GridViewValores.DeleteRow(GridViewValores.FocusedRowHandle)
                GridViewValores.CancelUpdateCurrentRow()
                GridLookUpEditBP.Select()
                Return False
            End If
        End If
        If txtComprobante.Text = "" Then
            If XtraMessageBox.Show("Falta ingresar el Número del Comprobante, verifique la Carga del Comprobante y Reintente la Actualización.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                GridViewValores.CancelUpdateCurrentRow()
                txtComprobante.Select()
                Return False
            End If
        End If
        ' The grid's IMPORTE footer summary must equal the deposit amount exactly; 1000 against a
        ' footer of 999.99 is rejected.
        If CDbl(GridViewValores.Columns("IMPORTE").SummaryText) <> CDbl(txtImporte.Text) Then
            If XtraMessageBox.Show("El importe de Origen no coincide con el importe Destino, verifique la Carga del Comprobante y Reintente la Actualización.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                txtImporte.Select()
                Return False
            End If
        End If

        ' The currency name passed to the cash and bank movement calls is looked up once, before
        ' the loop.
        Dim nombremon As String = DEVOLUCION_PRIMARIA("MONEDAS", "NOMBRE", "ID_MONEDA", "1-" & "Pesos", True)
        GridViewValores.CancelUpdateCurrentRow()
        Dim i As Integer
        ' The last cash and bank movements before this deposit's, for a header that fails below.
        Dim UltimaCaja As Integer = DEVOLUCION_PRIMARIA_PARAMETROS("Select COALESCE(MAX(ID_MC),0) from [MOV CAJAS]")
        Dim UltimoBanco As Integer = DEVOLUCION_PRIMARIA_PARAMETROS("Select COALESCE(MAX(ID_CB),0) from [CTACTE BANCOS]")
        ' Walks the grid rows up to RowCount - 2, so the last row the view reports is not
        ' processed here; only the two cash types produce movements in this loop.
        For i = 0 To GridViewValores.RowCount - 2
            Dim nro As String
            Dim codcuenta As String
            Dim codbanc As String
            Dim idbanc As String

            ' The type name is resolved from ID_TD so the Select Case can branch on the same names
            ' SeleccionValor uses.
            Dim TipoValor As String = DEVOLUCION_PRIMARIA("TIPOS VALORES DEPOSITO", "ID_TD", "TD", GridViewValores.GetRowCellValue(i, "ID_TD"), False)
            Select Case TipoValor
                Case "Efectivo Caja Diaria"  'Efectivo Caja Diaria
                    Try
                        ' A failed cash movement only warns, and processing continues to the bank
                        ' entry for the same row.
                        If KRN_Cajas.MOVIMIENTO_CAJA(DEVOLUCION_PRIMARIA("CUENTAS CAJA", "CC", "ID_CC", "Deposito Efectivo", True), IdSucursalActiva, IdUsuarioActivo, "Depósito Efectivo $, " & Replace(GridLookUpEditBP.Text, "'", "''") & " ,Comp. " & Replace(txtComprobante.Text, "'", "''") & " ," & Replace(txtComentario.Text, "'", "''"), False, GridViewValores.GetRowCellValue(i, "IMPORTE"), nombremon, 1, "EFECTIVO", "", "01/01/1980", "1") = False Then
                            If XtraMessageBox.Show("Hubo al menos un error al realizar el movimiento en caja, contactese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                            End If
                        End If
                        ' The account's EditValue is its ID_BC, which is used to read the type,
                        ' CBU number and bank from the account view.
                        codcuenta = GridLookUpEditBP.EditValue
                        idbanc = DEVOLUCION_PRIMARIA("VISTA BANCO-CUENTA-PROPIAS", "ID_BC", "ID_TCB", codcuenta, False)
                        nro = DEVOLUCION_PRIMARIA("VISTA BANCO-CUENTA-PROPIAS", "ID_BC", "NRO_CBU", codcuenta, False)
                        codbanc = DEVOLUCION_PRIMARIA("VISTA BANCO-CUENTA-PROPIAS", "ID_BC", "ID_BANCO", codcuenta, False)
                        ' The bank entry is dated with the server date, not txtFecha; a failure
                        ' returns False, and movements already written for earlier rows stay in
                        ' place.
                        If INGRESAR_MOVIMIENTO_BANCOS(FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False)), CInt(codcuenta), CInt(idbanc), CStr(nro), "Depósito EF.$ ," & Replace(GridLookUpEditBP.Text, "'", "''") & " ,Comp. " & Replace(txtComprobante.Text, "'", "''") & " ," & Replace(txtComentario.Text, "'", "''"), True, nombremon, 1, GridViewValores.GetRowCellValue(i, "IMPORTE"), "(Sin Detallar)") = False Then Return False
                    Catch ex As Exception
                        PROCESAR_ERROR("GENERAR_DEPOSITO", Err.Number, ex.Message, True, False)
                        Return False
                    End Try
                ' Same steps as the branch above, but an exception here returns False without
                ' calling PROCESAR_ERROR.
                Case "Efectivo Caja"  'Efectivo Caja
                    Try
                        If KRN_Cajas.MOVIMIENTO_CAJA(DEVOLUCION_PRIMARIA("CUENTAS CAJA", "CC", "ID_CC", "Deposito Efectivo", True), IdSucursalActiva, IdUsuarioActivo, "Depósito Efectivo $, " & Replace(GridLookUpEditBP.Text, "'", "''") & " ,Comp. " & Replace(txtComprobante.Text, "'", "''") & " ," & Replace(txtComentario.Text, "'", "''"), False, Me.GridViewValores.GetRowCellValue(i, "IMPORTE"), nombremon, 1, "EFECTIVO", "", "01/01/1980", "1") = False Then
                            If XtraMessageBox.Show("Hubo al menos un error al realizar el movimiento en caja, contactese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                            End If
                        End If
                        codcuenta = GridLookUpEditBP.EditValue
                        idbanc = DEVOLUCION_PRIMARIA("VISTA BANCO-CUENTA-PROPIAS", "ID_BC", "ID_TCB", codcuenta, False)
                        nro = DEVOLUCION_PRIMARIA("VISTA BANCO-CUENTA-PROPIAS", "ID_BC", "NRO_CBU", codcuenta, False)
                        codbanc = DEVOLUCION_PRIMARIA("VISTA BANCO-CUENTA-PROPIAS", "ID_BC", "ID_BANCO", codcuenta, False)
                        If INGRESAR_MOVIMIENTO_BANCOS(FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False)), CInt(codcuenta), CInt(idbanc), CStr(nro), "Depósito EF.$ ," & Replace(GridLookUpEditBP.Text, "'", "''") & " ,Comp. " & Replace(txtComprobante.Text, "'", "''") & " ," & Replace(txtComentario.Text, "'", "''"), True, nombremon, 1, GridViewValores.GetRowCellValue(i, "IMPORTE"), "(Sin Detallar)") = False Then Return False
                    Catch ex As Exception
                        Return False
                    End Try
            End Select
        Next

        Dim idmovimiento As String
        Try
            ' The header goes in with the account, receipt, comment, both dates, the formatted
            ' amount and the cost centre; if the insert fails, the cleanup below runs.
            If EJECUTAR_SQL("insert into [MOV] (ID_BP,COMPROBANTE,COMENTARIO,FECHA,FECHA_DEPOSITO,IMPORTE,ID_CC) values ( " &
                     GridLookUpEditBP.EditValue & ",'" & Replace(txtComprobante.Text, "'", "''") & "','" & Replace(txtComentario.Text, "'", "''") & "','" & txtFecha.Text & "','" & txtFechaDeposito.Text & "'," & FORMATO_IMPORTE(txtImporte.Text) & "," & GridLookUpEditCC.EditValue & ")") = False Then
                ' The cash and bank movements the loop above wrote for this deposit go as well.
                EJECUTAR_SQL_PARAMETROS("delete from [MOV CAJAS] where ID_MC>@p0 AND ID_USUARIO=@p1 AND CONCEPTO=@p2", UltimaCaja, IdUsuarioActivo, "Depósito Efectivo $, " & Replace(GridLookUpEditBP.Text, "'", "''") & " ,Comp. " & Replace(txtComprobante.Text, "'", "''") & " ," & Replace(txtComentario.Text, "'", "''"))
                ' These deletes rely on the concept text matching exactly what the loop above
                ' wrote, so the concept strings must be kept identical in both places.
                EJECUTAR_SQL_PARAMETROS("delete from [CTACTE BANCOS] where ID_CB>@p0 AND ID_BC=@p1 AND CONCEPTO=@p2", UltimoBanco, GridLookUpEditBP.EditValue, "Depósito EF.$ ," & Replace(GridLookUpEditBP.Text, "'", "''") & " ,Comp. " & Replace(txtComprobante.Text, "'", "''") & " ," & Replace(txtComentario.Text, "'", "''"))
                Return False
            End If
            ' TOP 1 ordered by ID_MO DESC picks the newest header for this account and receipt, so
            ' an earlier deposit with the same receipt number is not chosen.
            idmovimiento = DEVOLUCION_PRIMARIA_PARAMETROS("Select TOP 1 ID_MO from [MOV] WHERE ID_BP=@p0 AND COMPROBANTE=@p1 ORDER BY ID_MO DESC", GridLookUpEditBP.EditValue, txtComprobante.Text)
        Catch ex As Exception
            PROCESAR_ERROR("GENERAR_DEPOSITO", Err.Number, ex.Message, True, False)
            Return False
        End Try

        ' Writes one detail line per grid row, over the same range as the movement loop, linked to
        ' the header found above.
        For i = 0 To GridViewValores.RowCount - 2
            Try
                ' Quotes in DETALLE are doubled so the text fits inside the single-quoted SQL
                ' literal.
                Dim sql As String = "insert into [DET MOV] (ID_MO,ID_TD,DESCRIPCION,IMPORTE) values ( " & idmovimiento & "," & GridViewValores.GetRowCellValue(i, "ID_TD") & ",'" & Replace(GridViewValores.GetRowCellValue(i, "DETALLE") & "", "'", "''") & "'," & FORMATO_IMPORTE(GridViewValores.GetRowCellValue(i, "IMPORTE")) & ")"
                If EJECUTAR_SQL(sql) = False Then Return False
                Select Case DEVOLUCION_PRIMARIA("TIPOS VALORES DEPOSITO", "ID_TD", "TD", GridViewValores.GetRowCellValue(i, "ID_TD"), False)
                    Case "Cheque Tercero"
                        ' A third-party cheque gets the deposit date as both its exit date and its
                        ' deposit date, its credit date is set to a fixed constant, and it is tied
                        ' to the chosen account by name and ID_BC; the cheque is located by the
                        ' item's ID_COMPROBANTE.
                        If EJECUTAR_SQL("update [VDT] set FECHA_EGRESO='" & FORMATO_FECHA(txtFechaDeposito.Text) & "',FECHA_DEPOSITO='" & FORMATO_FECHA(txtFechaDeposito.Text) & "',FECHA_ACREDITACION='01/01/1900'" & ",BC='" & Replace(GridLookUpEditBP.Text, "'", "''") & "',ID_BC=" & GridLookUpEditBP.EditValue & " WHERE ID=" & GridViewValores.GetRowCellValue(i, "ID_COMPROBANTE")) = False Then Return False
                    Case "Cheque Propio"
                        ' An own cheque is flagged as deposited with the deposit date.
                        If EJECUTAR_SQL("update [VP] set FECHA_DEPOSITO='" & FORMATO_FECHA(txtFechaDeposito.Text) & "',DEPOSITADO_B=1 WHERE ID=" & GridViewValores.GetRowCellValue(i, "ID_COMPROBANTE")) = False Then Return False
                        ' The bank movement for an own cheque uses the cheque's own account from
                        ' [VP] (ID_BP), not the account chosen on the form.
                        Dim cbpropia As String = DEVOLUCION_PRIMARIA("VP", "ID", "ID_BP", GridViewValores.GetRowCellValue(i, "ID_COMPROBANTE"), False)
                        Dim nrocbum As String = DEVOLUCION_PRIMARIA("BANCO-CUENTA", "ID_BC", "NRO_CBU", cbpropia, False)
                        Dim idbancom As String = DEVOLUCION_PRIMARIA("BANCO-CUENTA", "ID_BC", "ID_TCB", cbpropia, False)
                        ' This entry is dated with txtFecha, while the cash entries above use the
                        ' server date.
                        If INGRESAR_MOVIMIENTO_BANCOS(FORMATO_FECHA(txtFecha.Text), CInt(cbpropia), CInt(idbancom), CStr(nrocbum), "Depósito CH.PR. ," & Replace(GridLookUpEditBP.Text, "'", "''") & " ,Comp. " & Replace(txtComprobante.Text, "'", "''") & " ," & Replace(txtComentario.Text, "'", "''"), False, 1, 1, CDbl(Me.GridViewValores.GetRowCellValue(i, "IMPORTE")), "(Sin Detallar)") = False Then Return False
                End Select
            Catch ex As Exception
                PROCESAR_ERROR("GENERAR_DEPOSITO", Err.Number, ex.Message, True, False) : Err.Clear() : Return False
            End Try
        Next
        Return True
    End Function

    ''' <summary>
    ''' Buttons are matched by caption text, so renaming a caption in the designer disconnects it
    ''' from its action.
    ''' </summary>
    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Select Case e.Button.Caption
            Case "(F12) Salir"
                CERRAR()
            Case "(F11) Ingresar y Cerrar"
                GUARDAR()
        End Select
    End Sub
    ''' <summary>
    ''' Clears this user's pending items, then sets m_cancelar first so that FormClosing lets Close
    ''' go through.
    ''' </summary>
    Private Sub CERRAR()
        If EJECUTAR_SQL("Delete from [DEPOSITO-ITEMS] where ID_USUARIO=" & IdUsuarioActivo) = False Then : Stop : End If
        m_cancelar = True : Me.Close()
    End Sub
    ''' <summary>
    ''' On failure the form stays open with its data, so the user can correct it and try again; on
    ''' success it shows a confirmation and closes through CERRAR.
    ''' </summary>
    Private Sub GUARDAR()
        If GENERAR_DEPOSITO() = True Then
            XtraMessageBox.Show("Depósito realizado correctamente.", "Información", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            CERRAR()
        End If
    End Sub
End Class
