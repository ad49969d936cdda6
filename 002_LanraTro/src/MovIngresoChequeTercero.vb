Imports DevExpress.XtraEditors

Public Class MovIngresoChequeTercero
    ''' <summary>
    ''' Decides in FormClosing whether to ask before saving; it starts True, and GUARDAR and CERRAR
    ''' both set it False before closing.
    ''' </summary>
    Dim m_confirmar As Boolean = True
    ''' <summary>
    ''' Set True by GUARDAR and False by CERRAR; when True on closing, FormClosing tries to save the
    ''' record.
    ''' </summary>
    Dim m_cambios As Boolean = False
    ''' <summary>
    ''' The outcome of the save decision in FormClosing; ACTUALIZAR_REGISTRO sets it True on entry
    ''' and False when most validations fail.
    ''' </summary>
    Dim m_guardar As Boolean = False
    ''' <summary>
    ''' Only CERRAR sets this True; while it stays False and there are no changes, FormClosing
    ''' cancels every user close, so the plain window close does nothing.
    ''' </summary>
    Dim m_cancelar As Boolean = False
    ''' <summary>
    ''' True means a new cheque is being entered (INSERT); False means an existing
    ''' MOVIMIENTOS-VALORES row is being edited (UPDATE). It is set only from ModoAddSimple in Load.
    ''' </summary>
    Dim mbAddNewFlag As Boolean
    ''' <summary>
    ''' Backing table for the bank lookup, filled through CreateDataTableBANCOS.
    ''' </summary>
    Dim tblBANCOS As New DataTable("BANCOS")
    ''' <summary>
    ''' Holds the amount read from the database in edit mode.
    ''' </summary>
    Dim ImporteOriginal As Double = 0
    ''' <summary>
    ''' Set to "Desconocido" on Load; it is the default drawer in add mode and the name the
    ''' endorsement chain is compared against in ACTUALIZAR_REGISTRO.
    ''' </summary>
    Dim Cliente As String


    ''' <summary>
    ''' GUARDAR and CERRAR both reach this handler through Me.Close(), which WinForms reports as
    ''' UserClosing. With changes pending, the record is saved (after a Yes/No/Cancel prompt only if
    ''' m_confirmar is True). A failed save cancels the close, so the form stays open for
    ''' correction. Without changes, the close goes through only after CERRAR has set m_cancelar.
    ''' </summary>
    Private Sub MovIngresoChequeTercero_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If (e.CloseReason = CloseReason.UserClosing) Then
            If m_cambios Then
                If m_confirmar Then
                    Select Case (XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information))
                        Case Windows.Forms.DialogResult.Yes : m_guardar = True
                        Case Windows.Forms.DialogResult.No : m_guardar = False
                        Case Windows.Forms.DialogResult.Cancel : e.Cancel = True
                    End Select
                Else
                    m_guardar = True
                End If
                If m_guardar Then
                    ' ACTUALIZAR_REGISTRO returns False on any validation failure or exception,
                    ' and the form then stays open.
                    If ACTUALIZAR_REGISTRO() = False Then e.Cancel = True
                End If
            Else
                If m_cancelar = False Then
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prepares the form for one of two modes. Add mode fills defaults from the receipt and the
    ''' server date. Edit mode loads every field of the record IdRegistroActual from
    ''' MOVIMIENTOS-VALORES and locks the fields that the UPDATE in ACTUALIZAR_REGISTRO never
    ''' writes.
    ''' </summary>
    Private Sub MovIngresoChequeTercero_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If USR_VariablesGlobalesProyecto.ModoAddSimple Then mbAddNewFlag = True
        ' The bank lookup must be loaded before EditValue is set below, in either mode.
        CreateDataTableBANCOS(False)
        Cliente = "Desconocido"
        If mbAddNewFlag Then
            Me.Text = Me.Text & " - NUEVO"
            ' The suggested amount is what remains unpaid on the receipt: for example, saldos 1500
            ' minus recibo 1200.5 gives 299.5, shown as "299.50". The "#.00" format drops a
            ' leading zero, so 0.5 shows as ".50".
            txtImporte.Text = Format((Recibos.txtTotalSaldos.Text - Recibos.txtTotalRecibo.Text), "#.00")

            Dim oFuncionesGenerales As KRN_FuncionesGenerales.FuncionesGenerales
            oFuncionesGenerales = New KRN_FuncionesGenerales.FuncionesGenerales
            ' Both dates start at the server's date, not the local clock; the same source is used
            ' by the date checks on save.
            txtFechaEmision.EditValue = oFuncionesGenerales.DEVOLVER_FECHA_SERVER(False)
            txtFechaVencimiento.EditValue = oFuncionesGenerales.DEVOLVER_FECHA_SERVER(False)
            oFuncionesGenerales = Nothing
            GridLookUpEditBANCOS.EditValue = ""
            ' CompletarCadena must run after txtImporte is filled so the amount in words matches.
            CompletarCadena()
            txtLibrador.Text = Cliente
            ' Setting Checked fires CheckEditDIFERIDO_CheckedChanged, which makes the due date
            ' field visible.
            CheckEditDIFERIDO.CheckState = CheckState.Checked
            GridLookUpEditBANCOS.Select()
        Else
            Me.Text = Me.Text & " - MODIFICACION"

            ' Bank, cheque number and the deferred flag are locked in edit mode because the UPDATE
            ' statement does not include CHQ_ID_BANCO, CHQ_NRO or CHQ_DIFERIDO_B.
            GridLookUpEditBANCOS.Enabled = False
            GridLookUpEditBANCOS.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("MOVIMIENTOS-VALORES", "ID_RV", "CHQ_ID_BANCO", USR_VariablesGlobalesProyecto.IdRegistroActual, False)

            txtFechaEmision.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("MOVIMIENTOS-VALORES", "ID_RV", "CHQ_EMISION", USR_VariablesGlobalesProyecto.IdRegistroActual, False)
            txtFechaVencimiento.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("MOVIMIENTOS-VALORES", "ID_RV", "CHQ_VENCIMIENTO", USR_VariablesGlobalesProyecto.IdRegistroActual, False)
            txtNroCheque.Text = USR_SQL.DEVOLUCION_PRIMARIA("MOVIMIENTOS-VALORES", "ID_RV", "CHQ_NRO", USR_VariablesGlobalesProyecto.IdRegistroActual, False)
            txtNroCheque.Enabled = False
            txtNroCta.Text = USR_SQL.DEVOLUCION_PRIMARIA("MOVIMIENTOS-VALORES", "ID_RV", "CHQ_NRO_CTA", USR_VariablesGlobalesProyecto.IdRegistroActual, False)
            txtLibrador.Text = USR_SQL.DEVOLUCION_PRIMARIA("MOVIMIENTOS-VALORES", "ID_RV", "CHQ_LIBRADOR", USR_VariablesGlobalesProyecto.IdRegistroActual, False)
            txtCUIT.Text = USR_SQL.DEVOLUCION_PRIMARIA("MOVIMIENTOS-VALORES", "ID_RV", "CHQ_CUIT", USR_VariablesGlobalesProyecto.IdRegistroActual, False)
            ' A stored "..." marks an empty drawee or endorsement and is shown as a blank box.
            ' This keeps the endorsement rules on save comparing against "" rather than "...".
            Dim DEVOL As String = USR_SQL.DEVOLUCION_PRIMARIA("MOVIMIENTOS-VALORES", "ID_RV", "CHQ_LIBRADO", USR_VariablesGlobalesProyecto.IdRegistroActual, False)
            If DEVOL = "..." Then
                txtLibrado.Text = ""
            Else
                txtLibrado.Text = DEVOL
            End If
            DEVOL = USR_SQL.DEVOLUCION_PRIMARIA("MOVIMIENTOS-VALORES", "ID_RV", "CHQ_ENDOSO", USR_VariablesGlobalesProyecto.IdRegistroActual, False)
            If DEVOL = "..." Then
                txtEndoso.Text = ""
            Else
                txtEndoso.Text = DEVOL
            End If
            DEVOL = USR_SQL.DEVOLUCION_PRIMARIA("MOVIMIENTOS-VALORES", "ID_RV", "CHQ_ENDOSO2", USR_VariablesGlobalesProyecto.IdRegistroActual, False)
            If DEVOL = "..." Then
                txtEndoso2.Text = ""
            Else
                txtEndoso2.Text = DEVOL
            End If
            txtObservaciones.Text = USR_SQL.DEVOLUCION_PRIMARIA("MOVIMIENTOS-VALORES", "ID_RV", "CHQ_OBSERVACIONES", USR_VariablesGlobalesProyecto.IdRegistroActual, False)

            DEVOL = USR_SQL.DEVOLUCION_PRIMARIA("MOVIMIENTOS-VALORES", "ID_RV", "CHQ_DIFERIDO_B", USR_VariablesGlobalesProyecto.IdRegistroActual, False)
            ' The flag is accepted as either "True" or "Verdadero", depending on how the boolean
            ' comes back as text.
            If DEVOL = "True" Or DEVOL = "Verdadero" Then
                CheckEditDIFERIDO.Checked = True
            Else
                CheckEditDIFERIDO.Checked = False
            End If
            CheckEditDIFERIDO.Enabled = False

            txtImporte.Text = USR_SQL.DEVOLUCION_PRIMARIA("MOVIMIENTOS-VALORES", "ID_RV", "CHQ_IMPORTE", USR_VariablesGlobalesProyecto.IdRegistroActual, False)
            ' The text is converted implicitly to Double here, so a non-numeric stored amount
            ' would throw during Load.
            ImporteOriginal = txtImporte.Text
            CompletarCadena()

            txtImporte.Select()
        End If
    End Sub

    ''' <summary>
    ''' Maps a source row to the values of one lookup item, ID_BANCO then BANCO_COMPLETO. Any table
    ''' name other than "BANCOS" leaves the function result unset, so it returns Nothing.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()

        Select Case Tabla
            Case "BANCOS"
                CreateRow = New Object() {dr("ID_BANCO"), dr("BANCO_COMPLETO")}
        End Select

    End Function

    ''' <summary>
    ''' Hands tblBANCOS and the lookup control to CARGAR_COMBOBOX, with "VISTA BANCOS" as the
    ''' source, ID_BANCO as the value and BANCO_COMPLETO as the display text. It also passes the
    ''' add-mode flag and the refresh switch.
    ''' </summary>
    Public Function CreateDataTableBANCOS(ByVal Refrescar As Boolean) As DataTable
        CreateDataTableBANCOS = KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblBANCOS, GridLookUpEditBANCOS, "VISTA BANCOS", "ID_BANCO", "BANCO_COMPLETO", "Bancos", mbAddNewFlag, Refrescar)
    End Function

    Private Sub CompletarCadena()
        ' The amount in words is padded with '-' to 88 characters so it fills the line. For
        ' example, a 30-character phrase gets 58 dashes; a phrase already 88 or more characters
        ' long is left as it is.
        txtImporteLetras.Text = Numeros2Letras(txtImporte.Text, "Pesos").PadRight(88, "-"c)
    End Sub

    Private Sub txtImporte_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte.LostFocus
        CompletarCadena()
    End Sub

    ''' <summary>
    ''' Validates the form in a fixed order and, if every check passes, writes the cheque with a
    ''' single INSERT or UPDATE. Each failure shows a message, focuses the offending field and
    ''' returns False, which FormClosing turns into a cancelled close. Any exception, including a
    ''' failed conversion of a date or amount text, is shown and returns False.
    ''' </summary>
    Private Function ACTUALIZAR_REGISTRO() As Boolean
        Try
            m_guardar = True

            Dim lsLibrador, lsLibrado, lsEndoso, lsEndoso2 As String

            lsLibrador = txtLibrador.Text.Trim
            lsLibrado = txtLibrado.Text.Trim
            lsEndoso = txtEndoso.Text.Trim
            lsEndoso2 = txtEndoso2.Text.Trim

            ' An empty text, or one starting with "[", is treated as no valid bank chosen.
            If GridLookUpEditBANCOS.Text = "" Or GridLookUpEditBANCOS.Text.StartsWith("[") Then
                If XtraMessageBox.Show("Ingrese un banco válido.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                    GridLookUpEditBANCOS.Select()
                    m_guardar = False
                    Return False
                End If
            End If

            ' The empty check must come before the comparison with 0: comparing "" with 0 converts
            ' the text to Double and throws.
            If txtImporte.Text = "" Then
                If XtraMessageBox.Show("La cifra ingresada no es un importe válido.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                    txtImporte.Select()
                    m_guardar = False
                    Return False
                End If
            End If
            If txtImporte.Text = 0 Then
                If XtraMessageBox.Show("La cifra ingresada no es un importe válido.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                    txtImporte.Select()
                    m_guardar = False
                    Return False
                End If
            End If
            If txtNroCheque.Text = "" Then
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                    txtNroCheque.Select()
                    m_guardar = False
                    Return False
                End If
            End If
            If txtNroCta.Text = "" Then
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                    txtNroCta.Select()
                    m_guardar = False
                    Return False
                End If
            End If
            If txtLibrador.Text = "" Then
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                    txtLibrador.Select()
                    m_guardar = False
                    Return False
                End If
            End If
            If txtCUIT.Text = "" Then
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                    txtCUIT.Select()
                    m_guardar = False
                    Return False
                End If
            End If
            ' Exit Function here returns False, the default Boolean result, just like the Return
            ' False used elsewhere.
            If CONTROL_CUIT(txtCUIT.Text) = False Then
                XtraMessageBox.Show("El número de CUIT es incorrecto.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtCUIT.Select()
                m_guardar = False
                Exit Function
            End If
            ' A second endorsement is not accepted without a first one.
            If txtEndoso2.Text <> "" And txtEndoso.Text = "" Then
                If XtraMessageBox.Show("Debe respetarse la regularidad de endosos.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                    txtCUIT.Select()
                    m_guardar = False
                    Return False
                End If
            End If
            If txtEndoso2.Text <> "" Then
                ' Answering Yes aborts the save so the user can record intermediate endorsements
                ' in the observations; No continues with the checks.
                If XtraMessageBox.Show("En caso de tener más de dos endosos se recomienda ingresar los intermedios en observaciones, desea ingresar esta información al cheque ?", "Validación", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    txtObservaciones.Select()
                    Return False
                End If
            End If
            ' Blank observations are stored as "(Sin Detallar)" rather than an empty string.
            If txtObservaciones.Text = "" Then txtObservaciones.Text = "(Sin Detallar)"

            ' Duplicate check: any row in VDT of type 'C' with the same bank name (looked up from
            ' the selected ID_BANCO) and the same cheque number blocks the save. Single quotes are
            ' doubled because these values are concatenated into the SQL text.
            If CANTIDAD_REGISTROS("Select TIPO,BANCO,NRO_COMPROBANTE from [VDT] where TIPO='C' and BANCO='" & Replace(DEVOLUCION_PRIMARIA("BANCOS", "ID_BANCO", "BANCO", GridLookUpEditBANCOS.EditValue, False), "'", "''") & "' and NRO_COMPROBANTE='" & Replace(txtNroCheque.Text, "'", "''") & "'") > 0 Then
                If XtraMessageBox.Show("El cheque ingresado ya fué ingresado al sistema, verifique la información.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                    GridLookUpEditBANCOS.Select()
                    Return False
                End If
            End If

            Dim oFuncionesGenerales As KRN_FuncionesGenerales.FuncionesGenerales
            oFuncionesGenerales = New KRN_FuncionesGenerales.FuncionesGenerales

            ' A deferred cheque must have different emission and due dates.
            If CheckEditDIFERIDO.Checked Then
                If CDate(txtFechaEmision.Text) = CDate(txtFechaVencimiento.Text) Then
                    If XtraMessageBox.Show("La fecha de emisión no puede coincidir con la fecha de vencimiento, verifique la información.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                        txtFechaEmision.Select()
                        Return False
                    End If
                End If
            End If
            ' The emission date may not be later than the server's current date.
            If txtFechaEmision.Text > oFuncionesGenerales.DEVOLVER_FECHA_SERVER(False) Then
                If XtraMessageBox.Show("La fecha de emisión no puede ser mayor a la fecha actual, verifique la información.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                    txtFechaEmision.Select()
                    Return False
                End If
            End If
            If CheckEditDIFERIDO.Checked Then
                ' A deferred cheque may be presented up to 30 days after its due date. For
                ' example, a due date 35 days ago gives due + 30 = 5 days ago, which is before
                ' today, so the save is rejected.
                If DateAdd(DateInterval.Day, 30, CDate(txtFechaVencimiento.Text)) < oFuncionesGenerales.DEVOLVER_FECHA_SERVER(False) Then
                    If XtraMessageBox.Show("El plazo de la presentación del cheque se encuentra vencido, verifique la información.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                        txtFechaVencimiento.Select()
                        Return False
                    End If
                End If
            End If
            ' A cheque that is not deferred expires 30 days after emission. Issued 31 days ago,
            ' emission + 30 is yesterday, today is later, so it is rejected.
            If (oFuncionesGenerales.DEVOLVER_FECHA_SERVER(False) > DateAdd(DateInterval.Day, 30, CDate(txtFechaEmision.Text))) And CheckEditDIFERIDO.Checked = False Then
                If XtraMessageBox.Show("El cheque se encuentra vencido, verifique la información.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                    txtFechaVencimiento.Select()
                    Return False
                End If
            End If
            If CheckEditDIFERIDO.Checked Then
                ' A deferred cheque's due date may be at most 360 days after emission.
                If txtFechaVencimiento.Text > DateAdd(DateInterval.Day, 360, CDate(txtFechaEmision.Text)) Then
                    If XtraMessageBox.Show("La fecha de vencimiento del cheque no puede mayor que la fecha de emisión + 360, verifique la información.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                        txtFechaVencimiento.Select()
                        Return False
                    End If
                End If
            End If

            ' Endorsement chain: with any endorsement present, the drawee must equal the first
            ' endorser, otherwise the save stops. Every other branch here continues to
            ' PROCESO_DESPACHADO, the label directly below.
            If txtEndoso.Text <> "" Or txtEndoso2.Text <> "" Then
                If txtLibrado.Text = txtEndoso.Text Then
                    If txtEndoso2.Text <> "" Then
                        If txtEndoso2.Text = Cliente Then GoTo PROCESO_DESPACHADO
                    Else
                        If txtEndoso.Text = Cliente Then GoTo PROCESO_DESPACHADO
                    End If
                Else
                    If XtraMessageBox.Show("Debe respetarse la regularidad de endosos, verifique la información.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                        txtEndoso.Select()
                        Return False
                    End If
                End If
            Else
                If txtLibrado.Text = "" Then
                    GoTo PROCESO_DESPACHADO
                Else
                    If txtLibrado.Text = msEmpresa Then
                        GoTo PROCESO_DESPACHADO
                    End If
                End If
            End If
PROCESO_DESPACHADO:
            ' From here on the record is written; all validations have passed.
            Dim oCn As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
            Dim oCm As New SqlClient.SqlCommand

            Dim swInsert As Boolean
            Dim sSQL As String
            If mbAddNewFlag Then
                swInsert = True
            Else
                swInsert = False
            End If
            If swInsert Then

                sSQL = "insert into [MOVIMIENTOS-VALORES] ("
                sSQL = sSQL & "NRO_MOV,"
                sSQL = sSQL & "ID_TC,"
                sSQL = sSQL & "DESCRIPCION,"
                sSQL = sSQL & "CANTIDAD,"
                sSQL = sSQL & "IMPORTE,"
                sSQL = sSQL & "ID_MONEDA,"
                sSQL = sSQL & "COTIZACION,"
                sSQL = sSQL & "FECHA,"
                sSQL = sSQL & "CHQ_ID_BANCO,"
                sSQL = sSQL & "CHQ_IMPORTE,"
                sSQL = sSQL & "CHQ_EMISION,"
                sSQL = sSQL & "CHQ_VENCIMIENTO,"
                sSQL = sSQL & "CHQ_NRO,"
                sSQL = sSQL & "CHQ_NRO_CTA,"
                sSQL = sSQL & "CHQ_LIBRADOR,"
                sSQL = sSQL & "CHQ_CUIT,"
                sSQL = sSQL & "CHQ_LIBRADO,"
                sSQL = sSQL & "CHQ_ENDOSO,"
                sSQL = sSQL & "CHQ_DIFERIDO_B,"
                sSQL = sSQL & "CHQ_ENDOSO2,"
                sSQL = sSQL & "CHQ_OBSERVACIONES,"
                sSQL = sSQL & "INGRESO_B"
                sSQL = sSQL & ") values ("
                ' NRO_MOV is taken from the open CanjeValores form, so that form must be loaded
                ' when a cheque is inserted.
                sSQL = sSQL & CanjeValores.txtNroMovimiento.Text & ","
                ' The same test on IdTipoEgreso picks both ID_TC here and INGRESO_B below. An
                ' empty egreso type means an income movement (INGRESO_B = 1); otherwise it is an
                ' outgoing one (0).
                If USR_VariablesGlobalesProyecto.IdTipoEgreso = "" Then
                    sSQL = sSQL & USR_VariablesGlobalesProyecto.IdTipoIngreso & ","
                Else
                    sSQL = sSQL & USR_VariablesGlobalesProyecto.IdTipoEgreso & ","
                End If
                sSQL = sSQL & "@DESCRIPCION,"
                ' CANTIDAD, IMPORTE and CHQ_IMPORTE all receive the cheque amount, and ID_MONEDA
                ' and COTIZACION are fixed at 1. The UPDATE keeps the three amount columns equal
                ' as well.
                sSQL = sSQL & FORMATO_IMPORTE(txtImporte.Text) & ","
                sSQL = sSQL & FORMATO_IMPORTE(txtImporte.Text) & ","
                sSQL = sSQL & "1,"
                sSQL = sSQL & "1,"
                ' FECHA is the server date of entry, separate from the cheque's own emission date.
                sSQL = sSQL & "'" & FORMATO_FECHA(oFuncionesGenerales.DEVOLVER_FECHA_SERVER(False)) & "',"
                sSQL = sSQL & "@CHQ_ID_BANCO,"
                sSQL = sSQL & FORMATO_IMPORTE(txtImporte.Text) & ","
                sSQL = sSQL & "'" & FORMATO_FECHA(txtFechaEmision.Text) & "',"
                ' A non-deferred cheque stores its emission date as its due date.
                If CheckEditDIFERIDO.CheckState = CheckState.Checked Then
                    sSQL = sSQL & "'" & FORMATO_FECHA(txtFechaVencimiento.Text) & "',"
                Else
                    sSQL = sSQL & "'" & FORMATO_FECHA(txtFechaEmision.Text) & "',"
                End If
                ' Free-text fields go in as parameters; amounts and dates are inlined through
                ' FORMATO_IMPORTE and FORMATO_FECHA.
                sSQL = sSQL & "@CHQ_NRO,"
                sSQL = sSQL & "@CHQ_NRO_CTA,"
                sSQL = sSQL & "@CHQ_LIBRADOR,"
                sSQL = sSQL & "@CHQ_CUIT,"
                sSQL = sSQL & "@CHQ_LIBRADO,"
                sSQL = sSQL & "@CHQ_ENDOSO,"
                If CheckEditDIFERIDO.Checked Then
                    sSQL = sSQL & "1,"
                Else
                    sSQL = sSQL & "0,"
                End If
                sSQL = sSQL & "@CHQ_ENDOSO2,"
                sSQL = sSQL & "@CHQ_OBSERVACIONES,"
                If USR_VariablesGlobalesProyecto.IdTipoEgreso = "" Then
                    sSQL = sSQL & "1"
                Else
                    sSQL = sSQL & "0"
                End If
                sSQL = sSQL & ")"
            Else
                ' The update rewrites only the amount, dates and descriptive fields. Bank, cheque
                ' number, movement type, deferred flag and FECHA keep their stored values,
                ' matching the controls locked in Load.
                sSQL = "update [MOVIMIENTOS-VALORES] SET "
                sSQL = sSQL & "[IMPORTE]=" & FORMATO_IMPORTE(txtImporte.Text) & ","
                sSQL = sSQL & "[CHQ_IMPORTE]=" & FORMATO_IMPORTE(txtImporte.Text) & ","
                sSQL = sSQL & "[CANTIDAD]=" & FORMATO_IMPORTE(txtImporte.Text) & ","
                sSQL = sSQL & "[CHQ_EMISION]='" & FORMATO_FECHA(txtFechaEmision.Text) & "',"
                If CheckEditDIFERIDO.CheckState = CheckState.Checked Then
                    sSQL = sSQL & "[CHQ_VENCIMIENTO]='" & FORMATO_FECHA(txtFechaVencimiento.Text) & "',"
                Else
                    sSQL = sSQL & "[CHQ_VENCIMIENTO]='" & FORMATO_FECHA(txtFechaEmision.Text) & "',"
                End If
                sSQL = sSQL & "[CHQ_NRO_CTA]=@CHQ_NRO_CTA,"
                sSQL = sSQL & "[CHQ_LIBRADOR]=@CHQ_LIBRADOR,"
                sSQL = sSQL & "[CHQ_CUIT]=@CHQ_CUIT,"
                sSQL = sSQL & "[CHQ_LIBRADO]=@CHQ_LIBRADO,"
                sSQL = sSQL & "[CHQ_ENDOSO]=@CHQ_ENDOSO,"
                sSQL = sSQL & "[CHQ_ENDOSO2]=@CHQ_ENDOSO2,"
                sSQL = sSQL & "[CHQ_OBSERVACIONES]=@CHQ_OBSERVACIONES"
            End If

            ' Only the UPDATE needs narrowing to the current record; the INSERT has no WHERE
            ' clause.
            If swInsert Then

            Else
                sSQL = sSQL & " WHERE ID_RV=" & USR_VariablesGlobalesProyecto.IdRegistroActual
            End If

            Try
            oCn.Open()
            oCm = New SqlClient.SqlCommand(sSQL, oCn)
            ' The parameters added must match the placeholders in each statement. The INSERT alone
            ' uses @DESCRIPCION, @CHQ_ID_BANCO and @CHQ_NRO. Observations are uppercased on insert
            ' but stored as typed on update.
            If swInsert Then
                ' DESCRIPCION is built from the bank's display text, the cheque number and the
                ' account.
                oCm.Parameters.AddWithValue("@DESCRIPCION", GridLookUpEditBANCOS.Text & " - N° " & txtNroCheque.Text & " Cta.: " & txtNroCta.Text & "  - MONEDA PESOS")
                oCm.Parameters.AddWithValue("@CHQ_ID_BANCO", GridLookUpEditBANCOS.EditValue)
                oCm.Parameters.AddWithValue("@CHQ_NRO", txtNroCheque.Text.ToUpper)
                oCm.Parameters.AddWithValue("@CHQ_NRO_CTA", txtNroCta.Text.ToUpper)
                oCm.Parameters.AddWithValue("@CHQ_OBSERVACIONES", txtObservaciones.Text.ToUpper)
            Else
                oCm.Parameters.AddWithValue("@CHQ_OBSERVACIONES", txtObservaciones.Text)
                oCm.Parameters.AddWithValue("@CHQ_NRO_CTA", txtNroCta.Text.ToUpper)
            End If
            oCm.Parameters.AddWithValue("@CHQ_LIBRADOR", txtLibrador.Text.ToUpper)
            oCm.Parameters.AddWithValue("@CHQ_CUIT", txtCUIT.Text)
            oCm.Parameters.AddWithValue("@CHQ_LIBRADO", txtLibrado.Text.ToUpper)
            oCm.Parameters.AddWithValue("@CHQ_ENDOSO", txtEndoso.Text.ToUpper)
            oCm.Parameters.AddWithValue("@CHQ_ENDOSO2", txtEndoso2.Text.ToUpper)
            ' Executing through a reader and closing it at once runs the statement without reading
            ' any result.
            Dim oRd As SqlClient.SqlDataReader = oCm.ExecuteReader()
            oRd.Close()
            Finally
            ' The connection is closed even when the statement fails. The exception then reaches
            ' the outer Catch, which shows it and returns False.
            oCn.Close()
            End Try

            oFuncionesGenerales = Nothing


            Return (True)
        Catch myerror As Exception
            MessageBox.Show(myerror.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return (False)
        End Try
    End Function

    ''' <summary>
    ''' Unchecking hides the due date and its label and copies the emission date into the due date.
    ''' The date checks and the saved CHQ_VENCIMIENTO then treat the cheque as due on emission.
    ''' </summary>
    Private Sub CheckEditDIFERIDO_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEditDIFERIDO.CheckedChanged
        If CheckEditDIFERIDO.CheckState = CheckState.Checked Then
            txtFechaVencimiento.Visible = True
            LabelControl3.Visible = True
        Else
            txtFechaVencimiento.Visible = False
            LabelControl3.Visible = False
            txtFechaVencimiento.Text = txtFechaEmision.Text
        End If
    End Sub

#Region "BOTONERA Y ATAJOS"
    ''' <summary>
    ''' Buttons are told apart by their caption text, so a renamed caption would silently stop
    ''' working.
    ''' </summary>
    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Select Case e.Button.Caption
            Case "(F11) Ingresar y Cerrar"
                GUARDAR()
            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub
    ''' <summary>
    ''' F11 and F12 mirror the two toolbar buttons.
    ''' </summary>
    Private Sub MovIngresoChequeTercero_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.F11
                GUARDAR()
            Case Keys.F12
                CERRAR()
        End Select
    End Sub
    ''' <summary>
    ''' Clears the pending-change flag and sets m_cancelar, so FormClosing lets the form close
    ''' without saving.
    ''' </summary>
    Private Sub CERRAR()
        m_cambios = False
        m_confirmar = False
        m_guardar = False
        m_cancelar = True
        Me.Close()
    End Sub
    ''' <summary>
    ''' Marks changes as pending and disables the prompt, so FormClosing saves straight away. If
    ''' ACTUALIZAR_REGISTRO fails, the close is cancelled and the form stays open.
    ''' </summary>
    Private Sub GUARDAR()
        m_cambios = True
        m_confirmar = False
        m_guardar = True
        Me.Close()
    End Sub
#End Region
End Class
