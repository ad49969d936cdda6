Imports System.Data.SqlClient
Imports LanraTro.DAConexion
Imports System.Windows.Forms
Imports System.Threading
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Drawing.Printing
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors

Partial Public Class Recibos
    Inherits DevExpress.XtraEditors.XtraForm

#Region "EVENTOS DEL FORMULARIO"

    ''' <summary>
    ''' Only new-mode forms do any work here, so a receipt opened for viewing closes without
    ''' prompts, posting or deletes. For a user-started close with pending changes, the order is:
    ''' ask, save the header, post the saldos rows, post the values rows, total the values by type,
    ''' then print.
    ''' </summary>
    Private Sub Recibos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If mbAddNewFlag Then

            Dim TipoPago_ As String

            ' User closes take the prompt-and-save path. Any other close reason skips to the final
            ' Else, which deletes the saldos and values rows stored under this receipt number.
            If e.CloseReason = CloseReason.UserClosing Then

                If m_cambios Then
                    ' With m_confirmar set, the user picks Yes, No or Cancel. Cancel only sets
                    ' e.Cancel; the code below still runs with whatever m_guardar already holds.
                    If m_confirmar Then
                        Select Case XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
                            Case Windows.Forms.DialogResult.Yes
                                m_guardar = True
                            Case Windows.Forms.DialogResult.No
                                m_guardar = False
                            Case Windows.Forms.DialogResult.Cancel
                                e.Cancel = True
                        End Select
                    Else
                        If e.CloseReason <> CloseReason.UserClosing Then
                            m_guardar = True
                        End If
                    End If

                    If m_guardar Then

                        ' The header record is written first. If that fails, the close is
                        ' cancelled and the method returns before any current account, cash, bank
                        ' or VDT row is touched, so the user can retry.
                        If Not ACTUALIZAR_REGISTRO() Then
                            e.Cancel = True
                            Exit Sub
                        End If

                        '------------------------------------------
                        ' PROCESO LA TABLA "RECIBOS-SALDOS"
                        '------------------------------------------
                        Dim fila As Integer

                        ' Each saldos row is checked in order: a positive SALDO posts a current
                        ' account entry; otherwise a CONCEPTO starting with ANC or ADC adjusts an
                        ' existing entry; otherwise some CONTROL prefixes post an entry. The loop
                        ' stops at RowCount - 2, so the last row counted by RowCount is not
                        ' processed here.
                        For fila = 0 To GridViewSaldos.RowCount - 2
                            TipoPago_ = USR_SQL.DEVOLUCION_PRIMARIA("TIPOS PAGO ENTIDAD", "ID_TPE", "TPE", GridViewValores.GetRowCellValue(fila, "ID_TPE"), False)
                            '---------------------
                            If GridViewSaldos.GetRowCellValue(fila, "SALDO") > 0 Then
                                ' The padded receipt text such as "00000123" is passed where an
                                ' Integer is expected, so it arrives as 123.
                                AgregarComprobanteCtaCte(fila, txtNroRecibo.Text, GridViewSaldos.GetRowCellValue(fila, "ID_CTACTE"))


                                '---------------------
                            ElseIf GridViewSaldos.GetRowCellValue(fila, "CONCEPTO").ToString().StartsWith("ANC") Or GridViewSaldos.GetRowCellValue(fila, "CONCEPTO").ToString().StartsWith("ADC") Then

                                Dim ID_TMP, FA, tmpObservaciones As String

                                ' ID_TMP is the ID_CTACTE of the entry whose REFERENCIA equals the
                                ' row's displayed CONCEPTO. It is concatenated unquoted into the
                                ' update below, so it must be numeric text.
                                ID_TMP = USR_SQL.DEVOLUCION_PRIMARIA("CTACTE", "REFERENCIA", "ID_CTACTE", GridViewSaldos.GetRowCellDisplayText(fila, "CONCEPTO"), True)

                                FA = USR_SQL.DEVOLUCION_PRIMARIA("CTACTE", "ID_CTACTE", "REFERENCIA", GridViewSaldos.GetRowCellValue(fila, "ID_CTACTE"), False)


                                ' The key prefix follows EnNegro: SP-X for "su pago", RC-X for a
                                ' receipt. For example, talonario "0001" and number "00000123"
                                ' give "RC-X-0001-00000123".
                                If USR_VariablesGlobalesProyecto.EnNegro = True Then
                                    tmpObservaciones = "SP-X-" & txtNroTalonario.Text & "-" & txtNroRecibo.Text
                                Else
                                    tmpObservaciones = "RC-X-" & txtNroTalonario.Text & "-" & txtNroRecibo.Text
                                End If
                                '-----------------------------------------------------------------------------------------------------------------------

                                Dim ID_CTANC As String
                                ' This finds the CONTROL of the entry whose REFERENCIA is this
                                ' receipt's key. The next statement copies it into the CONTROL of
                                ' the entry found for the concept, which links the two entries.
                                ID_CTANC = USR_SQL.DEVOLUCION_PRIMARIA("CTACTE", "REFERENCIA", "CONTROL", tmpObservaciones, True)

                                ' actualizo el CONTROL con el numero original de la NC
                                If Not USR_SQL.EJECUTAR_SQL(("update [CTACTE] set CONTROL='" & TextoSQL(ID_CTANC) & "' where ID_CTACTE=" & ID_TMP)) Then Debugger.Break()


                                '-----------------------------------------------------------------------------------------------------------------------
                                Dim deudatotal_ctaNC As String
                                Dim tpetotal_ctaNC As Double

                                ' The HABER of the entry referenced by this receipt's key is read
                                ' as text so that the "..." result can be told apart from a number
                                ' before converting.
                                deudatotal_ctaNC = USR_SQL.DEVOLUCION_PRIMARIA("CTACTE", "REFERENCIA", "HABER", tmpObservaciones, True)

                                ' When the lookup gives "...", the HABER update is skipped and the
                                ' entry keeps its amount.
                                If deudatotal_ctaNC <> "..." Then
                                    tpetotal_ctaNC = deudatotal_ctaNC
                                    ' The row's SALDO is taken as an absolute value and subtracted
                                    ' from the stored HABER. For example, HABER 500 and SALDO -200
                                    ' give 300. A SALDO larger than HABER leaves a negative
                                    ' amount.
                                    tpetotal_ctaNC = (tpetotal_ctaNC - Math.Abs(CDbl(GridViewSaldos.GetRowCellValue(fila, "SALDO"))))

                                    If Not USR_SQL.EJECUTAR_SQL("update [CTACTE] set HABER=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(tpetotal_ctaNC.ToString) & " where REFERENCIA='" & TextoSQL(tmpObservaciones) & "'") Then Debugger.Break()
                                End If


                            ElseIf GridViewSaldos.GetRowCellDisplayText(fila, "CONTROL").ToString.StartsWith("NCC") Or GridViewSaldos.GetRowCellDisplayText(fila, "CONTROL").ToString.StartsWith("NCE") Or GridViewSaldos.GetRowCellDisplayText(fila, "CONTROL").ToString.StartsWith("ACC") Or GridViewSaldos.GetRowCellDisplayText(fila, "CONTROL").ToString.StartsWith("ANC") Or GridViewSaldos.GetRowCellDisplayText(fila, "CONTROL").ToString.StartsWith("CIC") Then

                                ' These rows are posted like a positive balance, and
                                ' AgregarComprobanteCtaCte chooses Debe or Haber from the entry's
                                ' reference.
                                AgregarComprobanteCtaCte(fila, txtNroRecibo.Text, GridViewSaldos.GetRowCellValue(fila, "ID_CTACTE"))


                                '--------------------

                                '----------------------------------------------------------------------------------
                            End If

                            ' Rows with ID_CTACTE 0, such as the advance row the -6 load path
                            ' inserts, have no existing entry to settle and skip this check.
                            If GridViewSaldos.GetRowCellValue(fila, "ID_CTACTE") <> 0 Then
                                '----------
                                '----------------------------------------------------------------------------------------------
                                '                  DETERMINO SI LA CTACTE ESTA SALDADA ASI LA COMPLETO
                                '----------------------------------------------------------------------------------------------
                                Dim deudatotal_ctacte_ As Double = 0

                                ' The remaining balance is computed for the selected entity and
                                ' the CONTROL that CTACTE stores for the row's ID_CTACTE.
                                deudatotal_ctacte_ = USR_SQL.DEVOLVER_SALDO_CTACTE(GridLookUpEditENTIDADES.EditValue, USR_SQL.DEVOLUCION_PRIMARIA("CTACTE", "ID_CTACTE", "CONTROL", GridViewSaldos.GetRowCellValue(fila, "ID_CTACTE"), False), False)

                                ' A remaining balance up to 0.04, or any negative one, counts as
                                ' settled. For example, 0.03 marks it settled and 0.05 does not.
                                If deudatotal_ctacte_ <= 0.04 Then
                                    ' Every CTACTE row whose CONTROL equals the grid row's CONTROL
                                    ' cell is flagged as settled, not only the entry with this
                                    ' ID_CTACTE.
                                    If Not USR_SQL.EJECUTAR_SQL("update [CTACTE] set SALDADO_B=1 where CONTROL='" & TextoSQL(GridViewSaldos.GetRowCellValue(fila, "CONTROL")) & "'") Then Debugger.Break()
                                End If
                            End If

                            '----------------------------------------------------------------------------------------------

                        Next

                        '------------------------------------------
                        ' PROCESO LA TABLA "VALORES"
                        '------------------------------------------
                        For fila = 0 To GridViewValores.RowCount - 2
                            ' The payment type name is upper-cased, so the branches below match
                            ' regardless of how the name is stored. A type that matches no branch
                            ' is skipped with no posting.
                            TipoPago_ = USR_SQL.DEVOLUCION_PRIMARIA("TIPOS PAGO ENTIDAD", "ID_TPE", "TPE", GridViewValores.GetRowCellValue(fila, "ID_TPE"), False).ToUpper

                            '-------------
                            If TipoPago_ = "EFECTIVO" Then
                                Dim sTextoMC_, sObservaciones_ As String
                                Dim bMostrarFecha_ As Boolean

                                If USR_VariablesGlobalesProyecto.EnNegro = True Then
                                    sTextoMC_ = "Su Pago SP-X-"
                                    sObservaciones_ = "SU PAGO"
                                    bMostrarFecha_ = False
                                Else
                                    sTextoMC_ = "Cobro Recibo RC-X-"
                                    sObservaciones_ = "RECIBO"
                                    bMostrarFecha_ = True
                                End If

                                ' Cash goes to the cash account named "Recibo". The movement text
                                ' combines the prefix, talonario, receipt number and the entity's
                                ' display text, and CANTIDAD is the amount.
                                If Not KRN_Cajas.MOVIMIENTO_CAJA(USR_SQL.DEVOLUCION_PRIMARIA("CUENTAS CAJA", "CC", "ID_CC", "Recibo", True),
                                                                 USR_VariablesGlobalesProyecto.IdSucursalActiva,
                                                                 USR_VariablesGlobalesProyecto.IdUsuarioActivo,
                                                                 sTextoMC_ & txtNroTalonario.Text & "-" & txtNroRecibo.Text & " Efectivo:" & GridLookUpEditENTIDADES.Text,
                                                                 True, GridViewValores.GetRowCellValue(fila, "CANTIDAD"),
                                                                 CInt(CDbl(GridViewValores.GetRowCellValue(fila, "ID_MONEDA"))), (1), "EFECTIVO", "", "01/01/1980", "1") Then
                                    ' A failed cash movement only shows a warning. The loop goes
                                    ' on with the next value, and rows already posted stay in
                                    ' place.
                                    If XtraMessageBox.Show("Hubo al menos un error al realizar el movimiento en caja, contactese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                                    End If
                                End If

                                '-------------
                            ElseIf TipoPago_ = "TRANSFERENCIA" Then

                                ' The bank account comes from the row's ID_BP. Its ID_TCB and CBU
                                ' are looked up from VISTA RECIBOS-VALORES with that same ID_BP.
                                Dim id_bp As String = GridViewValores.GetRowCellValue(fila, "ID_BP")
                                Dim idbc As String = USR_SQL.DEVOLUCION_PRIMARIA("VISTA RECIBOS-VALORES", "ID_BP", "ID_TCB", id_bp, False)
                                Dim cbu As String = USR_SQL.DEVOLUCION_PRIMARIA("VISTA RECIBOS-VALORES", "ID_BP", "NRO_CBU_PR", id_bp, False)

                                ' The bank movement is dated from txtFecha, not from the server
                                ' clock, and it carries the row's currency, exchange rate and
                                ' amount.
                                If Not SIS_FuncionesBancos.INGRESAR_MOVIMIENTO_BANCOS(SIS_FuncionesGenerales.FORMATO_FECHA(txtFecha.Text), id_bp, idbc, cbu, "Cobro Recibo RC-X-" & txtNroTalonario.Text & "-" & txtNroRecibo.Text, True,
                                                                                 CInt(CDbl(GridViewValores.GetRowCellValue(fila, "ID_MONEDA"))), GridViewValores.GetRowCellValue(fila, "COTIZACION"),
                                                                                 GridViewValores.GetRowCellValue(fila, "CANTIDAD"), GridLookUpEditENTIDADES.Text) Then Debugger.Break()

                                '-------------
                            ElseIf TipoPago_ = "TARJETA CRÉDITO" Then

                                ' A card value first writes a VDT row of type 'T', then a cash
                                ' movement. Any exception in either step is rethrown, which ends
                                ' both loops, so later values are not posted.
                                Try
                                    '-----------------
                                    '----------------------------------------------------------------------------------------------
                                    '              GRABO EN LA TABLA "VDT"
                                    '----------------------------------------------------------------------------------------------
                                    Dim vdtSQL As String

                                    ' FECHA_CUPON fills both FECHA_EMISION and FECHA_VTO.
                                    ' ID_MONEDA is always the id of the currency named "1-Pesos",
                                    ' whatever ID_MONEDA the value row holds.
                                    vdtSQL = "insert into [VDT] " & _
                                             "(TIPO,NRO_COMPROBANTE,FECHA_EMISION,FECHA_INGRESO,FECHA_VTO,IMPORTE,BANCO,OBSERVACIONES,CUENTA_IMPUTACION,ID_MONEDA,REFERENCIA,CUIT,LIBRADOR,LIBRADO,ENDOSO,ENDOSO2,DIFERIDO_B) " & _
                                             "values ( 'T','" & TextoSQL(GridViewValores.GetRowCellValue(fila, "NRO_CUPON")) & "','" & SIS_FuncionesGenerales.FORMATO_FECHA(GridViewValores.GetRowCellValue(fila, "FECHA_CUPON")) & _
                                             "','" & SIS_FuncionesGenerales.FORMATO_FECHA(GridViewValores.GetRowCellValue(fila, "FECHA")) & _
                                             "','" & SIS_FuncionesGenerales.FORMATO_FECHA(GridViewValores.GetRowCellValue(fila, "FECHA_CUPON")) & "'," & _
                                             SIS_FuncionesGenerales.FORMATO_IMPORTE(GridViewValores.GetRowCellValue(fila, "IMPORTE")) & _
                                             ",'" & TextoSQL(USR_SQL.DEVOLUCION_PRIMARIA("TARJETAS CREDITO", "ID_TARJETA", "TARJETA", GridViewValores.GetRowCellValue(fila, "ID_TARJETA"), False)) & _
                                             "','" & "" & "',0" & _
                                             "," & USR_SQL.DEVOLUCION_PRIMARIA("MONEDAS", "NOMBRE", "ID_MONEDA", "1-Pesos", True) & _
                                             ",'" & TextoSQL("RC-X-" & txtNroTalonario.Text & "-" & txtNroRecibo.Text.Trim) & "','" & _
                                             "" & "','" & _
                                             "" & "','" & _
                                             "" & "','" & _
                                             "" & "','" & _
                                             "" & "',0" & _
                                             ")"

                                    ' A failed VDT insert breaks into an attached debugger and
                                    ' does not stop the cash movement that follows.
                                    If Not USR_SQL.EJECUTAR_SQL(vdtSQL) Then Debugger.Break()
                                    '----------------------------------------------------------------------------------------------

                                    '-----------
                                    Dim sTextoMC_, sObservaciones_ As String
                                    Dim bMostrarFecha_ As Boolean

                                    If USR_VariablesGlobalesProyecto.EnNegro = True Then
                                        sTextoMC_ = "Su Pago SP-X-"
                                        sObservaciones_ = "SU PAGO"
                                        bMostrarFecha_ = False
                                    Else
                                        sTextoMC_ = "Cobro Recibo RC-X-"
                                        sObservaciones_ = "RECIBO"
                                        bMostrarFecha_ = True
                                    End If

                                    ' This has the same cash movement call as the cash branch,
                                    ' with "Tarjeta:" in the text and "TARJETA" as the type.
                                    If Not KRN_Cajas.MOVIMIENTO_CAJA(USR_SQL.DEVOLUCION_PRIMARIA("CUENTAS CAJA", "CC", "ID_CC", "Recibo", True),
                                                                     USR_VariablesGlobalesProyecto.IdSucursalActiva,
                                                                     USR_VariablesGlobalesProyecto.IdUsuarioActivo,
                                                                     sTextoMC_ & txtNroTalonario.Text & "-" & txtNroRecibo.Text & " Tarjeta:" & GridLookUpEditENTIDADES.Text,
                                                                     True, GridViewValores.GetRowCellValue(fila, "CANTIDAD"),
                                                                     CInt(CDbl(GridViewValores.GetRowCellValue(fila, "ID_MONEDA"))), (1), "TARJETA", "", "01/01/1980", "1") Then
                                        If XtraMessageBox.Show("Hubo al menos un error al realizar el movimiento en caja, contactese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                                        End If
                                    End If

                                Catch ex As Exception
                                    Err.Clear()
                                    '----------
                                    Throw New Exception("system row: " & ex.ToString())
                                End Try

                                '-------------
                            ElseIf TipoPago_ = "RETENCIÓN" Then
                                Try
                                    ' It is called before each retention insert string is built,
                                    ' and that string ends with ObservacionesRecibo.
                                    COMPONER_OBSERVACIONES()

                                    '----------------------------------------------------------------------------------------------
                                    '              GRABO EN LA TABLA "RetencionesRecibidas"
                                    '----------------------------------------------------------------------------------------------
                                    Dim dnSQL As String

                                    ' Each retention row becomes one RETENCIONES RECIBIDAS record.
                                    ' Text cells go through TextoSQL, and amounts and rates go
                                    ' through FORMATO_IMPORTE unquoted.
                                    dnSQL = "insert into [RETENCIONES RECIBIDAS] " & _
                                             "(RET_TIPO,RET_EMISOR,RET_NRO,RET_FEC_EMISION,FECHA_OPER,RET_FEC_OPERACION,RET_BASE,RET_ALICUOTA,RET_IMPORTE,RET_REFERENCIA,RET_OBSERVACIONES) " & _
                                             "values ( '" & TextoSQL(GridViewValores.GetRowCellValue(fila, "RET_TIPO")) & "','" & TextoSQL(GridViewValores.GetRowCellValue(fila, "RET_EMISOR")) & "','" & TextoSQL(GridViewValores.GetRowCellValue(fila, "RET_NRO")) & "','" & SIS_FuncionesGenerales.FORMATO_FECHA(GridViewValores.GetRowCellValue(fila, "RET_FEC_EMISION")) & _
                                             "','" & SIS_FuncionesGenerales.FORMATO_FECHA(GridViewValores.GetRowCellValue(fila, "FECHA")) & _
                                             "','" & SIS_FuncionesGenerales.FORMATO_FECHA(GridViewValores.GetRowCellValue(fila, "RET_FEC_OPERACION")) & "'," & _
                                             SIS_FuncionesGenerales.FORMATO_IMPORTE(GridViewValores.GetRowCellValue(fila, "RET_BASE")) & "," & _
                                             SIS_FuncionesGenerales.FORMATO_IMPORTE(GridViewValores.GetRowCellValue(fila, "RET_ALICUOTA")) & "," & _
                                             SIS_FuncionesGenerales.FORMATO_IMPORTE(GridViewValores.GetRowCellValue(fila, "RET_IMPORTE")) & ",'" & _
                                             TextoSQL(GridViewValores.GetRowCellValue(fila, "RET_REFERENCIA")) & "','" & TextoSQL(ObservacionesRecibo) & "'" & _
                                             ")"

                                    If Not USR_SQL.EJECUTAR_SQL(dnSQL) Then Debugger.Break()
                                    '----------------------------------------------------------------------------------------------

                                Catch ex As Exception
                                    '----------
                                    Throw New Exception("system row: " & ex.ToString())

                                End Try

                                '-------------
                            ElseIf TipoPago_ = "CHEQUE" Then

                                ' '----------------------------------------------------------------------------------------------
                                ' '              GRABO EN LA TABLA "VDT"
                                ' '----------------------------------------------------------------------------------------------

                                Dim diff_ As Integer
                                Dim control_ As String
                                ' The deferred flag is read as text. "True" or "Verdadero" gives 1
                                ' in DIFERIDO_B, and any other value, including an empty cell,
                                ' gives 0.
                                Dim ChqDiferido_ As String = GridViewValores.GetRowCellValue(fila, "CHQ_DIFERIDO_B")

                                Select Case ChqDiferido_
                                    Case "True", "Verdadero"
                                        diff_ = 1
                                    Case Else
                                        diff_ = 0
                                End Select

                                ' The cheque's CONTROL is the receipt key, for example
                                ' "RC-X-0001-00000123", without the Trim that is applied to the
                                ' REFERENCIA column.
                                control_ = "RC-X-" & txtNroTalonario.Text & "-" & txtNroRecibo.Text

                                Try
                                    Dim vdtSQL As String
                                    ' The bank id is concatenated unquoted into ID_BANCO, so it
                                    ' must hold numeric text. The bank name for BANCO is looked up
                                    ' separately from the same cell.
                                    Dim chqid_banco_ As String = GridViewValores.GetRowCellValue(fila, "CHQ_ID_BANCO")

                                    ' The cheque row stores type 'C', ID_BC 0, the selected
                                    ' entity, and a fixed FECHA_ACREDITACION of 01/01/1900. The
                                    ' currency is again the "1-Pesos" id.
                                    vdtSQL = "insert into [VDT] " & _
                                             "(TIPO,NRO_COMPROBANTE,FECHA_EMISION,FECHA_INGRESO,FECHA_VTO,IMPORTE,BANCO,OBSERVACIONES,CUENTA_IMPUTACION,ID_MONEDA,REFERENCIA,CUIT,LIBRADOR,LIBRADO,ENDOSO,ENDOSO2,NRO_CTA,DIFERIDO_B,ID_ENTIDAD,CONTROL,ID_BC,ID_BANCO,FECHA_ACREDITACION) " & _
                                             "values ( 'C','" & TextoSQL(GridViewValores.GetRowCellValue(fila, "CHQ_NRO")) & "','" & SIS_FuncionesGenerales.FORMATO_FECHA(GridViewValores.GetRowCellValue(fila, "CHQ_EMISION")) & _
                                             "','" & SIS_FuncionesGenerales.FORMATO_FECHA(GridViewValores.GetRowCellValue(fila, "FECHA")) & _
                                             "','" & SIS_FuncionesGenerales.FORMATO_FECHA(GridViewValores.GetRowCellValue(fila, "CHQ_VENCIMIENTO")) & "'," & _
                                             SIS_FuncionesGenerales.FORMATO_IMPORTE(GridViewValores.GetRowCellValue(fila, "CHQ_IMPORTE")) & _
                                             ",'" & TextoSQL(USR_SQL.DEVOLUCION_PRIMARIA("BANCOS", "ID_BANCO", "BANCO", GridViewValores.GetRowCellValue(fila, "CHQ_ID_BANCO"), False)) & _
                                             "','" & TextoSQL(GridViewValores.GetRowCellValue(fila, "CHQ_OBSERVACIONES")) & "',0" & _
                                             "," & USR_SQL.DEVOLUCION_PRIMARIA("MONEDAS", "NOMBRE", "ID_MONEDA", "1-Pesos", True) & _
                                             ",'" & TextoSQL("RC-X-" & txtNroTalonario.Text & "-" & txtNroRecibo.Text.Trim) & "','" & _
                                             TextoSQL(GridViewValores.GetRowCellValue(fila, "CHQ_CUIT")) & "','" & _
                                             TextoSQL(GridViewValores.GetRowCellValue(fila, "CHQ_LIBRADOR")) & "','" & _
                                             TextoSQL(GridViewValores.GetRowCellValue(fila, "CHQ_LIBRADO")) & "','" & _
                                             TextoSQL(GridViewValores.GetRowCellValue(fila, "CHQ_ENDOSO")) & "','" & _
                                             TextoSQL(GridViewValores.GetRowCellValue(fila, "CHQ_ENDOSO2")) & "','" & _
                                             TextoSQL(GridViewValores.GetRowCellValue(fila, "CHQ_NRO_CTA")) & "'," & _
                                             diff_ & "," & GridLookUpEditENTIDADES.EditValue & _
                                             ",'" & TextoSQL(control_) & "',0" & _
                                             "," & chqid_banco_ & _
                                             ",'01/01/1900'" & _
                                             ")"

                                    ' Unlike the card branch, a failed cheque insert throws. The
                                    ' cash movement for that cheque is then skipped and the save
                                    ' loop ends.
                                    If Not USR_SQL.EJECUTAR_SQL(vdtSQL) Then Throw New Exception("VDT insert error")
                                    '----------------------------------------------------------------------------------------------

                                    '-----------
                                    Dim sTextoMC_, sObservaciones_ As String
                                    Dim bMostrarFecha_ As Boolean

                                    If USR_VariablesGlobalesProyecto.EnNegro = True Then
                                        sTextoMC_ = "Su Pago SP-X-"
                                        sObservaciones_ = "SU PAGO"
                                        bMostrarFecha_ = False
                                    Else
                                        sTextoMC_ = "Cobro Recibo RC-X-"
                                        sObservaciones_ = "RECIBO"
                                        bMostrarFecha_ = True
                                    End If

                                    ' This has the same cash movement call as the other branches,
                                    ' with "Cheque:" in the text and "CHEQUE" as the type.
                                    If Not KRN_Cajas.MOVIMIENTO_CAJA(USR_SQL.DEVOLUCION_PRIMARIA("CUENTAS CAJA", "CC", "ID_CC", "Recibo", True),
                                                                     USR_VariablesGlobalesProyecto.IdSucursalActiva,
                                                                     USR_VariablesGlobalesProyecto.IdUsuarioActivo,
                                                                     sTextoMC_ & txtNroTalonario.Text & "-" & txtNroRecibo.Text & " Cheque:" & GridLookUpEditENTIDADES.Text,
                                                                     True, GridViewValores.GetRowCellValue(fila, "CANTIDAD"),
                                                                     CInt(CDbl(GridViewValores.GetRowCellValue(fila, "ID_MONEDA"))), (1), "CHEQUE", "", "01/01/1980", "1") Then
                                        If XtraMessageBox.Show("Hubo al menos un error al realizar el movimiento en caja, contactese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                                        End If
                                    End If
                                    '-----------

                                Catch ex As Exception
                                    Err.Clear()
                                    '----------
                                    Throw New Exception("system row: " & ex.ToString())

                                End Try

                                '----------
                                '-------------
                            End If
                        Next

                        '-----------------------------------------------------------
                        ' RECORRO TODOS LOS VALORES UTILIZADOS EN EL RECIBO PARA 
                        ' DARLE FORMATO AL COMPROBANTE IMPRESO
                        '-----------------------------------------------------------

                        TotalEfectivo = 0
                        ' Each total is reset before the pass so that the printed amounts come
                        ' only from this pass over the values grid.
                        TotalTransferencia = 0
                        TotalTarjeta = 0
                        TotalRetencionIva = 0
                        TotalRetencionIvaIB = 0
                        TotalRetencionIvaGanancias = 0
                        TotalRetencionIvaSUSS = 0
                        TotalCheques = 0

                        ' The cheque detail starts with this label. Each cheque then adds its
                        ' description and amount followed by a blank line.
                        Dim tmpCheques = "Cheque/s: "
                        ' This pass runs to RowCount - 1, and it compares the type name as stored,
                        ' without upper-casing. A type stored as "EFECTIVO" is posted above but
                        ' not totaled here.
                        For fila = 0 To GridViewValores.RowCount - 1

                            TipoPago_ = USR_SQL.DEVOLUCION_PRIMARIA("TIPOS PAGO ENTIDAD", "ID_TPE", "TPE", GridViewValores.GetRowCellValue(fila, "ID_TPE"), False)

                            If TipoPago_ = "Efectivo" Then
                                TotalEfectivo += GridViewValores.GetRowCellValue(fila, "IMPORTE")
                            ElseIf TipoPago_ = "Transferencia" Then
                                TotalTransferencia += GridViewValores.GetRowCellValue(fila, "IMPORTE")
                            ElseIf TipoPago_ = "Tarjeta Crédito" Then
                                TotalTarjeta += GridViewValores.GetRowCellValue(fila, "IMPORTE")
                            ElseIf TipoPago_ = "Retención" Then

                                ' A retention goes into a printed total only when its DESCRIPCION
                                ' starts with one of the four prefixes. Any other retention is
                                ' printed in no total.
                                If GridViewValores.GetRowCellValue(fila, "DESCRIPCION").ToString.StartsWith("IVA RETENCIONES") Then
                                    TotalRetencionIva += GridViewValores.GetRowCellValue(fila, "IMPORTE")
                                End If

                                If GridViewValores.GetRowCellValue(fila, "DESCRIPCION").ToString.StartsWith("RETENCIONES IMPTO. A LAS GANANCIAS") Then
                                    TotalRetencionIvaGanancias += GridViewValores.GetRowCellValue(fila, "IMPORTE")
                                End If

                                If GridViewValores.GetRowCellValue(fila, "DESCRIPCION").ToString.StartsWith("RETENCIONES SUSS RG 1784") Then
                                    TotalRetencionIvaSUSS += GridViewValores.GetRowCellValue(fila, "IMPORTE")
                                End If

                                If GridViewValores.GetRowCellValue(fila, "DESCRIPCION").ToString.StartsWith("RETENCIONES ING.BRUTOS (Buenos Aires)") Then
                                    TotalRetencionIvaIB += GridViewValores.GetRowCellValue(fila, "IMPORTE")
                                End If
                            ElseIf TipoPago_ = "Cheque" Then
                                TotalCheques += GridViewValores.GetRowCellValue(fila, "IMPORTE")
                                ' The cheque amount is formatted with two decimals and group
                                ' separators from the current culture, for example 1234.5 becomes
                                ' "1,234.50" under an English culture.
                                tmpCheques += GridViewValores.GetRowCellValue(fila, "DESCRIPCION") & " Importe: " & Format(GridViewValores.GetRowCellValue(fila, "IMPORTE"), "N2") & ControlChars.CrLf & ControlChars.CrLf
                            End If

                        Next


                        '----------
                        If XtraMessageBox.Show("Aliste la impresora para impresión del comprobante.", "Impresión Comprobante", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then

                            ' Printing runs only if the user answers OK. Cancel leaves everything
                            ' saved and posted, with nothing printed.
                            Me.Cursor = Cursors.WaitCursor
                            Thread.Sleep(1500)


                            Dim mLetras As String
                            ' The amount in words is padded with dashes to 88 characters, so a
                            ' 30-character text gets 58 dashes. Longer texts are left as they are.
                            mLetras = SIS_FuncionesGenerales.Numeros2Letras(txtTotalRecibo.Text, "Pesos").PadRight(88, "-"c)

                            CopiaFiel = ""

                            If USR_VariablesGlobalesProyecto.EnNegro = True Then

                                With Reportes

                                    ' The report is filtered by ValorNuevoSimple, so it prints the
                                    ' receipt identified by that value, not by the number shown on
                                    ' the form.
                                    .RPT_FiltroSQL = "{VISTA_REC.ID_REC}=" & USR_VariablesGlobalesProyecto.ValorNuevoSimple
                                    .RPT_ModoImpresion = ModoImpresion.ImpresionRPT

                                    ' The "su pago" layout always prints 2 copies in the fixed RPT
                                    ' mode, and cash is its only total.
                                    .RPT_CopiasImpresion = 2
                                    .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "Sp.rpt"
                                    .RPT_Parametros = "EMPRESA=" & USR_VariablesGlobalesProyecto.msEmpresa & "&NRO_RECIBO=" & txtNroTalonario.Text & " - " & txtNroRecibo.Text & "&IMPORTE_LETRAS=" & mLetras & "&COPIA=ORIGINAL&EFECTIVO=$ " & Format(TotalEfectivo, "N2") & "&EMPRESA_DETALLE="

                                    .ShowDialog()
                                    .Dispose()
                                End With

                            Else

                                ' The branch printer settings for "Recibos" are loaded first,
                                ' because the copies and print mode below are read from
                                ' mImpresionSucursal.
                                KRN_impresion.SETEA_IMPRESORA_SUCURSAL("Recibos")


                                With Reportes

                                    .RPT_FiltroSQL = "{VISTA_REC.ID_REC}=" & USR_VariablesGlobalesProyecto.ValorNuevoSimple
                                    .RPT_ModoImpresion = KRN_impresion.mImpresionSucursal.ViaImpresion

                                    .RPT_CopiasImpresion = KRN_impresion.mImpresionSucursal.Copias
                                    .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "Recibo.rpt"
                                    ' Parameters are name=value pairs joined by "&". The cheque
                                    ' detail and the three company lines, joined by line breaks,
                                    ' go in as text.
                                    .RPT_Parametros = "EMPRESA=" & USR_VariablesGlobalesProyecto.msEmpresa & "&NRO_RECIBO=" & txtNroTalonario.Text & " - " & txtNroRecibo.Text & "&IMPORTE_LETRAS=" & mLetras & "&COPIA=ORIGINAL" & "&EFECTIVO=$ " & Format(TotalEfectivo, "N2") & "&TRANSFERENCIA=$ " & Format(TotalTransferencia, "N2") & "&TARJETA=$ " & Format(TotalTarjeta, "N2") & "&RETENCION_IVA=$ " & Format(TotalRetencionIva, "N2") & "&RETENCION_IB=$ " & Format(TotalRetencionIvaIB, "N2") & "&RETENCION_GANANCIAS=$ " & Format(TotalRetencionIvaGanancias, "N2") & "&RETENCION_SUSS=$ " & Format(TotalRetencionIvaSUSS, "N2") & "&CHEQUE=$ " & Format(TotalCheques, "N2") & "&DETALLE_CHEQUES=" & tmpCheques & "&COPIA_FIEL=" & CopiaFiel & "&EMPRESA_DETALLE=" & USR_VariablesGlobalesProyecto.msLinea1 & vbCrLf & USR_VariablesGlobalesProyecto.msLinea2 & vbCrLf & USR_VariablesGlobalesProyecto.msLinea3

                                    .ShowDialog()
                                    .Dispose()
                                End With


                            End If

                            '----------
                            Me.Cursor = Cursors.Default

                        End If



                    End If

                Else
                    '----------------------------------------------------------
                    If m_cancelar Then
                        ' With no changes and m_cancelar set, the saldos and values rows stored
                        ' under this receipt number are deleted. NRO_REC is compared with the
                        ' padded text as a quoted string.
                        If Not USR_SQL.ELIMINAR_REGISTRO_GENERAL("DELETE from [RECIBOS-SALDOS] where [NRO_REC]='" & TextoSQL(txtNroRecibo.Text) & "'") Then Debugger.Break()
                        If Not USR_SQL.ELIMINAR_REGISTRO_GENERAL("DELETE from [RECIBOS-VALORES] where [NRO_REC]='" & TextoSQL(txtNroRecibo.Text) & "'") Then Debugger.Break()
                    Else
                        ' With no changes and no m_cancelar, a user close is refused and the form
                        ' stays open.
                        e.Cancel = True
                        Exit Sub
                    End If

                    '----------------------------------------------------------

                End If

            Else

                '--------------------------------------------------------
                If Not USR_SQL.ELIMINAR_REGISTRO_GENERAL("DELETE from [RECIBOS-SALDOS] where [NRO_REC]='" & TextoSQL(txtNroRecibo.Text) & "'") Then Debugger.Break()
                ' For any close reason other than UserClosing, the rows under this receipt number
                ' are deleted with no prompt, saldos first and then values.
                If Not USR_SQL.ELIMINAR_REGISTRO_GENERAL("DELETE from [RECIBOS-VALORES] where [NRO_REC]='" & TextoSQL(txtNroRecibo.Text) & "'") Then Debugger.Break()

                '--------------------------------------------------------

            End If

        End If

    End Sub

    ''' <summary>
    ''' Nothing and DBNull become an empty string, and any other value has its single quotes
    ''' doubled, for example it's becomes it''s, so it can sit between quotes in the built SQL.
    ''' </summary>
    Private Shared Function TextoSQL(ByVal valor As Object) As String
        If valor Is Nothing OrElse IsDBNull(valor) Then Return ""
        Return Convert.ToString(valor).Replace("'", "''")
    End Function

#End Region

End Class
