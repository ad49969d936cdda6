' Calculates the amounts of a voucher form and builds its reference strings. ACTUALIZAR_IMPORTES
' sums the item grid, applies the discount or surcharge, and sets the taxed and exempt amounts. It
' then has CALCULAR_IVAS_COMPROBANTE compute VAT and ACTUALIZA_PADRON set the provincial
' gross-income perception, and finally composes the total. SETEAR_PADRON queries the padron
' coefficient for customers and stores it in the shared CoefPercIB, which ACTUALIZA_PADRON later
' reads for new records. The shared flags ActualizarImportes and Balancear are cleared while
' fields are written and set again afterwards.
Imports LanraTro.KRN_PadronWeb
Imports LanraTro.SIS_FuncionesGenerales
Imports LanraTro.USR_VariablesGlobalesProyecto
Imports LanraTro.USR_SQL
Imports LanraTro.NucleoBase.Entidades


Partial Public Class ComprobantesItem
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub ACTUALIZAR_IMPORTES()

        ' Skips the calculation when no entity is selected or the entity text starts with "[E".
        If GridLookUpEditEntidades.Text = "" Or GridLookUpEditEntidades.Text.StartsWith("[E") Then Exit Sub
        If Not ActualizarImportes Then Exit Sub

        Subtotal = 0
        Dim Bonificacion As Double
        Dim mExento As Double


        mExento = 0

        If GridViewITEMS.RowCount >= 0 Then
            For i = 0 To GridViewITEMS.RowCount - 1 Step 1
                ' Rows with 0% VAT add their TOTAL to the exempt amount, and every row adds
                ' PUNIT*CANTIDAD to Subtotal. For example, rows (100 x 2, 21%) and (50 x 1, 0%,
                ' TOTAL 50) give Subtotal 250 and exempt 50.
                If CDbl(GridViewITEMS.GetRowCellValue(i, "PORC_IVA")) = 0 Then
                    mExento = mExento + CDbl(GridViewITEMS.GetRowCellValue(i, "TOTAL"))
                End If
                Subtotal = Subtotal + CDbl(GridViewITEMS.GetRowCellValue(i, "PUNIT")) * CDbl(GridViewITEMS.GetRowCellValue(i, "CANTIDAD"))
            Next

        End If


        ActualizarImportes = False
        txtSubtotal.Text = Subtotal
        Balancear = False

        txtExento.Text = mExento

        ' The sign of txtBonificacion chooses discount (negative) or surcharge (positive), and
        ' CheckEditDESCUENTO chooses percent or fixed amount. With Subtotal 250 and -10, checked
        ' gives -25 and unchecked gives -10. Zero leaves Bonificacion at 0.
        Dim mbonif As Double = txtBonificacion.Text
        If mbonif < 0 Then
            If CheckEditDESCUENTO.Checked = True Then
                LabelControl17.Text = "Descuento %"
                LabelControl17.Refresh()
                Bonificacion = Subtotal * txtBonificacion.Text / 100
            Else
                LabelControl17.Text = "Descuento $"
                LabelControl17.Refresh()
                Bonificacion = txtBonificacion.Text
            End If
        ElseIf mbonif = 0 Then
            LabelControl17.Text = "Desc./Rec. %"
            LabelControl17.Refresh()

        ElseIf mbonif > 0 Then
            If CheckEditDESCUENTO.Checked = True Then
                LabelControl17.Text = "Recargo %"
                LabelControl17.Refresh()
                Bonificacion = Subtotal * txtBonificacion.Text / 100
            Else
                LabelControl17.Text = "Recargo $"
                LabelControl17.Refresh()
                Bonificacion = txtBonificacion.Text
            End If
        End If

        ' In EnNegro mode the taxed and exempt fields are zeroed and the total is just Subtotal
        ' plus Bonificacion, so no VAT or perception is computed.
        If EnNegro Then
            ActualizarImportes = False
            Balancear = False
            txtGravado.Text = "0,00"
            txtExento.Text = "0,00"
            Balancear = True
            txtTotal.Text = Subtotal + Bonificacion
            ActualizarImportes = True
            Exit Sub
        End If

        ActualizarImportes = False
        Balancear = False
        txtGravado.Text = Subtotal - txtExento.Text + Bonificacion
        Balancear = True
        ActualizarImportes = True

        ' For suppliers, VAT is recalculated only while CheckIva is unchecked. For customers it is
        ' always recalculated.
        If EsProveedor Then
            If CheckIva.CheckState = CheckState.Unchecked Then
                CALCULAR_IVAS_COMPROBANTE()
            End If
        Else
            CALCULAR_IVAS_COMPROBANTE()
        End If


        ' Only letters A and M show VAT, rounded to two decimals. Every other letter shows 0.
        Select Case txtLETRA.Text
            Case "A", "M"

                ActualizarImportes = False
                txtIVA.Text = Math.Round(TotalIvaComprobante, 2)
                ActualizarImportes = True
            Case Else
                ActualizarImportes = False
                txtIVA.Text = 0
                ActualizarImportes = True
        End Select

        ACTUALIZA_PADRON()

        ActualizarImportes = False
        ' A and M add up all the tax components. B, X and C use Subtotal plus Bonificacion plus
        ' the provincial perception. Any other letter leaves txtTotal unchanged.
        Select Case txtLETRA.Text
            Case "A", "M"
                txtTotal.Text = CDbl(txtExento.Text) + CDbl(txtGravado.Text) + CDbl(txtIVA.Text) + CDbl(txtPIVA.Text) + CDbl(txtPIB.Text) + CDbl(txtPIBPROV.Text) + CDbl(txtII.Text).ToString
            Case "B", "X", "C"
                txtTotal.Text = Subtotal + Bonificacion + txtPIBPROV.Text
        End Select
        ActualizarImportes = True

        ' SuperaMontoFCE is set only when the total is numeric. It becomes True once the total
        ' reaches the FCE_MONTO system parameter, and it keeps its previous value when the total
        ' is not numeric.
        If EsEmisorFCE Then

            If Not IsNumeric(txtTotal.Text) Then
                Exit Sub
            End If

            If CDbl(txtTotal.Text) >= CDbl(PARAMETRO_SISTEMA("FCE_MONTO")) Then
                SuperaMontoFCE = True
            Else
                SuperaMontoFCE = False
            End If
        End If

    End Sub

    Private Sub txtFechaVencimiento_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtFechaVencimiento.Validating

        If mbAddNewFlag Then
            If EsEmisorFCE Then
                If Not txtTC.Text.StartsWith("FCE") Then
                    Exit Sub
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' msIdCP receives the selected entity before CancelacionesFCE is shown modally, so the value
    ''' is set when the dialog opens.
    ''' </summary>
    Private Sub btnVencimientosFCE_Click(sender As System.Object, e As System.EventArgs) Handles btnVencimientosFCE.Click
        msIdCP = GridLookUpEditEntidades.EditValue
        CancelacionesFCE.ShowDialog()
        CancelacionesFCE.Close()
    End Sub

    ''' <summary>
    ''' Applies only to customers. It loads the entity, decides whether Buenos Aires gross-income
    ''' perception applies, fetches the padron coefficient into CoefPercIB, and writes the
    ''' perception amount.
    ''' </summary>
    Private Sub SETEAR_PADRON()

        If GridLookUpEditEntidades.Text = "N/A (00-00000000-0)" _
        Or GridLookUpEditEntidades.Text.StartsWith("[") _
        Or GridLookUpEditEntidades.Text = "" Then Exit Sub


        Dim mRetieneIB As Boolean

        If Not EsProveedor Then
            DEVOLUCION_DETALLE_ENTIDAD_CTACTE(GridLookUpEditEntidades.EditValue)


            ' Outside Buenos Aires there is no perception. Inside it, an IB condition not listed
            ' below leaves mRetieneIB at its default of False, just as EXENTO does.
            If mEntidad.Provincia.ToUpper <> "BUENOS AIRES" Then
                mRetieneIB = False
            Else
                Select Case mEntidad.IB.ToUpper
                    Case "EXENTO"
                        mRetieneIB = False
                    Case "BUENOS AIRES"
                        mRetieneIB = True
                    Case "N/A"
                        mRetieneIB = True
                    Case "CONVENIO MULTILATERAL"
                        mRetieneIB = True
                    Case "MONOTRIBUTO"
                        mRetieneIB = True
                End Select
            End If


            If mRetieneIB Then
                ' The CUIT is sent to DEVOLVER_COEFICIENTES_PADRON without dashes. AvisoPadron and
                ' the wait cursor stay visible during the query, and DoEvents lets them paint
                ' first.
                Dim mCuit = Replace(mEntidad.Cuit, "-", "")

                Application.DoEvents()
                Me.Cursor = Cursors.WaitCursor
                AvisoPadron.Show()
                Application.DoEvents()
                DEVOLVER_COEFICIENTES_PADRON(mCuit, "P")
                Application.DoEvents()
                AvisoPadron.Dispose()
                Me.Cursor = Cursors.Default

                ' A coefficient of -1 is replaced by 8. The perception is then taxed × rate / 100,
                ' for example 1000 × 3 / 100 = 30, or 80 with the fallback rate.
                If CoefPercIB = -1 Then CoefPercIB = 8
                lblIBProvincia.Text = "Per.I.B.Pcia.(" & FORMATO_IMPORTE(CoefPercIB.ToString) & "%)"
                txtPIBPROV.Text = txtGravado.Text * (CoefPercIB / 100)
            Else
                CoefPercIB = 0
                lblIBProvincia.Text = "Per.I.B.Pcia.( 0 %)"
                txtPIBPROV.Text = "0,00"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the gross-income perception label and amount for the current entity, using the taxed
    ''' amount already written by ACTUALIZAR_IMPORTES. Only new records (mbAddNewFlag) have
    ''' txtPIBPROV overwritten, and saved records keep their stored amount.
    ''' </summary>
    Private Sub ACTUALIZA_PADRON()

        If GridLookUpEditEntidades.Text = "N/A (00-00000000-0)" _
        Or GridLookUpEditEntidades.Text.StartsWith("[") _
        Or GridLookUpEditEntidades.Text = "" Then Exit Sub

        If EsProveedor Then

            ' For a supplier with RetieneIB "P", a new record derives the rate from the amounts
            ' entered: 25 / 1000 × 100 = 2.5. A saved record reads ALICUOTA_IB from the first row
            ' of tbl.
            If RetieneIB = "P" Then

                DEVOLUCION_DETALLE_ENTIDAD_CTACTE(GridLookUpEditEntidades.EditValue)

                Dim mCuit = Replace(mEntidad.Cuit, "-", "")

                If mbAddNewFlag Then
                    CoefRetIB = Math.Round(txtPIBPROV.Text / txtGravado.Text * 100, 2)
                Else
                    CoefRetIB = tbl.Rows(0)("ALICUOTA_IB")
                End If

                If CoefRetIB = -1 Then CoefRetIB = 4
                If CoefRetIB = -1 Then CoefRetIB = 8


                lblIBProvincia.Text = "Per.I.B.Pcia.(" & FORMATO_IMPORTE(CoefRetIB.ToString) & "%)"

            Else

                If EsProveedor Then
                Else
                    txtPIBPROV.Enabled = False
                End If

            End If

            Exit Sub

        Else

            ' Consumidor Final customers always show a 0% rate.
            If ResponsabilidadIVA = "Consumidor Final" Then
                lblIBProvincia.Text = "Per.I.B.Pcia.( 0 %)"
                If mbAddNewFlag Then
                    txtPIBPROV.Text = "0,00"
                End If
                Exit Sub
            End If

            If PercibeIB = "P" Then


                ' Perception applies only when the taxed amount is at least 200. For example, 150
                ' falls to the 0% branch.
                If txtGravado.Text >= 200 Then
                    DEVOLUCION_DETALLE_ENTIDAD_CTACTE(GridLookUpEditEntidades.EditValue)

                    If mEntidad.Provincia.ToUpper <> "BUENOS AIRES" Then
                        lblIBProvincia.Text = "Per.I.B.Pcia.( 0 %)"
                        If mbAddNewFlag Then
                            txtPIBPROV.Text = "0,00"
                        End If
                    Else
                        Dim mCuit = Replace(mEntidad.Cuit, "-", "")

                        ' A new record uses the CoefPercIB left by SETEAR_PADRON, with -1 falling
                        ' back to 8. A saved record shows the rate implied by its stored amounts:
                        ' 30 × 100 / 1000 = 3.
                        If mbAddNewFlag Then
                            If CoefPercIB = -1 Then CoefPercIB = 8
                            lblIBProvincia.Text = "Per.I.B.Pcia.(" & FORMATO_IMPORTE(CoefPercIB.ToString) & "%)"
                            txtPIBPROV.Text = txtGravado.Text * (CoefPercIB / 100)
                        Else
                            lblIBProvincia.Text = "Per.I.B.Pcia.(" & FORMATO_IMPORTE(Math.Round(txtPIBPROV.Text * 100 / txtGravado.Text, 2)) & "%)"
                        End If

                    End If
                Else
                    lblIBProvincia.Text = "Per.I.B.Pcia.( 0 %)"
                    If mbAddNewFlag Then
                        txtPIBPROV.Text = "0,00"
                    End If
                End If
            Else

                ' When PercibeIB is not "P", txtPIBPROV is editable only for suppliers.
                If EsProveedor Then
                    txtPIBPROV.Enabled = True
                Else
                    txtPIBPROV.Enabled = False
                End If

                Exit Sub
            End If

        End If


    End Sub


    ''' <summary>
    ''' Builds the voucher reference as letter-branch-number, prefixed by voucher type and side. For
    ''' example, a customer "Factura" A 0001 00000123 gives "FCC-A-0001-00000123". Suppliers get no
    ''' prefix on FCE types, and unlisted types get no prefix at all. Credit-note types set coef to
    ''' -1 as a side effect, and the other types leave coef as it was.
    ''' </summary>
    Private Function COMPONER_REFERENCIA_CERO() As String
        Select Case txtTC.Text
            Case "FCE Factura"
                If EsProveedor Then
                    Return txtLETRA.Text & "-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text
                End If
                Return "FCE-" & txtLETRA.Text & "-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text
            Case "FCE Nota de Débito"
                If EsProveedor Then
                    Return txtLETRA.Text & "-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text
                End If
                Return "NDE-" & txtLETRA.Text & "-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text
            Case "FCE Nota de Crédito"
                coef = -1
                If EsProveedor Then
                    Return txtLETRA.Text & "-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text
                End If
                Return "NCE-" & txtLETRA.Text & "-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text

            Case "Factura"
                If EsProveedor Then
                    Return "FCP-" & txtLETRA.Text & "-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text
                Else
                    Return "FCC-" & txtLETRA.Text & "-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text
                End If
            Case "Nota de Débito"
                If EsProveedor Then
                    Return "NDP-" & txtLETRA.Text & "-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text
                Else
                    Return "NDC-" & txtLETRA.Text & "-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text
                End If
            Case "Nota de Crédito"
                coef = -1
                If EsProveedor Then
                    Return "NCP-" & txtLETRA.Text & "-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text
                Else
                    Return "NCC-" & txtLETRA.Text & "-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text
                End If
        End Select
        Return txtLETRA.Text & "-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text
    End Function

    ''' <summary>
    ''' Same layout as COMPONER_REFERENCIA_CERO, but for the preceding number. The number is
    ''' converted with Int, reduced by one and passed to MASCARA_CEROS with width 8. Supplier
    ''' references carry no prefix in any case here, and credit-note types again set coef to -1.
    ''' </summary>
    Private Function COMPONER_REFERENCIA_ANTERIOR() As String
        Select Case txtTC.Text
            Case "FCE Factura"
                If EsProveedor Then
                    Return txtLETRA.Text & "-" & txtNroTalonario.Text & "-" & MASCARA_CEROS(Int(txtNroComprobante.Text) - 1, 8)
                End If
                Return "FCE-" & txtLETRA.Text & "-" & txtNroTalonario.Text & "-" & MASCARA_CEROS(Int(txtNroComprobante.Text) - 1, 8)
            Case "FCE Nota de Débito"
                If EsProveedor Then
                    Return txtLETRA.Text & "-" & txtNroTalonario.Text & "-" & MASCARA_CEROS(Int(txtNroComprobante.Text) - 1, 8)
                End If
                Return "NDE-" & txtLETRA.Text & "-" & txtNroTalonario.Text & "-" & MASCARA_CEROS(Int(txtNroComprobante.Text) - 1, 8)
            Case "FCE Nota de Crédito"
                coef = -1
                If EsProveedor Then
                    Return txtLETRA.Text & "-" & txtNroTalonario.Text & "-" & MASCARA_CEROS(Int(txtNroComprobante.Text) - 1, 8)
                End If
                Return "NCE-" & txtLETRA.Text & "-" & txtNroTalonario.Text & "-" & MASCARA_CEROS(Int(txtNroComprobante.Text) - 1, 8)

            Case "Factura"
                If EsProveedor Then
                    Return txtLETRA.Text & "-" & txtNroTalonario.Text & "-" & MASCARA_CEROS(Int(txtNroComprobante.Text) - 1, 8)
                End If
                Return "FCC-" & txtLETRA.Text & "-" & txtNroTalonario.Text & "-" & MASCARA_CEROS(Int(txtNroComprobante.Text) - 1, 8)
            Case "Nota de Débito"
                If EsProveedor Then
                    Return txtLETRA.Text & "-" & txtNroTalonario.Text & "-" & MASCARA_CEROS(Int(txtNroComprobante.Text) - 1, 8)
                End If
                Return "NDC-" & txtLETRA.Text & "-" & txtNroTalonario.Text & "-" & MASCARA_CEROS(Int(txtNroComprobante.Text) - 1, 8)
            Case "Nota de Crédito"
                coef = -1
                If EsProveedor Then
                    Return txtLETRA.Text & "-" & txtNroTalonario.Text & "-" & MASCARA_CEROS(Int(txtNroComprobante.Text) - 1, 8)
                End If
                Return "NCC-" & txtLETRA.Text & "-" & txtNroTalonario.Text & "-" & MASCARA_CEROS(Int(txtNroComprobante.Text) - 1, 8)
        End Select
        Return txtLETRA.Text & "-" & txtNroTalonario.Text & "-" & MASCARA_CEROS(Int(txtNroComprobante.Text) - 1, 8)
    End Function

End Class
