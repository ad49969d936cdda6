' Manages the rows of a pending balance list and what happens to them when the form closes.
' AgregarItemSaldo inserts one row into [MI-SALDOS] under the movement number, then rebuilds the
' grid table, recalculates the balance and reloads the CTACTE lookup. FormClosing acts only on new
' records. When there are changes to keep, it saves the record through ACTUALIZAR_REGISTRO, then
' walks the grid rows to post entries to CTACTE, adjust advances and mark references settled. The
' other close paths delete the [MI-SALDOS] rows for txtNroMOV. CERRAR and GUARDAR set the m_ flags
' that FormClosing reads, so they must set them before calling Close.
Partial Public Class CompensacionComprobantes
    Inherits DevExpress.XtraEditors.XtraForm

    'Closing del form

    Public Sub AgregarItemSaldo(ByVal AplicarSaldos As Boolean, ByVal NroRec As Integer, ByVal IdCtaCte As Integer, ByVal Saldo As Double, ByVal Concepto As String, Optional ByVal RefAn As String = "")
        ' BeginDataUpdate must be matched by EndDataUpdate on every exit, which is why each Catch
        ' calls it before rethrowing.
        GridViewSaldos.BeginDataUpdate()
        ' The two branches are the same except that the non-"Cliente" branch can negate Saldo
        ' before the insert.
        If txtTE.Text = "Cliente" Then
            Dim CTA_CTE_REF As String
            Dim LetraConcepto As String
            ' When AplicarSaldos is False, CTA_CTE_REF and LetraConcepto are never assigned before
            ' they are used in the insert.
            If AplicarSaldos Then
                ' With a RefAn, the IdCtaCte passed in is replaced by the id found through
                ' REFERENCIA, and the detail comes from that row's CONCEPTO. Without one, IdCtaCte
                ' is kept, its REFERENCIA is looked up, and the caller's Concepto becomes the
                ' detail.
                If RefAn <> "" Then
                    CTA_CTE_REF = RefAn
                    IdCtaCte = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_CTACTE,REFERENCIA from [CTACTE] WHERE REFERENCIA='" & Replace(RefAn, "'", "''") & "'", "ID_CTACTE")
                    LetraConcepto = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_CTACTE,CONCEPTO from [CTACTE] WHERE ID_CTACTE=" & IdCtaCte, "CONCEPTO")
                Else
                    CTA_CTE_REF = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_CTACTE,REFERENCIA from [CTACTE] WHERE ID_CTACTE=" & IdCtaCte, "REFERENCIA")
                    LetraConcepto = Concepto
                End If
            End If
            ' EnNegro is stored in N_B as 1 or 0.
            Dim NEGRITA_B As Integer
            If EnNegro Then
                NEGRITA_B = 1
            Else
                NEGRITA_B = 0
            End If
            Try
                ' The reference goes into CONTROL and LetraConcepto into DETALLE. Single quotes
                ' are doubled. A False result is turned into an exception so that every failure
                ' takes the same Catch path.
                If EJECUTAR_SQL("insert into [MI-SALDOS] (NRO,ID_CTACTE,SALDO,CONCEPTO,DETALLE,CONTROL,N_B) values (" _
                                    & NroRec & "," & IdCtaCte & "," & FORMATO_IMPORTE(Saldo) & ",'" & Replace(Concepto, "'", "''") & "','" & Replace(LetraConcepto, "'", "''") & "','" & Replace(CTA_CTE_REF, "'", "''") & "'," & NEGRITA_B & ")") = False Then Throw New Exception("EJECUTAR_SQL returned False")
            Catch ex As Exception
                GridViewSaldos.EndDataUpdate()
                ' The rethrown message carries the full text of the original exception, so the
                ' caller sees the inner cause.
                Throw New Exception("AgregarItemSaldo Insert error: " & ex.ToString)
            End Try
        Else
            Dim CTA_CTE_REF As String
            Dim LetraConcepto As String
            If AplicarSaldos Then
                If RefAn <> "" Then
                    CTA_CTE_REF = RefAn
                    IdCtaCte = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_CTACTE,REFERENCIA from [CTACTE] WHERE REFERENCIA='" & Replace(RefAn, "'", "''") & "'", "ID_CTACTE")
                    LetraConcepto = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_CTACTE,CONCEPTO from [CTACTE] WHERE ID_CTACTE=" & IdCtaCte, "CONCEPTO")
                Else
                    CTA_CTE_REF = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_CTACTE,REFERENCIA from [CTACTE] WHERE ID_CTACTE=" & IdCtaCte, "REFERENCIA")
                    LetraConcepto = Concepto
                End If
            End If
            Dim NEGRITA_B As Integer
            If EnNegro Then
                NEGRITA_B = 1
            Else
                NEGRITA_B = 0
            End If
            ' Only non-supplier rows are negated. For example, a Saldo of 150 is stored as -150.
            If EsProveedor Then
            Else
                Saldo = Saldo * -1
            End If
            Try
                If EJECUTAR_SQL("insert into [MI-SALDOS] (NRO,ID_CTACTE,SALDO,CONCEPTO,DETALLE,CONTROL,N_B) values (" _
                                    & NroRec & "," & IdCtaCte & "," & FORMATO_IMPORTE(Saldo) & ",'" & Replace(Concepto, "'", "''") & "','" & Replace(LetraConcepto, "'", "''") & "','" & Replace(CTA_CTE_REF, "'", "''") & "'," & NEGRITA_B & ")") = False Then Throw New Exception("EJECUTAR_SQL returned False")
            Catch ex As Exception
                GridViewSaldos.EndDataUpdate()
                Throw New Exception("AgregarItemSaldo Insert error: " & ex.ToString)
            End Try
        End If
        GridViewSaldos.EndDataUpdate()

        ' The grid table is rebuilt from the database after the insert, so the new row appears
        ' before the balance and the CTACTE lookup are refreshed.
        CreateDataTableSALDOS(True)
        ACTUALIZAR_SALDO()

        RepositoryItemGridLookUpEditCTACTE.DataSource = CreateDataTableCTACTE(True)

    End Sub

    Private Sub CompensacionComprobantes_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Records that are not new close with no database work.
        If Not mbAddNewFlag Then Exit Sub
        Dim msg As String = ""
        Dim Posicion As System.Windows.Forms.DialogResult
        ' Any close not started by the user goes to the final Else, which deletes the pending
        ' [MI-SALDOS] rows.
        If e.CloseReason = CloseReason.UserClosing Then
            If m_cambios Then
                ' GUARDAR clears m_confirmar so no prompt is shown. Cancel keeps the form open but
                ' leaves m_guardar as it was.
                If m_confirmar Then
                    Posicion = DevExpress.XtraEditors.XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", Windows.Forms.MessageBoxButtons.YesNoCancel, Windows.Forms.MessageBoxIcon.Information)
                    Select Case Posicion
                        Case Windows.Forms.DialogResult.Yes
                            Me.m_guardar = True
                        Case Windows.Forms.DialogResult.No
                            Me.m_guardar = False
                        Case Windows.Forms.DialogResult.Cancel
                            e.Cancel = True
                    End Select
                Else
                    Me.m_guardar = True
                End If
                If m_guardar Then
                    ' If the record save fails, the close is cancelled and no grid row is
                    ' processed.
                    If ACTUALIZAR_REGISTRO() = False Then
                        e.Cancel = True
                        Exit Sub
                    End If
                    ' The loop stops at RowCount - 2, so the last grid row is not processed. X is
                    ' passed as the row handle.
                    For X = 0 To GridViewSaldos.RowCount - 2
                        Dim TIPO_RECIBO As String = "Efectivo"
                        Dim SALDO As Double = GridViewSaldos.GetRowCellValue(X, "SALDO")
                        'Agregar Comprobante a la CTA CTE
                        If SALDO > 0.05 Then
                            ' A row balance above 0.05 is posted to CTACTE. The 0.05 margin
                            ' absorbs rounding leftovers, and the same margin is used in the
                            ' settled check below.
                            AgregarComprobanteCtaCte(X, txtNroMOV.Text, GridViewSaldos.GetRowCellValue(X, "ID_CTACTE"))
                            Threading.Thread.Sleep(500)
                        Else
                            If txtTE.Text = "Cliente" Then
                                If GridViewSaldos.GetRowCellValue(X, "CONCEPTO").ToString.StartsWith("ANC") Then
                                    '***********************************************************************************
                                    'CORRIJO EL HABER CUANDO QUEDA PARCIAL (ANTICIPOS)
                                    '***********************************************************************************
                                    Dim CTACTE_REF As String = DEVOLUCION_PRIMARIA("CTACTE", "REFERENCIA", "ID_CTACTE", GridViewSaldos.GetRowCellDisplayText(X, "CONCEPTO"), True)
                                    ' These chained lookups go from the row's CONCEPTO to a CTACTE
                                    ' id, and from there to the key that finds the original amount
                                    ' in [RECIBOS-SALDOS], which is quoted in the new CONCEPTO
                                    ' text.
                                    Dim CTACTE_NRO As String = DEVOLUCION_PRIMARIA("CTACTE", "ID_CTACTE", "REF_CTACTE", CTACTE_REF, False)
                                    Dim Concepto As String = "(Compensado Importe Original: $ " & FORMATO_IMPORTE(DEVOLUCION_PRIMARIA_SQL("Select CONTROL,SALDO from [RECIBOS-SALDOS] where CONTROL='" & Replace(CTACTE_NRO, "'", "''") & "'", "SALDO") & " )")
                                    ' The grid balance is subtracted as an absolute value. For
                                    ' example, HABER 1000 with a row SALDO of -300 leaves 700,
                                    ' which is not settled. A SALDO of -1000 leaves 0, so the row
                                    ' is marked SALDADO_B = 1.
                                    Dim IMPO As Double = DEVOLUCION_PRIMARIA("CTACTE", "ID_CTACTE", "HABER", CTACTE_REF, False)
                                    IMPO -= Math.Abs(CDbl(GridViewSaldos.GetRowCellValue(X, "SALDO")))
                                    ' A failed update ends the whole handler without setting
                                    ' e.Cancel, so the form still closes and the remaining rows
                                    ' are skipped.
                                    If EJECUTAR_SQL("update [CTACTE] set HABER=" & FORMATO_IMPORTE(IMPO.ToString) & ",CONCEPTO='" & Replace(Concepto, "'", "''") & "' where ID_CTACTE=" & CTACTE_REF) = False Then Exit Sub
                                    Threading.Thread.Sleep(1000)
                                    If IMPO <= 0 Then
                                        If EJECUTAR_SQL("update [CTACTE] set SALDADO_B=" & 1 & ",CONCEPTO='" & Replace(Concepto, "'", "''") & "' where ID_CTACTE=" & CTACTE_REF) = False Then Exit Sub
                                        Threading.Thread.Sleep(1000)
                                    End If
                                ElseIf (GridViewSaldos.GetRowCellDisplayText(X, "CONTROL").ToString.StartsWith("NCC") Or GridViewSaldos.GetRowCellDisplayText(X, "CONTROL").ToString.StartsWith("NCE") Or GridViewSaldos.GetRowCellDisplayText(X, "CONTROL").ToString.StartsWith("ACC")) Then
                                    ' Rows whose CONTROL starts with one of these prefixes are
                                    ' posted even when their balance is 0.05 or less.
                                    AgregarComprobanteCtaCte(X, txtNroMOV.Text, GridViewSaldos.GetRowCellValue(X, "ID_CTACTE"))
                                    Threading.Thread.Sleep(500)
                                End If
                            Else
                                If GridViewSaldos.GetRowCellValue(X, "CONCEPTO").ToString.StartsWith("ANP") Then
                                    '***********************************************************************************
                                    'CORRIJO EL DEBE CUANDO QUEDA PARCIAL (ANTICIPOS)
                                    '***********************************************************************************
                                    Dim CTACTE_REF As String = DEVOLUCION_PRIMARIA("CTACTE", "REFERENCIA", "ID_CTACTE", GridViewSaldos.GetRowCellDisplayText(X, "CONCEPTO"), True)
                                    Dim CTACTE_NRO As String = DEVOLUCION_PRIMARIA("CTACTE", "ID_CTACTE", "REF_CTACTE", CTACTE_REF, False)
                                    Dim Concepto As String = "(Compensado Importe Original: $ " & FORMATO_IMPORTE(DEVOLUCION_PRIMARIA_SQL("Select CONTROL,SALDO from [OP-SALDOS] where CONTROL='" & Replace(CTACTE_NRO, "'", "''") & "'", "SALDO") & " )")
                                    ' This mirrors the "Cliente" branch with DEBE and [OP-SALDOS].
                                    ' For example, DEBE 500 with a SALDO of 500 leaves 0, so the
                                    ' row is marked settled.
                                    Dim IMPO As Double = DEVOLUCION_PRIMARIA("CTACTE", "ID_CTACTE", "DEBE", CTACTE_REF, False)
                                    IMPO -= Math.Abs(CDbl(GridViewSaldos.GetRowCellValue(X, "SALDO")))
                                    If EJECUTAR_SQL("update [CTACTE] set DEBE=" & FORMATO_IMPORTE(IMPO.ToString) & ",CONCEPTO='" & Replace(Concepto, "'", "''") & "' where ID_CTACTE=" & CTACTE_REF) = False Then Exit Sub
                                    Threading.Thread.Sleep(1000)
                                    If IMPO <= 0 Then
                                        If EJECUTAR_SQL("update [CTACTE] set SALDADO_B=" & 1 & ",CONCEPTO='" & Replace(Concepto, "'", "''") & "' where ID_CTACTE=" & CTACTE_REF) = False Then Exit Sub
                                        Threading.Thread.Sleep(1000)
                                    End If
                                ElseIf (GridViewSaldos.GetRowCellDisplayText(X, "CONTROL").ToString.StartsWith("NCP") Or GridViewSaldos.GetRowCellDisplayText(X, "CONTROL").ToString.StartsWith("ACP")) Then
                                    ' Supplier rows with these CONTROL prefixes are posted
                                    ' whatever their balance.
                                    AgregarComprobanteCtaCte(X, txtNroMOV.Text, GridViewSaldos.GetRowCellValue(X, "ID_CTACTE"))
                                    Threading.Thread.Sleep(500)
                                End If
                            End If
                        End If
                        ' Only rows whose CONCEPTO starts with "ANC" skip the settled check. "ANP"
                        ' rows still go through it.
                        If GridViewSaldos.GetRowCellValue(X, "CONCEPTO").ToString.StartsWith("ANC") Then
                            Continue For
                        End If
                        ' Rows with an ID_CTACTE of 0 have no account reference, so no settled
                        ' check is done for them.
                        If GridViewSaldos.GetRowCellValue(X, "ID_CTACTE") <> 0 Then
                            'VERIFICO SI SE CANCELO LA REFERENCIA Y LO MARCO SALDADO
                            Dim SALDOX As Double = DEVOLVER_SALDO_CTACTE(GridLookUpEditENTIDADES.EditValue, DEVOLUCION_PRIMARIA("CTACTE", "ID_CTACTE", "CONTROL", GridViewSaldos.GetRowCellValue(X, "ID_CTACTE"), False), False)
                            ' A remaining balance from 0 to 0.05 inclusive counts as settled. For
                            ' example, 0.03 is marked, while -0.02 or 0.06 is not.
                            If SALDOX >= 0 And SALDOX <= 0.05 Then
                                If EJECUTAR_SQL("update [CTACTE] set SALDADO_B=1 where CONTROL='" & Replace(Convert.ToString(GridViewSaldos.GetRowCellValue(X, "CONTROL")), "'", "''") & "'") = False Then Exit Sub
                                Threading.Thread.Sleep(1000)
                            End If
                        End If
                    Next
                End If
            Else
                ' With no changes, the close is blocked unless m_cancelar is set, which CERRAR
                ' does. The pending rows are deleted either way.
                If Me.m_cancelar = False Then
                    e.Cancel = True
                End If
                If mbAddNewFlag Then
                    If ELIMINAR_REGISTRO_GENERAL("DELETE from [MI-SALDOS] where [NRO]='" & Replace(txtNroMOV.Text, "'", "''") & "'") = False Then Stop
                End If
            End If
        Else
            ' The pending rows are deleted by NRO, the same key AgregarItemSaldo inserted them
            ' under.
            If ELIMINAR_REGISTRO_GENERAL("DELETE from [MI-SALDOS] where [NRO]='" & Replace(txtNroMOV.Text, "'", "''") & "'") = False Then Stop
        End If
    End Sub

    Private Sub CERRAR()
        ' With m_cambios False, FormClosing takes the no-changes branch, and m_cancelar True lets
        ' the close go through there.
        Me.m_cambios = False
        Me.m_confirmar = False
        Me.m_guardar = False
        Me.m_cancelar = True
        Me.Close()
    End Sub
    Private Sub GUARDAR()
        ' m_cambios True with m_confirmar False skips the prompt and goes straight to the save
        ' path with m_guardar True.
        Me.m_cambios = True
        Me.m_confirmar = False
        Me.m_guardar = True
        Me.Close()
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Buttons are matched by their exact caption text, so renaming a caption breaks the
        ' dispatch.
        Select Case e.Button.Caption
            Case "(F11) Confirmar y Cerrar"
                GUARDAR()
            Case "(F12) Cancelar", "(F12) Salir"
                If mbAddNewFlag Then
                    ' The pending rows are deleted here before CERRAR. FormClosing deletes them
                    ' again in its no-changes branch, and that second delete simply finds nothing.
                    If ELIMINAR_REGISTRO_GENERAL("DELETE from [MI-SALDOS] where [NRO]='" & Replace(txtNroMOV.Text, "'", "''") & "'") = False Then Stop
                End If
                CERRAR()
        End Select
    End Sub

End Class
