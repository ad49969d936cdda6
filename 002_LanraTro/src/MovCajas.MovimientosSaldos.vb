' Lets the user view and add cash-box movements over a date and time range, with an opening
' balance, period totals and a running balance per row. Load fills the lookups and the entry
' panel, and the first activation runs the first query. btnConsultar_Click runs INICIALIZAR_SALDOS
' and the item load in turn. The shared SaldoActual field links INICIALIZAR_SALDOS, which sets it
' to the opening balance, with CreateRow, which moves it forward row by row. btnAgregar_Click
' records a manual movement through KRN_Cajas.MOVIMIENTO_CAJA and then queries again, so the grid
' and totals show the new row.
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports.Engine
Imports DevExpress.XtraGauges.Core.Model
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraCharts
Imports DevExpress.XtraGrid.Views
Partial Public Class MovCajas
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub MovCajas_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Activar makes the first query run once, on the first activation after Load has filled
        ' the lookups and date fields. Later activations do nothing.
        If Activar = True Then
            btnConsultar_Click(Nothing, Nothing)
            txtDesde.Select()
            Activar = False
        End If
    End Sub

    Private Sub MovCajas_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The form only closes through CERRAR, which sets m_cancelar first. Any other user close
        ' attempt is cancelled.
        If m_cancelar = False AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
        ' FG is cleared only when the close actually goes ahead, not when it is cancelled.
        If e.Cancel = False Then FG = Nothing
    End Sub

    Public Function CreateDataTableCC_ADD(ByVal Refrescar As Boolean) As DataTable
        ' Binds the entry-panel account lookup to the "CUENTAS CAJA" table. Pass Refrescar = True
        ' to reload the table after a new account is added.
        CreateDataTableCC_ADD = KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblCC, GridLookUpEditCC_ADD, "CUENTAS CAJA", "ID_CC", "CC", "Cuentas Caja", False, Refrescar)
    End Function

    Public Function CreateDataTableCC_FILTRO(ByVal Refrescar As Boolean) As DataTable
        ' Reads the same "CUENTAS CAJA" table as the entry lookup but keeps its own table, so the
        ' filter and entry lookups are refreshed separately.
        CreateDataTableCC_FILTRO = KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblCC_FILTRO, GridLookUpEditCC_FILTRO, "CUENTAS CAJA", "ID_CC", "CC", "Cuentas Caja", False, Refrescar)
    End Function

    Public Function CreateDataTableMONEDAS(ByVal Refrescar As Boolean) As DataTable
        CreateDataTableMONEDAS = KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblMonedas, GridLookUpEditMONEDAS, "MONEDAS", "ID_MONEDA", "NOMBRE", "Moneda", False, Refrescar)
    End Function

    Public Function CreateDataTableUSUARIOS(ByVal Refrescar As Boolean) As DataTable
        CreateDataTableUSUARIOS = KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblUsuarios, GridLookUpEditUSUARIOS, "USUARIOS", "ID_USUARIO", "USUARIO", "Usuario", False, Refrescar)
    End Function

    Private Sub MovCajas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Both ends of the range start on the day returned by FG.DEVOLVER_FECHA_SERVER(False). The
        ' times cover the whole day.
        txtDesde.EditValue = FG.DEVOLVER_FECHA_SERVER(False)
        txtHasta.EditValue = FG.DEVOLVER_FECHA_SERVER(False)
        txtHoraDesde.EditValue = "00:00:00"
        txtHoraHasta.EditValue = "23:59:59"

        txtFechaADD.EditValue = FG.DEVOLVER_FECHA_SERVER(False)

        ' The entry date can be edited only when the CAJ_FE_MAN system parameter is "S". Otherwise
        ' the user must keep the date set here and in btnBorrar_Click.
        If USR_SQL.PARAMETRO_SISTEMA("CAJ_FE_MAN") <> "S" Then
            txtFechaADD.Enabled = False
        End If

        CreateDataTableCC_FILTRO(False)

        CreateDataTableCC_ADD(False)

        CreateDataTableMONEDAS(False)

        CreateDataTableUSUARIOS(False)

        CreateDataTableCENTROCOSTOS(False)

        ' Empty filters mean the first query is not narrowed by account, currency or user.
        GridLookUpEditCC_FILTRO.EditValue = Nothing
        GridLookUpEditMONEDAS.EditValue = Nothing
        GridLookUpEditUSUARIOS.EditValue = Nothing

        btnBorrar_Click(Nothing, Nothing)

        GridControlITEMS.DataSource = CreateDataTable_ITEMS(False)

        ' The cost-centre lookup defaults to the row whose CC is "N/A". btnAgregar_Click sets it
        ' back to that row after each entry.
        GridLookUpEditCC.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("CENTRO COSTO", "CC", "ID_CC", "N/A", True)


    End Sub

    Public Function CreateDataTableCENTROCOSTOS(ByVal Refrescar As Boolean) As DataTable
        CreateDataTableCENTROCOSTOS = KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblCentroCosto, GridLookUpEditCC, "CENTRO COSTO", "ID_CC", "CC", "Centro de Costo", False, Refrescar)
    End Function

    ''' <summary>
    ''' Builds one grid row and carries SaldoActual forward as a running balance, so rows must be
    ''' built in order. SaldoActual must first be set to the opening balance by INICIALIZAR_SALDOS.
    ''' Example: SaldoActual 600 and a row with INGRESO 0 and EGRESO 50 gives 550. A row with
    ''' INGRESO 200 then gives 750.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()

        Select Case Tabla

            Case "ITEMS"

                ' A row with a positive INGRESO adds only its INGRESO, and its EGRESO is ignored.
                ' Any other row subtracts its EGRESO.
                If CDbl(dr("INGRESO")) > 0 Then
                    SaldoActual = SaldoActual + CDbl(dr("INGRESO"))
                Else
                    SaldoActual = SaldoActual - CDbl(dr("EGRESO"))
                End If

                ' The last column holds the first two letters of TP, for example "EFECTIVO" gives
                ' "EF". TP must have at least two characters, or Substring throws.
                Return New Object() {dr("ID_MC"), dr("FECHA"), dr("CC"), dr("CONCEPTO"), dr("INGRESO"), dr("EGRESO"), dr("TP"), dr("ID_CEN_COSTO"), SaldoActual, dr("TP").ToString.Substring(0, 2)}

        End Select

        Return Nothing

    End Function

    Private Sub btnBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBorrar.Click
        txtFechaADD.EditValue = FG.DEVOLVER_FECHA_SERVER(False)
        GridLookUpEditCC_ADD.EditValue = Nothing

        txtConceptoADD.Text = ""
        ' Amounts start at the text "0,00", which is comma-decimal. btnAgregar_Click compares this
        ' text with 0 through implicit numeric conversion.
        txtIngresoADD.Text = "0,00"
        txtEgresoADD.Text = "0,00"
        ComboBoxEditMONEDA_ADD.SelectedIndex = 0

        GridLookUpEditCC_ADD.Select()

    End Sub

    Private Sub ADD_ITEM(ByVal TablaCombo As String)

        'Confirmar si se puede modificar el combobox y modificar la tabla
        'existente.
        '---------------------------------------------------------------
        ValorNuevoSimple = ""
        ModoEdicionSimple = True

        Select Case UCase(TablaCombo)
            ' Only "CC" is handled. Any other value leaves the method without doing anything.
            Case "CC"

                ' Adding an account requires the TBL_ADD permission.
                If USR_SQL.AUTORIZAR_PERMISO("TBL_ADD") = False Then
                    XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If

                ' These settings tell the RegistroSimple dialog which table, id column and name
                ' column to write to.
                mRegistroSimple.frmCaption = "Cuentas Caja"
                mRegistroSimple.frmLabel = "Cuenta Caja"
                mRegistroSimple.frmNombreTabla = "CUENTAS CAJA"
                mRegistroSimple.frmNombreIdRegistro = "ID_CC"
                mRegistroSimple.frmNombreRegistro = "CC"


                AgregaItem = True
                IdNexoItem = 0

                If ValorNuevoSimple <> "" Then Exit Sub
                ValorNuevoSimple = ""
                RegistroSimple.ShowDialog()
                RegistroSimple.Dispose()

                ' After the dialog closes, ValorNuevoSimple holds the new account's name, and an
                ' empty value means nothing was added. Both account lookups are reloaded, and the
                ' new entry is selected by looking up its id from that name.
                If ValorNuevoSimple = "" Then Exit Sub
                CreateDataTableCC_ADD(True)
                CreateDataTableCC_FILTRO(True)

                If ValorNuevoSimple IsNot Nothing Then GridLookUpEditCC_ADD.EditValue = USR_SQL.DEVOLUCION_PRIMARIA(mRegistroSimple.frmNombreTabla, mRegistroSimple.frmNombreRegistro, mRegistroSimple.frmNombreIdRegistro, ValorNuevoSimple, True)
                ValorNuevoSimple = ""

        End Select

    End Sub

    Private Sub GridLookUpEditCC_ADD_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditCC_ADD.ButtonClick
        Select Case e.Button.Index
            Case 0
            ' Button index 1 on the editor is the add button.
            Case 1
                ADD_ITEM("CC")
        End Select
    End Sub

    Private Sub GridLookUpEditCC_ADD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditCC_ADD.KeyDown
        ' Pressing the numeric keypad plus key opens the same add dialog as the editor's button.
        If e.KeyCode = Keys.Add Then 'Teclas AGREGAR (+ del pad numerico)
            ADD_ITEM("CC")
        End If

    End Sub

    Private Sub btnAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgregar.Click

        ' In each check the Exit Sub sits inside the message's If, so the method stops when the
        ' message box returns OK.
        If txtFechaADD.EditValue = Nothing Then If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = System.Windows.Forms.DialogResult.OK Then txtFechaADD.Select() : Exit Sub
        If GridLookUpEditCC_ADD.EditValue = Nothing Then If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = System.Windows.Forms.DialogResult.OK Then GridLookUpEditCC_ADD.Select() : Exit Sub
        If txtConceptoADD.Text = "" Then If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = System.Windows.Forms.DialogResult.OK Then txtConceptoADD.Select() : Exit Sub
        ' Together with the next check, exactly one of ingreso and egreso must be above zero. If
        ' both are zero or both are positive, the entry is rejected.
        If txtIngresoADD.Text = 0 And txtEgresoADD.Text = 0 Then If XtraMessageBox.Show("Debe ingresar al menos un valor de ingreso o egreso.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = System.Windows.Forms.DialogResult.OK Then txtIngresoADD.Select() : Exit Sub

        If txtEgresoADD.Text > 0 And txtIngresoADD.Text > 0 Then If XtraMessageBox.Show("No se puede ingresar un egreso y un ingreso al mismo tiempo.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = System.Windows.Forms.DialogResult.OK Then txtIngresoADD.Select() : Exit Sub

        Dim Ingreso As Boolean
        Dim ValorMovimiento As Double

        If txtIngresoADD.Text > 0 Then
            Ingreso = True
            ValorMovimiento = CDbl(txtIngresoADD.Text)
        Else
            Ingreso = False
            ValorMovimiento = CDbl(txtEgresoADD.Text)
        End If

        ' The payment type is EFECTIVO unless ComboBoxEditValores holds "CH" or "TA".
        Dim TP As String = "EFECTIVO"

        If ComboBoxEditValores.EditValue = "EF" Then TP = "EFECTIVO"
        If ComboBoxEditValores.EditValue = "CH" Then TP = "CHEQUE"
        If ComboBoxEditValores.EditValue = "TA" Then TP = "TARJETA"

        ' Single quotes are removed from the concept. The currency id is looked up from the name
        ' shown in ComboBoxEditMONEDA_ADD. The cost centre comes from GridLookUpEditCC, and the
        ' date is passed as the text of txtFechaADD.
        If KRN_Cajas.MOVIMIENTO_CAJA(GridLookUpEditCC_ADD.EditValue, IdSucursalActiva, IdUsuarioActivo, Replace(txtConceptoADD.Text, "'", ""), Ingreso, ValorMovimiento, USR_SQL.DEVOLUCION_PRIMARIA("MONEDAS", "NOMBRE", "ID_MONEDA", ComboBoxEditMONEDA_ADD.Text, True), 1, TP, "Ajuste Manual", txtFechaADD.Text, GridLookUpEditCC.EditValue) = False Then
            ' On failure the method leaves once the message is acknowledged, so the entry panel
            ' keeps its values and no new query runs.
            If XtraMessageBox.Show("Hubo al menos un error al realizar el movimiento en caja, contactese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = System.Windows.Forms.DialogResult.OK Then txtFechaADD.Select() : Exit Sub
        Else
            XtraMessageBox.Show("Registro en caja " & TP & " generado correctamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Information)
            btnBorrar_Click(Nothing, Nothing)
            CreateDataTable_ITEMS(True)
        End If

        ' The query reruns so the new movement appears in the grid and in the totals.
        btnConsultar_Click(Nothing, Nothing)
        GridLookUpEditCC.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("CENTRO COSTO", "CC", "ID_CC", "N/A", True)

    End Sub

    Private Sub btnLimpiarFiltros_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLimpiarFiltros.Click
        txtDesde.EditValue = FG.DEVOLVER_FECHA_SERVER(False)
        txtHasta.EditValue = FG.DEVOLVER_FECHA_SERVER(False)
        txtHoraDesde.EditValue = "00:00:00"
        txtHoraHasta.EditValue = "23:59:59"

        GridLookUpEditCC_FILTRO.EditValue = Nothing
        GridLookUpEditMONEDAS.EditValue = Nothing
        GridLookUpEditUSUARIOS.EditValue = Nothing
        txtFiltroConcepto.Text = ""

        txtDesde.Select()

        ' After the filters are reset, the query runs at once with the default full-day range.
        btnConsultar_Click(Nothing, Nothing)

    End Sub

    Private Sub INICIALIZAR_SALDOS()
        'Inicializar Saldos del periodo (sin filtros)
        ResultadoSaldos.TotalIngresos = USR_SQL.SUMAR_SQL("Select sum(INGRESO) from [MOV CAJAS]")
        ResultadoSaldos.TotalEgresos = USR_SQL.SUMAR_SQL("Select sum(EGRESO) from [MOV CAJAS]")

        ' The opening totals cover only rows with FECHA strictly before the text of txtDesde, so
        ' movements on the start date count in the period.
        ResultadoSaldos.TotalIngresosInicial = USR_SQL.SUMAR_SQL("Select sum(INGRESO) from [MOV CAJAS] where FECHA < '" & Replace(txtDesde.Text, "'", "''") & "'")
        ResultadoSaldos.TotalEgresosInicial = USR_SQL.SUMAR_SQL("Select sum(EGRESO) from [MOV CAJAS] where FECHA < '" & Replace(txtDesde.Text, "'", "''") & "'")

        ' SaldoActual is reset to the opening balance here because CreateRow adds each ITEMS row
        ' to it. Without the reset, balances would pile up across queries.
        SaldoActual = ResultadoSaldos.TotalIngresosInicial - ResultadoSaldos.TotalEgresosInicial

        txtIngresosInicial.Text = Format((ResultadoSaldos.TotalIngresosInicial), "##,##0.00")
        txtEgresosInicial.Text = Format((ResultadoSaldos.TotalEgresosInicial), "##,##0.00")
        txtSaldoInicial.Text = Format((ResultadoSaldos.TotalIngresosInicial - ResultadoSaldos.TotalEgresosInicial), "##,##0.00")

        'Calculo manual
        Dim Ingresos As Double
        Dim Egresos As Double
        Dim TotalMovimientos As Double

        TotalMovimientos = 0.0#
        Ingresos = 0.0#
        Egresos = 0.0#

        ' The period totals are taken from the rows currently in GridViewITEMS, not from the
        ' database. They match the query only after the item table has been loaded.
        For x As Integer = 0 To GridViewITEMS.RowCount - 1
            TotalMovimientos += CDbl(GridViewITEMS.GetRowCellValue(x, "INGRESO"))
            TotalMovimientos -= CDbl(GridViewITEMS.GetRowCellValue(x, "EGRESO"))

            Ingresos += CDbl(GridViewITEMS.GetRowCellValue(x, "INGRESO"))
            Egresos += CDbl(GridViewITEMS.GetRowCellValue(x, "EGRESO"))
        Next

        txtFinalIngresos.Text = Format((Ingresos), "##,##0.00")
        txtFinalEgresos.Text = Format((Egresos), "##,##0.00")

        txtTotalMovimientos.Text = Format((TotalMovimientos), "##,##0.00")
        ' The final balance is the opening balance plus the net movement of the period. Example:
        ' opening ingresos 1000 and egresos 400 give 600. Rows of +200 and −50 give 150 net, so
        ' the final balance is 750, shown in black.
        txtSaldoFinal.Text = Format((SaldoActual + (TotalMovimientos)), "##,##0.00")

        If TotalMovimientos >= 0 Then
            txtTotalMovimientos.ForeColor = Color.Black
        Else
            txtTotalMovimientos.ForeColor = Color.Red
        End If

        If (SaldoActual + (TotalMovimientos)) >= 0 Then
            txtSaldoFinal.ForeColor = Color.Black
        Else
            txtSaldoFinal.ForeColor = Color.Red
        End If

    End Sub
    Private Sub CERRAR()
        ' Setting m_cancelar first lets MovCajas_FormClosing allow the close.
        m_cancelar = True
        Me.Close()
    End Sub
    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Buttons are matched by their caption text, so a caption must match these strings exactly
        ' to work.
        Select Case e.Button.Caption
            Case "(F12) Salir" : CERRAR()
            Case "(F11) Generar Reporte" : GENERAR_REPORTE()
        End Select
    End Sub

    Private Sub MovCajas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11 : GENERAR_REPORTE()
            Case Keys.F12 : CERRAR()
        End Select
    End Sub

    Private Sub btnConsultar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConsultar.Click

        If txtDesde.Text = "" Then If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = System.Windows.Forms.DialogResult.OK Then txtDesde.Select() : Exit Sub
        If txtHasta.Text = "" Then If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = System.Windows.Forms.DialogResult.OK Then txtHasta.Select() : Exit Sub

        If txtHoraDesde.Text = "" Then If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = System.Windows.Forms.DialogResult.OK Then txtHoraDesde.Select() : Exit Sub
        If txtHoraHasta.Text = "" Then If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = System.Windows.Forms.DialogResult.OK Then txtHoraHasta.Select() : Exit Sub

        ' The dates are compared with CDate, so the text of both fields must convert to a date.
        If CDate(txtDesde.Text) > CDate(txtHasta.Text) Then If XtraMessageBox.Show("La fecha inicial no puede ser mayor a la fecha final.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = System.Windows.Forms.DialogResult.OK Then txtDesde.Select() : Exit Sub

        ' The times are compared as numbers once the colons are removed, for example "08:30:00"
        ' gives 83000 and "17:00:00" gives 170000. They are checked on their own, whatever the
        ' dates.
        If CInt(Replace(txtHoraDesde.Text, ":", "")) > CInt(Replace(txtHoraHasta.Text, ":", "")) Then If XtraMessageBox.Show("La fecha inicial no puede ser mayor a la fecha final.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = System.Windows.Forms.DialogResult.OK Then txtHoraDesde.Select() : Exit Sub

        ' The order matters. INICIALIZAR_SALDOS resets SaldoActual, then the items load and move
        ' it forward. The second pass recalculates the totals from the rows just loaded, then
        ' builds the running balances again from the opening balance.
        INICIALIZAR_SALDOS()

        CreateDataTable_ITEMS(True)
        INICIALIZAR_SALDOS()
        CreateDataTable_ITEMS(True)

        GridViewITEMS.Focus()
        ' Focus moves to the last row, which holds the latest running balance.
        GridViewITEMS.FocusedRowHandle = GridViewITEMS.RowCount - 1

    End Sub

End Class
