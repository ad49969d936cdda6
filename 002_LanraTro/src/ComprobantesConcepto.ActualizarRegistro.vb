Imports DevExpress.XtraEditors

Partial Public Class ComprobantesConcepto
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Checks the form, builds one UPDATE for the [CP] row whose ID_CP is IdNexoItemLocal, runs it,
    ''' then posts the current-account entry. It returns True only if every step gets through. A
    ''' failed check shows a warning, usually focuses the control involved, and returns False before
    ''' the statement is built. Any exception is caught at the end, shown, and turned into False;
    ''' this includes CDate or CDbl on text that will not convert, and errors from the database
    ''' calls.
    ''' </summary>
    Private Function ACTUALIZAR_REGISTRO() As Boolean
        Try
            'VALIDACIONES

            If GridLookUpEditEntidades.Text = "" Then
                ' This dialog has only an OK button, so the comparison is true whenever the box is
                ' closed with OK. The focus-and-return below then runs. The checks that follow use
                ' the same pattern.
                If XtraMessageBox.Show("Ingrese una entidad.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    GridLookUpEditEntidades.Select()
                    Return False
                End If
            End If

            ' An empty date defaults to the server's current date formatted by FORMATO_FECHA, so
            ' the CDate comparison below always has two values. If both dates are defaulted they
            ' are equal and the check passes.
            If txtFechaComprobante.Text = "" Then
                txtFechaComprobante.Text = SIS_FuncionesGenerales.FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False))
            End If

            If txtFechaVencimiento.Text = "" Then
                txtFechaVencimiento.Text = SIS_FuncionesGenerales.FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False))
            End If

            ' Only a due date strictly earlier than the voucher date is rejected. A due date on
            ' the same day passes.
            If CDate(txtFechaVencimiento.Text) < CDate(txtFechaComprobante.Text) Then
                If XtraMessageBox.Show("La fecha de vencimiento no puede ser menor que la fecha del comprobante.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtFechaVencimiento.Select()
                    Return False
                End If
            End If

            If txtTC.Text = "" Then
                If XtraMessageBox.Show("Ingrese un tipo de comprobante.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtTC.Select()
                    Return False
                End If
            End If

            If txtLETRA.Text = "" Then
                If XtraMessageBox.Show("Ingrese una letra de comprobante.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtLETRA.Select()
                    Return False
                End If
            End If

            If txtNroTalonario.Text = "" Then
                If XtraMessageBox.Show("Ingrese una talonario de comprobante.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtNroTalonario.Select()
                    Return False
                End If
            End If

            If txtNroComprobante.Text = "" Then
                If XtraMessageBox.Show("Ingrese un número de comprobante.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtNroComprobante.Select()
                    Return False
                End If
            End If

            ' This is a text comparison, so it rejects only the exact string of eight zeros. The
            ' number is converted with CInt only later, for the duplicate query and the UPDATE.
            If txtNroComprobante.Text = "00000000" Then
                If XtraMessageBox.Show("El número de comprobante no puede ser cero.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtNroComprobante.Select()
                    Return False
                End If
            End If

            ' Credit notes carry no discount. The discount is forced to 0 and the percent flag is
            ' cleared before the 100% check below and before DESCUENTO is written.
            If txtTC.Text = "Nota de Crédito" Then
                txtBonificacion.Text = 0
                CheckEditDESCUENTO.CheckState = CheckState.Unchecked
            End If

            ' Only a percentage discount is capped here: 100 passes and 100.5 is rejected. A
            ' fixed-amount discount (box unchecked) has no upper limit in this check.
            If CheckEditDESCUENTO.Checked = True Then
                If CDbl(txtBonificacion.Text) > 100 Then
                    'MAL, mostrar un alert.
                    If XtraMessageBox.Show("La bonificación por porcentaje no puede ser mayor del 100%.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                        txtBonificacion.Select()
                        Return False
                    End If
                End If
            End If

            ' Amounts are entered as positive numbers. The negative sign for credit notes is
            ' applied later through lSigno, so a total of zero or less is always refused.
            If CDbl(txtTotal.Text) <= 0 Then
                If XtraMessageBox.Show("El monto del comprobante no puede ser menor o igual a cero.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    Return False
                End If
            End If
            'Inicio Consumidor Final:

            If USR_VariablesGlobalesProyecto.EsProveedor = False Then
                ' For customers only, the entity's VAT condition is read from [VISTA ENTIDADES] by
                ' ID_ENTIDAD. It decides whether the identity-document rule below applies.
                Dim Clase = USR_SQL.DEVOLUCION_PRIMARIA("VISTA ENTIDADES", "ID_ENTIDAD", "COND_IVA", CStr(GridLookUpEditEntidades.EditValue), False)
                Dim Selector As String = Clase
                If Selector = "Consumidor Final" Then
                    ' A Consumidor Final operation with a total strictly above 10000 needs a DNI
                    ' of at least 7 characters. For example, total 15000 with DNI "123456" is
                    ' blocked. A total of exactly 10000 is not checked.
                    If CDbl(txtTotal.Text) > 10000 Then

                        Dim DNI As String

                        DNI = USR_SQL.DEVOLUCION_PRIMARIA("VISTA ENTIDADES", "ID_ENTIDAD", "DNI", CStr(GridLookUpEditEntidades.EditValue), False)

                        If Len(DNI) < 7 Then
                            XtraMessageBox.Show("El cliente posee un número de DNI incorrecto y el monto de la operación excede los $10000, ingrese un número de DNI correcto en el cliente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Return False
                        End If

                    End If
                End If
            End If

            'Fin del Consumidor Final


            If USR_SQL.CANTIDAD_REGISTROS("Select TC,LETRA,TALONARIO,NRO,PROVEEDOR_B from [VISTA CP] where TC='" & Replace(txtTC.Text, "'", "''") & "' AND LETRA='" & Replace(txtLETRA.Text, "'", "''") & "' AND TALONARIO=" & CInt(txtNroTalonario.Text) & " AND NRO=" & CInt(txtNroComprobante.Text) & " AND PROVEEDOR_B=" & IIf(USR_VariablesGlobalesProyecto.EsProveedor, 1, 0)) > 0 Then
                ' Reached when [VISTA CP] already has a row with the same type, letter, booklet,
                ' number and supplier/customer flag. Booklet and number are compared as integers,
                ' so "0001" and "1" are the same value.
                If XtraMessageBox.Show("El comprobante se encuentra ingresado en el sistema, comuníquese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    Return False
                End If
            End If

            ' The fiscal steps (VAT register check, fiscal period and CAI) run only when EnNegro
            ' is False. In EnNegro mode the CAI is simply set to "0".
            If Not USR_VariablesGlobalesProyecto.EnNegro Then

                ' If the VAT closing register check fails, the message is shown and the End
                ' statement stops the whole application instead of returning False.
                If Not USR_SQL.CONTROL_REGISTRO_IVA Then
                    XtraMessageBox.Show("Error en la registración del cierre de iva, comuníquese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End
                End If

                Dim sPeriodoComprobante As String
                Dim sPeriodoIvaActual As String
                ' Both periods are built as "month/year" with no leading zero, so month 3 gives
                ' "3/…". A fiscal month typed as "03" would not match in the equality test below.
                sPeriodoComprobante = Month(CDate(txtFechaComprobante.Text)) & "/" & Year(CDate(txtFechaComprobante.Text))
                sPeriodoIvaActual = txtMesFiscal.Text & "/" & txtAñoFiscal.Text

                ' When the chosen fiscal period is closed, ULTIMO_PERIODO_IVA_ABIERTO fills
                ' MesIvaCompra and AñoIvaCompra, and the form fields are reset to them. It then
                ' returns False, so the user has to save again under the new period.
                If USR_SQL.PERIODO_IVA_CERRADO(CInt(txtMesFiscal.Text), CInt(txtAñoFiscal.Text)) Then
                    XtraMessageBox.Show("El período de iva ingresado se encuentra cerrado, no se puede cargar comprobantes en este período, se asignará el último período válido.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    USR_SQL.ULTIMO_PERIODO_IVA_ABIERTO()
                    txtMesFiscal.Text = USR_VariablesGlobalesProyecto.MesIvaCompra
                    txtAñoFiscal.Text = USR_VariablesGlobalesProyecto.AñoIvaCompra
                    Return False
                End If

                ' There are three outcomes. If the periods are equal, nothing changes. If the
                ' voucher's own period is closed, the fiscal period is kept without asking.
                ' Otherwise the user is asked and, on Yes, the fiscal month and year move to the
                ' voucher date.
                If sPeriodoComprobante = sPeriodoIvaActual Then
                ElseIf USR_SQL.PERIODO_IVA_CERRADO(Month(CDate(txtFechaComprobante.Text)), Year(CDate(txtFechaComprobante.Text))) Then
                Else
                    If XtraMessageBox.Show("El período fiscal del comprobante no corresponde al período de IVA actual, desea guardar el período del comprobante?", "Validación", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        txtMesFiscal.Text = Month(CDate(txtFechaComprobante.Text))
                        txtAñoFiscal.Text = Year(CDate(txtFechaComprobante.Text))
                    End If
                End If

                ' Suppliers store CAI "0". For customers the loop calls CONTROL_CAI until
                ' txtNroCAI is no longer "0", opening EmpresasCAI after each failure. The only
                ' ways out are a recovered CAI or an exception.
                If USR_VariablesGlobalesProyecto.EsProveedor = True Then
                    txtNroCAI.Text = "0"
                Else
                    Do While True
                        Call CONTROL_CAI()
                        If txtNroCAI.Text <> "0" Then
                            Exit Do
                        Else
                            XtraMessageBox.Show("No se pudo recuperar el C.A.I. de la empresa, ingrese uno para continuar.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            EmpresasCAI.ShowDialog()
                            EmpresasCAI.Dispose()
                        End If
                    Loop
                End If
            Else
                txtNroCAI.Text = "0"
            End If

            ' Subtotal, the form member used unqualified here, must be positive. It is also the
            ' value written to SUBTOTAL, with its sign applied.
            If Subtotal <= 0 Then
                If XtraMessageBox.Show("La suma de los items del comprobante no puede ser cero.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    Return False
                End If
            End If

            ' Observations are never stored empty; an empty field becomes the placeholder text.
            If txtObservaciones.Text = "" Then
                txtObservaciones.Text = "(Sin Detallar)"
            End If

            ' A due date later than the server's today switches the imputation radio to index 1.
            ' Index 1 later makes PAGO_CONTADO_B 0; only index 0 writes 1.
            If CDate(txtFechaVencimiento.Text) > CDate(SIS_FuncionesGenerales.FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False))) Then
                RadioGroupFormaImputacion.SelectedIndex = 1
            End If

            ' COMPROBANTE_DUPLICADO is consulted only for suppliers outside EnNegro mode, after
            ' the general duplicate query above.
            If USR_VariablesGlobalesProyecto.EsProveedor = True And USR_VariablesGlobalesProyecto.EnNegro = False Then
                If COMPROBANTE_DUPLICADO() Then
                    If XtraMessageBox.Show("El comprobante en cuestión ya fué ingresado.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                        Return False
                    End If
                End If
            End If

            If CDate(txtFechaVencimiento.Text) > CDate(SIS_FuncionesGenerales.FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False))) Then
                RadioGroupFormaImputacion.SelectedIndex = 1
            End If


            ' lSigno multiplies every amount written to the row. It is -1 only for Nota de
            ' Crédito, so credit notes are stored negative; for example, a total of 50 is stored
            ' as -50. A type text not listed here reaches Stop.
            Dim lSigno As Integer = 1
            Select Case txtTC.Text
                Case "Factura"
                Case "Nota de Débito"
                Case "Nota de Crédito"
                    lSigno = -1
                Case "Retención Ganancias"
                Case "Retención Ingresos Brutos"
                Case "Retención SUSS"

                Case Else
                    Stop
            End Select

            ' The connection is created here but opened only once the whole statement is built.
            ' The Finally below closes it.
            Dim sqlcn As New System.Data.SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            Dim sqlCmd1 As New System.Data.SqlClient.SqlCommand

            Dim StrSql As String
            Dim iI As Integer

            StrSql = "update [CP] SET "

            ' Voucher date, exchange rate, exchange date and due date are sent as the parameters
            ' @FECHA, @COT_MONEDA, @COT_FECHA and @FECHA_VENC. Every other value is concatenated
            ' into the text, with single quotes doubled in string values.
            Dim vFecha = SIS_FuncionesGenerales.FORMATO_FECHA(txtFechaComprobante.Text)
            StrSql = StrSql & "[FECHA]=@FECHA,"
            StrSql = StrSql & "[ID_ENTIDAD]=" & GridLookUpEditEntidades.EditValue & ","
            ' In EnNegro mode ID_TC is replaced by an internal type looked up by description.
            ' Factura and Nota de Débito map to "Débito Interno", and Nota de Crédito maps to
            ' "Crédito Interno". Any other type text adds no ID_TC column.
            If USR_VariablesGlobalesProyecto.EnNegro Then
                Select Case txtTC.Text
                    Case "Factura"
                        StrSql = StrSql & "[ID_TC]=" & USR_SQL.DEVOLUCION_PRIMARIA("TIPO COMPROBANTES", "DESCRIPCION", "ID_TC", "Débito Interno", True) & ","
                    Case "Nota de Crédito"
                        StrSql = StrSql & "[ID_TC]=" & USR_SQL.DEVOLUCION_PRIMARIA("TIPO COMPROBANTES", "DESCRIPCION", "ID_TC", "Crédito Interno", True) & ","
                    Case "Nota de Débito"
                        StrSql = StrSql & "[ID_TC]=" & USR_SQL.DEVOLUCION_PRIMARIA("TIPO COMPROBANTES", "DESCRIPCION", "ID_TC", "Débito Interno", True) & ","
                End Select
            Else
                ' In fiscal mode ID_TC is looked up from the description shown in txtTC.
                StrSql = StrSql & "[ID_TC]=" & USR_SQL.DEVOLUCION_PRIMARIA("TIPO COMPROBANTES", "DESCRIPCION", "ID_TC", CStr(txtTC.EditValue), True) & ","
            End If
            StrSql = StrSql & "[LETRA]='" & Replace(txtLETRA.Text, "'", "''") & "',"
            StrSql = StrSql & "[TALONARIO]=" & CInt(txtNroTalonario.Text) & ","
            StrSql = StrSql & "[NRO]=" & CInt(txtNroComprobante.Text) & ","
            StrSql = StrSql & "[CAI]='" & Replace(txtNroCAI.Text, "'", "''") & "',"
            StrSql = StrSql & "[ID_MONEDA]=" & GridLookUpEditMONEDAS.EditValue & ","
            Dim vCotMoneda = SIS_FuncionesGenerales.FORMATO_IMPORTE(txtCotMoneda.Text)
            Dim vCotFecha = SIS_FuncionesGenerales.FORMATO_FECHA(txtFechaCot.Text)
            StrSql = StrSql & "[COT_MONEDA]=@COT_MONEDA,"
            StrSql = StrSql & "[COT_FECHA]=@COT_FECHA,"
            StrSql = StrSql & "[OBSERVACIONES]='" & Replace(txtObservaciones.Text, "'", "''") & "',"
            StrSql = StrSql & "[ID_TI]=" & GridLookUpEditIVA.EditValue & ","
            ' Discount and subtotal carry the sign. For example, a fixed discount of 50 on a
            ' supplier Nota de Débito is stored as 50, while on a Nota de Crédito the discount was
            ' already forced to 0.
            StrSql = StrSql & "[DESCUENTO]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtBonificacion.Text) * lSigno) & ","
            StrSql = StrSql & "[SUBTOTAL]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(Subtotal * lSigno) & ","

            ' These four per-rate VAT accumulators are filled differently in the supplier and
            ' customer branches below. In the customer branch they are also reused when GRAVADO is
            ' computed.
            Dim IvaAcumulado21 As Double = 0.0#
            Dim IvaAcumulado27 As Double = 0.0#
            Dim IvaAcumulado105 As Double = 0.0#
            Dim IvaAcumuladoOtros As Double = 0.0#

            ' Supplier side: VAT columns come from the item grid and the header IVA field. The
            ' customer side is in the Else branch further down.
            If USR_VariablesGlobalesProyecto.EsProveedor Then
                ' Letter C vouchers, and every voucher in EnNegro mode, store zero in all five VAT
                ' columns.
                If txtLETRA.Text = "C" Or USR_VariablesGlobalesProyecto.EnNegro Then
                    StrSql = StrSql & "[IVA]=0,"
                    StrSql = StrSql & "[IVA21]=0,"
                    StrSql = StrSql & "[IVA27]=0,"
                    StrSql = StrSql & "[IVA105]=0,"
                    StrSql = StrSql & "[IVA_OTROS]=0,"
                Else
                    IvaAcumulado21 = 0
                    IvaAcumulado27 = 0
                    IvaAcumulado105 = 0
                    IvaAcumuladoOtros = 0
                    ' Assigning the text directly relies on implicit conversion. A non-numeric
                    ' bonus throws here and is caught by the outer handler.
                    Dim mBonificacion As Double = txtBonificacion.Text
                    ' Each item row adds IVA × CANTIDAD to the bucket for its PORC_IVA. Rates
                    ' other than 21, 10.5 and 27 all go to IvaAcumuladoOtros.
                    For iI = 0 To GridViewITEMS.RowCount - 1
                        Select Case CDbl(GridViewITEMS.GetRowCellValue(iI, "PORC_IVA"))
                            Case 21
                                IvaAcumulado21 = IvaAcumulado21 + CDbl(GridViewITEMS.GetRowCellValue(iI, "IVA")) * CDbl(GridViewITEMS.GetRowCellValue(iI, "CANTIDAD"))
                            Case 10.5
                                IvaAcumulado105 = IvaAcumulado105 + CDbl(GridViewITEMS.GetRowCellValue(iI, "IVA")) * CDbl(GridViewITEMS.GetRowCellValue(iI, "CANTIDAD"))
                            Case 27
                                IvaAcumulado27 = IvaAcumulado27 + CDbl(GridViewITEMS.GetRowCellValue(iI, "IVA")) * CDbl(GridViewITEMS.GetRowCellValue(iI, "CANTIDAD"))
                            Case Else
                                IvaAcumuladoOtros = IvaAcumuladoOtros + CDbl(GridViewITEMS.GetRowCellValue(iI, "IVA")) * CDbl(GridViewITEMS.GetRowCellValue(iI, "CANTIDAD"))
                        End Select

                        ' With a discount, each bucket is reduced once, right after the last row
                        ' of its rate group, as EsUltimaFilaDelGrupoIva decides. A percent
                        ' discount keeps bucket × (1 − bonus/100), so 210 with 10 gives 189. A
                        ' fixed discount subtracts (bucket − bonus) × rate, so 210 with 100 at 21%
                        ' gives 210 − 110 × 0.21 = 186.9.
                        If mBonificacion > 0 AndAlso EsUltimaFilaDelGrupoIva(iI) Then
                            'actualiza los importes para que cuadre con el iva mostrado en la cabecera cuando hay alguna bonificación.
                            Select Case CDbl(GridViewITEMS.GetRowCellValue(iI, "PORC_IVA"))
                                Case 21
                                    If CheckEditDESCUENTO.CheckState = CheckState.Checked Then
                                        IvaAcumulado21 = IvaAcumulado21 - ((mBonificacion * IvaAcumulado21) / 100)
                                    Else
                                        IvaAcumulado21 = IvaAcumulado21 - ((IvaAcumulado21 - mBonificacion) * 0.21)
                                    End If
                                Case 10.5
                                    If CheckEditDESCUENTO.CheckState = CheckState.Checked Then
                                        IvaAcumulado105 = IvaAcumulado105 - ((mBonificacion * IvaAcumulado105) / 100)
                                    Else
                                        IvaAcumulado105 = IvaAcumulado105 - ((IvaAcumulado105 - mBonificacion) * 0.105)
                                    End If
                                Case 27
                                    If CheckEditDESCUENTO.CheckState = CheckState.Checked Then
                                        IvaAcumulado27 = IvaAcumulado27 - ((mBonificacion * IvaAcumulado27) / 100)
                                    Else
                                        IvaAcumulado27 = IvaAcumulado27 - ((IvaAcumulado27 - mBonificacion) * 0.27)
                                    End If
                                Case Else
                                    If CheckEditDESCUENTO.CheckState = CheckState.Checked Then
                                        IvaAcumuladoOtros = IvaAcumuladoOtros - ((mBonificacion * IvaAcumuladoOtros) / 100)
                                    Else
                                        ' The Otros bucket is reduced using the PORC_IVA of the
                                        ' row that closes the Otros group.
                                        IvaAcumuladoOtros = IvaAcumuladoOtros - ((IvaAcumuladoOtros - mBonificacion) * (CDbl(GridViewITEMS.GetRowCellValue(iI, "PORC_IVA")) / 100))
                                    End If

                            End Select
                        End If

                    Next


                    ' With CheckIva unchecked, the typed IVA is stored as it is. With it checked,
                    ' the smaller of the typed IVA and CALCULO_IVAS() is stored; for example,
                    ' typed 25 and computed 21 stores 21. CALCULO_IVAS may be called twice.
                    If CheckIva.CheckState = CheckState.Unchecked Then
                        StrSql = StrSql & "[IVA]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtIVA.Text) * lSigno) & ","
                    Else
                        If CDbl(txtIVA.Text) <= CALCULO_IVAS() Then
                            StrSql = StrSql & "[IVA]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtIVA.Text) * lSigno) & ","
                        Else
                            StrSql = StrSql & "[IVA]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CALCULO_IVAS() * lSigno) & ","
                        End If
                    End If

                    ' The header rate text chooses the split. For 21, 10.5 or 27, the whole typed
                    ' IVA goes to that column and the others are 0. For 99, the grid accumulators
                    ' are written with Otros 0. Any other number writes the accumulators and puts
                    ' the typed IVA in IVA_OTROS.
                    Select Case CDbl(GridLookUpEditIVA.Text)
                        Case 21
                            StrSql = StrSql & "[IVA21]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtIVA.Text) * lSigno) & ","
                            StrSql = StrSql & "[IVA27]=0,"
                            StrSql = StrSql & "[IVA105]=0,"
                            StrSql = StrSql & "[IVA_OTROS]=0,"
                        Case 10.5
                            StrSql = StrSql & "[IVA21]=0,"
                            StrSql = StrSql & "[IVA27]=0,"
                            StrSql = StrSql & "[IVA105]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtIVA.Text) * lSigno) & ","
                            StrSql = StrSql & "[IVA_OTROS]=0,"
                        Case 27
                            StrSql = StrSql & "[IVA21]=0,"
                            StrSql = StrSql & "[IVA27]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtIVA.Text) * lSigno) & ","
                            StrSql = StrSql & "[IVA105]=0,"
                            StrSql = StrSql & "[IVA_OTROS]=0,"
                        Case 99
                            StrSql = StrSql & "[IVA21]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(IvaAcumulado21 * lSigno) & ","
                            StrSql = StrSql & "[IVA27]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(IvaAcumulado27 * lSigno) & ","
                            StrSql = StrSql & "[IVA105]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(IvaAcumulado105 * lSigno) & ","
                            StrSql = StrSql & "[IVA_OTROS]=0,"
                        Case Else
                            StrSql = StrSql & "[IVA21]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(IvaAcumulado21 * lSigno) & ","
                            StrSql = StrSql & "[IVA27]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(IvaAcumulado27 * lSigno) & ","
                            StrSql = StrSql & "[IVA105]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(IvaAcumulado105 * lSigno) & ","
                            StrSql = StrSql & "[IVA_OTROS]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtIVA.Text) * lSigno) & ","

                    End Select
                End If


                ' For suppliers, letters B and C store the whole signed total as EXENTO. Other
                ' letters store the exempt field. This runs on the letter C and EnNegro path as
                ' well.
                If txtLETRA.Text = "B" Or txtLETRA.Text = "C" Then
                    StrSql = StrSql & "[EXENTO]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtTotal.Text) * lSigno) & ","
                Else
                    StrSql = StrSql & "[EXENTO]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtExento.Text) * lSigno) & ","
                End If
            Else

                ' Customer side: EXENTO always comes from the exempt field, whatever the letter.
                StrSql = StrSql & "[EXENTO]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtExento.Text) * lSigno) & ","

                ' For letter B the subtotal includes VAT, so VAT is extracted as subtotal / (1 +
                ' p) × p, with the rate taken from the first item row. A rate of 0 is treated as
                ' 21%. Subtotal 121 at 0.21 gives 21. A 10% discount subtracts 121 × 0.10 / 1.21 ×
                ' 0.21 = 2.1, and a fixed 12.1 subtracts 12.1 / 1.21 × 0.21 = 2.1, so both give
                ' 18.9.
                If txtLETRA.Text = "B" Then
                    Dim pIVA As Double
                    Select Case CDbl(GridViewITEMS.GetRowCellValue(0, "PORC_IVA"))
                        Case "21"
                            pIVA = 0.21
                        Case "27"
                            pIVA = 0.27
                        Case "10,5"
                            pIVA = 0.105
                        Case "0"
                            pIVA = 0.21
                    End Select
                    Dim nIva As Double
                    If CDbl(txtBonificacion.Text) <> 0 Then
                        If CheckEditDESCUENTO.Checked Then
                            nIva = (CDbl(txtSubtotal.Text) / (pIVA + 1) * pIVA) - ((CDbl(txtSubtotal.Text) * (CDbl(txtBonificacion.Text) / 100)) / (pIVA + 1) * pIVA)
                        Else
                            nIva = (CDbl(txtSubtotal.Text) / (pIVA + 1) * pIVA) - (CDbl(txtBonificacion.Text) / (pIVA + 1) * pIVA)
                        End If
                    Else
                        nIva = CDbl(txtSubtotal.Text) / (pIVA + 1) * pIVA
                    End If
                    StrSql = StrSql & "[IVA]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(nIva * lSigno) & ","
                Else

                    ' Customer letters other than B store the typed header IVA.
                    StrSql = StrSql & "[IVA]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtIVA.Text) * lSigno) & ","
                End If


                ' For letter B each row's VAT-inclusive TOTAL is split by its rate, with rate 0
                ' counted as 21%. A row total of 121 at 21 adds 21 to IvaAcumulado21. Rows at
                ' other rates add nothing.
                If txtLETRA.Text = "B" Then
                    IvaAcumulado21 = 0
                    IvaAcumulado27 = 0
                    IvaAcumulado105 = 0

                    For iI = 0 To GridViewITEMS.RowCount - 1
                        Select Case CDbl(GridViewITEMS.GetRowCellValue(iI, "PORC_IVA"))
                            Case 0, 21
                                IvaAcumulado21 = IvaAcumulado21 + (CDbl(GridViewITEMS.GetRowCellValue(iI, "TOTAL")) / 1.21) * 0.21
                            Case 10.5
                                IvaAcumulado105 = IvaAcumulado105 + (CDbl(GridViewITEMS.GetRowCellValue(iI, "TOTAL")) / 1.105) * 0.105
                            Case 27
                                IvaAcumulado27 = IvaAcumulado27 + (CDbl(GridViewITEMS.GetRowCellValue(iI, "TOTAL")) / 1.27) * 0.27
                        End Select

                    Next

                    ' With a discount, only buckets above zero are reduced. A percent discount
                    ' subtracts subtotal × (bonus/100) / (1 + rate) × rate. A fixed discount
                    ' subtracts bonus / 1.21 × 0.21 from each non-zero bucket.
                    If CDbl(txtBonificacion.Text) <> 0 Then
                        If CheckEditDESCUENTO.Checked Then
                            If IvaAcumulado21 > 0 Then IvaAcumulado21 = IvaAcumulado21 - CDbl(txtSubtotal.Text) * (CDbl(txtBonificacion.Text) / 100 / 1.21) * 0.21
                            If IvaAcumulado105 > 0 Then IvaAcumulado105 = IvaAcumulado105 - CDbl(txtSubtotal.Text) * (CDbl(txtBonificacion.Text) / 100 / 1.105) * 0.105
                            If IvaAcumulado27 > 0 Then IvaAcumulado27 = IvaAcumulado27 - CDbl(txtSubtotal.Text) * (CDbl(txtBonificacion.Text) / 100 / 1.27) * 0.27
                        Else
                            If IvaAcumulado21 > 0 Then IvaAcumulado21 = IvaAcumulado21 - ((CDbl(txtBonificacion.Text) / 1.21) * 0.21)
                            If IvaAcumulado105 > 0 Then IvaAcumulado105 = IvaAcumulado105 - ((CDbl(txtBonificacion.Text) / 1.21) * 0.21)
                            If IvaAcumulado27 > 0 Then IvaAcumulado27 = IvaAcumulado27 - ((CDbl(txtBonificacion.Text) / 1.21) * 0.21)
                        End If

                        StrSql = StrSql & "[IVA21]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(IvaAcumulado21 * lSigno) & ","
                        StrSql = StrSql & "[IVA27]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(IvaAcumulado27 * lSigno) & ","
                        StrSql = StrSql & "[IVA105]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(IvaAcumulado105 * lSigno) & ","
                    Else
                        ' Without a discount the raw per-rate accumulators are written.
                        StrSql = StrSql & "[IVA21]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(IvaAcumulado21 * lSigno) & ","
                        StrSql = StrSql & "[IVA27]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(IvaAcumulado27 * lSigno) & ","
                        StrSql = StrSql & "[IVA105]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(IvaAcumulado105 * lSigno) & ","

                    End If

                Else
                    ' For other letters, the VAT is gravado × rate / 100. It is stored only in the
                    ' bucket whose text is "21", "10,5" or "27". With "99" or "0" every bucket
                    ' stays 0.
                    Dim IVAAux As Double = CDbl(txtGravado.Text) * (CDbl(GridLookUpEditIVA.Text) / 100)
                    Select Case GridLookUpEditIVA.Text
                        Case "21"
                            IvaAcumulado21 = IVAAux
                        Case "10,5"
                            IvaAcumulado105 = IVAAux
                        Case "27"
                            IvaAcumulado27 = IVAAux
                        Case "99"
                    End Select
                End If

                ' For other letters, this is the same rate split as on the supplier side but
                ' without IVA_OTROS. A rate outside these five cases adds none of the three
                ' columns.
                If txtLETRA.Text <> "B" Then
                    Select Case CDbl(GridLookUpEditIVA.Text)
                        Case 21
                            StrSql = StrSql & "[IVA21]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtIVA.Text) * lSigno) & ","
                            StrSql = StrSql & "[IVA27]=0,"
                            StrSql = StrSql & "[IVA105]=0,"
                        Case 10.5
                            StrSql = StrSql & "[IVA21]=0,"
                            StrSql = StrSql & "[IVA27]=0,"
                            StrSql = StrSql & "[IVA105]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtIVA.Text) * lSigno) & ","
                        Case 27
                            StrSql = StrSql & "[IVA21]=0,"
                            StrSql = StrSql & "[IVA27]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtIVA.Text) * lSigno) & ","
                            StrSql = StrSql & "[IVA105]=0,"
                        Case 99
                            StrSql = StrSql & "[IVA21]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(IvaAcumulado21 * lSigno) & ","
                            StrSql = StrSql & "[IVA27]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(IvaAcumulado27 * lSigno) & ","
                            StrSql = StrSql & "[IVA105]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(IvaAcumulado105 * lSigno) & ","
                        Case 0
                            StrSql = StrSql & "[IVA21]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(IvaAcumulado21 * lSigno) & ","
                            StrSql = StrSql & "[IVA27]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(IvaAcumulado27 * lSigno) & ","
                            StrSql = StrSql & "[IVA105]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(IvaAcumulado105 * lSigno) & ","
                    End Select
                End If
            End If

            ' GRAVADO is 0 in EnNegro mode. Otherwise it depends on the side and the letter, and
            ' it reuses the buckets computed above.
            If USR_VariablesGlobalesProyecto.EnNegro Then
                StrSql = StrSql & "[GRAVADO]=0,"
            Else
                '01/06/2015 - GRAVADO:
                Dim pGravado As Double = CDbl(txtTotal.Text)
                ' Customers: letter C stores 0. Letter B stores the total minus the VAT of the
                ' chosen rate, signed; for example, total 121 with a 21 bucket gives 100. Rate 99
                ' keeps the whole signed total, and rate 0 subtracts all three buckets. Other
                ' letters use the gravado field.
                If USR_VariablesGlobalesProyecto.EsProveedor = False Then
                    If txtLETRA.Text = "C" Then
                        StrSql = StrSql & "[GRAVADO]=0,"
                    ElseIf txtLETRA.Text = "B" Then
                        Select Case CDbl(GridLookUpEditIVA.Text)
                            Case 10.5
                                pGravado = (pGravado - IvaAcumulado105) * lSigno
                            Case 21
                                pGravado = (pGravado - IvaAcumulado21) * lSigno
                            Case 27
                                pGravado = (pGravado - IvaAcumulado27) * lSigno
                            Case 99
                                pGravado = pGravado * lSigno
                                ' Rate 99 jumps straight to writing, so the total is stored as
                                ' gravado, with its sign and with no VAT removed.
                                GoTo continuar
                            Case 0
                                pGravado = (pGravado - (IvaAcumulado21 + IvaAcumulado27 + IvaAcumulado105)) * lSigno

                        End Select
continuar:
                        StrSql = StrSql & "[GRAVADO]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(pGravado) & ","
                    Else
                        StrSql = StrSql & "[GRAVADO]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtGravado.Text) * lSigno) & ","
                    End If
                Else
                    ' Suppliers: letters B and C store 0 as gravado, and other letters store the
                    ' signed gravado field.
                    If txtLETRA.Text = "B" Or txtLETRA.Text = "C" Then
                        StrSql = StrSql & "[GRAVADO]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(0 * lSigno) & ","
                    Else
                        StrSql = StrSql & "[GRAVADO]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtGravado.Text) * lSigno) & ","
                    End If
                End If
            End If

            ' Perceptions, internal taxes and total are signed like the other amounts. The fiscal
            ' month and year go through CInt, and ANULADA_B is always reset to 0 by this update.
            StrSql = StrSql & "[PER_IVA]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtPIVA.Text) * lSigno) & ","
            StrSql = StrSql & "[PER_IB]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtPIB.Text) * lSigno) & ","
            StrSql = StrSql & "[PER_IB_PCIA]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtPIBPROV.Text) * lSigno) & ","
            StrSql = StrSql & "[IMP_INT]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtII.Text) * lSigno) & ","
            StrSql = StrSql & "[TOTAL]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(CDbl(txtTotal.Text) * lSigno) & ","
            StrSql = StrSql & "[MES_FISCAL]=" & CInt(txtMesFiscal.Text) & ","
            StrSql = StrSql & "[AÑO_FISCAL]=" & CInt(txtAñoFiscal.Text) & ","
            StrSql = StrSql & "[ANULADA_B]=0,"
            Dim vFechaVenc = SIS_FuncionesGenerales.FORMATO_FECHA(txtFechaVencimiento.Text)
            StrSql = StrSql & "[FECHA_VENC]=@FECHA_VENC,"

            ' Index 0 of the imputation radio means cash payment. The due-date rule above may
            ' already have moved it to 1.
            If RadioGroupFormaImputacion.SelectedIndex = 0 Then
                StrSql = StrSql & "[PAGO_CONTADO_B]=1,"
            Else
                StrSql = StrSql & "[PAGO_CONTADO_B]=0,"
            End If
            ' Prefijo becomes REFERENCIA and part of CONTROL. It is a code for type, mode and side
            ' (ending in P for supplier, C for customer, ATC for technical assistance), followed
            ' by letter-booklet-number. For example, a fiscal customer Factura A 0001 00000123
            ' gives "FCC-A-0001-00000123".
            Dim Prefijo As String = ""


            If USR_VariablesGlobalesProyecto.EnNegro Then
                Select Case txtTC.Text
                    Case "Factura"
                        If USR_VariablesGlobalesProyecto.EsProveedor Then
                            Prefijo = "DIP-"
                        Else
                            Prefijo = "DIC-"
                        End If
                    Case "Nota de Débito"
                        If USR_VariablesGlobalesProyecto.EsProveedor Then
                            Prefijo = "NIP-"
                        Else
                            Prefijo = "NIC-"
                        End If
                    Case "Nota de Crédito"
                        lSigno = -1

                        If USR_VariablesGlobalesProyecto.EsProveedor Then
                            Prefijo = "CIP-"
                        Else
                            Prefijo = "CIC-"
                        End If

                    Case "Retención Ganancias", "Retención Ingresos Brutos", "Retención SUSS"
                        ' Withholding types leave the code part of the prefix empty, so the
                        ' reference starts directly with the letter.
                        XtraMessageBox.Show("El tipo de comprobante seleccionado no se asienta en cuenta corriente, el mismo se ingresa en condición de contado.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Case "Asistencia Técnica"
                        Prefijo = "ATC-"
                    Case Else
                        Stop
                End Select
            Else
                Select Case txtTC.Text
                    Case "Factura"
                        If USR_VariablesGlobalesProyecto.EsProveedor Then
                            Prefijo = "FCP-"
                        Else
                            Prefijo = "FCC-"
                        End If
                    Case "Nota de Débito"
                        If USR_VariablesGlobalesProyecto.EsProveedor Then
                            Prefijo = "NDP-"
                        Else
                            Prefijo = "NDC-"
                        End If
                    Case "Nota de Crédito"
                        lSigno = -1
                        If USR_VariablesGlobalesProyecto.EsProveedor Then
                            Prefijo = "NCP-"
                        Else
                            Prefijo = "NCC-"
                        End If

                    Case "Retención Ganancias", "Retención Ingresos Brutos", "Retención SUSS"
                        XtraMessageBox.Show("El tipo de comprobante seleccionado no se asienta en cuenta corriente, el mismo se ingresa en condición de contado.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Case "Asistencia Técnica"
                        Prefijo = "ATC-"
                    Case Else
                        Stop

                End Select
            End If

            ' The booklet and number are used here as typed, leading zeros included, while
            ' TALONARIO and NRO were stored through CInt.
            Prefijo = Prefijo & txtLETRA.Text & "-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text
            ' The finished reference is published through the shared mControlFactura global as
            ' well as written to the row.
            USR_VariablesGlobalesProyecto.mControlFactura = Prefijo
            If USR_VariablesGlobalesProyecto.EsProveedor = True Then
                ' CONTROL adds a side prefix to the reference: "CPPRO-" for suppliers and "CPCLI-"
                ' for customers, for example "CPCLI-FCC-A-0001-00000123".
                StrSql = StrSql & "[CONTROL]='CPPRO-" & Replace(Prefijo, "'", "''") & "',"
            Else
                StrSql = StrSql & "[CONTROL]='CPCLI-" & Replace(Prefijo, "'", "''") & "',"
            End If
            StrSql = StrSql & "[REFERENCIA]='" & Replace(Prefijo, "'", "''") & "',"
            If CheckEditDESCUENTO.CheckState = CheckState.Checked Then
                StrSql = StrSql & "[DESC_PORC_B]=1,"
            Else
                StrSql = StrSql & "[DESC_PORC_B]=0,"
            End If
            ' Fixed values are written here: CONCEPTO_B 1, LP empty and DESC_LP 0. The last column
            ' has no trailing comma because the WHERE clause follows.
            StrSql = StrSql & "[CONCEPTO_B]=1,"
            If USR_VariablesGlobalesProyecto.EsProveedor Then
                StrSql = StrSql & "[PROVEEDOR_B]=1,"
            Else
                StrSql = StrSql & "[PROVEEDOR_B]=0,"
            End If

            StrSql = StrSql & "[ID_CC]=" & GridLookUpEditCC.EditValue & ","
            StrSql = StrSql & "[LP]='',"
            StrSql = StrSql & "[DESC_LP]=0"

            ' The WHERE clause limits the update to the single row identified by IdNexoItemLocal.
            ' Every column above is overwritten on that row.
            StrSql = StrSql & " where ID_CP=" & IdNexoItemLocal

            'Bien, agrega el comprobante como la factura de Venta, y crea el registro de CC asociado


            sqlcn.Open()
            ' The inner Try makes sure the connection is closed even if the update or the posting
            ' throws. The exception then reaches the outer Catch, which returns False.
            Try
            sqlCmd1 = New System.Data.SqlClient.SqlCommand(StrSql, sqlcn)
            sqlCmd1.Parameters.AddWithValue("@FECHA", vFecha)
            sqlCmd1.Parameters.AddWithValue("@COT_MONEDA", vCotMoneda)
            sqlCmd1.Parameters.AddWithValue("@COT_FECHA", vCotFecha)
            sqlCmd1.Parameters.AddWithValue("@FECHA_VENC", vFechaVenc)
            Dim sqlrd As System.Data.SqlClient.SqlDataReader
            ' ExecuteReader runs the UPDATE; no rows are expected, and the reader is closed at
            ' once.
            sqlrd = sqlCmd1.ExecuteReader
            sqlrd.Close()

            ' Factura and Nota de Débito pass the opposite of EsProveedor as the second argument,
            ' while Nota de Crédito passes EsProveedor itself, so the flag is inverted for credit
            ' notes. A False result reaches Stop.
            Select Case txtTC.Text
                Case "Factura"
                    If Not AgregarComprobanteCtaCteEntidad(Prefijo, Not USR_VariablesGlobalesProyecto.EsProveedor) Then
                        Stop
                    End If
                Case "Nota de Débito"
                    If Not AgregarComprobanteCtaCteEntidad(Prefijo, Not USR_VariablesGlobalesProyecto.EsProveedor) Then
                        Stop
                    End If
                Case "Nota de Crédito"
                    If Not AgregarComprobanteCtaCteEntidad(Prefijo, USR_VariablesGlobalesProyecto.EsProveedor) Then
                        Stop
                    End If

                Case "Retención Ganancias", "Retención Ingresos Brutos", "Retención SUSS"
                    XtraMessageBox.Show("El tipo de comprobante seleccionado no se asienta en cuenta corriente, el mismo se ingresa en condición de contado.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Case Else
                    Stop
            End Select

            Finally
                sqlcn.Close()
            End Try

            ' New records only: the ID_CP is read back by reference and entity into
            ' ValorNuevoSimple. The rounded absolute sum of its [CP ITEMS CONCEPTO] totals must
            ' then equal the rounded absolute subtotal; −121.004 becomes 121 and matches 121. A
            ' mismatch returns False, but the update and the posting have already been done.
            If mbAddNewFlag = True Then
                USR_VariablesGlobalesProyecto.ValorNuevoSimple = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_CP,REFERENCIA,ID_ENTIDAD from [CP] where REFERENCIA='" & Replace(Prefijo, "'", "''") & "' and ID_ENTIDAD=" & GridLookUpEditEntidades.EditValue, "ID_CP")

                Dim LSuma As Double = Math.Abs(Math.Round(USR_SQL.SUMAR_SQL("Select sum(TOTAL) from [CP ITEMS CONCEPTO] where ID_CP=" & USR_VariablesGlobalesProyecto.ValorNuevoSimple), 2))

                If LSuma <> Math.Abs(Math.Round(CDbl(txtSubtotal.Text), 2)) Then
                    XtraMessageBox.Show("Se encontró una incoherencia en el comprobante ID " & USR_VariablesGlobalesProyecto.ValorNuevoSimple & ", por favor comunicarse con el administrador del sistema.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
            End If

            Return True

        Catch EX As Exception
            MessageBox.Show(EX.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns True when no later grid row has this row's rate. Rates outside 21, 10.5 and 27 count
    ''' as one group, so a row at 5 is not last if a later row is at 2.5. For rows 21, 10.5, 21, the
    ''' results are False, True, True. Only later rows are scanned.
    ''' </summary>
    Private Function EsUltimaFilaDelGrupoIva(ByVal fila As Integer) As Boolean
        Dim tasas() As Double = {21, 10.5, 27}
        Dim tasaFila As Double = CDbl(GridViewITEMS.GetRowCellValue(fila, "PORC_IVA"))
        For j As Integer = fila + 1 To GridViewITEMS.RowCount - 1
            Dim tasa As Double = CDbl(GridViewITEMS.GetRowCellValue(j, "PORC_IVA"))
            If tasa = tasaFila OrElse (Array.IndexOf(tasas, tasa) < 0 AndAlso Array.IndexOf(tasas, tasaFila) < 0) Then Return False
        Next
        Return True
    End Function

End Class
