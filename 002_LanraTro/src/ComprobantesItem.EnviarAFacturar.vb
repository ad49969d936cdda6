' Validates a sales or purchase document on this form before it is issued, and returns True only
' when the issue may go ahead. It runs the checks in a fixed order: pending approvals and
' numbering, credit-invoice (FCE) rules, total, credit limit, reference fields, buyer ID, VAT
' rates, padrón coefficient, and finally the electronic-invoice sequence. Most checks read system
' parameters through PARAMETRO_SISTEMA and database rows through the USR_SQL helpers. Shared state
' lives in USR_VariablesGlobalesProyecto and in form fields such as DNI, LimiteCredito and
' IvaUnico. In FAC_MODO "S" or "P" the document record is only marked Pending; otherwise the user
' picks an output before returning.
Imports DevExpress.XtraEditors

Partial Public Class ComprobantesItem
    Inherits XtraForm

    ''' <summary>
    ''' Returns False as soon as a check fails, usually after a warning dialog or a No/Cancel
    ''' answer. It also returns False without a dialog if CONTROL_NUMERACION fails, which closes the
    ''' form, or if the status update fails. True means every applicable check passed.
    ''' </summary>
    Private Function ENVIAR_A_FACTURAR() As Boolean
        ' This block reads EsProveedor before it is reassigned from lblEntidad further down, so it
        ' sees whatever value the flag held when the method started.
        If USR_VariablesGlobalesProyecto.EsProveedor = False Then
            ' Any CP row that has an entity and whose ERROR_FE is not 'Aprobado' blocks all client
            ' invoicing, whatever entity or document type it belongs to.
            If USR_SQL.CANTIDAD_REGISTROS("Select ID_ENTIDAD,ERROR_FE from [CP] where ID_ENTIDAD IS NOT NULL and ERROR_FE <> 'Aprobado'") > 0 Then
                XtraMessageBox.Show("Existen comprobantes pendientes de aprobación de AFIP, autorice dichos comprobantes antes de seguir facturando.", "Emisión factura", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If


            ' If the numbering check fails, the form itself is closed, not just the issue attempt.
            Dim Respuesta As Boolean = CONTROL_NUMERACION()
            If Not Respuesta Then
                Me.Close()
                Return False
            End If

            If USR_VariablesGlobalesProyecto.EsEmisorFCE Then
                Select Case txtTC.Text
                    Case "FCE Factura", "FCE Nota de Crédito", "FCE Nota de Débito"
                        ' The issuer CBU parameter must be exactly 22 characters after trimming;
                        ' both shorter and longer values are rejected.
                        If Len(USR_SQL.PARAMETRO_SISTEMA("FCE_CBU").Trim()) <> 22 Then
                            XtraMessageBox.Show("El CBU del emisor parametrizado en el sistema es incorrecto, debe estar compuesto por 22 dígitos, verifique dicho número para seguir facturando.", "Emisión factura", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Return False
                        End If

                        ' Counts calendar days from the document date to the due date. For
                        ' example, a document on the 1st with a due date on the 20th of the same
                        ' month gives 19, which is under 30 and is rejected.
                        If DateDiff(DateInterval.Day, CDate(txtFechaComprobante.Text), CDate(txtFechaVencimiento.Text)) < 30 Then
                            XtraMessageBox.Show("La cantidad de días de la fecha de vencimiento no puede ser menor de 30 con respecto a la fecha de la factura según LEY 27440, controle la fecha de vencimiento para seguir facturando.", "Emisión factura", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Return False
                        End If
                    Case "Factura", "Nota de Crédito", "Nota de Débito"
                        ' Together with the FCE Factura check below, FCE_MONTO splits totals
                        ' between the two families. With FCE_MONTO = 100000, a plain Factura of
                        ' 100000 is rejected here, and an FCE Factura of 99999 is rejected below.
                        If txtTotal.Text >= CDbl(USR_SQL.PARAMETRO_SISTEMA("FCE_MONTO")) Then
                            XtraMessageBox.Show("El total supera el monto máximo para factura de crédito electrónica convencional " & USR_SQL.PARAMETRO_SISTEMA("FCE_MONTO") & " , debe cambiar el tipo de comprobante a FCE LEY 27440.", "Emisión factura", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Return False
                        End If
                End Select

                Select Case txtTC.Text
                    Case "FCE Factura"
                        If txtTotal.Text < CDbl(USR_SQL.PARAMETRO_SISTEMA("FCE_MONTO")) Then
                            XtraMessageBox.Show("El monto mínimo total para factura de crédito electrónica LEY 27440 es de " & USR_SQL.PARAMETRO_SISTEMA("FCE_MONTO") & " , controle dicho importe neto para seguir facturando.", "Emisión factura", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Return False
                        End If

                    Case "FCE Nota de Crédito", "FCE Nota de Débito"
                        ' Builds the key "FCE-<letter>-<reference book>-<reference number>" with
                        ' single quotes doubled, then looks up that exact REFERENCIA in CP.
                        Dim ReferenciaFCE As String = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select REFERENCIA from [CP] where REFERENCIA='FCE-" & Replace(txtLETRA.Text, "'", "''") & "-" & Replace(txtTalonarioRef.Text, "'", "''") & "-" & Replace(txtNumeroRef.Text, "'", "''") & "'", "REFERENCIA")
                        ' A result of "..." is treated as "the referenced credit invoice was not
                        ' found".
                        If ReferenciaFCE = "..." Then
                            XtraMessageBox.Show("La Factura de Crédito referenciada no existe en la base de datos, corrobore dicha información para poder continuar.", "Emisión comprobante", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Return False
                        ElseIf XtraMessageBox.Show("Importante: Una vez que la factura de crédito que hace referencia esté aceptada en AFIP, ya sea en forma expresa o tácita," & vbCrLf & "no podrán emitirse Notas de Crédito Electrónicas MiPyMEs que generen la anulación de la operación." & vbCrLf & vbCrLf & "Controle el estado de la factura referida en vencimiento y en elRegistro de facturas de crédito electrónicas MiPyME de AFIP." & vbCrLf & vbCrLf & "¿Desea continuar emitiendo el comprobante?", "Emisión comprobante", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.No Then
                            Return False
                        End If
                End Select

            Else
                ' An issuer not enabled for FCE cannot select any of the three FCE document types.
                Select Case txtTC.Text
                    Case "FCE Factura", "FCE Nota de Crédito", "FCE Nota de Débito"
                        XtraMessageBox.Show("El tipo de comprobante " & txtTC.Text & " no es admitido para " & GridLookUpEditEntidades.Text & " , verifique los parámetros ingresados para seguir facturando.", "Emisión factura", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Return False
                End Select
            End If

        End If

        ' The dialog has only an OK button, so it returns OK once shown. The condition therefore
        ' depends on the total being zero or negative, and the dialog is shown only in that case.
        If CDbl(txtTotal.Text) <= 0 AndAlso XtraMessageBox.Show("El importe total del comprobante es incorrecto.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
            txtFechaVencimiento.Select()
            Return False
        End If

        ' Any label text other than "Cliente" marks the document as a supplier document. Every
        ' later check reads this value.
        If lblEntidad.Text = "Cliente" Then
            USR_VariablesGlobalesProyecto.EsProveedor = False
        Else
            USR_VariablesGlobalesProyecto.EsProveedor = True
        End If

        ' The credit-limit check is skipped for credit notes, for supplier documents and for
        ' manual invoicing.
        If USR_VariablesGlobalesProyecto.EsProveedor = False And txtTC.Text <> "Nota de Crédito" And txtTC.Text <> "FCE Nota de Crédito" And USR_VariablesGlobalesProyecto.mbFacManual = False Then
            LimiteCredito = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_ENTIDAD,LIMITE_CREDITO from [ENTIDADES] where ID_ENTIDAD=" & GridLookUpEditEntidades.EditValue, "LIMITE_CREDITO")
            ' A limit of zero or less disables the check. Example: SaldoActual 800 plus a total of
            ' 300 gives 1100, which exceeds a limit of 1000, so the user is asked whether to
            ' continue.
            If SaldoActual + CDbl(txtTotal.Text) > LimiteCredito And LimiteCredito > 0 Then
                If XtraMessageBox.Show("El monto del comprobante supera el límite de crédito de la entidad en cuestión. ¿Desea continuar emitiendo el comprobante?", "Emisión factura", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.No Then
                    Return False
                End If
            End If
        End If

        If USR_VariablesGlobalesProyecto.EsProveedor = False Then
            ' Debit and credit notes, both plain and FCE, must name the affected document's book
            ' and number.
            If txtTC.Text = "Nota de Débito" Or txtTC.Text = "FCE Nota de Débito" Or txtTC.Text = "Nota de Crédito" Or txtTC.Text = "FCE Nota de Crédito" Then
                If txtTalonarioRef.Text = "" AndAlso XtraMessageBox.Show("Ingrese el número del talonario de la factura afectada a la nota de crédito o débito.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    txtTalonarioRef.Select()
                    Return False
                End If
                If txtNumeroRef.Text = "" AndAlso XtraMessageBox.Show("Ingrese el número del comprobante de la factura afectada a la nota de crédito o débito.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    txtNumeroRef.Select()
                    Return False
                End If
            End If

            ' A "Consumidor Final" buyer needs a DNI of at least 7 characters once the total
            ' reaches LIMITE_CF. A total exactly equal to the limit already requires it.
            If USR_SQL.DEVOLUCION_PRIMARIA("VISTA ENTIDADES", "ID_ENTIDAD", "COND_IVA", GridLookUpEditEntidades.EditValue, False) = "Consumidor Final" Then
                If CDbl(txtTotal.Text) >= USR_SQL.PARAMETRO_SISTEMA("LIMITE_CF") Then
                    Dim ControlDNI As String = USR_SQL.DEVOLUCION_PRIMARIA("VISTA ENTIDADES", "ID_ENTIDAD", "DNI", GridLookUpEditEntidades.EditValue, False)
                    If Len(ControlDNI) < 7 Then
                        XtraMessageBox.Show("El cliente posee un número de DNI incorrecto y el monto de la operación excede los $ " & USR_SQL.PARAMETRO_SISTEMA("LIMITE_CF") & " , ingrese un número de DNI correcto en el cliente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Return False
                    End If
                End If
            End If

            If USR_VariablesGlobalesProyecto.mbFiscal = True Then
                ' In fiscal mode, letters A and M accept only the rates "21" and "0" as shown in
                ' the IVA lookup.
                If GridLookUpEditIVA.Text <> "21" And GridLookUpEditIVA.Text <> "0" And (txtLETRA.Text = "A" Or txtLETRA.Text = "M") Then
                    If XtraMessageBox.Show("No se puede facturar con iva <> 21%, controle los items e inténtelo nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                        ' Exit Function leaves the Boolean result at its default, so the caller
                        ' receives False here as well.
                        Exit Function
                    End If

                End If
            End If

            If USR_VariablesGlobalesProyecto.EsProveedor = False And USR_VariablesGlobalesProyecto.mbFiscal = True Then
                If GridLookUpEditIVA.Text <> "21" And GridLookUpEditIVA.Text <> "0" And (txtLETRA.Text = "A" Or txtLETRA.Text = "M") Then
                    If XtraMessageBox.Show("No se puede facturar con iva <> 21%, controle los items e inténtelo nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                        Return False
                    End If
                End If

                ' IvaUnico is read right after CONTROL_IVAS runs. For letter B documents in fiscal
                ' mode, it must equal 21.
                CONTROL_IVAS()

                If IvaUnico <> 21 And txtLETRA.Text = "B" Then
                    If XtraMessageBox.Show("No se puede facturar con iva <> 21%, controle los items e inténtelo nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                        Return False
                    End If
                End If
            End If

            CONTROL_IVAS()

            If USR_SQL.DEVOLUCION_PRIMARIA("VISTA ENTIDADES", "ID_ENTIDAD", "COND_IVA", GridLookUpEditEntidades.EditValue, False) = "Consumidor Final" Then
                If CDbl(txtTotal.Text) >= USR_SQL.PARAMETRO_SISTEMA("LIMITE_CF") Then
                    Dim ControlDNI As String = USR_SQL.DEVOLUCION_PRIMARIA("VISTA ENTIDADES", "ID_ENTIDAD", "DNI", GridLookUpEditEntidades.EditValue, False)
                    If Len(ControlDNI) < 7 Then
                        XtraMessageBox.Show("El cliente posee un número de DNI incorrecto y el monto de la operación excede los $ " & USR_SQL.PARAMETRO_SISTEMA("LIMITE_CF") & " , ingrese un número de DNI correcto en el cliente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Return False
                    End If
                End If
            End If

            ' The credit-note reference check runs only when the CTRLNC parameter is "S".
            If USR_SQL.PARAMETRO_SISTEMA("CTRLNC") = "S" Then
                If txtTC.Text = "Nota de Crédito" Or txtTC.Text = "FCE Nota de Crédito" Then
                    Dim ReferenciaNC As String
                    ' The placeholder prefix is replaced below for both credit-note types that can
                    ' reach this point.
                    ReferenciaNC = "???"
                    If USR_VariablesGlobalesProyecto.EsProveedor = True Then
                        ReferenciaNC = "FCP"
                    Else
                        Select Case txtTC.Text
                            Case "Nota de Crédito"
                                ReferenciaNC = "FCC"
                            Case "FCE Nota de Crédito"
                                ReferenciaNC = "FCE"
                        End Select
                    End If

                    ' The prefix is chained to letter, book and number without padding. For
                    ' example, FCC with A, 3 and 125 gives "FCC-A-3-125".
                    ReferenciaNC = ReferenciaNC & "-" & txtLETRA.Text & "-" & txtTalonarioRef.Text & "-" & txtNumeroRef.Text
                    ' The referenced document must exist for this same entity, not just anywhere
                    ' in CP.
                    If USR_SQL.CANTIDAD_REGISTROS("Select ID_ENTIDAD,REFERENCIA,PROVEEDOR_B from [CP] WHERE REFERENCIA='" & Replace(ReferenciaNC, "'", "''") & "' AND ID_ENTIDAD=" & GridLookUpEditEntidades.EditValue) < 1 Then
                        If XtraMessageBox.Show("El número de comprobante al que hace referencia la Nota de Crédito no existe.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                            txtTalonarioRef.Select()
                            Return False
                        End If
                    End If

                End If
            End If

            ' When the entity is marked with "P" in the padrón, the padrón is loaded and the
            ' amounts are recalculated before the user is asked to check the coefficient.
            If USR_VariablesGlobalesProyecto.EsProveedor = False And KRN_PadronWeb.PercibeIB = "P" Then
                'CARGO EL PADRON
                SETEAR_PADRON()

                ' The flag is raised before ACTUALIZAR_IMPORTES runs, so the recalculation already
                ' sees it set.
                ActualizarImportes = True
                ACTUALIZAR_IMPORTES()

                ' Cancel stops the issue so the coefficient can be corrected. OK continues with
                ' the recalculated amounts.
                If XtraMessageBox.Show("Controle el coeficiente del padrón y presione OK.", "Confirmación", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Cancel Then
                    Return False
                End If
            End If

            ' Manual invoicing ends validation here and skips numbering, output selection and the
            ' electronic steps.
            If USR_VariablesGlobalesProyecto.mbFacManual Then
                Return True
            End If

            If KRN_FacturacionElectronica.FacturacionElectronica And USR_VariablesGlobalesProyecto.EsProveedor = False And USR_VariablesGlobalesProyecto.mbFacManual = False Then

                Dim ComprobanteFE As String = ""
                ' Maps the document type to a short code. The three withholding types leave the
                ' code empty, so it ends up being just the letter.
                Select Case txtTC.Text
                    Case "Factura"
                        ComprobanteFE = "FC"
                    Case "FCE Factura"
                        ComprobanteFE = "FCE"
                    Case "Nota de Débito"
                        ComprobanteFE = "ND"
                    Case "FCE Nota de Débito"
                        ComprobanteFE = "NDE"
                    Case "Nota de Crédito"
                        ComprobanteFE = "NC"
                    Case "FCE Nota de Crédito"
                        ComprobanteFE = "NCE"
                    Case "Retención Ganancias"
                    Case "Retención Ingresos Brutos"
                    Case "Retención SUSS"
                End Select

                ' For example, "Nota de Crédito" with letter B gives "NCB".
                ComprobanteFE = ComprobanteFE & txtLETRA.Text

                Dim TipoDOC As String = ""

                ' The buyer document is a DNI for "Consumidor Final" buyers and a CUIT otherwise.
                ' The choice is stored in the DNI field that is shared across the form.
                If USR_SQL.DEVOLUCION_PRIMARIA("VISTA ENTIDADES", "ID_ENTIDAD", "COND_IVA", GridLookUpEditEntidades.EditValue, False) = "Consumidor Final" Then
                    ' This test uses a strict comparison, so a total exactly equal to LIMITE_CF
                    ' takes the else branch and gets DNI "99".
                    If CDbl(txtTotal.Text) > CDbl(USR_SQL.PARAMETRO_SISTEMA("LIMITE_CF")) Then
                        TipoDOC = "DNI"
                        DNI = USR_SQL.DEVOLUCION_PRIMARIA("VISTA ENTIDADES", "ID_ENTIDAD", "DNI", GridLookUpEditEntidades.EditValue, False)
                        If Len(DNI) < 7 Then
                            XtraMessageBox.Show("El cliente posee un número de DNI incorrecto y el monto de la operación excede los $ " & USR_SQL.PARAMETRO_SISTEMA("LIMITE_CF") & " , ingrese un número de DNI correcto en el cliente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Return False
                        End If
                    Else
                        TipoDOC = "DNI"
                        DNI = "99"
                    End If
                Else
                    TipoDOC = "CUIT"
                    ' Dashes are removed from the CUIT. For example, "30-11111111-2" becomes
                    ' "30111111112".
                    DNI = Replace(USR_SQL.DEVOLUCION_PRIMARIA("VISTA ENTIDADES", "ID_ENTIDAD", "CUIT", GridLookUpEditEntidades.EditValue, False), "-", "")
                End If

                ' In FAC_MODO "S" or "P", no number is fetched and the document keeps "00000000".
                ' In every other mode, SETEAR_NUMERACION must produce a non-zero number.
                If USR_SQL.PARAMETRO_SISTEMA("FAC_MODO") <> "S" And USR_SQL.PARAMETRO_SISTEMA("FAC_MODO") <> "P" Then
                    ' Busco el numero de comprobante
                    SETEAR_NUMERACION()

                    If txtNroComprobante.Text = "00000000" Then
                        XtraMessageBox.Show("El número de comprobante NO puede ser cero,asigne nuevamente una entidad e inténtelo nuevamente", "Obtener CAE", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Return False
                    End If
                Else
                    txtNroComprobante.Text = "00000000"
                End If


                Dim Prefijo As String = ""

                ' Each prefix here is the start of the REFERENCIA values used for the continuity
                ' checks that follow.
                If USR_VariablesGlobalesProyecto.EsProveedor = False Then
                    Select Case txtTC.Text
                        Case "Factura"
                            Prefijo = "FCC"
                        Case "Nota de Crédito"
                            Prefijo = "NCC"
                        Case "Nota de Débito"
                            Prefijo = "NDC"
                        Case "FCE Factura"
                            Prefijo = "FCE"
                        Case "FCE Nota de Crédito"
                            Prefijo = "NCE"
                        Case "FCE Nota de Débito"
                            Prefijo = "NDE"
                    End Select

                    ' The continuity checks apply only once the same prefix, letter and book
                    ' already have client documents, so the first document of a series passes
                    ' directly.
                    If USR_SQL.CANTIDAD_REGISTROS("Select ID_ENTIDAD from [VISTA CP] where REFERENCIA LIKE '" & Prefijo & "%' and LETRA='" & Replace(txtLETRA.Text, "'", "''") & "' and TALONARIO=" & CInt(txtNroTalonario.Text) & " and PROVEEDOR_B <> 1") >= 1 Then

                        If USR_SQL.PARAMETRO_SISTEMA("FAC_MODO") <> "S" And USR_SQL.PARAMETRO_SISTEMA("FAC_MODO") <> "P" Then


                            ' The previous document is expected under "<prefix>-<letter>-<book>-"
                            ' followed by the current number minus one, padded by MASCARA_CEROS to
                            ' 8. For example, number 125 looks for 124.
                            If USR_SQL.CANTIDAD_REGISTROS("Select ID_ENTIDAD,REFERENCIA from [CP] where REFERENCIA='" & Prefijo & "-" & Replace(txtLETRA.Text, "'", "''") & "-" & Replace(txtNroTalonario.Text, "'", "''") & "-" & USR_SQL.MASCARA_CEROS((CInt(txtNroComprobante.Text) - 1).ToString, 8) & "'") < 1 Then
                                XtraMessageBox.Show("El comprobante anterior al que intenta emitir no se asentó correctamente en el sistema, verifique la numeración del mismo y comuníquese con el administrador.", "Emisión factura", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                Return False
                            End If

                            ' The previous document must not only exist but also carry ERROR_FE =
                            ' 'Aprobado'.
                            If USR_SQL.CANTIDAD_REGISTROS("Select ID_ENTIDAD,REFERENCIA,ERROR_FE from [CP] where ERROR_FE='Aprobado' AND REFERENCIA='" & Prefijo & "-" & Replace(txtLETRA.Text, "'", "''") & "-" & Replace(txtNroTalonario.Text, "'", "''") & "-" & USR_SQL.MASCARA_CEROS((CInt(txtNroComprobante.Text) - 1).ToString, 8) & "'") < 1 Then
                                XtraMessageBox.Show("El comprobante anterior al que intenta emitir no se encuentra autorizado por AFIP, valide dicho comprobante desde el gestor de solicitudes antes de seguir facturando.", "Emisión factura", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                Return False
                            End If
                        Else
                            ' In "S"/"P" mode, any client CP row with NRO = 0 blocks issuing, as
                            ' does a matching CTACTE row for the reference built by
                            ' COMPONER_REFERENCIA_CERO.
                            If USR_SQL.CANTIDAD_REGISTROS("Select NRO from [CP] where NRO=0 AND PROVEEDOR_B=0") > 0 Then
                                XtraMessageBox.Show("El comprobante anterior al que intenta emitir no se encuentra autorizado por AFIP, valide dicho comprobante desde el gestor de solicitudes antes de seguir facturando.", "Emisión factura", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                Return False
                            End If

                            Dim ReferenciaNumCero As String = COMPONER_REFERENCIA_CERO()
                            If USR_SQL.CANTIDAD_REGISTROS("Select REFERENCIA from [CTACTE] where REFERENCIA='" & Replace(ReferenciaNumCero, "'", "''") & "' AND PROVEEDOR_B=0") > 0 Then
                                XtraMessageBox.Show("El comprobante anterior al que intenta emitir no se encuentra autorizado por AFIP, valide dicho comprobante desde el gestor de solicitudes antes de seguir facturando.", "Emisión factura", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                Return False
                            End If
                        End If
                    End If
                End If

                ' This confirmation comes after every data check, so a No here leaves nothing
                ' written.
                If XtraMessageBox.Show("Confirma la emisión del comprobante?", "Confirmación", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                    Return False
                End If

                ' A dark red lblFE blocks the issue even after the user has confirmed.
                If lblFE.ForeColor = Color.DarkRed Then
                    XtraMessageBox.Show("Se encuentra la leyenda Afip en rojo, por favor comuníquese con el administrador.", "Emisión factura", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If

                ' "S"/"P" mode skips the output dialog. The three named outputs all set the
                ' printer name to "Ninguna", "NINGUNA" cancels, and any other value leaves the
                ' printer name unchanged.
                If USR_SQL.PARAMETRO_SISTEMA("FAC_MODO") = "S" Or USR_SQL.PARAMETRO_SISTEMA("FAC_MODO") = "P" Then
                    KRN_impresion.mImpresionSucursal.NombreImpresora = "Ninguna"
                Else
                    SelectorSalida.ShowDialog()
                    SelectorSalida.Dispose()
                    Select Case USR_VariablesGlobalesProyecto.SalidaDatos
                        Case "PANTALLA"
                            KRN_impresion.mImpresionSucursal.NombreImpresora = "Ninguna"
                        Case "PAPEL"
                            KRN_impresion.mImpresionSucursal.NombreImpresora = "Ninguna"
                        Case "EMAIL"
                            KRN_impresion.mImpresionSucursal.NombreImpresora = "Ninguna"
                        Case "NINGUNA"
                            Return False
                    End Select
                End If


                Dim TipoComp As Integer

                Dim CodIva As String = GridLookUpEditIVA.Text

                ' The letter B totals below are read from the globals right after this call fills
                ' them.
                CALCULAR_IVAS_COMPROBANTE()

                Dim MontoIVA, MontoGrav As Double
                ' Letter B takes both the VAT and the taxable amount from the electronic totals.
                ' Other letters combine TotalIvaComprobante with the number typed in txtGravado.
                If txtLETRA.Text = "B" Then
                    MontoIVA = USR_VariablesGlobalesProyecto.TotalIvaComprobanteElectronico
                    MontoGrav = USR_VariablesGlobalesProyecto.TotalGravadoElectronico
                Else
                    MontoIVA = USR_VariablesGlobalesProyecto.TotalIvaComprobante
                    MontoGrav = txtGravado.Text
                End If

                ' The key is the type plus a space plus the letter. For example, "Nota de Crédito
                ' B" gives 8, while an unmatched pair such as letter M gives 0.
                Select Case txtTC.Text & " " & txtLETRA.Text
                    Case "Factura A"
                        TipoComp = 1
                    Case "Nota de Débito A"
                        TipoComp = 2
                    Case "Nota de Crédito A"
                        TipoComp = 3
                    Case "Factura B"
                        TipoComp = 6
                    Case "Nota de Débito B"
                        TipoComp = 7
                    Case "Nota de Crédito B"
                        TipoComp = 8
                    Case "Factura C"
                        TipoComp = 11
                    Case "Nota de Débito C"
                        TipoComp = 12
                    Case "Nota de Crédito C"
                        TipoComp = 13
                    Case "FCE Factura A"
                        TipoComp = 201
                    Case "FCE Nota de Débito A"
                        TipoComp = 202
                    Case "FCE Nota de Crédito A"
                        TipoComp = 203
                    Case "FCE Factura B"
                        TipoComp = 206
                    Case "FCE Nota de Débito B"
                        TipoComp = 207
                    Case "FCE Nota de Crédito B"
                        TipoComp = 208
                    Case "FCE Factura C"
                        TipoComp = 211
                    Case "FCE Nota de Débito C"
                        TipoComp = 212
                    Case "FCE Nota de Crédito C"
                        TipoComp = 213
                    Case Else
                        TipoComp = 0

                End Select

                ' Both "S" and "P" mark the stored document as Pending, with no CAE or CAE date
                ' and an empty error, then return True. If the update fails, the method returns
                ' False.
                If USR_SQL.PARAMETRO_SISTEMA("FAC_MODO") = "S" Then
                    mbErrorAFIP = False
                    KRN_FacturacionElectronica.StatusFE = "Pendiente"
                    KRN_FacturacionElectronica.ErrorFE = ""
                    If Not USR_SQL.EJECUTAR_SQL("update [CP] set ID_ENTIDAD=" & GridLookUpEditEntidades.EditValue & ",CAE=NULL," & "FECHA_CAE=NULL," & "STATUS_FE='" & KRN_FacturacionElectronica.StatusFE & "',ERROR_FE='" & KRN_FacturacionElectronica.ErrorFE & "' WHERE ID_CP=" & IdNexoItemLocal) Then
                        Return False
                    End If

                    Return True
                Else
                    If USR_SQL.PARAMETRO_SISTEMA("FAC_MODO") = "P" Then
                        mbErrorAFIP = False
                        KRN_FacturacionElectronica.StatusFE = "Pendiente"
                        KRN_FacturacionElectronica.ErrorFE = ""
                        If Not USR_SQL.EJECUTAR_SQL("update [CP] set ID_ENTIDAD=" & GridLookUpEditEntidades.EditValue & ",CAE=NULL," & "FECHA_CAE=NULL," & "STATUS_FE='" & KRN_FacturacionElectronica.StatusFE & "',ERROR_FE='" & KRN_FacturacionElectronica.ErrorFE & "' WHERE ID_CP=" & IdNexoItemLocal) Then
                            Return False
                        End If
                        Return True
                    End If
                End If
            End If
        End If

        ' Reached by supplier documents, by documents issued without electronic invoicing, and by
        ' electronic documents whose FAC_MODO is neither "S" nor "P".
        AvisoControlFE.Dispose()
        Return True

    End Function

End Class
