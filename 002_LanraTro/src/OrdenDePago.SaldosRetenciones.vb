' Manages the balances grid (items being paid) and the values grid (means of payment) of a payment
' order, each backed by the [OP-SALDOS] and [OP-VALORES] tables. AgregarItemSaldo inserts a
' balance row, reloads the grid and calls ACTUALIZAR_SALDO, which sums the balances and subtracts
' the IIBB retention that CALCULO_RETENCIONES works out from [CP] taxed amounts and [RETENCIONES
' EMITIDAS]. Editor and key handlers limit which cells can be edited and which values rows can be
' deleted. The shared EnNegro flag picks the NP/OP reference prefix and the N_B column value.
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid

Partial Class OrdenDePago
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Inserts one [OP-SALDOS] row and then refreshes the balances table, the totals and the
    ''' account lookup, so callers get a consistent grid without reloading themselves. With
    ''' AplicarSaldos the reference comes from [CTACTE]; without it, detail and reference come from
    ''' the focused grid row.
    ''' </summary>
    Sub AgregarItemSaldo(ByVal AplicarSaldos As Boolean, _
                         ByVal NroOP As Integer, _
                         ByVal IdCtaCte As Integer, _
                         ByVal Saldo As Double, _
                         ByVal Concepto As String, _
                         Optional ByVal RefAn As String = "")
        'Concepto: Factura, Retencion, etc.
        GridViewSaldos.BeginDataUpdate()

        Dim Referencia As String
        Dim Detalle As String
        'Polaridad Negro Blanco
        ' 1: Negro
        ' 0: Blanco
        Dim nb As Integer

        If AplicarSaldos Then

            ' A non-empty RefAn overrides the IdCtaCte argument: the account id is looked up by
            ' that reference and the detail becomes the account's CONCEPTO instead of the Concepto
            ' argument.
            If RefAn <> "" Then
                'Se busca si existe anticipo
                Referencia = RefAn
                IdCtaCte = DEVOLUCION_PRIMARIA_SQL("Select ID_CTACTE,REFERENCIA from [CTACTE] WHERE REFERENCIA='" & Replace(RefAn, "'", "''") & "'", "ID_CTACTE")
                Detalle = DEVOLUCION_PRIMARIA_SQL("Select ID_CTACTE,CONCEPTO from [CTACTE] WHERE ID_CTACTE=" & IdCtaCte, "CONCEPTO")
            Else
                Referencia = DEVOLUCION_PRIMARIA_SQL("Select ID_CTACTE,REFERENCIA from [CTACTE] WHERE ID_CTACTE=" & IdCtaCte, "REFERENCIA")
                Detalle = Concepto
            End If

        Else
            ' The focused row supplies the detail; when its CONTROL is null a reference is built
            ' from the booklet and order numbers, e.g. booklet 3 and order 120 give "OP-X-3-120",
            ' or "NP-X-3-120" when EnNegro.
            Detalle = GridViewSaldos.GetFocusedRowCellValue("DETALLE")

            If IsDBNull(GridViewSaldos.GetFocusedRowCellValue("CONTROL")) Then

                If EnNegro Then
                    Referencia = "NP-X-" & txtNroTalonario.Text & "-" & txtNroOP.Text
                Else
                    Referencia = "OP-X-" & txtNroTalonario.Text & "-" & txtNroOP.Text
                End If


            Else
                Referencia = GridViewSaldos.GetFocusedRowCellValue("CONTROL")
            End If

        End If

        ' N_B stores the same EnNegro polarity as the NP/OP prefix: 1 for black, 0 for white.
        If EnNegro Then
            nb = 1
        Else
            nb = 0
        End If
        Try
            ' A False result from EJECUTAR_SQL is turned into an exception so both failure kinds
            ' reach the same handler.
            If Not EJECUTAR_SQL("insert into [OP-SALDOS] (NRO_OP,ID_CTACTE,SALDO,CONCEPTO,DETALLE,CONTROL,N_B) values (" & NroOP & "," & IdCtaCte & "," & FORMATO_IMPORTE(Saldo) & ",'" & Replace(Concepto, "'", "''") & "','" & Replace(Detalle, "'", "''") & "','" & Replace(Referencia, "'", "''") & "'," & nb & ")") Then Throw New Exception("EJECUTAR_SQL devolvió False")
        Catch ex As Exception
            ' The data update opened at the start must be closed before rethrowing, or the grid
            ' stays frozen.
            GridViewSaldos.EndDataUpdate()
            Throw New Exception("AgregarItemSaldo Insert error: " & ex.ToString)
        End Try

        GridViewSaldos.EndDataUpdate() 'End Update
        ' Reloading happens only after EndDataUpdate, and ACTUALIZAR_SALDO reads the reloaded
        ' tblSaldos rows.
        CreateDataTableSALDOS(True)
        ACTUALIZAR_SALDO()
        RepositoryItemGridLookUpEditCTACTE.DataSource = CreateDataTableCTACTE(True) 'Se actualiza el DataSource para que cargue el concepto de NC, ND, FACTURA si hay una devolución de dinero
    End Sub


    ''' <summary>
    ''' Once RowCount - 1 &gt; 0 (two or more rows) the entity cannot be changed; with one row, 0
    ''' &gt; 0 is false and it stays enabled.
    ''' </summary>
    Private Sub GridLookUpEditENTIDADES_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLookUpEditENTIDADES.GotFocus
        If GridViewSaldos.RowCount - 1 > 0 Then GridLookUpEditENTIDADES.Enabled = False
    End Sub

    Private Sub GridViewSaldos_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridViewSaldos.RowCellStyle

    End Sub

    Private Sub GridViewSaldos_ShowingEditor(ByVal sender As Object, ByVal e As CancelEventArgs) Handles GridViewSaldos.ShowingEditor

        ' Existing rows only allow the columns captioned "Importe" and "Detalle"; the new-item row
        ' allows any column.
        If Not GridViewSaldos.IsNewItemRow(GridViewSaldos.FocusedRowHandle) Then
            If GridViewSaldos.FocusedColumn.Caption <> "Importe" And GridViewSaldos.FocusedColumn.Caption <> "Detalle" Then
                e.Cancel = True
                Exit Sub
            End If
        End If

        ' An empty SALDO text leaves editing allowed and also avoids converting "" to Double
        ' below.
        If GridViewSaldos.GetFocusedRowCellDisplayText("SALDO") = "" Then Exit Sub

        ' The display text is converted implicitly to Double, so "-150,00" gives -150 and the edit
        ' is cancelled.
        Dim vsaldo As Double = GridViewSaldos.GetFocusedRowCellDisplayText("SALDO")
        'La ultima fila es la fila nueva que se va editar
        If vsaldo < 0 Then e.Cancel = True 'Si el saldo es negativo, no se puede editar

    End Sub

    ''' <summary>
    ''' Deletes balances first and values second for the current order; a failed delete stops the
    ''' sequence, so totals are not recomputed and, if the balances delete fails, values are left
    ''' untouched.
    ''' </summary>
    Private Sub BORRAR_GRILLAS()
        'Se borran las grillas
        If Not EJECUTAR_SQL("Delete from [OP-SALDOS] where NRO_OP=" & txtNroOP.Text) Then Exit Sub 'Saldos
        CreateDataTableSALDOS(True)

        If Not EJECUTAR_SQL("Delete from [OP-VALORES] where NRO_OP=" & txtNroOP.Text) Then Exit Sub 'Valores
        CreateDataTableVALORES(True)

        ACTUALIZAR_SALDO()
        ACTUALIZAR_SALDO_VALORES()
    End Sub

    Private Sub GridViewValores_ShowingEditor(ByVal sender As Object, ByVal e As CancelEventArgs) Handles GridViewValores.ShowingEditor
        ' Discards any pending edit in the balances grid before an editor opens in the values
        ' grid; only the new-item row of values can then be edited.
        GridViewSaldos.CancelUpdateCurrentRow()
        If Not GridViewValores.IsNewItemRow(GridViewValores.FocusedRowHandle) Then e.Cancel = True
    End Sub

    Private Sub txtLETRA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtLETRA.MouseDown

    End Sub

    Private Sub btnComponerObservaciones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnComponerObservaciones.Click
        COMPONER_OBSERVACIONES()
        ' Text over 4000 characters is cut to 3990, and text of exactly 4000 is kept whole.
        If Len(ObservacionesOP) > 4000 Then ObservacionesOP = ObservacionesOP.Substring(0, 3990)
        ' ObservacionesOP is the shared field COMPONER_OBSERVACIONES fills; it is shown only after
        ' the length limit is applied.
        txtObservaciones.Text = ObservacionesOP
    End Sub

    ''' <summary>
    ''' Builds the text from both grids: one line per values row with its description and amount in
    ''' N2 format, then one line per balances row with its concept.
    ''' </summary>
    Private Sub COMPONER_OBSERVACIONES()
        ObservacionesOP = "Se paga conforme el importe detallado de la siguiente manera: " & vbCr & vbCr
        ' With 4 values rows, rows 0 to 2 are listed and the last row is left out.
        For Filas As Integer = 0 To GridViewValores.RowCount - 2 '-1 por la fila de totales y -1 por ser resta en la sumatoria
            ObservacionesOP = ObservacionesOP & GridViewValores.GetRowCellValue(Filas, "DESCRIPCION") & " , por $ " & Format(GridViewValores.GetRowCellValue(Filas, "IMPORTE"), "N2") & Chr(13)
        Next
        ObservacionesOP = ObservacionesOP & vbCr & vbCr & "Para afectar el cobro de los siguientes comprobantes:" & vbCr
        For Fila As Integer = 0 To GridViewSaldos.RowCount - 1 '-1 por ser resta en la sumatoria
            ObservacionesOP = ObservacionesOP & GridViewSaldos.GetRowCellValue(Fila, "CONCEPTO") & Chr(13)
        Next
    End Sub

    ''' <summary>
    ''' Scans values rows from last to first, counting own cheques with the same bank and deferred
    ''' flag, and stops at the row holding NroCheque; the count therefore covers that row plus
    ''' matching rows after it.
    ''' </summary>
    Function CONTROL_CHEQUERAS(ByVal IdBP As String, ByVal NroCheque As String, ByVal Diferido As String) As Boolean
        Dim Contador As Integer = 0
        For Filas As Integer = GridViewValores.RowCount - 1 To 0 Step -1
            If GridViewValores.GetRowCellDisplayText(Filas, "ID_TPE") = "Cheque Propio" Then
                If GridViewValores.GetRowCellDisplayText(Filas, "ID_BP") = IdBP And GridViewValores.GetRowCellDisplayText(Filas, "CHQ_DIFERIDO_B") = Diferido Then
                    Contador = Contador + 1
                    If GridViewValores.GetRowCellDisplayText(Filas, "CHQ_NRO") = NroCheque Then Exit For
                End If
            End If
        Next
        ' Example: matching rows at 1 (cheque 100) and 3 (cheque 101); asking for 100 counts rows
        ' 3 and 1, gives 2 and returns False; asking for 101 stops at row 3 with 1 and returns
        ' True. If NroCheque is not found, every matching row is counted.
        If Contador > 1 Then Return False Else Return True
    End Function

    Private Sub GridControlVALORES_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridControlVALORES.KeyDown
        ' Deletion is handled only while mbAddNewFlag is set.
        If mbAddNewFlag Then
            Select Case e.KeyCode
                Case Keys.Delete
                    Dim FilaVacia As Integer = 0
                    Dim i As Integer = 0

                    If GridViewValores.GetRowCellDisplayText(GridViewValores.FocusedRowHandle, "ID_TPE") = "Cheque Propio" Then
                        If Not GridViewValores.IsNewItemRow(GridViewValores.FocusedRowHandle) Then
                            ' An own cheque is blocked from deletion when CONTROL_CHEQUERAS finds
                            ' matching own cheques after it in the grid.
                            If Not CONTROL_CHEQUERAS(GridViewValores.GetRowCellDisplayText(GridViewValores.FocusedRowHandle, "ID_BP"), GridViewValores.GetRowCellDisplayText(GridViewValores.FocusedRowHandle, "CHQ_NRO"), GridViewValores.GetRowCellDisplayText(GridViewValores.FocusedRowHandle, "CHQ_DIFERIDO_B")) Then
                                XtraMessageBox.Show("El cheque propio seleccionado no se puede eliminar, existe un cheque con numeración mayor asignada a esta orden.", "Eliminación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                Exit Sub
                            End If
                        End If
                    End If

                    If XtraMessageBox.Show("Desea eliminar el tipo de pago seleccionado ?", "Eliminación", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.OK Then Exit Sub

                    ' After confirming, only persisted rows are deleted, by ID_RV; on the new-item
                    ' row the confirmation leads to no change. A failed database delete leaves the
                    ' grid row in place.
                    If Not GridViewValores.IsNewItemRow(GridViewValores.FocusedRowHandle) Then
                        If ELIMINAR_REGISTRO_GENERAL("DELETE from [OP-VALORES] where [ID_RV]=" & GridViewValores.GetRowCellValue(GridViewValores.FocusedRowHandle, "ID_RV")) Then
                            GridViewValores.DeleteRow(GridViewValores.FocusedRowHandle)
                            GridViewValores.LayoutChanged()
                            CreateDataTableVALORES(True)
                            ACTUALIZAR_SALDO_VALORES()
                            Exit Sub
                        End If
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' True when at least one retention of the given type exists for the entity currently shown in
    ''' GridLookUpEditENTIDADES and the given reference.
    ''' </summary>
    Private Function RETENCION_EMITIDA(ByVal Referencia As String, ByVal Tipo As String) As Boolean
        ' B para Ingresos Brutos, G para Ganancias, S para IVA
        Return CANTIDAD_REGISTROS("Select BENEFICIARIO,REFERENCIA,TIPO from [RETENCIONES EMITIDAS] where TIPO='" & Replace(Tipo, "'", "''") & "' AND BENEFICIARIO='" & Replace(GridLookUpEditENTIDADES.Text, "'", "''") & "' AND REFERENCIA='" & Replace(Referencia, "'", "''") & "'") > 0
    End Function

    ''' <summary>
    ''' Sums SALDO over all balances rows and sets AplicarRetencion when any row lacks an emitted
    ''' "B" retention, then writes the total minus the IIBB retention into txtTotalSaldos.
    ''' </summary>
    Sub ACTUALIZAR_SALDO()
        Dim TotalSaldos As Double = 0.0
        Dim Gastos As Double = 0.0
        Dim Importe As Double = 0.0

        Try
            AplicarRetencion = False
            If tblSaldos.Rows.Count - 1 >= 0 Then
                For Fila As Integer = 0 To tblSaldos.Rows.Count - 1 '-1 por la ultima fila que queda vacía
                    TotalSaldos += GridViewSaldos.GetDataRow(Fila)("SALDO")
                    If Not RETENCION_EMITIDA(GridViewSaldos.GetDataRow(Fila)("CONTROL"), "B") Then AplicarRetencion = True
                Next
            Else
                txtRetIIBB.Text = "0,00"
            End If


            'Chequeo para ver si el coeficiente para retener IIBB es (-1) la calculo o es 0 para no hacerlo
            If Not lblRetIIBB.Visible Then
                txtRetIIBB.Text = "0,00"
            Else
                ' Only the "P" case recalculates; with the label visible and another value,
                ' txtRetIIBB keeps whatever it already held.
                If KRN_PadronWeb.RetieneIB = "P" Then
                    CALCULO_RETENCIONES()
                End If
            End If

            ' The retention text is converted implicitly: balances 1000 and 500 with retention
            ' "45" give 1455.
            txtTotalSaldos.Text = TotalSaldos - txtRetIIBB.Text
        Catch ex As Exception
            Throw New Exception("Actualizar Saldo error: " & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Adds the retention for each FC, ND or NC balance row whose taxed amount in [CP] is at least
    ''' 400 in absolute value and that has no emitted "B" retention, and stores the absolute sum in
    ''' txtRetIIBB.
    ''' </summary>
    Private Sub CALCULO_RETENCIONES()
        Dim Tipo2 As String
        Dim Monto As Double = 0
        If tblSaldos.Rows.Count - 1 >= 0 Then
            For Fila As Integer = 0 To tblSaldos.Rows.Count - 1 '-1 por la ultima fila que queda vacía
                Tipo2 = GridViewSaldos.GetDataRow(Fila)("CONTROL")
                ' CONTROL must have at least two characters for Substring(0, 2); references built
                ' as "OP-X-..." or "NP-X-..." yield "OP" or "NP" and are skipped.
                Dim CodTipo As String = Tipo2.Substring(0, 2)
                Select Case CodTipo
                    Case "FC", "ND", "NC"
                        ' GRAVADO is compared by absolute value, so an NC with -500 qualifies
                        ' while an FC with 300 does not.
                        If Math.Abs(CDbl(DEVOLUCION_PRIMARIA_SQL("Select REFERENCIA,GRAVADO from [CP] where REFERENCIA='" & Replace(GridViewSaldos.GetDataRow(Fila)("CONTROL"), "'", "''") & "'", "GRAVADO"))) >= 400 AndAlso Not RETENCION_EMITIDA(GridViewSaldos.GetDataRow(Fila)("CONTROL"), "B") Then ' Calcula retencion si corresponde
                            Monto += KRN_PadronWeb.DEVOLVER_RETENCION(GridViewSaldos.GetDataRow(Fila)("CONTROL"), KRN_PadronWeb.CoefRetIB)
                        End If
                End Select
            Next
        End If
        ' A negative sum of -20 is shown as 20.
        txtRetIIBB.Text = Math.Abs(Monto)
    End Sub

    ''' <summary>
    ''' Performs the same computation as CALCULO_RETENCIONES, with the same "B" check and CoefRetIB
    ''' coefficient, writing to the same txtRetIIBB box.
    ''' </summary>
    Private Sub CALCULO_RETENCIONES_GANANCIAS()
        Dim Tipo2 As String
        Dim Monto As Double = 0
        If tblSaldos.Rows.Count - 1 >= 0 Then
            For Fila As Integer = 0 To tblSaldos.Rows.Count - 1 '-1 por la ultima fila que queda vacía
                Tipo2 = GridViewSaldos.GetDataRow(Fila)("CONTROL")
                Dim CodTipo As String = Tipo2.Substring(0, 2)
                Select Case CodTipo
                    Case "FC", "ND", "NC"
                        If Math.Abs(CDbl(DEVOLUCION_PRIMARIA_SQL("Select REFERENCIA,GRAVADO from [CP] where REFERENCIA='" & Replace(GridViewSaldos.GetDataRow(Fila)("CONTROL"), "'", "''") & "'", "GRAVADO"))) >= 400 AndAlso Not RETENCION_EMITIDA(GridViewSaldos.GetDataRow(Fila)("CONTROL"), "B") Then ' Calcula retencion si corresponde
                            Monto += KRN_PadronWeb.DEVOLVER_RETENCION(GridViewSaldos.GetDataRow(Fila)("CONTROL"), KRN_PadronWeb.CoefRetIB)
                        End If
                End Select
            Next
        End If
        txtRetIIBB.Text = Math.Abs(Monto)
    End Sub

End Class
