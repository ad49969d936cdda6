' Works out the VAT totals of the voucher open in this form from its stored item lines, split by
' rate (21, 10.5, 27 and other), and writes them to shared fields of
' USR_VariablesGlobalesProyecto. The letter in txtLETRA picks the method: A and M apply each rate
' to the summed line totals, B sums each line's IVA times quantity, and C leaves everything at
' zero. The rate totals are then rescaled by the form's gravado, subtotal and exento boxes,
' summed, and divided into "Electronico" values. Last, the IVA lookup is set to the tax-rate row
' of the single rate in use, or to TI '99' when more than one is in use.
Partial Public Class ComprobantesItem
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Declaraciones"
#End Region

#Region "CALCULAR_IVAS_COMPROBANTE"
    ''' <summary>
    ''' Zeroing first means a letter matching no case leaves every total at zero.
    ''' </summary>
    Public Sub CALCULAR_IVAS_COMPROBANTE()
        USR_VariablesGlobalesProyecto.TotalIva21 = 0
        USR_VariablesGlobalesProyecto.TotalIva105 = 0
        USR_VariablesGlobalesProyecto.TotalIva27 = 0
        USR_VariablesGlobalesProyecto.TotalIvaOtros = 0

        Select Case txtLETRA.Text
            Case "A", "M"
                ' Item lines are chosen by Me.IdNexoItemLocal, and each rate's tax is rounded to
                ' cents and made positive by Math.Abs, so a negative line sum still gives a
                ' positive tax.
                USR_VariablesGlobalesProyecto.TotalIva21 = Math.Abs(Math.Round(SUMAR_SQL("Select sum(TOTAL) from [CP ITEMS] where ID_CP=" & Me.IdNexoItemLocal & " AND PORC_IVA=21") * 0.21, 2))
                USR_VariablesGlobalesProyecto.TotalIva105 = Math.Abs(Math.Round(SUMAR_SQL("Select sum(TOTAL) from [CP ITEMS] where ID_CP=" & Me.IdNexoItemLocal & " AND PORC_IVA=10.5") * 0.105, 2))
                USR_VariablesGlobalesProyecto.TotalIva27 = Math.Abs(Math.Round(SUMAR_SQL("Select sum(TOTAL) from [CP ITEMS] where ID_CP=" & Me.IdNexoItemLocal & " AND PORC_IVA=27") * 0.27, 2))
                USR_VariablesGlobalesProyecto.TotalIvaOtros = 0
            Case "B" 'el tema es que esta en los iva internos de la linea
                ' Here the tax comes from each line's stored IVA times CANTIDAD rather than from
                ' the rate. Only this letter fills TotalIvaOtros, from lines whose PORC_IVA is
                ' none of the three standard rates.
                USR_VariablesGlobalesProyecto.TotalIva21 = Math.Abs(Math.Round(SUMAR_SQL("Select sum(IVA*CANTIDAD) from [CP ITEMS] where ID_CP=" & Me.IdNexoItemLocal & " AND PORC_IVA=21"), 2))
                USR_VariablesGlobalesProyecto.TotalIva105 = Math.Abs(Math.Round(SUMAR_SQL("Select sum(IVA*CANTIDAD) from [CP ITEMS] where ID_CP=" & Me.IdNexoItemLocal & " AND PORC_IVA=10.5"), 2))
                USR_VariablesGlobalesProyecto.TotalIva27 = Math.Abs(Math.Round(SUMAR_SQL("Select sum(IVA*CANTIDAD) from [CP ITEMS] where ID_CP=" & Me.IdNexoItemLocal & " AND PORC_IVA=27"), 2))
                USR_VariablesGlobalesProyecto.TotalIvaOtros = Math.Abs(Math.Round(SUMAR_SQL("Select sum(IVA*CANTIDAD) from [CP ITEMS] where ID_CP=" & Me.IdNexoItemLocal & " AND (PORC_IVA <> 27 AND PORC_IVA <> 21 AND PORC_IVA <> 10.5)"), 2))
            Case "C"
                USR_VariablesGlobalesProyecto.TotalIva21 = 0
                USR_VariablesGlobalesProyecto.TotalIva105 = 0
                USR_VariablesGlobalesProyecto.TotalIva27 = 0
                USR_VariablesGlobalesProyecto.TotalIvaOtros = 0
        End Select

        If USR_VariablesGlobalesProyecto.TotalIva21 <> 0 Then
            ' Recovers the taxed base from the tax, rescales it by txtGravado over (txtSubtotal
            ' minus txtExento), and reapplies the rate; the text boxes are converted to numbers
            ' implicitly. Example: a tax of 21 gives a base of 100, and with subtotal 200, exento
            ' 50 and gravado 120 the result is 100 / 150 * 120 * 0.21 = 16.8. This result is not
            ' rounded, and TotalIvaOtros is never rescaled.
            USR_VariablesGlobalesProyecto.TotalIva21 = (USR_VariablesGlobalesProyecto.TotalIva21 / 0.21) / (Me.txtSubtotal.Text - Me.txtExento.Text) * Me.txtGravado.Text * 0.21
        End If
        If USR_VariablesGlobalesProyecto.TotalIva105 <> 0 Then
            USR_VariablesGlobalesProyecto.TotalIva105 = (USR_VariablesGlobalesProyecto.TotalIva105 / 0.105) / (Me.txtSubtotal.Text - Me.txtExento.Text) * Me.txtGravado.Text * 0.105
        End If
        If USR_VariablesGlobalesProyecto.TotalIva27 <> 0 Then
            USR_VariablesGlobalesProyecto.TotalIva27 = (USR_VariablesGlobalesProyecto.TotalIva27 / 0.27) / (Me.txtSubtotal.Text - Me.txtExento.Text) * Me.txtGravado.Text * 0.27
        End If

        ' Rounding happens only after the sum, so unrounded rate totals feed this figure.
        USR_VariablesGlobalesProyecto.TotalIvaComprobante = Math.Round(USR_VariablesGlobalesProyecto.TotalIva21 + USR_VariablesGlobalesProyecto.TotalIva105 + USR_VariablesGlobalesProyecto.TotalIva27 + USR_VariablesGlobalesProyecto.TotalIvaOtros, 2)

        ' Each rate total is divided by one plus its rate, so 16.8 / 1.21 rounds to 13.88.
        ' TotalIvaOtros has no electronic counterpart and stays out of the electronic sum.
        USR_VariablesGlobalesProyecto.TotalIva21Electronico = Math.Round(USR_VariablesGlobalesProyecto.TotalIva21 / 1.21, 2)
        USR_VariablesGlobalesProyecto.TotalIva105Electronico = Math.Round(USR_VariablesGlobalesProyecto.TotalIva105 / 1.105, 2)
        USR_VariablesGlobalesProyecto.TotalIva27Electronico = Math.Round(USR_VariablesGlobalesProyecto.TotalIva27 / 1.27, 2)
        USR_VariablesGlobalesProyecto.TotalIvaComprobanteElectronico = Math.Round(USR_VariablesGlobalesProyecto.TotalIva21Electronico + USR_VariablesGlobalesProyecto.TotalIva105Electronico + USR_VariablesGlobalesProyecto.TotalIva27Electronico, 2)
        ' When the total box is empty, the electronic gravado keeps its earlier value.
        If Me.txtTotal.Text <> "" Then USR_VariablesGlobalesProyecto.TotalGravadoElectronico = Math.Round(Me.txtTotal.Text - USR_VariablesGlobalesProyecto.TotalIvaComprobanteElectronico, 2)

        Dim EXISTE_21 As Boolean
        Dim EXISTE_105 As Boolean
        Dim EXISTE_27 As Boolean
        Dim EXISTE_OTROS As Boolean
        If USR_VariablesGlobalesProyecto.TotalIva21 <> 0 Then
            EXISTE_21 = True
        End If
        If USR_VariablesGlobalesProyecto.TotalIva105 <> 0 Then
            EXISTE_105 = True
        End If
        If USR_VariablesGlobalesProyecto.TotalIva27 <> 0 Then
            EXISTE_27 = True
        End If
        If USR_VariablesGlobalesProyecto.TotalIvaOtros <> 0 Then
            EXISTE_OTROS = True
        End If

        ' Any two nonzero rate groups select the TI '99' row.
        If (EXISTE_21 And EXISTE_105) Or (EXISTE_105 And EXISTE_27) Or (EXISTE_21 And EXISTE_27) Or (EXISTE_21 And EXISTE_OTROS) Or (EXISTE_105 And EXISTE_OTROS) Or (EXISTE_27 And EXISTE_OTROS) Then
            Me.GridLookUpEditIVA.Text = DEVOLUCION_PRIMARIA_SQL("select * from [TASAS IVA] WHERE TI='99'", "ID_TI")
        Else
            ' Here at most one group is nonzero, so at most one of these assignments runs; with
            ' none, the lookup text stays as it was.
            If USR_VariablesGlobalesProyecto.TotalIva21 <> 0 Then
                Me.GridLookUpEditIVA.Text = DEVOLUCION_PRIMARIA_SQL("select * from [TASAS IVA] WHERE TI='21'", "ID_TI")
            End If

            If USR_VariablesGlobalesProyecto.TotalIva105 <> 0 Then
                Me.GridLookUpEditIVA.Text = DEVOLUCION_PRIMARIA_SQL("select * from [TASAS IVA] WHERE TI='10.5'", "ID_TI")
            End If
            If USR_VariablesGlobalesProyecto.TotalIva27 <> 0 Then
                Me.GridLookUpEditIVA.Text = DEVOLUCION_PRIMARIA_SQL("select * from [TASAS IVA] WHERE TI='27'", "ID_TI")
            End If
            If USR_VariablesGlobalesProyecto.TotalIvaOtros <> 0 Then
                Me.GridLookUpEditIVA.Text = DEVOLUCION_PRIMARIA_SQL("select * from [TASAS IVA] WHERE TI='99'", "ID_TI")
            End If

        End If
    End Sub
#End Region

End Class
