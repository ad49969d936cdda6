Imports DevExpress.XtraEditors

Partial Public Class ComprobantesItem
    Inherits XtraForm


    ''' <summary>
    ''' Decides what closing the voucher form does. A user close with pending changes can save
    ''' through the save-and-close path or through the save-and-add path, which keeps the form open.
    ''' The save-and-close path covers the duplicate check, the save, cash-sale payment booking,
    ''' fiscal or normal printing, receipt and payment-order flags, credit-note offsetting and
    ''' follow-ups. A new voucher closed without saving, or closed for a reason other than the user,
    ''' has its stored records deleted, since its item rows were written as they were entered.
    ''' </summary>
    Private Sub ComprobantesItem_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' While the button bar is disabled, the close is refused outright.
        If BOTONERA.Enabled = False Then
            e.Cancel = True
            Exit Sub
        End If

        If e.CloseReason = CloseReason.UserClosing Then

            If m_cambios Then

                ' With m_confirmar off no question is asked, and m_guardar keeps whatever value it
                ' already had.
                If m_confirmar Then
                    ' Yes saves, No closes without saving, and Cancel keeps the form open.
                    Select Case XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
                        Case Windows.Forms.DialogResult.Yes

                            m_guardar = True

                        Case Windows.Forms.DialogResult.No

                            m_guardar = False

                        Case Windows.Forms.DialogResult.Cancel

                            m_guardar = False
                            e.Cancel = True

                    End Select
                Else
                    If e.CloseReason = CloseReason.UserClosing Then
                    Else

                        m_guardar = True

                    End If
                End If

                ' CaptionBotonera selects the save path. Any other caption saves nothing and lets
                ' the close proceed.
                If m_guardar Then
                    Select Case CaptionBotonera

                        Case "(F11) Guardar y Cerrar", "(F11) Facturar y Cerrar"

                            '''''''''''''####################   GUARDAR Y CERRAR   ###########################

                            DESHABILITAR_FORM()

                            ' Builds the type code for the reference. Supplier invoice, credit and
                            ' debit notes map to FCP, NCP and NDP. The customer ones map to FCC,
                            ' NCC and NDC, and the FCE types to FCE, NCE and NDE. A supplier
                            ' voucher with an FCE type leaves the code empty.
                            Dim msTIPOCOMPROB As String = ""

                            If USR_VariablesGlobalesProyecto.EsProveedor = True Then
                                Select Case txtTC.Text
                                    Case "Factura"
                                        msTIPOCOMPROB = "FCP"
                                    Case "Nota de Crédito"
                                        msTIPOCOMPROB = "NCP"
                                    Case "Nota de Débito"
                                        msTIPOCOMPROB = "NDP"
                                End Select
                            Else
                                Select Case txtTC.Text
                                    Case "Factura"
                                        msTIPOCOMPROB = "FCC"
                                    Case "Nota de Crédito"
                                        msTIPOCOMPROB = "NCC"
                                    Case "Nota de Débito"
                                        msTIPOCOMPROB = "NDC"
                                    Case "FCE Factura"
                                        msTIPOCOMPROB = "FCE"
                                    Case "FCE Nota de Crédito"
                                        msTIPOCOMPROB = "NCE"
                                    Case "FCE Nota de Débito"
                                        msTIPOCOMPROB = "NDE"
                                End Select
                            End If

                            ' The reference has the form code-letter-talonario-number, for example
                            ' FCC-B-3-125, and is checked against [CP] for the same entity. If it
                            ' already exists, the form is re-enabled, the close is cancelled and
                            ' nothing is saved.
                            If CANTIDAD_REGISTROS("Select ID_ENTIDAD,REFERENCIA from [CP] where REFERENCIA='" & msTIPOCOMPROB & "-" & Replace(txtLETRA.Text, "'", "''") & "-" & Replace(txtNroTalonario.Text, "'", "''") & "-" & Replace(txtNroComprobante.Text, "'", "''") & "' and ID_ENTIDAD=" & GridLookUpEditEntidades.EditValue) > 0 Then

                                XtraMessageBox.Show("El comprobante que intenta emitir ya se encuentra ingresado en el sistema, verifique la numeración del mismo.", "Emisión factura", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                HABILITAR_FORM()
                                e.Cancel = True
                                Exit Sub
                            Else

                                ' A failed save also re-enables the form and keeps it open.
                                ' Everything below runs only after the voucher is stored.
                                If ACTUALIZAR_REGISTRO() = False Then

                                    HABILITAR_FORM()
                                    e.Cancel = True

                                Else

                                    ' A cash sale is paid on FormaPagoContado, whose cash, cards and cheques are
                                    ' booked below; leaving it with F12 sets mbCancelar and books nothing.
                                    If USR_VariablesGlobalesProyecto.EsProveedor = False And RadioGroupFormaImputacion.SelectedIndex = 0 And USR_SQL.PARAMETRO_SISTEMA("EMITRECFAC") = "S" Then
                                        FormaPagoContado.ShowDialog()
                                    End If

                                    ' Booking runs only for cash imputation (index 0) with
                                    ' EMITRECFAC on, and only when FormaPagoContado did not set
                                    ' mbCancelar. Each payment kind is booked only when its total
                                    ' is above zero.
                                    If USR_VariablesGlobalesProyecto.mbCancelar = False And RadioGroupFormaImputacion.SelectedIndex = 0 Then
                                        If USR_SQL.PARAMETRO_SISTEMA("EMITRECFAC") = "S" Then
                                            '''REALIZAR MOVIMIENTO DE CAJA###
                                            If RadioGroupFormaImputacion.SelectedIndex = 0 Then

                                                '''si el pago es en efectivo###
                                                If CType(FormaPagoContado.txtImporteEfectivo.Text, Double) > 0 Then

                                                    Dim bHacerMovimiento As Boolean = True

                                                    Dim msDescMov, msCCAplicar As String
                                                    ' Credit notes book the cash amount against the
                                                    ' "Orden de Pago" cash account with the flag False.
                                                    ' Every other type books it against "Recibo" with
                                                    ' True.
                                                    If txtTC.Text <> "Nota de Crédito" And txtTC.Text <> "FCE Nota de Crédito" Then

                                                        msDescMov = "Pago Contado Ef "
                                                        msCCAplicar = "RECIBO"
                                                        If KRN_Cajas.MOVIMIENTO_CAJA(CInt(USR_SQL.DEVOLUCION_PRIMARIA("CUENTAS CAJA", "CC", "ID_CC", "Recibo", True)), CInt(USR_VariablesGlobalesProyecto.IdSucursalActiva), CInt(USR_VariablesGlobalesProyecto.IdUsuarioActivo), msDescMov & Referencia & " " & GridLookUpEditEntidades.Text, True, CDbl(FormaPagoContado.txtImporteEfectivo.Text), 1, 1, "EFECTIVO", "", "01/01/1980", "1") = False Then
                                                            If XtraMessageBox.Show("Hubo al menos un error al realizar el movimiento en caja, contactese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then

                                                            End If
                                                        End If

                                                    Else

                                                        msDescMov = "Pago Contado Ef "
                                                        msCCAplicar = "ORDEN DE PAGO"
                                                        If KRN_Cajas.MOVIMIENTO_CAJA(CInt(USR_SQL.DEVOLUCION_PRIMARIA("CUENTAS CAJA", "CC", "ID_CC", "Orden de Pago", True)), CInt(USR_VariablesGlobalesProyecto.IdSucursalActiva), CInt(USR_VariablesGlobalesProyecto.IdUsuarioActivo), msDescMov & Referencia & " " & GridLookUpEditEntidades.Text, False, CDbl(FormaPagoContado.txtImporteEfectivo.Text), 1, 1, "EFECTIVO", "", "01/01/1980", "1") = False Then
                                                            If XtraMessageBox.Show("Hubo al menos un error al realizar el movimiento en caja, contactese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then

                                                            End If
                                                        End If

                                                    End If

                                                End If

                                                ''si el pago es en tarjeta###
                                                If CType(FormaPagoContado.txtImporteTarjeta.Text, Double) > 0 Then

                                                    Try
                                                        ' One pass per card row. The loop ends at RowCount -
                                                        ' 2, so with 3 rows only rows 0 and 1 are booked.
                                                        For i As Integer = 0 To FormaPagoContado.GridViewTARJETAS.RowCount - 2

                                                            ' Each card coupon becomes a type 'T' row in [VDT].
                                                            ' It uses the server date as emission, entry and due
                                                            ' date, the coupon's amount and card id, and the
                                                            ' currency found by its name "1-Pesos".
                                                            Dim f_sql As String = "insert into [VDT] (TIPO,NRO_COMPROBANTE,FECHA_EMISION,FECHA_INGRESO,FECHA_VTO,IMPORTE," & _
                                                                  "BANCO,OBSERVACIONES,CUENTA_IMPUTACION,ID_MONEDA,REFERENCIA,CUIT,LIBRADOR,LIBRADO,ENDOSO,ENDOSO2,DIFERIDO_B) values ( " & _
                                                            "'T','" & Replace(CType(FormaPagoContado.GridViewTARJETAS.GetRowCellValue(i, "NRO_CUPON"), Object).ToString, "'", "''") & "','" & FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False)) & "','" & _
                                                            FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False)) & "','" & FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False)) & "'," & FORMATO_IMPORTE(CStr(FormaPagoContado.GridViewTARJETAS.GetRowCellValue(i, "IMPORTE"))) & _
                                                            "," & CType(FormaPagoContado.GridViewTARJETAS.GetRowCellValue(i, "ID_TARJETA"), Object) & _
                                                            ",'Pago Contado Tarjeta" & _
                                                            "',0" & _
                                                            "," & USR_SQL.DEVOLUCION_PRIMARIA("MONEDAS", "NOMBRE", "ID_MONEDA", "1-Pesos", True) & _
                                                            ",'" & Replace(Referencia, "'", "''") & "','" & _
                                                            "','" & _
                                                            "','" & _
                                                            "','" & _
                                                            "','" & _
                                                            "',0" & _
                                                            ")"

                                                            ' A failed insert shows a short message and halts
                                                            ' only under a debugger. The loop goes on, and the
                                                            ' cash movement for the row is still attempted.
                                                            If EJECUTAR_SQL(f_sql) = False Then
                                                                MsgBox("07")
                                                                If System.Diagnostics.Debugger.IsAttached Then Stop

                                                            End If

                                                            Dim msDescMov, msTarjeta As String
                                                            msDescMov = "Pago Contado Tar "
                                                            ' The movement text names the card, card number,
                                                            ' coupon and instalments, taken from the grid's
                                                            ' display text.
                                                            msTarjeta = FormaPagoContado.GridViewTARJETAS.GetRowCellDisplayText(i, "ID_TARJETA").ToString & " - [" & FormaPagoContado.GridViewTARJETAS.GetRowCellDisplayText(i, "NRO_TARJETA").ToString & "] - Cupón:" & FormaPagoContado.GridViewTARJETAS.GetRowCellDisplayText(i, "NRO_CUPON").ToString & " Cuotas:" & FormaPagoContado.GridViewTARJETAS.GetRowCellDisplayText(i, "CUOTAS").ToString
                                                            msDescMov &= " " & msTarjeta

                                                            Dim msCCAplicar As String
                                                            msCCAplicar = "RECIBO"


                                                            Dim bHacerMovimiento As Boolean = True

                                                            ' Each card row is booked separately against
                                                            ' "Recibo" with its own amount. A failure is
                                                            ' reported and the loop continues.
                                                            If KRN_Cajas.MOVIMIENTO_CAJA(CInt(USR_SQL.DEVOLUCION_PRIMARIA("CUENTAS CAJA", "CC", "ID_CC", "Recibo", True)), CInt(USR_VariablesGlobalesProyecto.IdSucursalActiva), CInt(USR_VariablesGlobalesProyecto.IdUsuarioActivo), msDescMov & Referencia & GridLookUpEditEntidades.Text, True, CDbl(FormaPagoContado.GridViewTARJETAS.GetRowCellValue(i, "IMPORTE")), 1, 1, "TARJETA", msTarjeta, "01/01/1980", "1") = False Then
                                                                If XtraMessageBox.Show("Hubo al menos un error al realizar el movimiento en caja, contactese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then

                                                                End If
                                                            End If

                                                        Next

                                                    Catch ex As Exception
                                                        ' Any exception ends the close handler as a wrapped
                                                        ' exception; rows already booked stay booked.
                                                        Err.Clear()
                                                        Throw New Exception("system row: " & ex.ToString)

                                                    End Try

                                                End If

                                                ''si el pago es en cheques###
                                                If CType(FormaPagoContado.txtImporteCheques.Text, Double) > 0 Then

                                                    Try
                                                        ' Cheques follow the same pattern with type 'C'.
                                                        ' They use the cheque's own emission and due dates,
                                                        ' the bank's display text and the CUIT from the row.
                                                        For i As Integer = 0 To FormaPagoContado.GridViewCHEQUES.RowCount - 2

                                                            Dim f_sql As String = "insert into [VDT] (TIPO,NRO_COMPROBANTE,FECHA_EMISION,FECHA_INGRESO,FECHA_VTO,IMPORTE," & _
                                                                  "BANCO,OBSERVACIONES,CUENTA_IMPUTACION,ID_MONEDA,REFERENCIA,CUIT,LIBRADOR,LIBRADO,ENDOSO,ENDOSO2,DIFERIDO_B) values ( " & _
                                                            "'C','" & Replace(CType(FormaPagoContado.GridViewCHEQUES.GetRowCellValue(i, "NRO_CHQ"), Object).ToString, "'", "''") & "','" & _
                                                            FORMATO_FECHA(CType(FormaPagoContado.GridViewCHEQUES.GetRowCellValue(i, "FECHA_EMISION"), Object).ToString) & "','" & _
                                                            FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False)) & "','" & _
                                                            FORMATO_FECHA(CType(FormaPagoContado.GridViewCHEQUES.GetRowCellValue(i, "FECHA_VTO"), Object).ToString) & "'," & _
                                                            FORMATO_IMPORTE(CStr(FormaPagoContado.GridViewCHEQUES.GetRowCellValue(i, "IMPORTE"))) & _
                                                            ",'" & Replace(FormaPagoContado.GridViewCHEQUES.GetRowCellDisplayText(i, "ID_BANCO"), "'", "''") & _
                                                            "','Pago Contado Cheque',0" & _
                                                            "," & USR_SQL.DEVOLUCION_PRIMARIA("MONEDAS", "NOMBRE", "ID_MONEDA", "1-Pesos", True) & _
                                                            ",'" & Replace(Referencia, "'", "''") & "','" & _
                                                            Replace(CType(FormaPagoContado.GridViewCHEQUES.GetRowCellValue(i, "CUIT"), Object).ToString, "'", "''") & "','" & _
                                                            "','" & _
                                                            "','" & _
                                                            "','" & _
                                                            "',0" & _
                                                            ")"

                                                            If EJECUTAR_SQL(f_sql) = False Then
                                                                MsgBox("07")
                                                                If System.Diagnostics.Debugger.IsAttached Then Stop

                                                            End If

                                                            Dim msDescMov, msCheque As String
                                                            msDescMov = "Pago Contado Ch "
                                                            ' The movement text names the bank, the cheque
                                                            ' number and the due date.
                                                            msCheque = FormaPagoContado.GridViewCHEQUES.GetRowCellDisplayText(i, "ID_BANCO").ToString & " - [" & FormaPagoContado.GridViewCHEQUES.GetRowCellDisplayText(i, "NRO_CHQ").ToString & "] - Vto.:" & FormaPagoContado.GridViewCHEQUES.GetRowCellDisplayText(i, "FECHA_VTO").ToString
                                                            Dim msCCAplicar As String
                                                            msCCAplicar = "RECIBO"
                                                            If KRN_Cajas.MOVIMIENTO_CAJA(CInt(USR_SQL.DEVOLUCION_PRIMARIA("CUENTAS CAJA", "CC", "ID_CC", "Recibo", True)), CInt(USR_VariablesGlobalesProyecto.IdSucursalActiva), CInt(USR_VariablesGlobalesProyecto.IdUsuarioActivo), msDescMov & Referencia & GridLookUpEditEntidades.Text, True, CDbl(FormaPagoContado.GridViewCHEQUES.GetRowCellValue(i, "IMPORTE")), 1, 1, "CHEQUE", msCheque, "01/01/1980", "1") = False Then
                                                                If XtraMessageBox.Show("Hubo al menos un error al realizar el movimiento en caja, contactese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then

                                                                End If
                                                            End If

                                                        Next

                                                    Catch ex As Exception
                                                        Err.Clear()
                                                        Throw New Exception("system row: " & ex.ToString)

                                                    End Try

                                                End If

                                            End If


                                            ' Referencia is recomputed first. The entity's
                                            ' current-account entry for this voucher is then
                                            ' marked settled, because a cash sale is paid at once.
                                            COMPONER_REFERENCIA()
                                            If EJECUTAR_SQL("update [CTACTE] set SALDADO_B=1 where ID_ENTIDAD=" & GridLookUpEditEntidades.EditValue & " and REFERENCIA='" & Replace(Referencia, "'", "''") & "'") = False Then
                                                MsgBox("0648")
                                                Stop
                                            End If

                                            ' FormaPagoContado is disposed only on this path,
                                            ' after all its values have been read.
                                            FormaPagoContado.Dispose()

                                        End If

                                    End If



                                    Leyenda = "."



                                    ' Fiscal printing applies to fiscal customer vouchers that are
                                    ' neither EnNegro nor manual. All others go to the ordinary
                                    ' print branch.
                                    If USR_VariablesGlobalesProyecto.mbFiscal = True And USR_VariablesGlobalesProyecto.EnNegro = False And USR_VariablesGlobalesProyecto.mbFacManual = False And USR_VariablesGlobalesProyecto.EsProveedor = False Then

                                        ' When fiscal printing fails, everything written for the
                                        ' voucher is deleted so it can be saved again. This covers
                                        ' delivery note items, delivery note, voucher, items,
                                        ' additional lines, the pre-voucher when mbViaOT is set,
                                        ' and the payments booked above. Delivery note items go
                                        ' first, because their ID_REM is found through the [REM]
                                        ' row.
                                        If IMPRIMIR_COMPROBANTE_FISCAL() = False Then

                                            MsgBox("llamar julian error 0000 555 010 010")
                                            COMPONER_REFERENCIA()
                                            ' A "..." result is treated as no delivery note with
                                            ' this reference, and the items delete is skipped.
                                            Dim msIdREm As String = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_REM,REFERENCIA from [REM] where REFERENCIA='" & Replace(Referencia, "'", "''") & "'", "ID_REM")
                                            If msIdREm <> "..." Then
                                                If ELIMINAR_REGISTRO_GENERAL("DELETE from [REM ITEMS] where ID_REM=" & msIdREm) = False Then
                                                    Stop
                                                End If
                                            End If
                                            If ELIMINAR_REGISTRO_GENERAL("DELETE from [REM] where REFERENCIA='" & Replace(Referencia, "'", "''") & "'") = False Then
                                                Stop
                                            End If

                                            If ELIMINAR_REGISTRO_GENERAL("DELETE from [CP] where [ID_CP]=" & IdNexoItemLocal) = False Then
                                                Stop
                                            End If
                                            If ELIMINAR_REGISTRO_GENERAL("DELETE from [CP ITEMS] where [ID_CP]=" & IdNexoItemLocal) = False Then
                                                Stop
                                            End If
                                            If ELIMINAR_REGISTRO_GENERAL("DELETE from [CP ADICIONALES] where [ID_CP]=" & IdNexoItemLocal) = False Then
                                                Stop
                                            End If

                                            If mbViaOT Then
                                                If ELIMINAR_REGISTRO_GENERAL("DELETE from [PRE-CP] where [ID_CP]=" & IdNexoItemLocal) = False Then
                                                    Stop
                                                End If
                                            End If

                                            ' The voucher's account entry goes too, with the cash sale's payment booked above: its
                                            ' cash movements and its cards and cheques (VDT). A new save books them again.
                                            If EJECUTAR_SQL_PARAMETROS("DELETE from [MOV CAJAS] where CONCEPTO LIKE @p0", "Pago Contado %" & Referencia & "%") = False Or _
                                               EJECUTAR_SQL_PARAMETROS("DELETE from [VDT] where REFERENCIA=@p0", Referencia) = False Or _
                                               EJECUTAR_SQL_PARAMETROS("DELETE from [CTACTE] where ID_ENTIDAD=@p0 and REFERENCIA=@p1", GridLookUpEditEntidades.EditValue, Referencia) = False Then
                                                XtraMessageBox.Show("Hubo al menos un error al realizar el movimiento en caja, contactese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                            End If

                                            ' The form stays open and enabled after the rollback.
                                            HABILITAR_FORM()
                                            e.Cancel = True
                                            Exit Sub
                                        End If

                                        '''''SI EL CAI ES IMPRESO, VALIDAR EL CAI###
                                        msIdCP = IdNexoItemLocal
                                        ' Letters A and M open IngresoCAI for the voucher set in
                                        ' msIdCP just above. Any other letter stores CAI '0' on
                                        ' that voucher.
                                        If txtLETRA.Text = "A" Or txtLETRA.Text = "M" Then

                                            IngresoCAI.ShowDialog()

                                        Else

                                            If EJECUTAR_SQL("update [CP] set CAI='0' WHERE ID_CP=" & USR_VariablesGlobalesProyecto.msIdCP) = False Then

                                                Stop

                                            End If

                                        End If

                                    Else
                                        '''''SI EL CAI NO ES IMPRESO, SE HACE LA IMPRESION AUTOMATICA DEL COMPROBANTE###


                                        If PARAMETRO_SISTEMA("FAC_MODO") = "S" Or PARAMETRO_SISTEMA("FAC_MODO") = "P" Then

                                        Else
                                            ' With FAC_MODO "S" or "P" nothing is printed here.
                                            ' Otherwise the voucher is printed unless it is manual
                                            ' or mbErrorAFIP is set.
                                            If USR_VariablesGlobalesProyecto.mbFacManual = False And mbErrorAFIP = False Then

                                                IMPRIMIR_COMPROBANTE()

                                            End If

                                        End If


                                    End If


                                    ' EmitirRecibo becomes True only for a customer cash voucher
                                    ' that is not manual and not a credit note, with EMITRECFAC
                                    ' on. A cash customer credit note leaves it at its previous
                                    ' value.
                                    If PARAMETRO_SISTEMA("EMITRECFAC") = "S" Then
                                        If USR_VariablesGlobalesProyecto.mbFacManual = True Then
                                            EmitirRecibo = False
                                        Else
                                            If USR_VariablesGlobalesProyecto.EsProveedor = False Then
                                                If RadioGroupFormaImputacion.SelectedIndex = 0 Then
                                                    If txtTC.Text <> "Nota de Crédito" And txtTC.Text <> "FCE Nota de Crédito" Then
                                                        EmitirRecibo = True
                                                    End If

                                                Else
                                                    EmitirRecibo = False
                                                End If
                                            Else
                                                EmitirRecibo = False
                                            End If
                                        End If

                                    Else
                                        EmitirRecibo = False
                                    End If

                                    ' EmitirOP follows the same rule for suppliers under
                                    ' EMITOPFAC. Branches that do not assign it leave its previous
                                    ' value.
                                    If PARAMETRO_SISTEMA("EMITOPFAC") = "S" Then
                                        If USR_VariablesGlobalesProyecto.mbFacManual = True Then
                                            EmitirOP = False
                                        Else
                                            If USR_VariablesGlobalesProyecto.EsProveedor = True Then
                                                If RadioGroupFormaImputacion.SelectedIndex = 0 Then
                                                    If txtTC.Text <> "Nota de Crédito" And txtTC.Text <> "FCE Nota de Crédito" Then
                                                        EmitirOP = True
                                                    End If
                                                End If
                                            End If
                                        End If

                                    Else
                                        EmitirOP = False

                                    End If

                                    ' With CANOPVEN on, a credit note can settle the invoice it
                                    ' refers to. Both entries are marked settled only when the
                                    ' note's total equals the invoice's remaining balance and
                                    ' exactly one unsettled entry carries that reference. Example:
                                    ' invoice FCC-A-2-1500 with balance 1210 and a note of 1210
                                    ' closes both; a note of 1000 leaves both open.
                                    If PARAMETRO_SISTEMA("CANOPVEN") = "S" Then
                                        If txtTC.Text = "Nota de Crédito" Or txtTC.Text = "FCE Nota de Crédito" Then

                                            Dim msTipoFC As String
                                            If USR_VariablesGlobalesProyecto.EsProveedor = True Then

                                                msTipoFC = "FCP"

                                            Else
                                                If txtTC.Text = "FCE Nota de Crédito" Then
                                                    msTipoFC = "FCE"
                                                Else
                                                    msTipoFC = "FCC"
                                                End If

                                            End If

                                            ' The note's letter is reused for the invoice.
                                            ' Talonario and number come from the reference fields
                                            ' that were cleared and shown when the type changed.
                                            Dim ReferenciaAsociada As String = msTipoFC & "-" & txtLETRA.Text & "-" & txtTalonarioRef.Text & "-" & txtNumeroRef.Text
                                            Dim CantidadPendientes As Integer = CANTIDAD_REGISTROS("Select * from [VISTA CTACTE] where ID_ENTIDAD=" & GridLookUpEditEntidades.EditValue & " AND SALDADO_B =0 AND REFERENCIA='" & Replace(ReferenciaAsociada, "'", "''") & "'")

                                            ' The balance from DEVOLVER_SALDO_CTACTE must equal
                                            ' the total exactly, as Double values.
                                            If CDbl(txtTotal.Text) = DEVOLVER_SALDO_CTACTE(GridLookUpEditEntidades.EditValue, ReferenciaAsociada, False) And CantidadPendientes = 1 Then

                                                ' These updates match the reference against the
                                                ' CONTROL column, while the count above matched
                                                ' REFERENCIA in the view.
                                                If EJECUTAR_SQL_PARAMETROS("update [CTACTE] set SALDADO_B=1 where ID_ENTIDAD=@p0 and CONTROL=@p1", GridLookUpEditEntidades.EditValue, ReferenciaAsociada) = False Then
                                                    XtraMessageBox.Show("COD 0007", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                                    Stop
                                                End If

                                                System.Threading.Thread.Sleep(300)

                                                ' The note's own entry is settled the same way,
                                                ' using its Referencia.
                                                If EJECUTAR_SQL_PARAMETROS("update [CTACTE] set SALDADO_B=1 where ID_ENTIDAD=@p0 and CONTROL=@p1", GridLookUpEditEntidades.EditValue, Referencia) = False Then
                                                    XtraMessageBox.Show("COD 0008", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                                    Stop
                                                End If

                                            End If

                                        End If

                                    End If

                                    EmitirRemito = False

                                End If

                            End If

                            ' For a supplier with EmitirOP set, ModoAddSimple and IdRegistroActual
                            ' are assigned first. The thread then waits 1.5 seconds, and
                            ' OrdenDePago is shown modally and disposed once it closes.
                            If EmitirOP = True And USR_VariablesGlobalesProyecto.EsProveedor = True Then

                                USR_VariablesGlobalesProyecto.ModoAddSimple = True
                                USR_VariablesGlobalesProyecto.IdRegistroActual = "-6"

                                System.Threading.Thread.Sleep(1500)

                                OrdenDePago.ShowDialog()
                                OrdenDePago.Dispose()

                            End If

                            ' Follow-ups apply only to a new voucher that is really closing and
                            ' imputed to current account (index 1). FAC_SE_PR governs suppliers
                            ' and FAC_SE_CL governs customers.
                            If mbAddNewFlag = True And e.Cancel = False Then

                                If RadioGroupFormaImputacion.SelectedIndex = 1 Then
                                    If USR_VariablesGlobalesProyecto.EsProveedor = True Then
                                        If PARAMETRO_SISTEMA("FAC_SE_PR") = "S" Then

                                            ' Without an active follow-up (not suspended, not
                                            ' concluded) for this voucher, a first one is created
                                            ' with the voucher's due date. Otherwise the existing
                                            ' title is rewritten with the current reference and
                                            ' entity.
                                            If KRN_Seguimientos.EXISTE_SEGUIMIENTO("Select ID_REF from [SEGUIMIENTOS] where SUSPENDIDO_B <> 1 AND CONCRETADO_B=0 AND ID_REF=" & IdNexoItemLocal) = False Then

                                                If KRN_Seguimientos.INGRESAR_PRIMER_SEGUIMIENTO("Seguimiento Inicial " & Referencia & " > " & GridLookUpEditEntidades.Text, "FP", IdNexoItemLocal, "Control Comprobante", "(Sin Detallar)", txtFechaVencimiento.Text, USR_VariablesGlobalesProyecto.IdUsuarioActivo) = False Then
                                                    MsgBox("No se pudo ingresar el seguimiento inicial.", MsgBoxStyle.Exclamation)
                                                End If
                                            Else
                                                If EJECUTAR_SQL("update [SEGUIMIENTOS] SET TITULO='Seguimiento Inicial " & Replace(Referencia, "'", "''") & " > " & Replace(GridLookUpEditEntidades.Text, "'", "''") & "' where SUSPENDIDO_B <> 1 AND CONCRETADO_B=0 AND ID_REF=" & IdNexoItemLocal) = False Then
                                                    Stop
                                                End If
                                            End If


                                        End If

                                    Else
                                        If PARAMETRO_SISTEMA("FAC_SE_CL") = "S" Then

                                            ' Same follow-up rule as for suppliers, under the
                                            ' customer parameter.
                                            If KRN_Seguimientos.EXISTE_SEGUIMIENTO("Select ID_REF from [SEGUIMIENTOS] where SUSPENDIDO_B <> 1 AND CONCRETADO_B=0 AND ID_REF=" & IdNexoItemLocal) = False Then

                                                If KRN_Seguimientos.INGRESAR_PRIMER_SEGUIMIENTO("Seguimiento Inicial " & Referencia & " > " & GridLookUpEditEntidades.Text, "FP", IdNexoItemLocal, "Control Comprobante", "(Sin Detallar)", txtFechaVencimiento.Text, USR_VariablesGlobalesProyecto.IdUsuarioActivo) = False Then
                                                    MsgBox("No se pudo ingresar el seguimiento inicial.", MsgBoxStyle.Exclamation)
                                                End If
                                            Else
                                                If EJECUTAR_SQL("update [SEGUIMIENTOS] SET TITULO='Seguimiento Inicial " & Replace(Referencia, "'", "''") & " > " & Replace(GridLookUpEditEntidades.Text, "'", "''") & "' where SUSPENDIDO_B <> 1 AND CONCRETADO_B=0 AND ID_REF=" & IdNexoItemLocal) = False Then
                                                    Stop
                                                End If
                                            End If

                                        End If

                                    End If
                                End If
                            End If

                        ' Save-and-add never closes the form, whether the save succeeds or not.
                        Case "Guardar y Agregar Nuevo", "Facturar y Agregar Nuevo"

                            '''''''''''''####################   GUARDAR Y AGREGAR NUEVO   ###########################
                            If USR_VariablesGlobalesProyecto.EsProveedor = False Then

                                If txtTC.Text <> "Nota de Crédito" And txtTC.Text <> "FCE Nota de Crédito" Then

                                ' Customer vouchers other than credit notes are refused when they
                                ' would push the balance past the credit limit; a limit of 0 turns
                                ' the check off. Example: balance 8000 plus total 3000 against a
                                ' limit of 10000 gives 11000, so the voucher is refused.
                                If SaldoActual + CType(txtTotal.Text, Double) > LimiteCredito And LimiteCredito > 0 Then

                                    XtraMessageBox.Show("El monto del comprobante supera el límite de crédito de la entidad en cuestión.", "Emisión factura", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    e.Cancel = True
                                    Exit Sub

                                End If

                            End If
                            End If

                            ' On success, REINICIAR_COMPROBANTE prepares the next voucher in the
                            ' same form.
                            If ACTUALIZAR_REGISTRO() = False Then
                                e.Cancel = True
                            Else
                                REINICIAR_COMPROBANTE()
                                e.Cancel = True
                            End If
                    End Select

                End If

            Else

                ' Without pending changes, the form closes only when m_cancelar is set.
                If m_cancelar = False Then
                    e.Cancel = True
                End If


                ''SE AGREGO ESta validacion para que cuande se deshaga el comprobante en proceso por algun error, elimine todo lo ingresado
                If mbAddNewFlag = True Then

                    ' A new voucher left unsaved has its records removed, as in the fiscal
                    ' rollback. Here [PRE-CP] is deleted whatever mbViaOT holds, and payment rows
                    ' are not touched.
                    COMPONER_REFERENCIA()
                    Dim msIdREm As String = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_REM,REFERENCIA from [REM] where REFERENCIA='" & Replace(Referencia, "'", "''") & "'", "ID_REM")
                    If msIdREm <> "..." Then
                        If ELIMINAR_REGISTRO_GENERAL("DELETE from [REM ITEMS] where ID_REM=" & msIdREm) = False Then
                            Stop
                        End If
                    End If
                    If ELIMINAR_REGISTRO_GENERAL("DELETE from [REM] where REFERENCIA='" & Replace(Referencia, "'", "''") & "'") = False Then
                        Stop
                    End If

                    If ELIMINAR_REGISTRO_GENERAL("DELETE from [CP] where [ID_CP]=" & IdNexoItemLocal) = False Then
                        Stop
                    End If
                    If ELIMINAR_REGISTRO_GENERAL("DELETE from [CP ITEMS] where [ID_CP]=" & IdNexoItemLocal) = False Then
                        Stop
                    End If
                    If ELIMINAR_REGISTRO_GENERAL("DELETE from [CP ADICIONALES] where [ID_CP]=" & IdNexoItemLocal) = False Then
                        Stop
                    End If

                    If ELIMINAR_REGISTRO_GENERAL("DELETE from [PRE-CP] where [ID_CP]=" & IdNexoItemLocal) = False Then
                        Stop
                    End If

                End If

                ' mControlFactura goes back to "-" whether or not records were removed.
                USR_VariablesGlobalesProyecto.mControlFactura = "-"

            End If

        Else

            ' A close not started by the user, such as by the application or by Windows, discards
            ' a new voucher's records without asking. Here [PRE-CP] is cleared only when mbViaOT
            ' is set.
            If mbAddNewFlag = True Then

                COMPONER_REFERENCIA()
                Dim msIdREm As String = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_REM,REFERENCIA from [REM] where REFERENCIA='" & Replace(Referencia, "'", "''") & "'", "ID_REM")
                If msIdREm <> "..." Then
                    If ELIMINAR_REGISTRO_GENERAL("DELETE from [REM ITEMS] where ID_REM=" & msIdREm) = False Then
                        Stop
                    End If
                End If
                If ELIMINAR_REGISTRO_GENERAL("DELETE from [REM] where REFERENCIA='" & Replace(Referencia, "'", "''") & "'") = False Then
                    Stop
                End If

                If ELIMINAR_REGISTRO_GENERAL("DELETE from [CP] where [ID_CP]=" & IdNexoItemLocal) = False Then
                    Stop
                End If
                If ELIMINAR_REGISTRO_GENERAL("DELETE from [CP ITEMS] where [ID_CP]=" & IdNexoItemLocal) = False Then
                    Stop
                End If
                If ELIMINAR_REGISTRO_GENERAL("DELETE from [CP ADICIONALES] where [ID_CP]=" & IdNexoItemLocal) = False Then
                    Stop
                End If

                If mbViaOT Then
                    If ELIMINAR_REGISTRO_GENERAL("DELETE from [PRE-CP] where [ID_CP]=" & IdNexoItemLocal) = False Then
                        Stop
                    End If
                End If

            End If

            ' The same reset of mControlFactura happens on this path too.
            USR_VariablesGlobalesProyecto.mControlFactura = "-"

        End If

    End Sub

End Class
