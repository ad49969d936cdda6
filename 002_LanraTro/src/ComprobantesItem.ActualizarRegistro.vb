' Validates an edited voucher on the form, writes it back to the database, posts it to the
' entity's current account and moves stock for each item line. ACTUALIZAR_REGISTRO runs its checks
' in a fixed order and stops at the first one that fails, leaving the user on the field to
' correct. Only after every check passes does it build one UPDATE on [CP] for the row
' IdNexoItemLocal. The flags EsProveedor and EnNegro decide which checks, tax columns and fiscal
' steps apply. Form-level state such as Subtotal, coef, Referencia and the IVA totals filled by
' CALCULAR_IVAS_COMPROBANTE is read between steps, so the order of calls matters.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Partial Public Class ComprobantesItem
    Inherits DevExpress.XtraEditors.XtraForm

#Region "FUNCIONES ESPECIFICAS DE ESTE FORMULARIO"


    ''' <summary>
    ''' Returns True when the voucher was validated, written and posted, and False when a check
    ''' failed, a later write reported failure or an exception was caught. The writes happen one
    ''' after another: first the voucher row, then the current account, then one stock update per
    ''' item. No transaction wraps them, so a False after the UPDATE leaves the earlier writes in
    ''' place.
    ''' </summary>
    Private Function ACTUALIZAR_REGISTRO() As Boolean

        Try

            ' Each check has the same shape. The OK-only warning box returns OK, so the branch
            ' selects the field and returns False, and the user corrects it and saves again.
            If GridLookUpEditEntidades.Text = "" Then
                If XtraMessageBox.Show("Ingrese una entidad.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    GridLookUpEditEntidades.Select()
                    Return False
                End If
            End If

            ' Blank dates default to the server's current date rather than the local clock,
            ' formatted through FORMATO_FECHA.
            If txtFechaComprobante.Text = "" Then txtFechaComprobante.Text = FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False))
            If txtFechaVencimiento.Text = "" Then txtFechaVencimiento.Text = FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False))

            ' The dates are compared as date values, not as text. A voucher dated after the
            ' server's today is rejected, while today itself passes.
            If CDate(txtFechaComprobante.Text) > CDate(FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False))) Then
                If XtraMessageBox.Show("La fecha del comprobante no puede ser superior que la fecha del actual.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtFechaComprobante.Select()
                    Return False
                End If
            End If

            ' The due date may equal the issue date but may not come before it.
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

            ' The zero-number check applies only when the FAC_MODO parameter is neither "S" nor
            ' "P". It compares the text with the eight-zero form exactly.
            If PARAMETRO_SISTEMA("FAC_MODO") <> "S" And PARAMETRO_SISTEMA("FAC_MODO") <> "P" Then
                If txtNroComprobante.Text = "00000000" Then
                    If XtraMessageBox.Show("El número de comprobante no puede ser cero.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                        txtNroComprobante.Select()
                        Return False
                    End If
                End If
            End If

            ' The 100 limit applies only while the discount is marked as a percentage. A
            ' non-numeric bonus or total makes CDbl throw, which lands in the final Catch and
            ' returns False.
            If CheckEditDESCUENTO.Checked = True Then
                If CDbl(txtBonificacion.Text) > 100 Then
                    If XtraMessageBox.Show("La bonificación por porcentaje no puede ser mayor del 100%.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                        txtBonificacion.Select()
                        Return False
                    End If
                End If
            End If

            ' Amounts are entered positive for every type, and credit notes get their negative
            ' sign later through coef. A total of zero or less is therefore rejected here for all
            ' types.
            If CDbl(txtTotal.Text) <= 0 Then
                If XtraMessageBox.Show("El monto del comprobante no puede ser menor o igual a cero.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    Return False
                End If
            End If

            If EsProveedor = False Then

                ' For sales, a credit note must use the same booklet as the invoice it refers to.
                ' Both texts go through CInt, so "0003" and "3" match. AndAlso keeps CInt from
                ' running for the other voucher types.
                If (txtTC.Text = "Nota de Crédito" Or txtTC.Text = "FCE Nota de Crédito") AndAlso CInt(txtNroTalonario.Text) <> CInt(txtTalonarioRef.Text) Then
                    If XtraMessageBox.Show("El número de talonario de la Nota de Crédito debe coincidir con el número de talonario de referencia.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                        Return False
                    End If
                End If

                If lblReceptor.Visible = True Then
                    If txtTC.Text = "Nota de Crédito" Then
                        ' This limit is checked only while lblReceptor is visible. The test is >=,
                        ' so with a limit of 1000 a plain credit note for exactly 1000 is refused
                        ' and must be switched to the FCE type.
                        If CDbl(txtTotal.Text) >= CDbl(PARAMETRO_SISTEMA("FCE_MONTO")) Then
                            If XtraMessageBox.Show("El monto del comprobante debe ser inferior a $ " _
                                                   & PARAMETRO_SISTEMA("FCE_MONTO") _
                                                   & "  para una Nota de Crédito, si el importe es correcto cambie el comprobante por FCE Nota de Crédito.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                                Return False
                            End If
                        End If
                    End If
                End If

            End If

            'verificamos que si el cliente es consumidor final y el monto supera el límite debe tener dni
            If EsProveedor = False Then
                ' For a sale to an entity whose COND_IVA in VISTA ENTIDADES reads "Consumidor
                ' Final", a total above LIMITE_CF needs a stored DNI of at least seven characters.
                ' Only the length of the stored text is counted.
                If DEVOLUCION_PRIMARIA("VISTA ENTIDADES", "ID_ENTIDAD", "COND_IVA", GridLookUpEditEntidades.EditValue, False) = "Consumidor Final" Then
                    If CDbl(txtTotal.Text) > CDbl(PARAMETRO_SISTEMA("LIMITE_CF")) Then
                        Dim varDNI As String = DEVOLUCION_PRIMARIA("VISTA ENTIDADES", "ID_ENTIDAD", "DNI", GridLookUpEditEntidades.EditValue, False)
                        If Len(varDNI) < 7 Then
                            XtraMessageBox.Show("El cliente posee un número de DNI incorrecto y el monto de la operación excede los $ " _
                                                   & PARAMETRO_SISTEMA("LIMITE_CF") _
                                                   & ", ingrese un número de DNI correcto en el cliente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            ' This warning has no OK test around it, so the method returns False
                            ' directly after the box closes.
                            Return False
                        End If
                    End If
                End If
            End If

            ' tc holds the short type code stored in [VISTA CP]. It is assigned only when EnNegro
            ' is False and the type is an invoice or a note. It stays Nothing for the retention
            ' types and for EnNegro vouchers.
            Dim tc As String

            If Not EnNegro Then
                Select Case txtTC.Text
                    Case "Factura" : tc = "FC"
                    Case "Nota de Débito" : tc = "ND"
                    Case "Nota de Crédito" : tc = "NC"

                    Case "FCE Factura" : tc = "FCE"
                    Case "FCE Nota de Débito" : tc = "NDE"
                    Case "FCE Nota de Crédito" : tc = "NCE"

                    ' The three retention cases are listed so that they match without assigning
                    ' any code.
                    Case "Retención Ganancias"
                    Case "Retención Ingresos Brutos"
                    Case "Retención SUSS"

                End Select
            End If


            If EsProveedor = True Then

                ' For purchases, a duplicate means the same supplier with the same code, letter,
                ' booklet and number among supplier vouchers. Quotes in the letter are doubled,
                ' and booklet and number pass through CInt, so leading zeros do not matter. Inside
                ' this branch the IIf always yields 1.
                If CANTIDAD_REGISTROS("Select ID_ENTIDAD,TC,LETRA,TALONARIO,NRO,PROVEEDOR_B from [VISTA CP] where " _
                                    & "ID_ENTIDAD=" & GridLookUpEditEntidades.EditValue _
                                   & " and TC='" & tc _
                                         & "' AND LETRA='" & Replace(txtLETRA.Text, "'", "''") _
                                         & "' AND TALONARIO=" & CInt(txtNroTalonario.Text) _
                                & " AND NRO=" & CInt(txtNroComprobante.Text) _
                                & " AND PROVEEDOR_B=" & IIf(EsProveedor = True, 1, 0) _
                                  ) > 0 Then
                    If XtraMessageBox.Show("El comprobante se encuentra ingresado en el sistema, comuníquese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                        Return False
                    End If
                End If

            Else

                ' For sales the entity is not part of the key. Any customer voucher with the same
                ' code, letter, booklet and number counts as a duplicate.
                If CANTIDAD_REGISTROS("Select TC,LETRA,TALONARIO,NRO,PROVEEDOR_B from [VISTA CP] where PROVEEDOR_B <> 1 AND TC='" & tc _
                                         & "' AND LETRA='" & Replace(txtLETRA.Text, "'", "''") _
                                         & "' AND TALONARIO=" & CInt(txtNroTalonario.Text) _
                                & " AND NRO=" & CInt(txtNroComprobante.Text)) > 0 Then
                    If XtraMessageBox.Show("El comprobante se encuentra ingresado en el sistema, comuníquese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                        Return False
                    End If
                End If

            End If

            If Not EnNegro Then

                'REGISTROS IVA
                If Not CONTROL_REGISTRO_IVA() Then
                    ' If CONTROL_REGISTRO_IVA fails, the End after this warning terminates the
                    ' whole application, not just this save.
                    XtraMessageBox.Show("Error en la registración del cierre de iva, comuníquese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End
                End If

                'control del período fiscal elegido con el periodo fiscal actual

                Dim mes_iva As String = "" & Month(CDate(txtFechaComprobante.Text)) & "/" & Year(CDate(txtFechaComprobante.Text)) & ""
                ' mes_iva is built as month/year from the voucher date without zero padding, so
                ' month 3 gives "3/" followed by the year. It is then compared as text with the
                ' month and year typed in the fiscal fields.
                Dim mes_emp As String = txtMesFiscal.Text & "/" & txtAñoFiscal.Text

                ' A closed period in the fiscal fields is replaced by MesIvaCompra and
                ' AñoIvaCompra, read after ULTIMO_PERIODO_IVA_ABIERTO runs. The save stops so the
                ' user sees the new period and saves again.
                If PERIODO_IVA_CERRADO(CInt(txtMesFiscal.Text), CInt(txtAñoFiscal.Text)) = True Then
                    XtraMessageBox.Show("El período de iva ingresado se encuentra cerrado, no se puede cargar comprobantes en este período, se asignará el último período válido.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ULTIMO_PERIODO_IVA_ABIERTO()
                    txtMesFiscal.Text = MesIvaCompra
                    txtAñoFiscal.Text = AñoIvaCompra
                    Return False
                Else
                    If mes_iva = mes_emp Then
                        'nada
                    Else
                        ' When the typed period is open but differs from the voucher's month, the
                        ' user is offered the voucher's own period, and only if that period is
                        ' still open. Answering No keeps the typed period and the save continues.
                        If PERIODO_IVA_CERRADO(Month(CDate(txtFechaComprobante.Text)), Year(CDate(txtFechaComprobante.Text))) = False Then
                            If XtraMessageBox.Show("El período fiscal del comprobante no corresponde al período de IVA actual, desea guardar el período del comprobante?", "Validación", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                                txtMesFiscal.Text = Month(CDate(txtFechaComprobante.Text))
                                txtAñoFiscal.Text = Year(CDate(txtFechaComprobante.Text))
                            End If
                        End If
                    End If
                End If


                ' Purchases store CAI "0". Sales take the company CAI only when mbFiscal is set,
                ' and otherwise store "0".
                If EsProveedor = True Then
                    txtNroCAI.Text = "0"
                Else

DEVOLVER_CAI:
                    ' CONTROL_CAI runs first. If txtNroCAI still reads "0" afterwards, the
                    ' EmpresasCAI dialog opens and control jumps back to the label. The save
                    ' cannot pass this point until a CAI other than "0" is obtained.
                    If mbFiscal = True Then
                        CONTROL_CAI()
                        If txtNroCAI.Text = "0" Then
                            XtraMessageBox.Show("No se pudo recuperar el C.A.I. de la empresa, ingrese uno para continuar.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            EmpresasCAI.ShowDialog() : EmpresasCAI.Dispose() : GoTo DEVOLVER_CAI
                        End If
                    Else
                        txtNroCAI.Text = "0"
                    End If

                End If
            Else
                txtNroCAI.Text = "0"
            End If

            '////////////////////////////////////////////////////////////////////////////////////
            '////////////////////////////////////////////////////////////////////////////////////
            '////////////////////////////////////////////////////////////////////////////////////

            'validacion items
            If Subtotal <= 0 Then
                If XtraMessageBox.Show("La suma de los items del comprobante no puede ser cero.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    Return False
                End If
            End If

            ' Empty notes get a fixed placeholder, so this form never stores blank observations.
            If txtObservaciones.Text = "" Then txtObservaciones.Text = "(Sin Detallar)"


            ' For sales, the payment mode follows the due date. A due date later than the server's
            ' today selects index 1, which later writes PAGO_CONTADO_B=0; today or earlier selects
            ' index 0 and writes 1. Purchases keep whatever the user chose.
            If EsProveedor = False Then
                If CDate(txtFechaVencimiento.Text) > CDate(FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False))) Then
                    RadioGroupFormaImputacion.SelectedIndex = 1
                Else
                    RadioGroupFormaImputacion.SelectedIndex = 0
                End If
            End If


            '////////////////////////////////////////////////////////////////////////////////////

            If EsProveedor = True Then
                If Not EnNegro Then
                    ' Purchases that are not EnNegro get a second duplicate test through
                    ' COMPROBANTE_DUPLICADO.
                    If COMPROBANTE_DUPLICADO() = True Then
                        If XtraMessageBox.Show("El comprobante en cuestión ya fué ingresado.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                            Return False
                        End If
                    End If
                End If
            End If

            ' coef is the sign applied to every amount written below. Invoices and retentions keep
            ' it at 1.
            coef = 1 ' así de simple

            ' Invoices and retentions jump to SALTO and skip the reference checks, while debit and
            ' credit notes go to verifico. Any other type reaches Stop, which acts as a
            ' breakpoint.
            Select Case txtTC.Text
                Case "Factura" : GoTo SALTO
                Case "FCE Factura" : GoTo SALTO
                Case "Nota de Débito" : GoTo verifico
                Case "FCE Nota de Débito" : GoTo verifico
                Case "Nota de Crédito" : GoTo verifico
                Case "FCE Nota de Crédito" : GoTo verifico
                Case "Retención Ganancias" : GoTo SALTO
                Case "Retención Ingresos Brutos" : GoTo SALTO
                Case "Retención SUSS" : GoTo SALTO
                Case Else : Stop
            End Select

            '///////////////////////////////////////////////////////////////////////////
verifico:
            ' Only credit notes flip coef to -1. A credit note totalling 500 is stored as -500,
            ' while a debit note of 500 stays 500.
            If txtTC.Text = "Nota de Débito" Or txtTC.Text = "FCE Nota de Débito" Then
            Else
                coef = -1
            End If

            ' Both kinds of note need the booklet and number of the referenced invoice. Blank
            ' texts and the all-zero forms are rejected.
            If txtTalonarioRef.Text = "" Or txtTalonarioRef.Text = "0000" Then
                If XtraMessageBox.Show("Ingrese el número del talonario de la factura afectada a la nota de crédito.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtTalonarioRef.Select()
                    Return False
                End If
            End If


            '///////////////////////////////////////////////////////////////////////////
            If txtNumeroRef.Text = "" Or txtNumeroRef.Text = "00000000" Then
                If XtraMessageBox.Show("Ingrese el número de factura afectada a la nota de crédito.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtNumeroRef.Select()
                    Return False
                End If
            End If

            'verificamos que el comprobante de referencia no se encuentre con referencia en una nota de crédito existente

            Dim daRef As New SqlDataAdapter("Select TC,LETRA,TAL_REFNC,NRO_REFNC from [VISTA CP] where " _
                                    & "(TC='NC' OR TC='ND' OR TC='NCE' OR TC='NDE') and LETRA='" & Replace(txtLETRA.Text, "'", "''") & "' and TAL_REFNC=" & CInt(txtTalonarioRef.Text) _
                                & " and NRO_REFNC=" & CInt(txtNumeroRef.Text) _
                                & IIf(EsProveedor = True, " and PROVEEDOR_B=1 and ID_ENTIDAD=@ID_ENTIDAD", " and PROVEEDOR_B <> 1"), CadenaConexionSQLWindows)
            ' The query looks for any existing note of the four note codes, with the same letter,
            ' that already points at this booklet and number. For purchases @ID_ENTIDAD limits it
            ' to the same supplier. For sales it covers all customer vouchers, and the parameter
            ' is added but unused by that text.
            daRef.SelectCommand.Parameters.AddWithValue("@ID_ENTIDAD", GridLookUpEditEntidades.EditValue)
            Dim tblRef As New DataTable
            ' Fill opens and closes the adapter's own connection, so no explicit Open is needed.
            daRef.Fill(tblRef)

            If tblRef.Rows.Count > 0 Then

                ' This is reached when a credit or debit note of the same letter already stores
                ' this booklet and number as its reference.
                If XtraMessageBox.Show("El comprobante de referencia se encuentra asignado a otra nota de crédito o débito.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtTalonarioRef.Select()
                    Return False
                End If

            End If
' Invoices and retentions rejoin the flow here with coef still at 1.
SALTO:

            '///////////////////////////////////////////////////////////////////////////
            '///////////////////////////////////////////////////////////////////////////
            '///////////////////////////////////////////////////////////////////////////

            Dim cnComprobantes As New SqlClient.SqlConnection(CadenaConexionSQLWindows)

            Dim cms As New SqlClient.SqlCommand
            Dim action As String

            ' The SET list is concatenated with a comma after each column, and the last comma is
            ' trimmed before the WHERE is appended. Letter, CAI and price list go in as
            ' parameters, the rest as inline text with quotes in the observations doubled.
            action = "update [CP] SET "

            action = action & "[FECHA]='" & FORMATO_FECHA(txtFechaComprobante.Text) & "',"
            action = action & "[ID_ENTIDAD]=" & GridLookUpEditEntidades.EditValue & ","
            ' An EnNegro voucher keeps its stored ID_TC.
            If EnNegro = True Then

            Else
                ' ID_TC is looked up by the type's description in TIPO COMPROBANTES.
                action = action & "[ID_TC]=" & DEVOLUCION_PRIMARIA("TIPO COMPROBANTES", "DESCRIPCION", "ID_TC", txtTC.EditValue, True) & ","
            End If
            action = action & "[LETRA]=@LETRA,"
            action = action & "[TALONARIO]=" & CInt(txtNroTalonario.Text) & ","
            action = action & "[NRO]=" & CInt(txtNroComprobante.Text) & ","
            action = action & "[CAI]=@CAI,"
            ' The currency id comes from the lookup, and the rate text passes through
            ' FORMATO_IMPORTE before it is written.
            action = action & "[ID_MONEDA]=" & GridLookUpEditMONEDAS.EditValue & ","
            action = action & "[COT_MONEDA]=" & FORMATO_IMPORTE(txtCotMoneda.Text) & ","
            action = action & "[COT_FECHA]='" & FORMATO_FECHA(txtFechaCot.Text) & "',"

            ' The reason of an FCE credit note is written as an MR1 or MR2 prefix into the notes
            ' box itself, so the form shows the prefixed text afterwards.
            If txtTC.Text = "FCE Nota de Crédito" Then
                If RadioGroupMotivoNC.SelectedIndex = 0 Then
                    txtObservaciones.Text = "MR1 " & txtObservaciones.Text
                Else
                    txtObservaciones.Text = "MR2 " & txtObservaciones.Text
                End If
            End If

            action = action & "[OBSERVACIONES]='" & Replace(txtObservaciones.Text, "'", "''") & "',"
            action = action & "[ID_TI]=" & GridLookUpEditIVA.EditValue & ","
            action = action & "[DESCUENTO]=" & FORMATO_IMPORTE(CDbl(txtBonificacion.Text)) & ","
            ' Letter C vouchers store a zero subtotal, whatever the items sum to.
            If txtLETRA.Text = "C" Then
                action = action & "[SUBTOTAL]=" & FORMATO_IMPORTE(0 * coef) & ","
            Else
                action = action & "[SUBTOTAL]=" & FORMATO_IMPORTE(Subtotal * coef) & ","
            End If

            Dim extra As Double = 0
            Dim extra27 As Double = 0
            Dim extra21 As Double = 0
            Dim extra105 As Double = 0

            ' Purchases of letter C, and EnNegro purchases, store zero in every IVA column. Other
            ' purchases take the totals computed by CALCULAR_IVAS_COMPROBANTE, which must run
            ' before these form values are read.
            If EsProveedor = True Then
                If txtLETRA.Text = "C" Or EnNegro Then
                    action = action & "[IVA]=" & 0 & ","
                    action = action & "[IVA21]=" & 0 & ","
                    action = action & "[IVA27]=" & 0 & ","
                    action = action & "[IVA105]=" & 0 & ","
                    action = action & "[IVA_OTROS]=" & 0 & ","

                Else
                    CALCULAR_IVAS_COMPROBANTE()

                    ' Letter B uses the electronic totals, and the other letters use the plain
                    ' ones.
                    If txtLETRA.Text = "B" Then
                        action = action & "[IVA]=" & FORMATO_IMPORTE(TotalIvaComprobanteElectronico * coef) & ","
                        action = action & "[IVA21]=" & FORMATO_IMPORTE(TotalIva21Electronico * coef) & ","
                        action = action & "[IVA27]=" & FORMATO_IMPORTE(TotalIva27Electronico * coef) & ","
                        action = action & "[IVA105]=" & FORMATO_IMPORTE(TotalIva105Electronico * coef) & ","
                    Else
                        action = action & "[IVA]=" & FORMATO_IMPORTE(TotalIvaComprobante * coef) & ","
                        action = action & "[IVA21]=" & FORMATO_IMPORTE(TotalIva21 * coef) & ","
                        action = action & "[IVA27]=" & FORMATO_IMPORTE(TotalIva27 * coef) & ","
                        action = action & "[IVA105]=" & FORMATO_IMPORTE(TotalIva105 * coef) & ","
                    End If

                    action = action & "[IVA_OTROS]=" & FORMATO_IMPORTE(TotalIvaOtros * coef) & ","
                End If
                ' For purchases of letter B or C, the whole signed total is stored as exempt.
                ' Other letters store the exempt field instead.
                If txtLETRA.Text = "B" Or txtLETRA.Text = "C" Then
                    action = action & "[EXENTO]=" & FORMATO_IMPORTE(CDbl(txtTotal.Text) * coef) & ","
                Else
                    action = action & "[EXENTO]=" & FORMATO_IMPORTE(CDbl(txtExento.Text) * coef) & ","
                End If
            Else
                ' Sales store the exempt field and run CALCULAR_IVAS_COMPROBANTE whether or not
                ' EnNegro is set. Letter B again selects the electronic totals.
                action = action & "[EXENTO]=" & FORMATO_IMPORTE(CDbl(txtExento.Text) * coef) & ","
                CALCULAR_IVAS_COMPROBANTE()

                If txtLETRA.Text = "B" Then
                    action = action & "[IVA]=" & FORMATO_IMPORTE(TotalIvaComprobanteElectronico * coef) & ","
                    action = action & "[IVA21]=" & FORMATO_IMPORTE(TotalIva21Electronico * coef) & ","
                    action = action & "[IVA27]=" & FORMATO_IMPORTE(TotalIva27Electronico * coef) & ","
                    action = action & "[IVA105]=" & FORMATO_IMPORTE(TotalIva105Electronico * coef) & ","
                Else
                    action = action & "[IVA]=" & FORMATO_IMPORTE(TotalIvaComprobante * coef) & ","
                    action = action & "[IVA21]=" & FORMATO_IMPORTE(TotalIva21 * coef) & ","
                    action = action & "[IVA27]=" & FORMATO_IMPORTE(TotalIva27 * coef) & ","
                    action = action & "[IVA105]=" & FORMATO_IMPORTE(TotalIva105 * coef) & ","
                End If

                action = action & "[IVA_OTROS]=" & FORMATO_IMPORTE(TotalIvaOtros * coef) & ","

            End If

            ' GRAVADO is left unchanged for EnNegro vouchers.
            If EnNegro Then
                'no hace nada
            Else

                Dim gravadop As Double = 0

                ' For sales, letter C stores 0, B the electronic taxed total and the other letters
                ' the gravado field. For purchases, B and C store 0 and the other letters the
                ' field. Each value carries coef.
                If EsProveedor = False Then
                    If txtLETRA.Text = "C" Then
                        action = action & "[GRAVADO]=" & 0 & ","
                    Else
                        If txtLETRA.Text = "B" Then
                            action = action & "[GRAVADO]=" & FORMATO_IMPORTE(TotalGravadoElectronico * coef) & ","
                        Else
                            action = action & "[GRAVADO]=" & FORMATO_IMPORTE(CDbl(txtGravado.Text) * coef) & ","
                        End If
                    End If
                Else
                    If txtLETRA.Text = "B" Or txtLETRA.Text = "C" Then
                        action = action & "[GRAVADO]=" & FORMATO_IMPORTE(0 * coef) & ","
                    Else
                        action = action & "[GRAVADO]=" & FORMATO_IMPORTE(CDbl(txtGravado.Text) * coef) & ","
                    End If
                End If


            End If


            ' Perceptions, internal taxes and the total all take the same coef, so a credit note
            ' stores every amount as a negative.
            action = action & "[PER_IVA]=" & FORMATO_IMPORTE(CDbl(txtPIVA.Text) * coef) & ","
            action = action & "[PER_IB]=" & FORMATO_IMPORTE(CDbl(txtPIB.Text) * coef) & ","
            action = action & "[PER_IB_PCIA]=" & FORMATO_IMPORTE(CDbl(txtPIBPROV.Text) * coef) & ","
            action = action & "[IMP_INT]=" & FORMATO_IMPORTE(CDbl(txtII.Text) * coef) & ","
            action = action & "[TOTAL]=" & FORMATO_IMPORTE(CDbl(txtTotal.Text) * coef) & ","
            action = action & "[MES_FISCAL]=" & CInt(txtMesFiscal.Text) & ","
            action = action & "[AÑO_FISCAL]=" & CInt(txtAñoFiscal.Text) & ","
            action = action & "[ANULADA_B]=0,"
            action = action & "[FECHA_VENC]='" & FORMATO_FECHA(txtFechaVencimiento.Text) & "',"
            ' Index 0 marks a cash voucher.
            If RadioGroupFormaImputacion.SelectedIndex = 0 Then action = action & "[PAGO_CONTADO_B]=1," Else action = action & "[PAGO_CONTADO_B]=0,"
            ' Referencia is cleared before COMPONER_REFERENCIA builds it. The same value goes into
            ' CONTROL with a CPPRO- or CPCLI- prefix, into REFERENCIA, and later into the
            ' current-account and kardex calls.
            Referencia = ""
            COMPONER_REFERENCIA()
            If EsProveedor Then action = action & "[CONTROL]='CPPRO-" & Referencia & "'," Else action = action & "[CONTROL]='CPCLI-" & Referencia & "',"
            action = action & "[REFERENCIA]='" & Referencia & "',"
            If CheckEditDESCUENTO.CheckState = CheckState.Checked Then action = action & "[DESC_PORC_B]=1," Else action = action & "[DESC_PORC_B]=0,"
            action = action & "[CONCEPTO_B]=0,"
            If EsProveedor = False Then action = action & "[PROVEEDOR_B]=0," Else action = action & "[PROVEEDOR_B]=1,"

            ' The active user and FacturarA are written on every save.
            action = action & "[ID_USUARIO]=" & IdUsuarioActivo & ","
            action = action & "[DESTINO]='" & FacturarA & "',"
            ' Invoices store the reference fields too, so those texts must parse through CInt or
            ' the save throws.
            action = action & "[TAL_REFNC]=" & CInt(txtTalonarioRef.Text) & ","
            action = action & "[NRO_REFNC]=" & CInt(txtNumeroRef.Text) & ","

            action = action & "[ID_CC]=" & GridLookUpEditCC.EditValue & ","

            action = action & "[ID_DEPOSITO]=" & GridLookUpEditDEPOSITOS.EditValue & ","

            ' The IB rate, price list and list discount are written only when mbAddNewFlag is set.
            ' On a later edit those columns keep their stored values, and @LP is added but unused.
            If mbAddNewFlag = True Then

                If EsProveedor = True Then
                    action = action & "[ALICUOTA_IB]=" & FORMATO_IMPORTE(CoefRetIB) & ","
                Else
                    action = action & "[ALICUOTA_IB]=0,"
                End If

                action = action & "[LP]=@LP,"
                action = action & "[DESC_LP]=" & FORMATO_IMPORTE(DescuentoLista)

            End If
            ' The row identified by IdNexoItemLocal must already exist. This method only updates
            ' it, even for a new voucher.
            action = action.TrimEnd(","c) & " where ID_CP=" & IdNexoItemLocal

            ' The Finally closes the connection even when the command throws, and the error then
            ' reaches the outer Catch.
            cnComprobantes.Open()
            Try
                cms = New SqlCommand(action, cnComprobantes)
                cms.Parameters.AddWithValue("@LETRA", txtLETRA.Text)
                cms.Parameters.AddWithValue("@CAI", txtNroCAI.Text)
                cms.Parameters.AddWithValue("@LP", GridLookUpEditLP.Text)

                ' ExecuteReader runs the UPDATE. The reader returns no rows and is closed at once.
                Dim drComprobante As SqlDataReader : drComprobante = cms.ExecuteReader
                drComprobante.Close()
            Finally
                cnComprobantes.Close()
            End Try
            ' Sleep blocks the calling thread for 1.5 seconds, so the form is frozen during the
            ' pause.
            Threading.Thread.Sleep(1500)

            ' Invoices and debit notes pass Not EsProveedor, while credit notes pass EsProveedor,
            ' so a note reverses the flag an invoice would use. A sale invoice passes True and a
            ' sale credit note passes False. A False result stops the save after the voucher row
            ' is already updated.
            Select Case txtTC.Text

                Case "Factura"
                    If AgregarComprobanteCtaCteEntidad(Referencia, Not EsProveedor) = False Then Return False
                Case "Nota de Débito"
                    If AgregarComprobanteCtaCteEntidad(Referencia, Not EsProveedor) = False Then Return False
                Case "Nota de Crédito"
                    If AgregarComprobanteCtaCteEntidad(Referencia, EsProveedor) = False Then Return False


                Case "FCE Factura"
                    If AgregarComprobanteCtaCteEntidad(Referencia, Not EsProveedor) = False Then Return False
                Case "FCE Nota de Débito"
                    If AgregarComprobanteCtaCteEntidad(Referencia, Not EsProveedor) = False Then Return False
                Case "FCE Nota de Crédito"
                    If AgregarComprobanteCtaCteEntidad(Referencia, EsProveedor) = False Then Return False


                ' Retention types post nothing to the current account; the user is only told that
                ' they count as cash.
                Case "Retención Ganancias" : XtraMessageBox.Show("El tipo de comprobante seleccionado no se asienta en cuenta corriente, el mismo se ingresa en condición de contado.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Case "Retención Ingresos Brutos" : XtraMessageBox.Show("El tipo de comprobante seleccionado no se asienta en cuenta corriente, el mismo se ingresa en condición de contado.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Case "Retención SUSS" : XtraMessageBox.Show("El tipo de comprobante seleccionado no se asienta en cuenta corriente, el mismo se ingresa en condición de contado.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' Asistencia Técnica passes True whatever the direction. Any type not listed
                ' reaches Stop.
                Case "Asistencia Técnica"
                    If AgregarComprobanteCtaCteEntidad(Referencia, True) = False Then Return False

                Case Else : Stop

            End Select

            '/////////////////////////////////////////////////////////////////////////////////////////////////
            'MODIFICACION DE OCTUBRE 2018, SUMA O RESTA AL STOCK DE ARTICULOS
            '/////////////////////////////////////////////////////////////////////////////////////////////////

            Threading.Thread.Sleep(1500)

            ' signo True means the item quantity is subtracted from EXISTENCIA_REAL and False
            ' means it is added. Purchases add and sales subtract, and credit notes reverse either
            ' direction. Retention types move no stock and end the save here; any other
            ' unknown type falls to Case Else.
            Dim signo As Boolean
            If EsProveedor Then
                Select Case txtTC.Text
                    Case "Factura" : signo = False                                 'sumo al stock
                    Case "Nota de Débito" : signo = False                          'sumo al stock
                    Case "Nota de Crédito" : signo = True                          'resto
                    Case "FCE Factura" : signo = False
                    Case "FCE Nota de Débito" : signo = False
                    Case "FCE Nota de Crédito" : signo = True
                    Case "Retención Ganancias", "Retención Ingresos Brutos", "Retención SUSS" : Return True
                    Case Else
                        'MARCO ERROR
                        Stop
                End Select
            Else
                Select Case txtTC.Text
                    Case "Factura" : signo = True
                    Case "FCE Factura" : signo = True

                    Case "Nota de Débito" : signo = True
                    Case "FCE Nota de Débito" : signo = True
                    Case "Nota de Crédito" : signo = False                         'sumo al stock
                    Case "FCE Nota de Crédito" : signo = False                     'sumo al stock
                    Case "Retención Ganancias", "Retención Ingresos Brutos", "Retención SUSS" : Return True
                    Case Else
                        'MARCO ERROR
                        Stop
                End Select
            End If

            'STOCK:

            Dim precio_costo_anterior As Double

            Dim margen_utilidad As Double
            Dim nuevo_pventa As Double = 0

            ' Each grid row is one item. Rows whose article cell shows the placeholder "[ELIJA UN
            ' ITEM]", compared in upper case, are skipped.
            For i = 0 To GridViewITEMS.RowCount - 1

                Dim id_artic = GridViewITEMS.GetRowCellDisplayText(i, "ID_ARTICULO").ToUpper

                If id_artic <> "[ELIJA UN ITEM]" Then

                    'punit.costo
                    precio_costo_anterior = CDbl(DEVOLUCION_PRIMARIA_SQL("Select ID_ARTICULO,PRECIO_COSTO from [ARTICULOS] where ID_ARTICULO=" & GridViewITEMS.GetRowCellValue(i, "ID_ARTICULO"), "PRECIO_COSTO"))
                    'margen utilidad
                    margen_utilidad = CDbl(DEVOLUCION_PRIMARIA_SQL("Select ID_ARTICULO,MARGEN_UTILIDAD from [ARTICULOS] where ID_ARTICULO=" & GridViewITEMS.GetRowCellValue(i, "ID_ARTICULO"), "MARGEN_UTILIDAD"))
                    ' The starting sale price comes from the stored cost and margin, so a cost of
                    ' 100 with a margin of 30 gives 130. This value reaches the kardex unless a
                    ' branch below replaces it.
                    nuevo_pventa = precio_costo_anterior + (precio_costo_anterior * (margen_utilidad / 100))

                    If signo Then
                        ' The quantity is taken from the stock in the update itself, so a change
                        ' another user saved meanwhile is kept: 10 in stock and a quantity of 3
                        ' give 7.
                        If EJECUTAR_SQL("update [ARTICULOS] set EXISTENCIA_REAL=EXISTENCIA_REAL-(" & FORMATO_IMPORTE(CDbl(GridViewITEMS.GetRowCellValue(i, "CANTIDAD"))) & ") WHERE ID_ARTICULO=" & GridViewITEMS.GetRowCellValue(i, "ID_ARTICULO")) = False Then Return False
                    Else
                        ' Otherwise the quantity is added to the stock inside the update in the
                        ' same way.
                        If EJECUTAR_SQL("update [ARTICULOS] set EXISTENCIA_REAL=EXISTENCIA_REAL+(" & FORMATO_IMPORTE(CDbl(GridViewITEMS.GetRowCellValue(i, "CANTIDAD"))) & ") WHERE ID_ARTICULO=" & GridViewITEMS.GetRowCellValue(i, "ID_ARTICULO")) = False Then Return False
                    End If

                    ' KARDEX_B comes back as text. Both "True" and "Verdadero" are accepted below.
                    Dim art_kardex As String = DEVOLUCION_PRIMARIA_SQL("Select ID_ARTICULO,KARDEX_B from [ARTICULOS] WHERE ID_ARTICULO=" & GridViewITEMS.GetRowCellValue(i, "ID_ARTICULO").ToString, "KARDEX_B")

                    If EsProveedor Then
                        ' With CP_AJU_AUTO granted, a purchase changes the article's cost only
                        ' when the voucher is not older than ULT_FECHA_COSTO, so an older invoice
                        ' does not overwrite a newer cost.
                        If AUTORIZAR_PERMISO("CP_AJU_AUTO") = True Then
                            If CDate(DEVOLUCION_PRIMARIA_SQL("Select ID_ARTICULO,ULT_FECHA_COSTO from [ARTICULOS] where ID_ARTICULO=" & GridViewITEMS.GetRowCellValue(i, "ID_ARTICULO"), "ULT_FECHA_COSTO")) <= CDate(FORMATO_FECHA(txtFechaComprobante.Text)) Then
                                'ultima fecha de ajuste o bien punit
                                If EJECUTAR_SQL("update [ARTICULOS] set ULT_FECHA_COSTO='" & FORMATO_FECHA(txtFechaComprobante.Text) & "' WHERE ID_ARTICULO=" & GridViewITEMS.GetRowCellValue(i, "ID_ARTICULO")) = False Then Return False
                                ' The unit price becomes the new cost. Cost and margin are then
                                ' read back and PRECIO_VENTA is recomputed, so a unit price of 200
                                ' with a margin of 25 gives 250.
                                If EJECUTAR_SQL("update [ARTICULOS] set PRECIO_COSTO='" & FORMATO_IMPORTE(CDbl(GridViewITEMS.GetRowCellValue(i, "PUNIT"))) & "' WHERE ID_ARTICULO=" & GridViewITEMS.GetRowCellValue(i, "ID_ARTICULO")) = False Then Return False
                                'calculamos nuevo precio de venta
                                'punit.costo
                                precio_costo_anterior = CDbl(DEVOLUCION_PRIMARIA_SQL("Select ID_ARTICULO,PRECIO_COSTO from [ARTICULOS] where ID_ARTICULO=" & GridViewITEMS.GetRowCellValue(i, "ID_ARTICULO"), "PRECIO_COSTO"))
                                'margen utilidad
                                margen_utilidad = CDbl(DEVOLUCION_PRIMARIA_SQL("Select ID_ARTICULO,MARGEN_UTILIDAD from [ARTICULOS] where ID_ARTICULO=" & GridViewITEMS.GetRowCellValue(i, "ID_ARTICULO"), "MARGEN_UTILIDAD"))
                                nuevo_pventa = precio_costo_anterior + (precio_costo_anterior * (margen_utilidad / 100))

                                If EJECUTAR_SQL("update [ARTICULOS] set PRECIO_VENTA='" & FORMATO_IMPORTE(nuevo_pventa) & "' WHERE ID_ARTICULO=" & GridViewITEMS.GetRowCellValue(i, "ID_ARTICULO")) = False Then Return False
                                '/////
                            Else
                                '///ultima fecha de ajuste o bien punit
                                precio_costo_anterior = CDbl(FORMATO_IMPORTE(CDbl(GridViewITEMS.GetRowCellValue(i, "PUNIT"))))
                                ' For an older voucher the article is left untouched. The price
                                ' sent to the kardex is then computed from this voucher's unit
                                ' price and the current margin.
                                margen_utilidad = CDbl(DEVOLUCION_PRIMARIA_SQL("Select ID_ARTICULO,MARGEN_UTILIDAD from [ARTICULOS] where ID_ARTICULO=" & GridViewITEMS.GetRowCellValue(i, "ID_ARTICULO"), "MARGEN_UTILIDAD"))
                                nuevo_pventa = precio_costo_anterior + (precio_costo_anterior * (margen_utilidad / 100))
                                '///ultima fecha de ajuste o bien punit
                            End If
                        End If

                        If art_kardex = "True" Or art_kardex = "Verdadero" Then
                            ' The kardex movement receives the article, quantity, Referencia, the
                            ' direction signo, the voucher id, the deposit id and name, the price
                            ' and the entity.
                            MOVIMIENTO_KARDEX(GridViewITEMS.GetRowCellValue(i, "ID_ARTICULO"), GridViewITEMS.GetRowCellValue(i, "CANTIDAD"), Referencia, signo, "", False, IdNexoItemLocal, GridLookUpEditDEPOSITOS.EditValue, GridLookUpEditDEPOSITOS.Text, nuevo_pventa, GridLookUpEditEntidades.EditValue, False)
                        End If
                    Else
                        ' Sales write the voucher date as the article's last sale date, without
                        ' comparing it with the stored date.
                        If EJECUTAR_SQL("update [ARTICULOS] set ULT_FECHA_VENTA='" & FORMATO_FECHA(txtFechaComprobante.Text) & "' WHERE ID_ARTICULO=" & GridViewITEMS.GetRowCellValue(i, "ID_ARTICULO")) = False Then Return False

                        ' Letters A and M carry net unit prices. Other letters carry prices that
                        ' include IVA, so the price is divided by one plus the rate: 121 at 21
                        ' gives 100.
                        If txtLETRA.Text = "A" Or txtLETRA.Text = "M" Then
                            nuevo_pventa = CDbl(GridViewITEMS.GetRowCellValue(i, "PUNIT"))
                        Else
                            nuevo_pventa = CDbl(GridViewITEMS.GetRowCellValue(i, "PUNIT")) / (1 + CDbl(GridViewITEMS.GetRowCellValue(i, "PORC_IVA")) / 100)
                        End If

                        If art_kardex = "True" Or art_kardex = "Verdadero" Then
                            MOVIMIENTO_KARDEX(GridViewITEMS.GetRowCellValue(i, "ID_ARTICULO"), GridViewITEMS.GetRowCellValue(i, "CANTIDAD"), Referencia, signo, "", False, IdNexoItemLocal, GridLookUpEditDEPOSITOS.EditValue, GridLookUpEditDEPOSITOS.Text, nuevo_pventa, GridLookUpEditEntidades.EditValue, False)
                        End If
                    End If

                    ' For letters B and C, the column captions switch to show prices with IVA.
                    ' This runs once per item row and sets the same text each time.
                    Select Case txtLETRA.Text
                        Case "A", "X", "M"
                        Case "B", "C"
                            GridViewITEMS.Columns("PUNIT").Caption = "P.Unit.C/Iva"
                            GridViewITEMS.Columns("TOTAL").Caption = "Total.C/Iva"
                    End Select

                End If

            Next

            '/////////////////////////////////////////////////////////////////////////////////////////////////
            '/////////////////////////////////////////////////////////////////////////////////////////////////
            '/////////////////////////////////////////////////////////////////////////////////////////////////
            If SIS_FuncionesGenerales.EstaAbierto(Presupuestos) Then
            End If

            ' Closing an already closed SqlConnection raises no error.
            cnComprobantes.Close()
            Return True

        Catch ex As Exception
            ' Any exception, including CDbl or CInt failures on form text, ends here with its
            ' message and a False result. Writes already made stay in place.
            MessageBox.Show(ex.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False

        End Try

    End Function

#End Region

End Class
