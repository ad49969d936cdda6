' Works out the IVA amount for the item being added, sums the TOTAL column of the items grid, and
' picks the default IVA rate for the voucher letter. HABILITAR_IVA fills GridLookUpEditIVA from
' [TASAS IVA] and sets whether it can be edited. ACTUALIZAR_IVA then reads that rate to write
' txtIVA.
Imports DevExpress.XtraEditors.Repository
Imports LanraTro.USR_SQL
Partial Public Class ComprobantesConcepto
    Inherits DevExpress.XtraEditors.XtraForm

#Region "DECLARACION VARIABLES"

#End Region

#Region "IVA"
    Private Sub ACTUALIZAR_IVA()
        If mbAddNewFlag = False Then
            Exit Sub
        End If

        ' Needs a rate not starting with "[", a non-empty rate text and at least two grid rows;
        ' otherwise IVA becomes "0,00". Example: gravado 1000 at rate 21 gives 210.
        If Not Convert.ToString(GridLookUpEditIVA.EditValue).StartsWith("[") And GridViewITEMS.RowCount - 1 > 0 And Not GridLookUpEditIVA.Text = "" Then
            Iva = GridLookUpEditIVA.Text
            ' ActualizarImportes stays False while txtIVA is written and returns to True
            ' afterwards.
            ActualizarImportes = False
            If EsProveedor Then
                IvaCalculo = CType(txtGravado.Text, Double) * (GridLookUpEditIVA.Text / 100)

                ' When CheckIva is checked, a hand-entered IVA is only lowered to the computed
                ' amount, never raised. With 210 computed, 250 becomes 210 and 200 is kept.
                If CheckIva.CheckState = CheckState.Unchecked Then

                    txtIVA.Text = IvaCalculo

                ElseIf CType(txtIVA.Text, Double) > CType(IvaCalculo, Double) Then
                    txtIVA.Text = IvaCalculo
                End If
                ActualizarImportes = True
            Else

                Iva = GridLookUpEditIVA.Text
                ActualizarImportes = False
                txtIVA.Text = CType(txtGravado.Text, Double) * (GridLookUpEditIVA.Text / 100)
                ActualizarImportes = True
            End If
        Else
            txtIVA.Text = "0,00"
        End If
    End Sub

    Public Function CALCULO_IVAS() As Double
        Dim Total As Double
        Total = 0
        ' An empty grid returns 0.
        For Fila As Int32 = 0 To GridViewITEMS.RowCount - 1
            Total = Total + CType(GridViewITEMS.GetRowCellValue(Fila, "TOTAL"), Double)
        Next
        Return Total
    End Function
    Private Sub HABILITAR_IVA()
        ' The rate box starts disabled, and only the A/M branch can re-enable it.
        GridLookUpEditIVA.Enabled = False

        ' EnNegro takes precedence over the letter.
        If EnNegro Then
            GridLookUpEditIVA.Text = DEVOLUCION_PRIMARIA_SQL("select * from [TASAS IVA] WHERE TI='0'", "ID_TI")
            Exit Sub
        End If

        Select Case txtLETRA.Text
            Case "A", "M"
                GridLookUpEditIVA.Text = DEVOLUCION_PRIMARIA_SQL("select * from [TASAS IVA] WHERE TI='21'", "ID_TI")
                If EsProveedor Then

                    GridLookUpEditIVA.Enabled = True
                Else
                    ' For non-suppliers the box is re-enabled unless the looked-up id is "99".
                    If GridLookUpEditIVA.Text <> "99" Then

                        GridLookUpEditIVA.Enabled = True
                    End If
                End If
            Case "B", "X", "C"

                GridLookUpEditIVA.Text = DEVOLUCION_PRIMARIA_SQL("select * from [TASAS IVA] WHERE TI='0'", "ID_TI")
        End Select
    End Sub
#End Region

#Region "AsignacionIVA"

#End Region
End Class
