' Manages the VAT rate selector, the VAT amount and the imputation mode on the voucher item form.
' HABILITAR_IVA sets the default rate from the voucher letter. For suppliers, the rate selector is
' kept enabled only while some item row uses the same rate. ACTUALIZAR_IVA derives the VAT amount
' from the taxable amount and the rate, with rate "99" handed to CALCULO_IVAS. Shared fields such
' as IvaViejo, IvaNuevo, Iva and ActualizarImportes carry values between the handlers.
Partial Public Class ComprobantesItem
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' For suppliers, enables the discount, bonus and exempt fields, unless the rate is "99", which
    ''' leaves them as they are.
    ''' </summary>
    Private Sub CONTROL_DESCUENTO_COMPRAS()
        If EsProveedor Then
            If GridLookUpEditIVA.Text = "99" Then Exit Sub
            CheckEditDESCUENTO.Enabled = True
            txtBonificacion.Enabled = True
            txtExento.Enabled = True
        End If
    End Sub

    Private Sub txtIVA_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIVA.GotFocus
        txtIVA.SelectAll()
        ' Keeps the value on entry in IvaViejo before any edit.
        IvaViejo = txtIVA.Text
    End Sub
    Private Sub txtIVA_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIVA.EditValueChanged
        If txtIVA.Text = "" Then Exit Sub
        ' Empty text is skipped, so IvaNuevo keeps the last non-empty value.
        IvaNuevo = txtIVA.Text
    End Sub
    Private Sub txtIVA_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIVA.LostFocus
        If txtIVA.Text = "" Then Exit Sub
        If EsProveedor Then
            ' VAT is recalculated first, so ACTUALIZAR_IMPORTES runs after the new VAT is in
            ' place.
            Call ACTUALIZAR_IVA()
            Call ACTUALIZAR_IMPORTES()
        End If
    End Sub
    Private Sub ACTUALIZAR_IVA()
        ' Acts only while a new record is being added.
        If Not mbAddNewFlag Then Exit Sub
        ' Needs a rate whose value does not start with "[" and RowCount - 1 > 0, which means at
        ' least two grid rows; otherwise VAT is reset to "0,00".
        If GridLookUpEditIVA.Text <> "" AndAlso Not IsNothing(GridLookUpEditIVA.EditValue) AndAlso Not GridLookUpEditIVA.EditValue.ToString.StartsWith("[") AndAlso GridViewITEMS.RowCount - 1 > 0 Then
            Iva = GridLookUpEditIVA.Text
            ActualizarImportes = False
            If EsProveedor Then
                If GridLookUpEditIVA.Text = "99" Then
                    IvaCalculo = CALCULO_IVAS()
                Else
                    ' Example: taxable 1000 at rate 21 gives 1000 * (21 / 100) = 210.
                    IvaCalculo = txtGravado.Text * (GridLookUpEditIVA.Text / 100)
                End If
                ' Unchecked means the computed value always overwrites the box. Checked keeps a
                ' typed VAT unless it is larger than the computed one: a typed 250 against 210
                ' becomes 210, while a typed 200 stays.
                If CheckIva.CheckState = 0 Then
                    txtIVA.Text = IvaCalculo
                Else
                    If CDbl(txtIVA.Text) > CDbl(IvaCalculo) Then txtIVA.Text = IvaCalculo
                End If
                ActualizarImportes = True
            Else
                If GridLookUpEditIVA.Text = "99" Then
                    txtIVA.Text = CALCULO_IVAS()
                Else
                    Iva = GridLookUpEditIVA.Text
                    ActualizarImportes = False
                    ' For customers with letter "B", txtIVA is left unchanged.
                    If txtLETRA.Text = "B" Then
                    Else
                        txtIVA.Text = txtGravado.Text * (GridLookUpEditIVA.Text / 100)
                    End If
                End If
                ActualizarImportes = True
            End If
        Else
            txtIVA.Text = "0,00"
        End If
    End Sub
    Private Sub HABILITAR_IVA()
        ' The selector starts disabled; only the "A"/"M" branch can enable it again.
        GridLookUpEditIVA.Enabled = False
        If EnNegro Then
            ' EnNegro forces the rate row whose TI is '0' and skips the letter rules.
            GridLookUpEditIVA.Text = DEVOLUCION_PRIMARIA_SQL("select * from [TASAS IVA] WHERE TI='0'", "ID_TI")
            Exit Sub
        End If
        Select Case txtLETRA.Text
            Case "A", "M"
                GridLookUpEditIVA.Text = DEVOLUCION_PRIMARIA_SQL("select * from [TASAS IVA] WHERE TI='21'", "ID_TI")
                If EsProveedor Then
                    Dim TasaEnUso As Boolean = False
                    ' Enables the selector only if an item row already has PORC_IVA equal to the
                    ' default rate, for example an item at 21 against the default 21.
                    For I As Integer = 0 To GridViewITEMS.RowCount - 1
                        If Not IsNothing(GridViewITEMS.GetRowCellValue(I, "PORC_IVA")) Then
                            If CDbl(GridViewITEMS.GetRowCellValue(I, "PORC_IVA")) = CDbl(GridLookUpEditIVA.Text) Then TasaEnUso = True : Exit For
                        End If
                    Next
                    GridLookUpEditIVA.Enabled = TasaEnUso
                Else
                    If GridLookUpEditIVA.Text <> "99" Then GridLookUpEditIVA.Enabled = True
                End If
            Case "B", "X", "C"
                GridLookUpEditIVA.Text = DEVOLUCION_PRIMARIA_SQL("select * from [TASAS IVA] WHERE TI='0'", "ID_TI")
        End Select
    End Sub
    Private Sub GridLookUpEditIVA_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLookUpEditIVA.EditValueChanged
        If EsProveedor Then
            Dim TI As String = GridLookUpEditIVA.Text
            If TI.StartsWith("[") Then Exit Sub
            If GridLookUpEditIVA.Text = "99" Then
                ' With rate 99 the check is cleared and locked, so ACTUALIZAR_IVA always writes
                ' the CALCULO_IVAS result.
                CheckIva.CheckState = CheckState.Unchecked
                CheckIva.Enabled = False
            Else
                Dim TasaEnUso As Boolean = False
                For I As Integer = 0 To GridViewITEMS.RowCount - 1
                    If Not IsNothing(GridViewITEMS.GetRowCellValue(I, "PORC_IVA")) Then
                        If CDbl(GridViewITEMS.GetRowCellValue(I, "PORC_IVA")) = CDbl(GridLookUpEditIVA.Text) Then TasaEnUso = True : Exit For
                    End If
                Next
                If TasaEnUso Then
                    GridLookUpEditIVA.Enabled = True
                Else
                    ' If no item uses the chosen rate, the selector is locked and its text is
                    ' looked up again by the formatted rate, with quotes doubled for the SQL
                    ' literal.
                    GridLookUpEditIVA.Enabled = False
                    GridLookUpEditIVA.Text = DEVOLUCION_PRIMARIA_SQL("select * from [TASAS IVA] WHERE TI='" & Replace(FORMATO_IMPORTE(TI), "'", "''") & "'", "ID_TI")
                End If
            End If
        End If
    End Sub
    Private Sub txtFechaVencimiento_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFechaVencimiento.LostFocus
        If Not mbAddNewFlag Then Exit Sub
        If txtFechaComprobante.Text = "" Or txtFechaVencimiento.Text = "" Then Exit Sub
        ' Equal dates select index 0 while mbFacManual is forced true, and its previous value is
        ' restored afterward; different dates select index 1.
        If CDate(txtFechaComprobante.Text) = CDate(txtFechaVencimiento.Text) Then
            Dim BL_FAC As Boolean = mbFacManual
            mbFacManual = True
            RadioGroupFormaImputacion.SelectedIndex = 0
            mbFacManual = BL_FAC
        Else
            RadioGroupFormaImputacion.SelectedIndex = 1
        End If
    End Sub
End Class
