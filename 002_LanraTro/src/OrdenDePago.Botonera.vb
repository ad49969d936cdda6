' Handles the button bar of a payment-order form: confirming, cancelling, reprinting the order or
' its withholding certificate, and computing the income-tax withholding. Confirm first checks that
' a positive withholding also appears as a row in the values grid, then GUARDAR sets the form
' flags and closes. Cancel may first delete the associated invoice and account entry, then CERRAR
' clears the flags, removes a new order's balance and value rows, and closes. Reprint totals the
' grid amounts by payment type into shared Total* fields and passes them to Reportes as "&"-joined
' parameters. CALCULA_RETENCION_GANANCIAS adds this order's taxable amount to the month-to-date
' figures and writes the result into txtRetGan.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class OrdenDePago
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Dispatch is on the button caption text, so a caption changed in the designer no longer
    ''' reaches its branch.
    ''' </summary>
    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Select Case e.Button.Caption
            Case "(F11) Confirmar y Cerrar"

                ' Only when the entity is subject to income-tax withholding and a positive amount
                ' was computed must the values grid contain a matching row.
                If KRN_Ganancias.RetieneGanancias = "S" And txtRetGan.Text > 0 Then
                    Dim bHabLibro As Boolean = False
                    For i As Integer = 0 To GridViewValores.RowCount - 1
                        ' Each row's ID_TPE is looked up in TIPOS PAGO ENTIDAD to get its type
                        ' name, one query per row, and the loop does not stop at the first match.
                        Dim sTipoPago As String = USR_SQL.DEVOLUCION_PRIMARIA("TIPOS PAGO ENTIDAD", "ID_TPE", "TPE", GridViewValores.GetRowCellValue(i, "ID_TPE"), False)
                        If sTipoPago = "Retención Ganancias" Then
                            bHabLibro = True
                        End If
                    Next
                    ' Example: RetieneGanancias "S", txtRetGan 150, and a grid holding only
                    ' Efectivo and Cheque rows gives the message, and the form stays open unsaved.
                    If Not bHabLibro Then
                        XtraMessageBox.Show("Ingrese la retención de ganancias en valores.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If
                End If

                GUARDAR()
            Case "(F12) Salir", "(F12) Cancelar"
                ' Only a new order opened with IdRegistroActual -6 removes its invoice; any other
                ' cancel goes straight to CERRAR. Answering No leaves the form open.
                If USR_VariablesGlobalesProyecto.IdRegistroActual = -6 And mbAddNewFlag Then
                    If XtraMessageBox.Show("Si cancela la orden de pago la factura asociada será eliminada y deberá reingresarla al sistema. Desea continuar este proceso ? ", "Validación", MessageBoxButtons.YesNo, MessageBoxIcon.Question) _
 = Windows.Forms.DialogResult.No Then Exit Sub

                    ' The invoice is found by entity and Ref, with single quotes doubled; "..." is
                    ' the value treated as not found.
                    Dim IdCp As String = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_CP,REFERENCIA from [CP] where ID_ENTIDAD=" & GridLookUpEditENTIDADES.EditValue & " AND REFERENCIA='" & Replace(Ref, "'", "''") & "'", "ID_CP")
                    ' Item rows are deleted before their CP header row.
                    If IdCp <> "..." Then
                        ' A failed delete, already reported by EJECUTAR_SQL, stops here. The
                        ' remaining deletes do not run and the form stays open.
                        If Not USR_SQL.EJECUTAR_SQL("delete from [CP ITEMS] where ID_CP=" & IdCp) Then
                            Exit Sub
                        End If
                        If Not USR_SQL.EJECUTAR_SQL("delete from [CP] where ID_CP=" & IdCp) Then
                            Exit Sub
                        End If
                    End If
                    ' The current-account entry whose REFERENCIA and CONTROL both equal Ref is
                    ' deleted even when no CP row was found.
                    If Not USR_SQL.EJECUTAR_SQL("delete from [CTACTE] where ID_ENTIDAD=" & GridLookUpEditENTIDADES.EditValue & " AND REFERENCIA='" & Replace(Ref, "'", "''") & "' AND CONTROL='" & Replace(Ref, "'", "''") & "'") Then
                        Exit Sub
                    End If

                End If

                ' Reached on every cancel unless the user answered No or a delete failed.
                CERRAR()

            Case "Reimprimir Orden"
                ' CUENTO SI HAY RETENCION DE IVA
                Me.Cursor = Cursors.WaitCursor
                ' The totals are shared fields, so they are reset here to keep a second reprint
                ' from adding onto the first.
                TotalEfectivo = 0.0
                TotalTransferencia = 0.0
                TotalRetencionIva = 0.0
                TotalRetencionIvaIB = 0.0
                TotalRetencionIvaGanancias = 0.0
                TotalRetencionIvaSUSS = 0.0
                TotalCheques = 0.0
                TotalChequesPropios = 0.0
                TotalDebitoAutomatico = 0.0
                ' Built by concatenation into one text listing each cheque's description and
                ' amount, separated by blank lines.
                Dim sCheques As Object = "Cheque/s: "
                For i As Integer = 0 To GridViewValores.RowCount - 1
                    Dim Tipo As String = USR_SQL.DEVOLUCION_PRIMARIA("TIPOS PAGO ENTIDAD", "ID_TPE", "TPE", GridViewValores.GetRowCellValue(i, "ID_TPE"), False)
                    ' A row whose type name matches none of these cases adds to no total.
                    Select Case Tipo
                        Case "Efectivo"
                            TotalEfectivo = TotalEfectivo + CDbl(GridViewValores.GetRowCellValue(i, "IMPORTE"))
                        Case "Transferencia"
                            TotalTransferencia = TotalTransferencia + CDbl(GridViewValores.GetRowCellValue(i, "IMPORTE"))
                        Case "Retención Ganancias"
                            TotalRetencionIvaGanancias = TotalRetencionIvaGanancias + CDbl(GridViewValores.GetRowCellValue(i, "IMPORTE"))
                        ' Generic withholding rows are sorted by description prefix; a description
                        ' matching none of the four prefixes adds to nothing, and income-tax rows
                        ' from either case share one total.
                        Case "Retención"
                            If GridViewValores.GetRowCellValue(i, "DESCRIPCION").ToString.StartsWith("IVA RETENCIONES") Then
                                TotalRetencionIva = TotalRetencionIva + CDbl(GridViewValores.GetRowCellValue(i, "IMPORTE"))
                            End If
                            If GridViewValores.GetRowCellValue(i, "DESCRIPCION").ToString.StartsWith("RETENCIONES IMPTO. A LAS GANANCIAS") Then
                                TotalRetencionIvaGanancias = TotalRetencionIvaGanancias + CDbl(GridViewValores.GetRowCellValue(i, "IMPORTE"))
                            End If
                            If GridViewValores.GetRowCellValue(i, "DESCRIPCION").ToString.StartsWith("RETENCIONES SUSS RG 1784") Then
                                TotalRetencionIvaSUSS = TotalRetencionIvaSUSS + CDbl(GridViewValores.GetRowCellValue(i, "IMPORTE"))
                            End If
                            If GridViewValores.GetRowCellValue(i, "DESCRIPCION").ToString.StartsWith("RETENCIONES ING.BRUTOS (Buenos Aires)") Then
                                TotalRetencionIvaIB = TotalRetencionIvaIB + CDbl(GridViewValores.GetRowCellValue(i, "IMPORTE"))
                            End If
                        Case "Cheque"
                            TotalCheques = TotalCheques + CDbl(GridViewValores.GetRowCellValue(i, "IMPORTE"))
                            sCheques = sCheques & GridViewValores.GetRowCellValue(i, "DESCRIPCION") & " Importe: " & Format(GridViewValores.GetRowCellValue(i, "IMPORTE"), "N2") & vbCrLf & vbCrLf
                        Case "Cheque Propio"
                            TotalChequesPropios = TotalChequesPropios + CDbl(GridViewValores.GetRowCellValue(i, "IMPORTE"))
                            sCheques = sCheques & GridViewValores.GetRowCellValue(i, "DESCRIPCION") & " Importe: " & Format(GridViewValores.GetRowCellValue(i, "IMPORTE"), "N2") & vbCrLf & vbCrLf
                        Case "Debito Automático"
                            TotalDebitoAutomatico = TotalDebitoAutomatico + CDbl(GridViewValores.GetRowCellValue(i, "IMPORTE"))
                    End Select
                Next

                ' The amount in words is padded with dashes to 88 characters, so a 40-character
                ' text gets 48 dashes.
                Dim Letras As String = Numeros2Letras(CDbl(txtTotalOP.Text), "Pesos").PadRight(88, "-"c)
                CopiaFiel = "ES COPIA FIEL."
                System.Threading.Thread.Sleep(1500)

                With Reportes
                    ' The report is filtered to the order id in the first row of tbl, so tbl must
                    ' hold at least one row.
                    .RPT_FiltroSQL = "{VISTA_OP.ID_OP}=" & tbl.Rows(0)("ID_OP")
                    ' The branch printer is set before mImpresionSucursal's mode and copies are
                    ' read on the next lines.
                    KRN_impresion.SETEA_IMPRESORA_SUCURSAL("Ordenes de Pago")
                    .RPT_ModoImpresion = mImpresionSucursal.ViaImpresion
                    .RPT_CopiasImpresion = mImpresionSucursal.Copias
                    ' EnNegro picks Np.rpt with only cash and transfer totals and an empty
                    ' EMPRESA_DETALLE; otherwise the full report also gets withholdings, cheques,
                    ' debit and the true-copy text.
                    If EnNegro Then

                        .RPT_Name = PathRPT & "Np.rpt"
                        .RPT_Parametros =
                            "EMPRESA=" & msEmpresa & "&" &
                        "NRO_OP=" & txtNroTalonario.Text & " - " & txtNroOP.Text & "&" &
                        "IMPORTE_LETRAS=" & Letras & "&" &
                        "COPIA=ORIGINAL" & "&" &
                        "EFECTIVO=$ " & Format(TotalEfectivo, "N2") & "&" &
                        "TRANSFERENCIA=$ " & Format(TotalTransferencia, "N2") & "&" &
                        "EMPRESA_DETALLE="

                    Else
                        .RPT_Name = PathRPT & "OrdenPago.rpt"
                        ' EMPRESA_DETALLE carries the three company lines joined by CRLF.
                        .RPT_Parametros =
                            "EMPRESA=" & msEmpresa & "&" &
                        "NRO_OP=" & txtNroTalonario.Text & " - " & txtNroOP.Text & "&" &
                        "IMPORTE_LETRAS=" & Letras & "&" &
                        "COPIA=ORIGINAL" & "&" &
                        "EFECTIVO=$ " & Format(TotalEfectivo, "N2") & "&" &
                        "TRANSFERENCIA=$ " & Format(TotalTransferencia, "N2") & "&" &
                        "RETENCION_IVA=$ " & Format(TotalRetencionIva, "N2") & "&" &
                        "RETENCION_IB=$ " & Format(TotalRetencionIvaIB, "N2") & "&" &
                        "RETENCION_GANANCIAS=$ " & Format(TotalRetencionIvaGanancias, "N2") & "&" &
                        "RETENCION_SUSS=$ " & Format(TotalRetencionIvaSUSS, "N2") & "&" &
                        "CHEQUE=$ " & Format(TotalCheques, "N2") & "&" &
                        "CHEQUE_PROPIO=$ " & Format(TotalChequesPropios, "N2") & "&" &
                        "DETALLE_CHEQUES=" & sCheques & "&" &
                        "DEBITO_AUTOMATICO=$" & Format(TotalDebitoAutomatico, "N2") & "&" &
                        "COPIA_FIEL=" & CopiaFiel & "&" &
                        "EMPRESA_DETALLE=" & msLinea1 & vbCrLf &
                        msLinea2 & vbCrLf &
                        msLinea3
                    End If
                    .ShowDialog()
                    .Dispose()
                End With

                ' The wait cursor stays until the report dialog has been closed.
                Me.Cursor = Cursors.Default

            Case "Reimprimir Retención"
                ' The certificate number comes from tbl's first row: NRO_RET_GAN when income tax
                ' is withheld, NRO_RET otherwise.
                If KRN_Ganancias.RetieneGanancias = "S" Then
                    EMITIR_RETENCION(tbl.Rows(0)("NRO_RET_GAN"))
                Else
                    EMITIR_RETENCION(tbl.Rows(0)("NRO_RET"))
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Marks the form as cancelled with no changes. For a new order it deletes the OP-SALDOS and
    ''' OP-VALORES rows whose key is CInt of the talonario followed by txtNroOP text, e.g. "0003"
    ''' and "00012" give "300012". If a delete fails, the flags are already set but the form stays
    ''' open.
    ''' </summary>
    Private Sub CERRAR()
        m_cambios = False
        m_confirmar = False
        m_guardar = False
        m_cancelar = True
        If mbAddNewFlag Then
            If Not USR_SQL.ELIMINAR_REGISTRO_GENERAL("DELETE from [OP-SALDOS] where [NRO_OP]='" & CInt(txtNroTalonario.Text) & txtNroOP.Text & "'") Then
                Exit Sub
            End If
            If Not USR_SQL.ELIMINAR_REGISTRO_GENERAL("DELETE from [OP-VALORES] where [NRO_OP]='" & CInt(txtNroTalonario.Text) & txtNroOP.Text & "'") Then
                Exit Sub
            End If
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' No database work happens here; m_cambios and m_guardar are what record that the user
    ''' confirmed.
    ''' </summary>
    Private Sub GUARDAR()
        m_cambios = True
        m_confirmar = False
        m_guardar = True
        Me.Close()
    End Sub

    Public Sub CALCULA_RETENCION_GANANCIAS()
        Dim dblImporteRet As Double
        ' The entity's withholding regime, its taxable and withheld totals for the month, and this
        ' order's taxable amount feed the calculation.
        Dim sID_RG As Integer = USR_SQL.DEVOLUCION_PRIMARIA("ENTIDADES", "ID_ENTIDAD", "ID_RG", GridLookUpEditENTIDADES.EditValue, False)
        Dim GravadoMesCurso As Double = KRN_Ganancias.DEVOLVER_GRAVADO_MES_CURSO(GridLookUpEditENTIDADES.EditValue)
        Dim SumaRetencionMesCurso As Double = KRN_Ganancias.DEVOLVER_SUMATORIA_RETENCIONES_MES_CURSO(GridLookUpEditENTIDADES.EditValue)
        Dim TotalOP As Double = DEVOLVER_GRAVADO_OP4(txtNroOP.Text)

        ' SI ES EL PRIMER PAGO, SELECCIONO ES GRAVADO DE LA FACTURA 
        If GravadoMesCurso = 0 Then
            GravadoMesCurso = TotalOP
            SumaRetencionMesCurso = 0
        Else
            GravadoMesCurso = GravadoMesCurso + TotalOP
        End If

        ' Gan_GravadoCalculo, Gan_Alicuota and Gan_Piso are read from KRN_Ganancias after this
        ' call, so the call must come first.
        KRN_Ganancias.CALCULA_IMPORTE_GANANCIAS(GridLookUpEditENTIDADES.EditValue, sID_RG, GravadoMesCurso)
        KRN_Ganancias.Gan_GravadoCalculo = KRN_Ganancias.Gan_GravadoCalculo * KRN_Ganancias.Gan_Alicuota
        KRN_Ganancias.Gan_GravadoCalculo = KRN_Ganancias.Gan_GravadoCalculo + KRN_Ganancias.Gan_Piso
        ' Example: GravadoCalculo 10000, Alicuota 0.02 and Piso 50 give 250; minus 100 already
        ' withheld leaves 150, which is shown only if it exceeds the RET_MG parameter.
        dblImporteRet = KRN_Ganancias.Gan_GravadoCalculo - SumaRetencionMesCurso
        If dblImporteRet > USR_SQL.PARAMETRO_SISTEMA("RET_MG") Then
            txtRetGan.Text = dblImporteRet
        Else
            ' The zero is written with a comma decimal separator.
            txtRetGan.Text = "0,00"
        End If
    End Sub

End Class
