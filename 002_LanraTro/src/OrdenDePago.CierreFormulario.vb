#Region " Imports "

Imports System.Math
Imports DevExpress.XtraEditors

#End Region ' Imports

Partial Public Class OrdenDePago
    Inherits DevExpress.XtraEditors.XtraForm


#Region " Eventos del Formulario "

    ''' <summary>
    ''' Runs on every close of the payment-order form and, for a new record, either saves it in full
    ''' or discards it. Saving runs in a fixed order: ACTUALIZAR_REGISTRO, the balance rows in
    ''' CTACTE, the payment-value rows, totals and printing, the Buenos Aires gross-income
    ''' retention, the income-tax retention, then the -3 record marking. Any step that throws stops
    ''' every step after it. Discarding deletes the pending OP-SALDOS and OP-VALORES rows by NRO_OP.
    ''' Setting e.Cancel keeps the form open.
    ''' </summary>
    Private Sub OrdenDePago_FormClosing(ByVal sender As Object, _
                                        ByVal e As System.Windows.Forms.FormClosingEventArgs) _
                                        Handles Me.FormClosing



        ' Si el form se cerro sin pasar por los pasos de cancelar o guardar, es decir, con la X
        ' detecte si paso por el if que llama a la funciona para eliminar el movimiento
        ' bloqueada la cosa ya que la variable mbAddNewFlag esta en falso

        If mbAddNewFlag = False Then
            ' When mbAddNewFlag is False the form closes with no database work at all. Every later
            ' branch therefore runs only with it True, including the
            ' GENERAR_COMPROBANTES_AFECTADOS call that tests mbAddNewFlag again further down.
            Exit Sub
        End If

        ' Se clikeo sobre la X
        If e.CloseReason = CloseReason.UserClosing Then
            ' Hay cambios en el registro
            If m_cambios = True Then
                ' Resguardo la pregunta del guardar o no guardar
                If m_confirmar Then
                    ' The question appears only when m_confirmar is set; otherwise m_guardar is
                    ' forced True and the record is saved without asking. Cancel keeps the form
                    ' open and leaves m_guardar as it was. No sets m_guardar False, which skips
                    ' the whole save block. It also skips the discard branch further down, because
                    ' that Else belongs to the m_cambios test, not to this answer.
                    Select Case XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", _
                                                MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
                        ' Guardar
                        Case MsgBoxResult.Yes : m_guardar = True
                        ' No Guardar
                        Case MsgBoxResult.No : m_guardar = False
                        ' Cancelar
                        Case MsgBoxResult.Cancel : e.Cancel = True : Exit Sub
                    End Select
                Else
                    ' Si el evento producido es CloseReason.Closing es un cierre normal, tiene que guardar
                    m_guardar = True
                End If

                ' Se selecciona ir a Guardar
                If m_guardar Then

                    ' Si quiero guardar y NO pasa la funcion de controles
                    If ACTUALIZAR_REGISTRO() = False Then
                        ' A failed ACTUALIZAR_REGISTRO cancels the close before any CTACTE, cash,
                        ' bank or retention write, so the user can correct the form and close
                        ' again.
                        e.Cancel = True
                        Exit Sub
                    End If

                    '************************************************************************
                    '* MOVIMIENTO DE COMPROBANTES EN LA CTA-CTE
                    '************************************************************************

                    For i As Integer = 0 To Me.GridViewSaldos.RowCount - 2
                        ' Si en la fila tengo saldo distinto de cero ==> Asigno a la tabla CTA CTE
                        If Math.Abs(GridViewSaldos.GetRowCellValue(i, "SALDO")) > 0 Then
                            ' Any row whose SALDO is nonzero in either sign, since Math.Abs is
                            ' used, goes to the current account with its row index, the OP number
                            ' and its ID_CTACTE. The enclosing loop stops at RowCount - 2, so the
                            ' last grid row is never visited in this pass.
                            AgregarComprobanteCtaCte(i, CInt(txtNroOP.Text), _
                                                     CInt(GridViewSaldos.GetRowCellValue(i, "ID_CTACTE")))

                        ElseIf GridViewSaldos.GetRowCellValue(i, "CONCEPTO").ToString.Contains("ANP") Or _
                               GridViewSaldos.GetRowCellValue(i, "CONCEPTO").ToString.Contains("ACP") Then

                            ' Reached only when the row's SALDO is zero and CONCEPTO contains
                            ' "ANP" or "ACP". The row's own CTACTE entry is linked to this
                            ' payment's entry, and that entry's DEBE is recomputed below.
                            Dim QLote As String
                            Dim sNumExtra As String
                            Dim sAuxiliarExtra As String

                            ' QLote holds the row's ID_CTACTE and is placed unquoted in the WHERE
                            ' clause of the CONTROL update.
                            QLote = GridViewSaldos.GetRowCellValue(i, "ID_CTACTE")
                            sNumExtra = DEVOLUCION_PRIMARIA("CTACTE", "ID_CTACTE", "REFERENCIA", GridViewSaldos.GetRowCellValue(i, "ID_CTACTE"), False)

                            ' Nota is this payment's reference: for talonario "0001" and OP "125"
                            ' it reads "OP-X-0001-125". The same pattern, sometimes with Trim on
                            ' the OP number, is the REFERENCIA/CONTROL key used for CTACTE, VDT,
                            ' VP and both retention tables below.
                            Dim Nota As String = "OP-X-" & txtNroTalonario.Text & "-" & txtNroOP.Text

                            ' Reads the CONTROL of the CTACTE entry whose REFERENCIA equals Nota.
                            ' The update below copies that value onto the row's own entry QLote,
                            ' which ties the two entries together.
                            Dim Nota_Original As String = DEVOLUCION_PRIMARIA("CTACTE", "REFERENCIA", "CONTROL", Nota, True)

                            If USR_SQL.EJECUTAR_SQL("update [CTACTE] set CONTROL='" & Nota_Original & "'" & _
                                                    " where ID_CTACTE=" & QLote) = False Then

                                ' Nothing in this handler catches the exception. The remaining
                                ' balance rows, the values loop, printing and retentions are not
                                ' processed, and the exception leaves FormClosing.
                                Throw New Exception("system row: update CTACTE ID_CTACTE=" & QLote)
                            End If

                            'DEBO AGREGAR LO DEBE A LO DEBE DEL COMPROBANTE ORIGINAL, ESTO QUE ES LO QUE ME DESCUENTAN DE LO ORIGINAL AL APLICAR SEA INT UTILIDAD O PRONTO PAGO        
                            sAuxiliarExtra = DEVOLUCION_PRIMARIA("CTACTE", "REFERENCIA", "DEBE", Nota, True)
                            ' The code treats "..." as the not-found result of
                            ' DEVOLUCION_PRIMARIA; in that case the DEBE update is skipped.
                            If sAuxiliarExtra <> "..." Then
                                ' The looked-up text is converted to Double implicitly, using the
                                ' current culture's number format.
                                Dim dAuxiliarExtra As Double = sAuxiliarExtra
                                ' This branch is reached only when the row's SALDO is zero, so the
                                ' subtraction removes nothing. For example, a DEBE of 1000 minus
                                ' Abs(0) is written back as 1000, after passing through
                                ' FORMATO_IMPORTE.
                                dAuxiliarExtra -= Math.Abs(CDbl(GridViewSaldos.GetRowCellValue(i, "SALDO")))
                                ' The update touches every CTACTE row whose REFERENCIA equals
                                ' Nota, not a single entry by ID.
                                If USR_SQL.EJECUTAR_SQL("update [CTACTE] set DEBE=" & FORMATO_IMPORTE(dAuxiliarExtra.ToString) & _
                                                            " where REFERENCIA='" & Nota & "'") = False Then
                                    Throw New Exception("system row: update CTACTE DEBE REFERENCIA=" & Nota)
                                End If
                            End If

                        ElseIf GridViewSaldos.GetRowCellDisplayText(i, "CONTROL").ToString.StartsWith("NCP") Or _
                               GridViewSaldos.GetRowCellDisplayText(i, "CONTROL").ToString.StartsWith("ANP") Or _
                               GridViewSaldos.GetRowCellDisplayText(i, "CONTROL").ToString.StartsWith("ACP") Then
                            ' Third case: the SALDO is zero and CONCEPTO has neither ANP nor ACP,
                            ' but the displayed CONTROL text starts with NCP, ANP or ACP. Such
                            ' rows are added to the current account like the nonzero ones. Rows
                            ' matching none of the three cases get no entry but still reach the
                            ' settlement check below.
                            AgregarComprobanteCtaCte(i, CInt(txtNroOP.Text), _
                                                     CInt(GridViewSaldos.GetRowCellValue(i, "ID_CTACTE")))
                        End If

                        ' SI EN LA FILA EL SALDO ES CERO ==> Detecto cual es el que dio al plena y lo marco saldado como base
                        If GridViewSaldos.GetRowCellValue(i, "ID_CTACTE") <> 0 Then

                            Dim dSaldoFila As Double
                            ' Runs for every visited row with a nonzero ID_CTACTE, whichever
                            ' branch above applied. It reads the document's balance for the
                            ' selected entity, keyed by the CONTROL of the row's CTACTE entry,
                            ' after the writes above have been made.
                            dSaldoFila = DEVOLVER_SALDO_CTACTE(GridLookUpEditENTIDADES.EditValue, _
                                                               DEVOLUCION_PRIMARIA("CTACTE", "ID_CTACTE", "CONTROL", GridViewSaldos.GetRowCellValue(i, "ID_CTACTE"), False), _
                                                               True)
                            'Debo hacer esta validacion ya que la FILA de la Grilla al estar en 0 esta saldada por lo tanto cualquiera marco sin preguntar
                            If dSaldoFila <= 0.09 Then
                                ' The first update settles the entity's entries whose REFERENCIA
                                ' equals the grid CONTROL. The second, after a 150 ms pause,
                                ' settles the entries whose CONTROL equals the same value, so both
                                ' sides of an applied document are marked.
                                If USR_SQL.EJECUTAR_SQL("update [CTACTE] set SALDADO_B=1" & _
                                                      " where ID_ENTIDAD=" & GridLookUpEditENTIDADES.EditValue & _
                                                      " and REFERENCIA='" & GridViewSaldos.GetRowCellValue(i, "CONTROL") & "'") = False Then
                                    Throw New Exception("system row: update CTACTE SALDADO_B REFERENCIA=" & GridViewSaldos.GetRowCellValue(i, "CONTROL"))

                                End If
                                System.Threading.Thread.Sleep(150)
                                If USR_SQL.EJECUTAR_SQL("update [CTACTE] set SALDADO_B=1" & _
                                                      " where ID_ENTIDAD=" & GridLookUpEditENTIDADES.EditValue & _
                                                      " and CONTROL='" & GridViewSaldos.GetRowCellValue(i, "CONTROL") & "'") = False Then
                                    Throw New Exception("system row: update CTACTE SALDADO_B CONTROL=" & GridViewSaldos.GetRowCellValue(i, "CONTROL"))

                                End If

                            End If
                        End If

                    Next
                    '************************************************************************

                    '************************************************************************
                    '* MOVIMIENTO DE COMPROBANTES EN LOS VALORES
                    '************************************************************************
                    For i As Integer = 0 To GridViewValores.RowCount - 2

                        ' The payment-type name is looked up from ID_TPE and upper-cased, so its
                        ' stored case does not matter but accents do ("RETENCIÓN", "DEBITO
                        ' AUTOMÁTICO"). A name matching no case, such as one upper-casing to
                        ' "RETENCIÓN GANANCIAS", makes no movement here, though it is still
                        ' totalled for printing. This loop also stops at RowCount - 2.
                        Select Case DEVOLUCION_PRIMARIA("TIPOS PAGO ENTIDAD", "ID_TPE", "TPE", GridViewValores.GetRowCellValue(i, "ID_TPE"), False).ToUpper

                            Case "EFECTIVO"
                                ' MOV de CAJA, formas de pago pagos a proveedores
                                Dim NotaCaja As String
                                Dim ConceptoMovCaja As String
                                Dim CajaNegra As Boolean
                                ' The note prefix depends on EnNegro. For talonario 0001 and OP
                                ' 125 the cash description starts "Nuestro Pago NP-X-0001-125"
                                ' when EnNegro is set, or "Pago Orden OP-X-0001-125" otherwise,
                                ' followed by " Orden de Pago:" and the entity text.
                                If USR_VariablesGlobalesProyecto.EnNegro Then
                                    NotaCaja = "Nuestro Pago NP-X-"
                                    ConceptoMovCaja = "NUESTRO PAGO"
                                    CajaNegra = False
                                Else
                                    NotaCaja = "Pago Orden OP-X-"
                                    ConceptoMovCaja = "ORDEN DE PAGO"
                                    CajaNegra = True
                                End If
                                ' The cash account ID is found by its name "Orden de Pago" in
                                ' CUENTAS CAJA. The amount passed is CANTIDAD, while the printing
                                ' totals below use IMPORTE. The currency ID goes through CDbl
                                ' before CInt, and the remaining arguments are fixed literals.
                                If KRN_Cajas.MOVIMIENTO_CAJA(DEVOLUCION_PRIMARIA("CUENTAS CAJA", "CC", "ID_CC", "Orden de Pago", True), _
                                                             USR_VariablesGlobalesProyecto.IdSucursalActiva, _
                                                             USR_VariablesGlobalesProyecto.IdUsuarioActivo, _
                                                             NotaCaja & txtNroTalonario.Text & "-" & txtNroOP.Text & " Orden de Pago:" & GridLookUpEditENTIDADES.Text, _
                                                             False, _
                                                             CDbl(GridViewValores.GetRowCellValue(i, "CANTIDAD")), _
                                                             CInt(CDbl(GridViewValores.GetRowCellValue(i, "ID_MONEDA"))), _
                                                             1, _
                                                             "EFECTIVO", "", _
                                                             "01/01/1980", "1") = False Then

                                    ' A failed cash movement only shows a warning. Unlike the bank
                                    ' and cheque steps it throws nothing, so the save goes on with
                                    ' the next row.
                                    If XtraMessageBox.Show("Hubo al menos un error al realizar el movimiento en caja, contactese con" & _
                                                       " el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then

                                    End If
                                End If

                            Case "TRANSFERENCIA"
                                '#### MOV DE BANCO > Formas de pago con transferencia
                                Dim idCuenta As String
                                Dim idBanco As String
                                Dim nCuenta As String
                                Dim idTipoCuenta As String
                                ' For a transfer, ID_BC keys the account-type lookup and ID_BP
                                ' keys the NRO_CBU_PR lookup, both in VISTA OP-VALORES. ID_BP
                                ' itself is passed as the bank argument. The date goes through
                                ' FORMATO_FECHA, COTIZACION and CANTIDAD are passed as read, and
                                ' the entity text is the last argument.
                                idCuenta = GridViewValores.GetRowCellValue(i, "ID_BC")
                                idBanco = GridViewValores.GetRowCellValue(i, "ID_BP")
                                idTipoCuenta = DEVOLUCION_PRIMARIA("VISTA OP-VALORES", "ID_BC", "ID_TCB", idCuenta, False)
                                nCuenta = DEVOLUCION_PRIMARIA("VISTA OP-VALORES", "ID_BP", "NRO_CBU_PR", idBanco, False)
                                If SIS_FuncionesBancos.INGRESAR_MOVIMIENTO_BANCOS(FORMATO_FECHA(txtFecha.Text), _
                                                                                  idBanco, _
                                                                                  idTipoCuenta, _
                                                                                  nCuenta, _
                                                                                  "Pago Orden OP-X-" & txtNroTalonario.Text & "-" & txtNroOP.Text, _
                                                                                  False, _
                                                                                  CInt(CDbl(GridViewValores.GetRowCellValue(i, "ID_MONEDA"))), _
                                                                                  GridViewValores.GetRowCellValue(i, "COTIZACION"), _
                                                                                  GridViewValores.GetRowCellValue(i, "CANTIDAD"), _
                                                                                  GridLookUpEditENTIDADES.Text) = False Then

                                    ' A false result throws and ends the save at this row; later
                                    ' value rows, printing and retentions are not processed.
                                    Throw New Exception("system row: INGRESAR_MOVIMIENTO_BANCOS transferencia")
                                End If

                            Case "RETENCIÓN"
                                ' Formas de pago con retencion
                                Try
                                    ' A retention row only runs COMPONER_OBSERVACIONES. Any
                                    ' failure is rethrown with the message "system row: " followed
                                    ' by the full text of the original exception, stack trace
                                    ' included.
                                    COMPONER_OBSERVACIONES()
                                Catch ex As Exception
                                    Throw New Exception("system row: " + ex.ToString)
                                End Try
                            Case "CHEQUE"
                                ' Formas de pago con cheque de tercero
                                Dim Sql As String

                                ' For a third-party cheque, the VDT row whose ID equals CHQ_ID
                                ' gets the egress and OP dates, the OP reference and the entity
                                ' name escaped by TextoSQL. The dates are txtFecha's text as
                                ' typed, without FORMATO_FECHA. A cash movement labelled "CHEQUE"
                                ' follows.
                                Sql = "update [VDT] " + _
                                       "set FECHA_EGRESO='" + txtFecha.Text + "', " + _
                                       "FECHA_OP='" + txtFecha.Text + "', " + _
                                       "NRO_OP='" + "OP-X-" + txtNroTalonario.Text + "-" + txtNroOP.Text + "', " + _
                                       "ENTREGADOA='" + TextoSQL(GridLookUpEditENTIDADES.Text) + "'" + _
                                       " where ID=" & GridViewValores.GetRowCellValue(i, "CHQ_ID")

                                If USR_SQL.EJECUTAR_SQL(Sql) = False Then
                                    Throw New Exception("system row: update VDT ID=" & GridViewValores.GetRowCellValue(i, "CHQ_ID"))
                                End If

                                '#### MOV DE CAJA
                                Dim NotaCaja As String
                                Dim ConceptoMovCaja As String
                                Dim CajaNegra As Boolean
                                If USR_VariablesGlobalesProyecto.EnNegro = True Then
                                    NotaCaja = "Nuestro Pago NP-X-"
                                    ConceptoMovCaja = "NUESTRO PAGO"
                                    CajaNegra = False
                                Else
                                    NotaCaja = "Pago Orden OP-X-"
                                    ConceptoMovCaja = "ORDEN DE PAGO"
                                    CajaNegra = True
                                End If
                                ' Same cash movement and note prefix as for cash, with "CHEQUE" as
                                ' the label. A failure here also only warns, even though a failed
                                ' VDT update above throws.
                                If KRN_Cajas.MOVIMIENTO_CAJA(DEVOLUCION_PRIMARIA("CUENTAS CAJA", "CC", "ID_CC", "Orden de Pago", True), _
                                                             USR_VariablesGlobalesProyecto.IdSucursalActiva, _
                                                             USR_VariablesGlobalesProyecto.IdUsuarioActivo, _
                                                             NotaCaja & txtNroTalonario.Text & "-" & txtNroOP.Text & " Orden de Pago:" & GridLookUpEditENTIDADES.Text, _
                                                             False, _
                                                             CDbl(GridViewValores.GetRowCellValue(i, "CANTIDAD")), _
                                                             CInt(CDbl(GridViewValores.GetRowCellValue(i, "ID_MONEDA"))), _
                                                             1, _
                                                             "CHEQUE", "", _
                                                             "01/01/1980", "1") = False Then

                                    If XtraMessageBox.Show("Hubo al menos un error al realizar el movimiento en caja, contactese con" & _
                                                       " el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then

                                    End If
                                End If

                            Case "CHEQUE PROPIO"
                                ' Formas de pago con cheque propio
                                Try
                                    ' COMPONER_OBSERVACIONES runs before the insert, which writes
                                    ' ObservacionesOP into OBSERVACIONES through TextoSQL.
                                    COMPONER_OBSERVACIONES()

                                    Dim QSqlx As String

                                    Dim _Diferido As Integer

                                    ' Only the texts "False" and "Falso" give 0, which covers both
                                    ' the invariant and the Spanish boolean text. Anything else,
                                    ' including empty text, gives DIFERIDO_B 1.
                                    If GridViewValores.GetRowCellValue(i, "CHQ_DIFERIDO_B").ToString = "False" Or
                                        GridViewValores.GetRowCellValue(i, "CHQ_DIFERIDO_B").ToString = "Falso" Then
                                        _Diferido = 0
                                    Else
                                        _Diferido = 1
                                    End If

                                    ' The own-cheque record gets fixed values: TIPO 'C',
                                    ' DEPOSITADO_B 0, and '01/01/1900' in both FECHA_DEPOSITO and
                                    ' FECHA_RECHAZO. REFERENCIA is the OP reference with the OP
                                    ' number trimmed. CHQ_NRO, ID_BP and ID_CH go in unquoted, the
                                    ' dates pass through FORMATO_FECHA and IMPORTE through
                                    ' FORMATO_IMPORTE.
                                    QSqlx = "insert into [VP] (TIPO,NRO_COMPROBANTE,FECHA_EMISION,FECHA_VTO,ENTREGADOA,IMPORTE,ID_BP,OBSERVACIONES,DEPOSITADO_B,FECHA_DEPOSITO,REFERENCIA,FECHA_RECHAZO,DIFERIDO_B,ID_CH) " _
                                              & "values ( 'C'," & GridViewValores.GetRowCellValue(i, "CHQ_NRO") & _
                                                         ",'" & FORMATO_FECHA(GridViewValores.GetRowCellValue(i, "CHQ_EMISION")) & _
                                                         "','" & FORMATO_FECHA(GridViewValores.GetRowCellValue(i, "CHQ_VTO")) & _
                                                         "','" & TextoSql(GridViewValores.GetRowCellValue(i, "CHQ_ENTREGADOA")) & "'," & _
                                                          FORMATO_IMPORTE(GridViewValores.GetRowCellValue(i, "IMPORTE")) & "," & _
                                                          GridViewValores.GetRowCellValue(i, "ID_BP") & ",'" & _
                                                          TextoSQL(ObservacionesOP) & "',0" & _
                                                          ",'01/01/1900'," & "'" & "OP-X-" & txtNroTalonario.Text & "-" & txtNroOP.Text.Trim & "','01/01/1900" & "'," & _
                                                          _Diferido & "," & GridViewValores.GetRowCellValue(i, "ID_CH") & ")"

                                    If USR_SQL.EJECUTAR_SQL(QSqlx) = False Then
                                        Throw New Exception("system row: insert VP")
                                    End If

                                Catch ex As Exception
                                    ' This also catches the exception thrown just above, so that
                                    ' failure surfaces as "system row: System.Exception: system
                                    ' row: insert VP" followed by its stack trace.
                                    Throw New Exception("system row: " + ex.ToString)
                                End Try

                            Case "DEBITO AUTOMÁTICO"
                                '#### MOV DE BANCO > Formas de pago con debito automatico
                                Dim idCuenta As String
                                Dim nCuenta As String
                                Dim idTipoCuenta As String
                                ' For an automatic debit, one ID_BP value serves three purposes.
                                ' It is the ID_BC key in BANCO-CUENTA for the account type, the
                                ' ID_BP key in VISTA OP-VALORES for NRO_CBU_PR, and the bank
                                ' argument. The last argument is the fixed "(Debito Automático)"
                                ' rather than the entity.
                                idCuenta = GridViewValores.GetRowCellValue(i, "ID_BP")
                                idTipoCuenta = DEVOLUCION_PRIMARIA("BANCO-CUENTA", "ID_BC", "ID_TCB", idCuenta, False)
                                nCuenta = DEVOLUCION_PRIMARIA("VISTA OP-VALORES", "ID_BP", "NRO_CBU_PR", idCuenta, False)
                                If SIS_FuncionesBancos.INGRESAR_MOVIMIENTO_BANCOS(FORMATO_FECHA(txtFecha.Text), _
                                                                                 idCuenta, _
                                                                                 idTipoCuenta, _
                                                                                 nCuenta, _
                                                                                 "Pago Orden OP-X-" & txtNroTalonario.Text & "-" & txtNroOP.Text, _
                                                                                 False, _
                                                                                 CInt(CDbl(GridViewValores.GetRowCellValue(i, "ID_MONEDA"))), _
                                                                                 GridViewValores.GetRowCellValue(i, "COTIZACION"), _
                                                                                 GridViewValores.GetRowCellValue(i, "CANTIDAD"), _
                                                                                 "(Debito Automático)") = False Then
                                    Throw New Exception("system row: INGRESAR_MOVIMIENTO_BANCOS debito automatico")
                                End If

                        End Select

                    Next

                    ' Proceso de impresion del comprobante
                    Dim observaciones As String = ""
                    ' The totals are fields, not locals, so they are zeroed before summing;
                    ' otherwise amounts left from an earlier run would reach the report.
                    TotalEfectivo = 0
                    TotalTransferencia = 0
                    TotalRetencionIva = 0
                    TotalRetencionIvaIB = 0
                    TotalRetencionIvaGanancias = 0
                    TotalRetencionIvaSUSS = 0
                    TotalCheques = 0
                    TotalChequesPropios = 0
                    TotalDebitoAutomatico = 0
                    Dim detalleCheques As Object = "Cheque/s: "
                    For i As Integer = 0 To GridViewValores.RowCount - 1
                        ' This pass covers every row, up to RowCount - 1, and sums IMPORTE. The
                        ' type name is compared exactly as stored, with no ToUpper, so case and
                        ' accents must match for an amount to be counted.
                        Select Case USR_SQL.DEVOLUCION_PRIMARIA("TIPOS PAGO ENTIDAD", "ID_TPE", "TPE", GridViewValores.GetRowCellValue(i, "ID_TPE"), False)
                            Case "Efectivo"
                                TotalEfectivo += CDbl(GridViewValores.GetRowCellValue(i, "IMPORTE"))
                            Case "Transferencia"
                                TotalTransferencia += CDbl(GridViewValores.GetRowCellValue(i, "IMPORTE"))
                            ' Rows of type "Retención Ganancias" and "Retención" rows whose
                            ' description starts with the income-tax prefix both add to
                            ' TotalRetencionIvaGanancias.
                            Case "Retención Ganancias"
                                TotalRetencionIvaGanancias += CDbl(GridViewValores.GetRowCellValue(i, "IMPORTE"))
                            Case "Retención"
                                ' A "Retención" row is split by DESCRIPCION prefix. The four tests
                                ' are independent Ifs, and a description matching none of them
                                ' adds to no total.
                                If GridViewValores.GetRowCellValue(i, "DESCRIPCION").ToString.StartsWith("IVA RETENCIONES") Then
                                    TotalRetencionIva += CDbl(GridViewValores.GetRowCellValue(i, "IMPORTE"))
                                End If
                                If GridViewValores.GetRowCellValue(i, "DESCRIPCION").ToString.StartsWith("RETENCIONES IMPTO. A LAS GANANCIAS") Then
                                    TotalRetencionIvaGanancias += CDbl(GridViewValores.GetRowCellValue(i, "IMPORTE"))
                                End If
                                If GridViewValores.GetRowCellValue(i, "DESCRIPCION").ToString.StartsWith("RETENCIONES SUSS RG 1784") Then
                                    TotalRetencionIvaSUSS += CDbl(GridViewValores.GetRowCellValue(i, "IMPORTE"))
                                End If
                                If GridViewValores.GetRowCellValue(i, "DESCRIPCION").ToString.StartsWith("RETENCIONES ING.BRUTOS (Buenos Aires)") Then
                                    TotalRetencionIvaIB += CDbl(GridViewValores.GetRowCellValue(i, "IMPORTE"))
                                End If
                            Case "Cheque"
                                TotalCheques += CDbl(GridViewValores.GetRowCellValue(i, "IMPORTE"))
                                ' Each third-party or own cheque appends its description, "
                                ' Importe: " and the amount as N2 (two decimals with the current
                                ' culture's separators, e.g. 1500 as "1,500.00" under en-US), then
                                ' a blank line.
                                detalleCheques = detalleCheques & GridViewValores.GetRowCellValue(i, "DESCRIPCION") & " Importe: " & Format(GridViewValores.GetRowCellValue(i, "IMPORTE"), "N2") & vbNewLine & vbNewLine
                            Case "Cheque Propio"
                                TotalChequesPropios += CDbl(GridViewValores.GetRowCellValue(i, "IMPORTE"))
                                detalleCheques = detalleCheques & GridViewValores.GetRowCellValue(i, "DESCRIPCION") & " Importe: " & Format(GridViewValores.GetRowCellValue(i, "IMPORTE"), "N2") & vbNewLine & vbNewLine
                            Case "Debito Automático"
                                TotalDebitoAutomatico += CDbl(GridViewValores.GetRowCellValue(i, "IMPORTE"))
                        End Select
                    Next

                    ' Impresion de comprobante
                    If XtraMessageBox.Show("Aliste la impresora para impresión del comprobante.", _
                                       "Impresión Comprobante", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                        ' The wait cursor and a 1.5 s pause come before the report. The cursor is
                        ' restored only inside this branch.
                        Me.Cursor = Cursors.WaitCursor
                        System.Threading.Thread.Sleep(1500)
                        ' CDbl throws if txtTotalOP does not hold a number. The amount in words is
                        ' padded with '-' to 88 characters: 30 characters of words get 58 dashes,
                        ' while 88 or more are left as they are.
                        Dim LetrasOP As String = SIS_FuncionesGenerales.Numeros2Letras(CDbl(txtTotalOP.Text), "Pesos").PadRight(88, "-"c)
                        ' CopiaFiel is cleared here and only the OrdenPago.rpt parameters pass it
                        ' on.
                        CopiaFiel = ""
                        If USR_VariablesGlobalesProyecto.EnNegro Then
                            With Reportes
                                ' With EnNegro the Np.rpt report prints one copy in ImpresionRPT
                                ' mode. It receives only EMPRESA, NRO_OP, IMPORTE_LETRAS, COPIA,
                                ' EFECTIVO and an empty EMPRESA_DETALLE, filtered to the ID_OP
                                ' held in ValorNuevoSimple.
                                .RPT_FiltroSQL = "{VISTA_OP.ID_OP}=" & USR_VariablesGlobalesProyecto.ValorNuevoSimple
                                .RPT_ModoImpresion = ModoImpresion.ImpresionRPT
                                .RPT_CopiasImpresion = 1
                                .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "Np.rpt"
                                .RPT_Parametros = "EMPRESA=" & USR_VariablesGlobalesProyecto.msEmpresa & _
                                                    "&NRO_OP=" & txtNroTalonario.Text & " - " & txtNroOP.Text & _
                                                    "&IMPORTE_LETRAS=" & LetrasOP & _
                                                    "&COPIA=ORIGINAL" & _
                                                    "&EFECTIVO=$ " & Format(TotalEfectivo, "N2") & _
                                                    "&EMPRESA_DETALLE="

                                .ShowDialog()
                                .Dispose()
                            End With


                        Else
                            ' This must run before the With block, which reads the print mode and
                            ' copy count from KRN_impresion.mImpresionSucursal.
                            KRN_impresion.SETEA_IMPRESORA_SUCURSAL("Ordenes de Pago")
                            With Reportes
                                .RPT_FiltroSQL = "{VISTA_OP.ID_OP}=" & USR_VariablesGlobalesProyecto.ValorNuevoSimple
                                .RPT_ModoImpresion = KRN_impresion.mImpresionSucursal.ViaImpresion
                                .RPT_CopiasImpresion = KRN_impresion.mImpresionSucursal.Copias
                                .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "OrdenPago.rpt"
                                ' Parameters are name=value pairs joined with '&'. DETALLE_CHEQUES
                                ' carries the multi-line cheque list, and EMPRESA_DETALLE joins
                                ' the three company lines with line breaks.
                                .RPT_Parametros = "EMPRESA=" & USR_VariablesGlobalesProyecto.msEmpresa & _
                                                    "&NRO_OP=" & txtNroTalonario.Text & " - " & txtNroOP.Text & _
                                                    "&IMPORTE_LETRAS=" & LetrasOP & _
                                                    "&COPIA=ORIGINAL" & _
                                                    "&EFECTIVO=$ " & Format(TotalEfectivo, "N2") & _
                                                    "&TRANSFERENCIA=$ " & Format(TotalTransferencia, "N2") & _
                                                    "&RETENCION_IVA=$ " & Format(TotalRetencionIva, "N2") & _
                                                    "&RETENCION_IB=$ " & Format(TotalRetencionIvaIB, "N2") & _
                                                    "&RETENCION_GANANCIAS=$ " & Format(TotalRetencionIvaGanancias, "N2") & _
                                                    "&RETENCION_SUSS=$ " & Format(TotalRetencionIvaSUSS, "N2") & _
                                                    "&CHEQUE=$ " & Format(TotalCheques, "N2") & _
                                                    "&CHEQUE_PROPIO=$ " & Format(TotalChequesPropios, "N2") & _
                                                    "&DETALLE_CHEQUES=" & detalleCheques & _
                                                    "&DEBITO_AUTOMATICO=$" & Format(TotalDebitoAutomatico, "N2") & _
                                                    "&COPIA_FIEL=" & CopiaFiel & _
                                                    "&EMPRESA_DETALLE=" & USR_VariablesGlobalesProyecto.msLinea1 & vbNewLine & _
                                                                          USR_VariablesGlobalesProyecto.msLinea2 & vbNewLine & _
                                                                          USR_VariablesGlobalesProyecto.msLinea3

                                .ShowDialog()
                                .Dispose()
                            End With
                        End If
                        ' Answering Cancel to the printer prompt skips only the report; the
                        ' retention steps below still run.
                        Me.Cursor = Cursors.Default
                    End If

                    '************************************************************************
                    '* MOVIMIENTO DE RETENCIONES
                    '************************************************************************

                    ' ----------------------------------------------------------------------------------------------------------------------------
                    ' MOTIVO RETENCION ===> DE ACUERDO AL REGIMEN PROVINCIAL EN RETENCIONES B PROVINCIA DE BUENOS AIRES

                    If KRN_PadronWeb.RetieneIB = "P" And lblRetIIBB.Visible = True _
                    And txtRetIIBB.Text > 0 Then

                        '************************************************************************
                        '* MOVIMIENTO DE RETENCIONES B PROVINCIA DE BUENOS AIRES
                        '************************************************************************

                        ' Analizo si tengo retenciones en la provincia de Buenos Aires que superen el monto del convenio

                        observaciones = "" : AplicarRetencion = False : Dim gravado As String
                        ' Reached only when RetieneIB is "P", lblRetIIBB is visible and txtRetIIBB
                        ' compares above zero. Because And evaluates every operand, the text is
                        ' converted even when the earlier tests fail. observaciones and
                        ' AplicarRetencion were just reset, and the first pass over the balance
                        ' rows fills them.
                        Dim FacturadoCheck_B As Double
                        Dim sQl As String
                        ' The loop counts tblSaldos rows but reads GridViewSaldos.GetDataRow(j),
                        ' so it relies on grid row handles 0 to Count-1 matching the table's rows.
                        For j As Integer = 0 To tblSaldos.Rows.Count - 1
                            'Verifico el total del GRAVADO
                            gravado = DEVOLUCION_PRIMARIA_SQL("Select REFERENCIA,GRAVADO from [CP] where REFERENCIA='" & _
                                                              GridViewSaldos.GetDataRow(j)("CONTROL").ToString & "'", "GRAVADO")
                            ' A reference with no CP row ("...") counts as gravado 0, so it can
                            ' never reach the 400 threshold.
                            If gravado = "..." Then
                                FacturadoCheck_B = 0
                            Else
                                FacturadoCheck_B = CDbl(gravado)
                            End If

                            ' A document is listed when no "B" retention has been issued for it
                            ' yet and its GRAVADO is at least 400. For example, 350 is skipped,
                            ' while 500 with no prior B retention is appended and sets
                            ' AplicarRetencion.
                            If RETENCION_EMITIDA(GridViewSaldos.GetDataRow(j)("CONTROL"), "B") = False And FacturadoCheck_B >= 400 Then
                                observaciones &= GridViewSaldos.GetDataRow(j)("CONTROL") & " / "
                                AplicarRetencion = True
                            End If

                        Next

                        ' la idea es obtener una cadena con los comprobantes afectados con la retencion no mas: ejemplo A 0012-00000001 / A 0012-00000022
                        If Len(observaciones) >= 3 Then
                            ' Drops the trailing " / " left by the loop, so "A 0012-00000001 / A
                            ' 0012-00000022 / " becomes "A 0012-00000001 / A 0012-00000022". The
                            ' length check keeps an empty string from failing.
                            observaciones = observaciones.Substring(0, Len(observaciones) - 3)
                        End If

                        ' grabo el movimiento de retenciones
                        If AplicarRetencion = True Then
                            Try
                                Dim vRetNumBase As String
                                ' Starts from DEVOLUCION_PROXIMA_RET masked to width 8 and moves
                                ' up by one until CONTROL_NUM accepts the number. The result is
                                ' kept in NroRetencion for emission and for the OP update.
                                vRetNumBase = USR_SQL.MASCARA_CEROS(USR_SQL.DEVOLUCION_PROXIMA_RET(), 8)
                                Do While CONTROL_NUM("RET", vRetNumBase) = False
                                    vRetNumBase = USR_SQL.MASCARA_CEROS(CInt(vRetNumBase) + 1, 8)
                                Loop
                                NroRetencion = vRetNumBase
                                ' Unlike the first pass, this one inserts a row for every balance
                                ' row with GRAVADO of at least 400 without checking
                                ' RETENCION_EMITIDA. All inserted rows share the number
                                ' vRetNumBase.
                                For j As Integer = 0 To tblSaldos.Rows.Count - 1
                                    'Asignacion de Retenciones emitidas 

                                    gravado = DEVOLUCION_PRIMARIA_SQL("Select REFERENCIA,GRAVADO from [CP] where REFERENCIA='" & _
                                                                                          GridViewSaldos.GetDataRow(j)("CONTROL").ToString & "'", "GRAVADO")
                                    If gravado = "..." Then
                                        FacturadoCheck_B = 0
                                    Else
                                        FacturadoCheck_B = CDbl(gravado)
                                    End If
                                    If FacturadoCheck_B >= 400 Then

                                        ' Each row stores the base GRAVADO from VISTA OP-CP, the
                                        ' rate CoefRetIB / 100 (3 is stored as 0.03), the full
                                        ' txtRetIIBB amount and the joined observaciones list.
                                        ' CONTROL is built from "RET-X-", the TAL_RET key masked
                                        ' to width 4 and the number masked to width 8.
                                        sQl = "insert into [RETENCIONES EMITIDAS] (FECHA,TIPO,BENEFICIARIO,NRO,IMP_BASE,IMP_ALICUOTA,IMP_RETENC,COMPROBANTES,ANULADA,REFERENCIA,CONTROL,OP) " & _
                                                                 "values ( '" & FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False)) & "'," & _
                                                                            "'B" & _
                                                                            "','" & TextoSQL(GridLookUpEditENTIDADES.Text) & _
                                                                            "'," & CInt(vRetNumBase) & _
                                                                            "," & FORMATO_IMPORTE(DEVOLUCION_PRIMARIA_SQL("Select * from [VISTA OP-CP] where CONTROL='" & GridViewSaldos.GetDataRow(j)("CONTROL") & "'", "GRAVADO")) & _
                                                                           "," & FORMATO_IMPORTE((KRN_PadronWeb.CoefRetIB / 100).ToString) & _
                                                                            "," & FORMATO_IMPORTE(txtRetIIBB.Text) & _
                                                                            ",'" & observaciones & "'" & _
                                                                            ",0," & _
                                                                            "'" & GridViewSaldos.GetDataRow(j)("CONTROL") & "'" & _
                                                                            ",'" & "RET-X-" & MASCARA_CEROS(CInt(CONTROL_CLAVE("TAL_RET", "N")), 4) _
                                                                            & "-" & MASCARA_CEROS(vRetNumBase, 8) & "','" & "OP-X-" & txtNroTalonario.Text & "-" & txtNroOP.Text.Trim() & "')"

                                        If USR_SQL.EJECUTAR_SQL(sQl) = False Then
                                            Throw New Exception("system row: insert RETENCIONES EMITIDAS")
                                        End If
                                        System.Threading.Thread.Sleep(100)
                                    End If
                                Next
                                ' The retention is emitted once, after all rows are inserted;
                                ' afterwards NRO_RET on the OP row, matched through the column
                                ' named Campos(3), records its number.
                                EMITIR_RETENCION(NroRetencion)

                                System.Threading.Thread.Sleep(100)

                                ' marcar el numero de retencion en la op 
                                If USR_SQL.EJECUTAR_SQL("update [OP] set NRO_RET=" & NroRetencion & _
                                                        " WHERE " & Campos(3) & "=" & CInt(txtNroOP.Text)) = False Then
                                    Throw New Exception("system row: update OP NRO_RET")
                                End If
                            Catch ex As Exception
                                ' Any failure in the B retention block is rethrown with a "system
                                ' row: " prefix, which also wraps the exceptions thrown inside the
                                ' block.
                                Throw New Exception("system row: " + ex.ToString)
                            End Try
                        End If
                        '************************************************************************

                    End If

                    '************************************************************************
                    '* MOVIMIENTO RETENCIONES DE GANANCIAS
                    '************************************************************************

                    If KRN_Ganancias.RetieneGanancias = "S" Then
                        observaciones = ""
                        Dim sQl As String
                        ' Income-tax retention runs whenever RetieneGanancias is "S",
                        ' independently of the gross-income block. mbAddNewFlag is always True at
                        ' this point, so observaciones always comes from
                        ' GENERAR_COMPROBANTES_AFECTADOS.
                        If mbAddNewFlag Then
                            ' Detectar los comprobantes ( reEMITIR solo la fila que imputo ) NO PUEDE HUBIESE MAS DE UNA IMPUTADA
                            ' en el 95% de los casos va a ser asi salvo que carguen ORDEN DE PAGO POR REMANENTE DE RECIBO
                            observaciones = GENERAR_COMPROBANTES_AFECTADOS()
                        End If

                        '*********************************************************************************************************************
                        ' GRABACION DE LA RETENCION DE GANANCIAS
                        '*********************************************************************************************************************
                        sQl = "insert into [RET GANANCIAS] (FECHA,ID_ENTIDAD,ENTIDAD,NRO,IMP_BASE,ALICUOTA,IMP_RETENC,COMPROBANTES,ANULADA,REFERENCIA,CONTROL,OP,MENSUAL_ACUMULADO,MINIMO,REGIMEN) " & _
                              "values ( '" & FORMATO_FECHA(FG.DEVOLVER_FECHA_SERVER(False)) & "'," & _
                                         GridLookUpEditENTIDADES.EditValue & ",'" & TextoSQL(GridLookUpEditENTIDADES.Text) & "'," & _
                                         CInt(txtNroOP.Text) & "," & _
                                         FORMATO_IMPORTE(KRN_Ganancias.DEVOLVER_GRAVADO_OP(CInt(txtNroOP.Text))) & "," & _
                                         FORMATO_IMPORTE(KRN_Ganancias.Gan_Alicuota * 100) & "," & _
                                         FORMATO_IMPORTE(CDbl(txtRetGan.Text)) & ",'" & _
                                         observaciones & "'" & ",0," & _
                                         "'OP-X-" & txtNroTalonario.Text & "-" & txtNroOP.Text.Trim & "','" & _
                                         "RET-X-0001" & "-" & MASCARA_CEROS(CInt(txtNroOP.Text), 8) & "','" & _
                                         "OP-X-" & txtNroTalonario.Text & "-" & txtNroOP.Text.Trim & "'," & _
                                         FORMATO_IMPORTE(KRN_Ganancias.Gan_MensualAcumulado) & "," & _
                                         FORMATO_IMPORTE(KRN_Ganancias.Gan_Minimo) & ",'" & _
                                         DEVOLUCION_PRIMARIA("VISTA ENTIDADES", "ID_ENTIDAD", "RG", GridLookUpEditENTIDADES.EditValue, False) & "'" & ")"

                        ' The row just built uses the OP number as NRO and the base from
                        ' DEVOLVER_GRAVADO_OP. ALICUOTA is Gan_Alicuota times 100, so 0.02 is
                        ' stored as 2. CONTROL is "RET-X-0001-" plus the OP number masked to width
                        ' 8, and REGIMEN is the entity's RG. It is inserted even when txtRetGan is
                        ' zero; only emission is gated below.
                        If USR_SQL.EJECUTAR_SQL(sQl) = False Then
                            Throw New Exception("system row: insert RET GANANCIAS")
                        End If

                        System.Threading.Thread.Sleep(100)

                        '************************************************************************
                        '* MOVIMIENTO DE RET-GANANCIAS Y CP en GANANCIAS
                        '************************************************************************

                        '*********************************************************************************************************************
                        ' ALMACENO LOS ID_CP SEGUN VALORES ARRASTRADOS DESDE LA OP-SALDOS A LA TABLA RET-GAN-CP JUNTO CON LOS DATOS DE LA RET
                        '*********************************************************************************************************************

                        Dim Quien_VIDA As String
                        ' One link row is written per balance row. It uses the same row-index
                        ' alignment as above and finds the CP entry by entity and CONTROL; when
                        ' none is found, ID_CP is stored as 0.
                        For i As Integer = 0 To tblSaldos.Rows.Count - 1
                            Dim myselect As String = "Select ID_CP,ID_ENTIDAD,REFERENCIA from [CP] where ID_ENTIDAD=" & GridLookUpEditENTIDADES.EditValue & _
                                                               " AND REFERENCIA='" & GridViewSaldos.GetDataRow(i)("CONTROL") & "'"

                            Quien_VIDA = DEVOLUCION_PRIMARIA_SQL(myselect, "ID_CP")
                            If Quien_VIDA = "..." Then
                                Quien_VIDA = 0
                            End If
                            ' REGIMEN is read back from RET GANANCIAS by NRO, so it depends on the
                            ' insert above. ID_RG then comes from RET GAN, where RG equals that
                            ' regime.
                            Dim cSelect As String = "Select REGIMEN,NRO from [RET GANANCIAS] where NRO=" & CInt(txtNroOP.Text)
                            Dim cRegimen As String = DEVOLUCION_PRIMARIA_SQL(cSelect, "REGIMEN")

                            sQl = "insert into [RET GANANCIAS-CP] (ID_RG,ID_CP,NRO_OP)" & _
                                                               " values (" & DEVOLUCION_PRIMARIA_SQL("Select * from [RET GAN] where RG='" & cRegimen & "'", "ID_RG") & "," & _
                                                                      Quien_VIDA & "," & _
                                                                      CInt(txtNroOP.Text) & ")"

                            If USR_SQL.EJECUTAR_SQL(sQl) = False Then
                                Throw New Exception("system row: insert RET GANANCIAS-CP")
                            End If

                            System.Threading.Thread.Sleep(50)
                        Next

                        '************************************************************************
                        '* MOVIMIENTO DE RETENCIONES DE GANANCIAS
                        '************************************************************************
                        ' EMITIR RETENCIONES
                        If CDbl(txtRetGan.Text) > 0 Then
                            ' Only a positive txtRetGan emits a retention, and the OP number text
                            ' serves as its number.
                            EMITIR_RETENCION(txtNroOP.Text)
                        End If

                        ' After the pause, NRO_RET_GAN on the OP row is set to the OP number
                        ' whether or not a retention was emitted. The row is matched through the
                        ' column named Campos(3).
                        System.Threading.Thread.Sleep(100)

                        ' marcar el numero de retencion en la op 
                        If USR_SQL.EJECUTAR_SQL("update [OP] set NRO_RET_GAN=" & txtNroOP.Text & _
                                                " WHERE " & Campos(3) & "=" & CInt(txtNroOP.Text)) = False Then
                            Throw New Exception("system row: update OP NRO_RET_GAN")
                        End If
                        '************************************************************************
                    End If


                    ' modifico en la CtaCte el estado del registro
                    If USR_VariablesGlobalesProyecto.IdRegistroActual = -3 Then

                        ' When IdRegistroActual is -3, the selected entity's CTACTE entry whose
                        ' REFERENCIA equals this OP's reference is marked settled, and that
                        ' reference is copied into its CONTROL.
                        Dim NotaEXTRA As String = "OP-X-" & txtNroTalonario.Text & "-" & txtNroOP.Text.Trim

                        If USR_SQL.EJECUTAR_SQL("update [CTACTE] set SALDADO_B=1,CONTROL='" & NotaEXTRA & "'" & _
                                                " WHERE ID_ENTIDAD=" & GridLookUpEditENTIDADES.EditValue & _
                                                " AND REFERENCIA='" & NotaEXTRA & "'") = False Then
                            Throw New Exception("system row: update CTACTE SALDADO_B REFERENCIA=" & NotaEXTRA)
                        End If

                        '************************************************************************

                        System.Threading.Thread.Sleep(1000)
                    End If

                End If

            Else

                ' El usuario selecciono NO Guardar
                If m_cancelar = False Then
                    ' This Else belongs to the m_cambios test, so it runs when there are no
                    ' changes, not when No was chosen. With m_cancelar False the close is refused;
                    ' otherwise the pending rows are deleted.
                    e.Cancel = True
                    Exit Sub
                End If

                Dim NotaComprobante As String

                If USR_VariablesGlobalesProyecto.EnNegro Then
                    NotaComprobante = "NP-X-" & txtNroTalonario.Text & "-" & txtNroOP.Text
                Else
                    NotaComprobante = "OP-X-" & txtNroTalonario.Text & "-" & txtNroOP.Text
                End If

                ' Trato de eliminar la OP pendiente

                USR_SQL.ELIMINAR_REGISTRO_GENERAL("DELETE from [OP-SALDOS] where [NRO_OP]='" & txtNroOP.Text & "'")
                ' Together with the OP-SALDOS delete just above, this clears the pending value
                ' rows whose NRO_OP equals the OP number, compared as quoted text.
                USR_SQL.ELIMINAR_REGISTRO_GENERAL("DELETE from [OP-VALORES] where [NRO_OP]='" & txtNroOP.Text & "'")

            End If ' m_cambios

            ' Cierre por otro motivo
        Else
            ' Any close reason other than UserClosing, such as application exit, Windows shutdown
            ' or an owner or MDI parent closing, discards the pending OP rows with no prompt and
            ' no save.
            USR_SQL.ELIMINAR_REGISTRO_GENERAL("DELETE from [OP-SALDOS] where [NRO_OP]='" & txtNroOP.Text & "'")
            USR_SQL.ELIMINAR_REGISTRO_GENERAL("DELETE from [OP-VALORES] where [NRO_OP]='" & txtNroOP.Text & "'")
        End If ' Boton X o Boton del Menu

    End Sub

#End Region ' Eventos del Formulario

End Class
