''' <summary>
''' Captures or edits one cheque received as a payment value within a receipt. It reads context from
''' the open Recibos form and saves a row of the [RECIBOS-VALORES] table. Load picks add mode when
''' the global ModoAddSimple is set; otherwise it fills the fields from the row identified by
''' IdRegistroActual. F11 or the save button calls GUARDAR, and F12 or exit calls CERRAR; both only
''' set the flag fields and close the form. FormClosing then decides from those flags whether to run
''' ACTUALIZAR_REGISTRO, which validates the fields and writes the row, and a failed save cancels
''' the close.
''' </summary>
Public Class ReciboCheque
    ''' <summary>
    ''' Closing-state flags shared by GUARDAR, CERRAR and FormClosing: m_cambios requests a save,
    ''' m_confirmar asks the user first, m_guardar records the decision and m_cancelar permits
    ''' closing without saving.
    ''' </summary>
    Dim m_confirmar As Boolean = True
    Dim m_cambios As Boolean = False
    Dim m_guardar As Boolean = False
    Dim m_cancelar As Boolean = False
    ''' <summary>
    ''' True in add mode; it makes ACTUALIZAR_REGISTRO build an INSERT instead of an UPDATE and is
    ''' passed to the bank combo loader.
    ''' </summary>
    Dim mbAddNewFlag As Boolean
    Private Sub ReciboCheque_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only user-initiated closes are intercepted; any other close reason passes through with
        ' no validation and no save.
        If e.CloseReason = CloseReason.UserClosing Then
            If m_cambios Then
                If m_confirmar Then
                    ' Yes saves, No closes without saving, and Cancel keeps the form open.
                    Select Case XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
                        Case Windows.Forms.DialogResult.Yes
                            m_guardar = True
                        Case Windows.Forms.DialogResult.No
                            m_guardar = False
                        Case Windows.Forms.DialogResult.Cancel
                            e.Cancel = True
                    End Select
                Else
                    ' GUARDAR clears m_confirmar, so a save request skips the question and goes
                    ' straight to validation.
                    m_guardar = True
                End If
                If m_guardar Then
                    ' ACTUALIZAR_REGISTRO already showed its message and selected the field, so
                    ' cancelling the close leaves the user on that field to correct it.
                    If Not ACTUALIZAR_REGISTRO() Then
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
            Else
                ' With no pending save, closing is only allowed after CERRAR has set m_cancelar,
                ' so the window's own close button on its own is refused.
                If Not m_cancelar Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If
    End Sub
#Region "Formulario"
    ''' <summary>
    ''' F11 and F12 do the same as the two BOTONERA buttons.
    ''' </summary>
    Private Sub ReciboCheque_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11
                GUARDAR()
            Case Keys.F12
                CERRAR()
        End Select
    End Sub
    ''' <summary>
    ''' For the "BANCOS" table, returns the key and the display text of a row; any other table name
    ''' returns Nothing.
    ''' </summary>
    Public Overloads Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Dim values() As Object
        Select Case Tabla
            Case "BANCOS"
                values = New Object() {dr("ID_BANCO"), dr("BANCO_COMPLETO")}
                Return values
        End Select
        Return Nothing
    End Function
    ''' <summary>
    ''' Backing table for the bank lookup, held by the form so the same instance is reused when the
    ''' list is refreshed after a quick add.
    ''' </summary>
    Private tblBANCOS As DataTable = New DataTable("BANCOS")
    Public Function CreateDataTableBANCOS(ByVal Refrescar As Boolean) As DataTable
        ' Refrescar is False on load and True after a bank is added through ADD_ITEM.
        Return KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblBANCOS, GridLookUpEditBANCOS, "VISTA BANCOS", "ID_BANCO", "BANCO_COMPLETO", "Bancos", mbAddNewFlag, Refrescar)
    End Function
    Private Sub CompletarCadena()

        ' Converts the amount to words with the currency word and pads the result with dashes to
        ' 88 characters; for example, a 30-character phrase gets 58 dashes, and a phrase of 88 or
        ' more characters is left unpadded.
        txtImporteLetras.Text = SIS_FuncionesGenerales.Numeros2Letras(txtImporte.Text, "Pesos").PadRight(88, "-")
    End Sub
    Private Sub txtImporte_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte.LostFocus
        CompletarCadena()
    End Sub
    ''' <summary>
    ''' ImporteOriginal keeps the amount loaded in modification mode. Cliente holds the receipt's
    ''' entity name in upper case, and the endorsement rules in ACTUALIZAR_REGISTRO compare against
    ''' it.
    ''' </summary>
    Dim ImporteOriginal As Double = 0
    Dim Cliente As String
    Private Sub ReciboCheque_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The shared ModoAddSimple flag decides the mode; it is also set and reset by ADD_ITEM
        ' around the bank dialog.
        If ModoAddSimple Then
            mbAddNewFlag = True
        End If
        CreateDataTableBANCOS(False)
        ' Requires the Recibos form to have an entity selected; its name is looked up in ENTIDADES
        ' by that key.
        Cliente = USR_SQL.DEVOLUCION_PRIMARIA("ENTIDADES", "ID_ENTIDAD", "ENTIDAD", Recibos.GridLookUpEditENTIDADES.EditValue, False).ToUpper
        If mbAddNewFlag Then
            Me.Text = Me.Text & " - NUEVO"


            ' Suggests the unpaid remainder: with total balances of 1500 and a receipt total of
            ' 1000 the field shows 500.00. The #.00 pattern drops a leading zero, so 0.5 shows as
            ' .50.
            txtImporte.Text = Format(CDbl(Recibos.txtTotalSaldos.Text) - CDbl(Recibos.txtTotalRecibo.Text), "#.00")

            Dim fi = New KRN_FuncionesGenerales.FuncionesGenerales
            ' Both cheque dates start at the server date rather than the local clock.
            txtFechaEmision.EditValue = fi.DEVOLVER_FECHA_SERVER(False)
            txtFechaVencimiento.EditValue = fi.DEVOLVER_FECHA_SERVER(False)
            fi = Nothing
            ' The bank starts empty so that the bank check in ACTUALIZAR_REGISTRO forces a choice.
            GridLookUpEditBANCOS.EditValue = ""
            CompletarCadena()
            txtLibrador.Text = Cliente
            ' New cheques start as deferred, which shows the due date field through
            ' CheckEditDIFERIDO_CheckedChanged.
            CheckEditDIFERIDO.CheckState = CheckState.Checked
            GridLookUpEditBANCOS.Select()
        Else
            Me.Text = Me.Text & " - MODIFICACION"
            ' Bank, cheque number and deferred flag are locked in this mode, and the UPDATE built
            ' in ACTUALIZAR_REGISTRO doesn't write those columns either.
            GridLookUpEditBANCOS.Enabled = False
            GridLookUpEditBANCOS.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("RECIBOS-VALORES", "ID_RV", "CHQ_ID_BANCO", USR_VariablesGlobalesProyecto.IdRegistroActual, False)
            txtFechaEmision.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("RECIBOS-VALORES", "ID_RV", "CHQ_EMISION", USR_VariablesGlobalesProyecto.IdRegistroActual, False)
            txtFechaVencimiento.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("RECIBOS-VALORES", "ID_RV", "CHQ_VENCIMIENTO", USR_VariablesGlobalesProyecto.IdRegistroActual, False)
            txtNroCheque.Text = USR_SQL.DEVOLUCION_PRIMARIA("RECIBOS-VALORES", "ID_RV", "CHQ_NRO", USR_VariablesGlobalesProyecto.IdRegistroActual, False)
            txtNroCheque.Enabled = False
            txtNroCta.Text = USR_SQL.DEVOLUCION_PRIMARIA("RECIBOS-VALORES", "ID_RV", "CHQ_NRO_CTA", USR_VariablesGlobalesProyecto.IdRegistroActual, False)
            txtLibrador.Text = USR_SQL.DEVOLUCION_PRIMARIA("RECIBOS-VALORES", "ID_RV", "CHQ_LIBRADOR", USR_VariablesGlobalesProyecto.IdRegistroActual, False)
            txtCUIT.Text = USR_SQL.DEVOLUCION_PRIMARIA("RECIBOS-VALORES", "ID_RV", "CHQ_CUIT", USR_VariablesGlobalesProyecto.IdRegistroActual, False)
            Dim tx As String = USR_SQL.DEVOLUCION_PRIMARIA("RECIBOS-VALORES", "ID_RV", "CHQ_LIBRADO", USR_VariablesGlobalesProyecto.IdRegistroActual, False)
            ' A stored three-dot value is shown as an empty field; the same mapping is applied to
            ' both endorsement fields below.
            If tx = "..." Then
                txtLibrado.Text = ""
            Else
                txtLibrado.Text = tx
            End If
            tx = USR_SQL.DEVOLUCION_PRIMARIA("RECIBOS-VALORES", "ID_RV", "CHQ_ENDOSO", USR_VariablesGlobalesProyecto.IdRegistroActual, False)
            If tx = "..." Then
                txtEndoso.Text = ""
            Else
                txtEndoso.Text = tx
            End If
            tx = USR_SQL.DEVOLUCION_PRIMARIA("RECIBOS-VALORES", "ID_RV", "CHQ_ENDOSO2", USR_VariablesGlobalesProyecto.IdRegistroActual, False)
            If tx = "..." Then
                txtEndoso2.Text = ""
            Else
                txtEndoso2.Text = tx
            End If
            txtObservaciones.Text = USR_SQL.DEVOLUCION_PRIMARIA("RECIBOS-VALORES", "ID_RV", "CHQ_OBSERVACIONES", USR_VariablesGlobalesProyecto.IdRegistroActual, False)
            tx = USR_SQL.DEVOLUCION_PRIMARIA("RECIBOS-VALORES", "ID_RV", "CHQ_DIFERIDO_B", USR_VariablesGlobalesProyecto.IdRegistroActual, False)
            ' Both the English and the Spanish spelling of the boolean text are accepted; any
            ' other value leaves the box unchecked.
            If tx = "True" Or tx = "Verdadero" Then
                CheckEditDIFERIDO.Checked = True
            Else
                CheckEditDIFERIDO.Checked = False
            End If
            CheckEditDIFERIDO.Enabled = False
            txtImporte.Text = USR_SQL.DEVOLUCION_PRIMARIA("RECIBOS-VALORES", "ID_RV", "CHQ_IMPORTE", USR_VariablesGlobalesProyecto.IdRegistroActual, False)
            ImporteOriginal = txtImporte.Text
            ' Rebuilds the amount-in-words from the loaded amount, since setting the text doesn't
            ' fire LostFocus.
            CompletarCadena()
            txtImporte.Select()
        End If
    End Sub
    ''' <summary>
    ''' Validates the fields in a fixed order and stops at the first failure with a message, focus
    ''' on the field and False. Only when every check passes does it build an INSERT (add mode) or
    ''' an UPDATE, run it and return True. Any exception, including text that can't convert to a
    ''' number or a date, is shown in a message box and returns False.
    ''' </summary>
    Private Function ACTUALIZAR_REGISTRO() As Boolean
        Try
            Dim strsql As String
            Dim cn As SqlClient.SqlConnection
            Dim cm As SqlClient.SqlCommand
            m_guardar = True
            ' Trimming first makes names made only of spaces count as empty in the checks below,
            ' and the values are saved without surrounding spaces.
            txtLibrador.Text = txtLibrador.Text.Trim()
            txtLibrado.Text = txtLibrado.Text.Trim()
            txtEndoso.Text = txtEndoso.Text.Trim()
            txtEndoso2.Text = txtEndoso2.Text.Trim()
            ' Empty text, or text starting with [, is not accepted as a bank selection.
            If GridLookUpEditBANCOS.Text = "" Or GridLookUpEditBANCOS.Text.StartsWith("[") Then
                If XtraMessageBox.Show("Ingrese un banco válido.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    GridLookUpEditBANCOS.Select()
                    m_guardar = False
                    Return False
                End If
            End If
            If txtImporte.Text = "" Then
                If XtraMessageBox.Show("La cifra ingresada no es un importe válido.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    txtImporte.Select()
                    m_guardar = False
                    Return False
                End If
            End If
            ' The text is converted to Double for this comparison, so non-numeric text raises an
            ' error that ends in the Catch at the bottom.
            If txtImporte.Text = 0.0 Then
                If XtraMessageBox.Show("La cifra ingresada no es un importe válido.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    txtImporte.Select()
                    m_guardar = False
                    Return False
                End If
            End If
            If txtNroCheque.Text = "" Then
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    txtNroCheque.Select()
                    m_guardar = False
                    Return False
                End If
            End If
            If txtNroCta.Text = "" Then
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    txtNroCta.Select()
                    m_guardar = False
                    Return False
                End If
            End If
            If txtLibrador.Text = "" Then
                If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    txtLibrador.Select()
                    m_guardar = False
                    Return False
                End If
            End If
            ' The CUIT, endorsement-order and endorser checks run only when system parameter
            ' REC_CH3 is S; the same parameter guards the drawer/endorser rules further down.
            If USR_SQL.PARAMETRO_SISTEMA("REC_CH3") = "S" Then
                If txtCUIT.Text = "" Then
                    If XtraMessageBox.Show("Faltan datos...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                        txtCUIT.Select()
                        m_guardar = False
                        Return False
                    End If
                End If
                If Not SIS_FuncionesGenerales.CONTROL_CUIT(txtCUIT.Text) Then
                    XtraMessageBox.Show("El número de CUIT es incorrecto.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    txtCUIT.Select()
                    m_guardar = False
                    ' Exit Function leaves the result at its default False, so this behaves like
                    ' the other rejections.
                    Exit Function
                End If
                ' A second endorsement without a first one is rejected.
                If txtEndoso2.Text <> "" And txtEndoso.Text = "" Then
                    If XtraMessageBox.Show("Debe respetarse la regularidad de endosos.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                        txtCUIT.Select()
                        m_guardar = False
                        Return False
                    End If
                End If
                If txtEndoso2.Text <> "" Then
                    ' Answering Yes returns False so the user can type the intermediate endorsers
                    ' into the observations; No continues the save.
                    If XtraMessageBox.Show("En caso de tener más de dos endosos se recomienda ingresar los intermedios en observaciones, desea ingresar esta información al cheque ?", "Validación", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        txtObservaciones.Select()
                        Return False
                    End If
                End If
            End If
            If txtObservaciones.Text = "" Then
                ' The default is written into the box itself, so it stays visible if a later check
                ' fails.
                txtObservaciones.Text = "(Sin Detallar)"
            End If
            ' Counts earlier cheques in [VDT] with type C and the same drawer, bank name (looked
            ' up from the selected ID) and cheque number, with quotes doubled in each value; any
            ' match rejects the save.
            Dim Ck As Long = USR_SQL.CANTIDAD_REGISTROS("Select TIPO,BANCO,NRO_COMPROBANTE,LIBRADOR from " & "[VDT]" & " where " & _
                                                        "LIBRADOR='" & Replace(txtLibrador.Text, "'", "''") & "'" & " and TIPO='C' and " & "BANCO='" & Replace(USR_SQL.DEVOLUCION_PRIMARIA("BANCOS", "ID_BANCO", "BANCO", GridLookUpEditBANCOS.EditValue, False), "'", "''") & "' and NRO_COMPROBANTE='" & Replace(txtNroCheque.Text, "'", "''") & "'")

            If Ck > 0 Then
                If XtraMessageBox.Show("El cheque ingresado ya fue ingresado al sistema, verifique la información.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    GridLookUpEditBANCOS.Select()
                    Return False
                End If
            End If
            Dim myFunciones As New KRN_FuncionesGenerales.FuncionesGenerales
            If CheckEditDIFERIDO.Checked Then
                ' A deferred cheque must have different emission and due dates.
                If CDate(txtFechaEmision.Text) = CDate(txtFechaVencimiento.Text) Then
                    If XtraMessageBox.Show("La fecha de emisión no puede coincidir con la fecha de vencimiento, verifique la información.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                        txtFechaEmision.Select()
                        Return False
                    End If
                End If
            End If
            ' This and the following date checks compare against the server date.
            If CDate(txtFechaEmision.Text) > myFunciones.DEVOLVER_FECHA_SERVER(False) Then
                If XtraMessageBox.Show("La fecha de emisión no puede ser mayor a la fecha actual, verifique la información.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    txtFechaEmision.Select()
                    Return False
                End If
            End If
            If CheckEditDIFERIDO.Checked Then
                ' A deferred cheque has 30 days after its due date to be presented. A due date 31
                ' days before today puts due+30 one day before today, which is rejected; a due
                ' date exactly 30 days back passes.
                If DateAdd(DateInterval.Day, 30, CDate(txtFechaVencimiento.Text)) < myFunciones.DEVOLVER_FECHA_SERVER(False) Then
                    If XtraMessageBox.Show("El plazo de la presentación del cheque se encuentra vencido, verifique la información.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                        txtFechaVencimiento.Select()
                        Return False
                    End If
                End If
            End If
            ' A non-deferred cheque gets the same 30 days, counted from the emission date.
            If myFunciones.DEVOLVER_FECHA_SERVER(False) > DateAdd(DateInterval.Day, 30, CDate(txtFechaEmision.Text)) And CheckEditDIFERIDO.Checked = False Then
                If XtraMessageBox.Show("El cheque se encuentra vencido, verifique la información.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    txtFechaVencimiento.Select()
                    Return False
                End If
            End If
            If CheckEditDIFERIDO.Checked Then
                ' The due date may be at most 360 days after emission: 360 days passes and 361 is
                ' rejected.
                If CDate(txtFechaVencimiento.Text) > DateAdd(DateInterval.Day, 360, CDate(txtFechaEmision.Text)) Then
                    If XtraMessageBox.Show("La fecha de vencimiento del cheque no puede mayor que la fecha de emisión + 360, verifique la información.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                        txtFechaVencimiento.Select()
                        Return False
                    End If
                End If
            End If
            ' With endorsements, the payee must match the first endorser, and the last endorsement
            ' present must be the client. For example, payee X with endorsements X and the client
            ' passes, while endorsements X and Y fails. Without endorsements, the cheque passes
            ' when the payee is empty and the client is the drawer, or when the payee is the
            ' company itself.
            If USR_SQL.PARAMETRO_SISTEMA("REC_CH3") = "S" Then
                If txtEndoso.Text <> "" Or txtEndoso2.Text <> "" Then
                    If txtLibrado.Text = txtEndoso.Text Then
                        If txtEndoso2.Text <> "" Then
                            If txtEndoso2.Text = Cliente Then
                                GoTo continuar
                            Else
                                If XtraMessageBox.Show("El cliente debe endosar el cheque, verifique la información.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                                    txtEndoso2.Select()
                                    Return False
                                End If
                            End If
                        Else
                            If txtEndoso.Text = Cliente Then
                                GoTo continuar
                            Else
                                If XtraMessageBox.Show("El cliente debe endosar el cheque, verifique la información.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                                    txtEndoso.Select()
                                    Return False
                                End If
                            End If
                        End If
                    Else
                        If XtraMessageBox.Show("Debe respetarse la regularidad de endosos, verifique la información.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                            txtEndoso.Select()
                            Return False
                        End If
                    End If
                Else
                    If txtLibrado.Text = "" And txtLibrador.Text = Cliente Then
                        GoTo continuar
                    Else
                        If txtLibrado.Text = USR_VariablesGlobalesProyecto.msEmpresa Then
                            GoTo continuar
                        Else
                            If XtraMessageBox.Show("El cliente debe endosar el cheque, verifique la información.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                                txtEndoso.Select()
                                Return False
                            End If
                        End If
                    End If
                End If
            End If
' Every path that passes validation reaches this label; the connection is only created from here
' on.
continuar:
            cn = New SqlClient.SqlConnection(CadenaConexionSQLWindows)
            cm = New SqlClient.SqlCommand()
            If mbAddNewFlag Then
                'Insert Into
                strsql = "insert into [RECIBOS-VALORES] ("
                strsql += "NRO_REC,"
                strsql += "ID_TPE,"
                strsql += "DESCRIPCION,"
                strsql += "CANTIDAD,"
                strsql += "IMPORTE,"
                strsql += "ID_MONEDA,"
                strsql += "COTIZACION,"
                strsql += "FECHA,"
                strsql += "CHQ_ID_BANCO,"
                strsql += "CHQ_IMPORTE,"
                strsql += "CHQ_EMISION,"
                strsql += "CHQ_VENCIMIENTO,"
                strsql += "CHQ_NRO,"
                strsql += "CHQ_NRO_CTA,"
                strsql += "CHQ_LIBRADOR,"
                strsql += "CHQ_CUIT,"
                strsql += "CHQ_LIBRADO,"
                strsql += "CHQ_ENDOSO,"
                strsql += "CHQ_DIFERIDO_B,"
                strsql += "CHQ_ENDOSO2,"
                strsql += "CHQ_OBSERVACIONES"
                strsql += ") values ("
                ' The receipt number comes from the Recibos form and is inserted unquoted, as a
                ' number.
                strsql += Recibos.txtNroRecibo.Text & ","
                strsql += IdTPE & ","
                ' The description joins the bank text, cheque number, account and due date text
                ' into one quoted value.
                strsql += "'" & Replace(GridLookUpEditBANCOS.Text, "'", "''") & " - N° " & Replace(txtNroCheque.Text, "'", "''") & " Cta.: " & Replace(txtNroCta.Text, "'", "''") & ",Vto: " & txtFechaVencimiento.Text & "  - MONEDA PESOS',"
                ' CANTIDAD and IMPORTE both receive the amount, and the next two columns are fixed
                ' at 1.
                strsql += SIS_FuncionesGenerales.FORMATO_IMPORTE(txtImporte.Text) & ","
                strsql += SIS_FuncionesGenerales.FORMATO_IMPORTE(txtImporte.Text) & ","
                strsql += "1,"
                strsql += "1,"
                ' FECHA is the server date at save time, not either of the cheque dates.
                strsql += "'" & SIS_FuncionesGenerales.FORMATO_FECHA(myFunciones.DEVOLVER_FECHA_SERVER(False)) & "',"
                strsql += GridLookUpEditBANCOS.EditValue & ","
                strsql += SIS_FuncionesGenerales.FORMATO_IMPORTE(txtImporte.Text) & ","
                strsql += "'" & SIS_FuncionesGenerales.FORMATO_FECHA(txtFechaEmision.Text) & "',"
                ' When the cheque isn't deferred, the emission date is stored as the due date.
                If CheckEditDIFERIDO.CheckState = CheckState.Checked Then
                    strsql += "'" & SIS_FuncionesGenerales.FORMATO_FECHA(txtFechaVencimiento.Text) & "',"
                Else
                    strsql += "'" & SIS_FuncionesGenerales.FORMATO_FECHA(txtFechaEmision.Text) & "',"
                End If
                strsql += "'" & Replace(txtNroCheque.Text.ToUpper, "'", "''") & "',"
                strsql += "'" & Replace(txtNroCta.Text.ToUpper, "'", "''") & "',"
                strsql += "'" & Replace(txtLibrador.Text.ToUpper, "'", "''") & "',"
                ' The CUIT is not spliced into the text; it is bound as a parameter just before
                ' execution.
                strsql += "@CHQ_CUIT,"
                strsql += "'" & Replace(txtLibrado.Text.ToUpper, "'", "''") & "',"
                strsql += "'" & Replace(txtEndoso.Text.ToUpper, "'", "''") & "',"
                If CheckEditDIFERIDO.Checked Then
                    strsql += "1,"
                Else
                    strsql += "0,"
                End If
                strsql += "'" & Replace(txtEndoso2.Text.ToUpper, "'", "''") & "',"
                strsql += "'" & Replace(txtObservaciones.Text.ToUpper, "'", "''") & "'"
                strsql += ")"
            Else
                'Update Into
                strsql = "update [RECIBOS-VALORES] SET "
                ' The update rewrites the three amount columns, the dates and the name fields.
                ' Unlike the insert, it keeps the observations in the case the user typed.
                strsql += "[IMPORTE]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(txtImporte.Text) & ","
                strsql += "[CHQ_IMPORTE]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(txtImporte.Text) & ","
                strsql += "[CANTIDAD]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(txtImporte.Text) & ","
                strsql += "[CHQ_EMISION]='" & SIS_FuncionesGenerales.FORMATO_FECHA(txtFechaEmision.Text) & "',"
                If CheckEditDIFERIDO.CheckState = CheckState.Checked Then
                    strsql += "[CHQ_VENCIMIENTO]='" & SIS_FuncionesGenerales.FORMATO_FECHA(txtFechaVencimiento.Text) & "',"
                Else
                    strsql += "[CHQ_VENCIMIENTO]='" & SIS_FuncionesGenerales.FORMATO_FECHA(txtFechaEmision.Text) & "',"
                End If
                ' The account number goes in through the @CHQ_NRO_CTA parameter bound below.
                strsql += "[CHQ_NRO_CTA]=@CHQ_NRO_CTA,"
                strsql += "[CHQ_LIBRADOR]='" & Replace(txtLibrador.Text.ToUpper, "'", "''") & "',"
                strsql += "[CHQ_CUIT]=@CHQ_CUIT,"
                strsql += "[CHQ_LIBRADO]='" & Replace(txtLibrado.Text.ToUpper, "'", "''") & "',"
                strsql += "[CHQ_ENDOSO]='" & Replace(txtEndoso.Text.ToUpper, "'", "''") & "',"
                strsql += "[CHQ_ENDOSO2]='" & Replace(txtEndoso2.Text.ToUpper, "'", "''") & "',"
                strsql += "[CHQ_OBSERVACIONES]='" & Replace(txtObservaciones.Text, "'", "''")
                strsql += "'"
                If mbAddNewFlag Then
                Else
                    ' Targets the same row that Load read through IdRegistroActual.
                    strsql += " WHERE ID_RV=" & USR_VariablesGlobalesProyecto.IdRegistroActual
                End If
            End If
            Try
            cn.Open()
            cm = New SqlClient.SqlCommand(strsql, cn)
            ' Both parameters are added whichever statement was built.
            cm.Parameters.AddWithValue("@CHQ_CUIT", txtCUIT.Text)
            cm.Parameters.AddWithValue("@CHQ_NRO_CTA", txtNroCta.Text.ToUpper)
            ' The statement is run through a reader that is closed at once. The Finally closes the
            ' connection even when execution fails, and the outer Catch then reports the error.
            Dim dr As SqlClient.SqlDataReader = cm.ExecuteReader()
            dr.Close()
            Finally
            cn.Close()
            End Try
            myFunciones = Nothing
            Return True
        Catch exError As Exception
            Windows.Forms.MessageBox.Show(exError.Message.ToString, "error", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Unchecking hides the due date and copies the emission date into it, which matches what the
    ''' save writes for non-deferred cheques.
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
    ''' <summary>
    ''' Dispatches on the caption text, so the button captions must match these strings exactly.
    ''' </summary>
    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Dim Elegido As String = e.Button.Caption
        Select Case Elegido
            Case "(F11) Ingresar y Cerrar"
                GUARDAR()
            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub
    ''' <summary>
    ''' Clears any save request and sets m_cancelar, so FormClosing lets the form close without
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
    ''' Requests a save without asking; FormClosing runs ACTUALIZAR_REGISTRO and keeps the form open
    ''' if it fails.
    ''' </summary>
    Private Sub GUARDAR()
        m_cambios = True
        m_confirmar = False
        m_guardar = True
        Me.Close()
    End Sub
#End Region
#Region "Agregar rápidamente"
    ''' <summary>
    ''' Opens the bank dialog in add mode through the shared ModoAddSimple flag, the same one this
    ''' form's Load reads, and resets it afterwards. If the dialog leaves a value in
    ''' ValorNuevoSimple, the bank list is reloaded with refresh and that value is selected.
    ''' ValorNuevoSimple is cleared again at the end.
    ''' </summary>
    Private Sub ADD_ITEM(ByVal TablaCombo As String)
        ValorNuevoSimple = ""
        ModoEdicionSimple = True
        Select Case UCase(TablaCombo)
            Case Is = "BANCOS"
                ModoAddSimple = True
                If ValorNuevoSimple <> "" Then
                    Exit Sub
                End If
                ValorNuevoSimple = ""
                AbmBancos.ShowDialog()
                ' Disposing the default form instance after the modal call makes the next quick
                ' add open a new instance.
                AbmBancos.Dispose()
                ModoAddSimple = False
                ' An empty value after the dialog means nothing was added, so the list is not
                ' reloaded.
                If ValorNuevoSimple = "" Then
                    Exit Sub
                End If
                CreateDataTableBANCOS(True)
                If ValorNuevoSimple Is Nothing = False Then
                    GridLookUpEditBANCOS.EditValue = ValorNuevoSimple
                End If
                ValorNuevoSimple = ""
        End Select
    End Sub
    Private Sub GridLookUpEditBANCOS_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditBANCOS.ButtonClick
        ' Button index 1 on the bank lookup opens the quick add.
        Select Case e.Button.Index
            Case 0
            Case 1 'ADD NEW
                ADD_ITEM("BANCOS")
        End Select
    End Sub
    Private Sub GridLookUpEditBANCOS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditBANCOS.KeyDown
        ' The numeric keypad plus key also opens the quick add.
        If e.KeyCode = Keys.Add Then
            ADD_ITEM("BANCOS")
        End If
    End Sub
#End Region

End Class
