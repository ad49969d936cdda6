' Prints or shows the sales voucher being edited in this form, and handles three small grid and
' field events. IMPRIMIR_COMPROBANTE first rebuilds the voucher reference and then takes one of
' three paths. An electronic voucher that was just created gets a QR code, a barcode and a PDF
' report. An electronic voucher that already existed has its saved PDF opened. Any other voucher
' gets its report shown in a print dialog. All paths fill the shared Reportes object, whose
' RPT_Parametros string is a list of name=value pairs joined by "&". The report is opened only
' after every pair has been appended.
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository

Imports DevExpress.XtraEditors

Partial Public Class ComprobantesItem
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Uses form state that must already be set: the voucher text boxes, IdNexoItemLocal (the CP
    ''' row id), mbAddNewFlag, ComprobanteVenta and, on the printed-voucher path, the loaded tbl.
    ''' </summary>
    Private Sub IMPRIMIR_COMPROBANTE()
        Dim iTipoComprobante As Integer

        ' Supplier vouchers are never printed here.
        If EsProveedor = True Then Exit Sub

        ' Referencia is cleared and rebuilt on each call, because the QR text and the PDF file
        ' name below are both built from it.
        AvisoControlFE.Dispose()
        Referencia = ""
        COMPONER_REFERENCIA()

        ' When EnNegro is set, nothing is printed or shown.
        If USR_VariablesGlobalesProyecto.EnNegro = True Then


        Else
            ' Only the electronic path fills iTipoComprobante from the type and letter, so the
            ' printed-voucher branch further down passes the Integer default of 0 to its barcode
            ' routine.
            If FacturacionElectronica = True Then
                Dim TipoYLetra As String
                TipoYLetra = txtTC.Text & " " & txtLETRA.Text

                ' The key is the voucher type text and the letter joined by one space. For
                ' example, "Nota de Crédito" with letter "B" becomes "Nota de Crédito B", which
                ' maps to 8.
                If TipoYLetra = "Factura A" Then
                    iTipoComprobante = 1
                ElseIf TipoYLetra = "Nota de Débito A" Then
                    iTipoComprobante = 2
                ElseIf TipoYLetra = "Nota de Crédito A" Then
                    iTipoComprobante = 3
                ElseIf TipoYLetra = "Factura B" Then
                    iTipoComprobante = 6
                ElseIf TipoYLetra = "Nota de Débito B" Then
                    iTipoComprobante = 7
                ElseIf TipoYLetra = "Nota de Crédito B" Then
                    iTipoComprobante = 8
                ElseIf TipoYLetra = "Factura C" Then
                    iTipoComprobante = 11
                ElseIf TipoYLetra = "Nota de Débito C" Then
                    iTipoComprobante = 12
                ElseIf TipoYLetra = "Nota de Crédito C" Then
                    iTipoComprobante = 13
                    'fce
                ElseIf TipoYLetra = "FCE Factura A" Then
                    iTipoComprobante = 201
                ElseIf TipoYLetra = "FCE Nota de Débito A" Then
                    iTipoComprobante = 202
                ElseIf TipoYLetra = "FCE Nota de Crédito A" Then
                    iTipoComprobante = 203
                ElseIf TipoYLetra = "FCE Factura B" Then
                    iTipoComprobante = 206
                ElseIf TipoYLetra = "FCE Nota de Débito B" Then
                    iTipoComprobante = 207
                ElseIf TipoYLetra = "FCE Nota de Crédito B" Then
                    iTipoComprobante = 208
                ElseIf TipoYLetra = "FCE Factura C" Then
                    iTipoComprobante = 211
                ElseIf TipoYLetra = "FCE Nota de Débito C" Then
                    iTipoComprobante = 212
                ElseIf TipoYLetra = "FCE Nota de Crédito C" Then
                    iTipoComprobante = 213
                Else
                    ' Any other combination, including an empty type, maps to 0.
                    iTipoComprobante = 0
                End If

                With Reportes
                    ' The FEC layout is used only when the issuer is an FCE issuer and the type
                    ' text starts with "FCE". Otherwise the FE layout for the letter is used, for
                    ' example FEA.rpt.
                    If EsEmisorFCE = True Then
                        If txtTC.Text.StartsWith("FCE") Then
                            .RPT_Name = PathRPT & "FEC" & txtLETRA.Text & ".rpt"
                        Else
                            .RPT_Name = PathRPT & "FE" & txtLETRA.Text & ".rpt"
                        End If
                    Else
                        .RPT_Name = PathRPT & "FE" & txtLETRA.Text & ".rpt"
                    End If

                    ' Limits the report to this voucher's CP row.
                    .RPT_FiltroSQL = "{VISTA_CP.ID_CP}=" & IdNexoItemLocal

                    ' A voucher that was just created builds its PDF, QR and barcode here. An
                    ' existing one skips to the Else below and only opens the PDF already on disk.
                    If mbAddNewFlag = True Then
                        Dim QR2 As String
                        ' Only invoices get a control key such as "FCC-A-0003-00000125". Every
                        ' other type gets ".", and that key is the value used to look up the REM
                        ' row for the REMITO parameter.
                        Select Case ComprobanteVenta
                            Case "Factura"
                                QR2 = "FCC-" & txtLETRA.Text & "-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text
                            Case "FCE Factura"
                                QR2 = "FCE-" & txtLETRA.Text & "-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text
                            Case "Nota de Débito"
                                QR2 = "."
                            Case "FCE Nota de Débito"
                                QR2 = "."
                            Case "Nota de Crédito"
                                QR2 = "."
                            Case "FCE Nota de Crédito"
                                QR2 = "."
                            Case Else
                                QR2 = "."
                        End Select

                        .RPT_QR = True

                        Dim STR_InicioQR As String
                        Dim STR_InicioFinalQR As String
                        ' QR base text: the FEPPDF parameter, then the reference, then "-" and the
                        ' customer text with every "/" removed. The PDF path on the .RPT_PathPDF
                        ' line below is this same text plus ".pdf".
                        STR_InicioQR = PARAMETRO_SISTEMA("FEPPDF") & Referencia & "-" & Replace(GridLookUpEditEntidades.Text, "/", "")

                        ' Reads the CAE stored for this voucher. It is used only when feCAE is
                        ' Nothing, so a CAE held in memory takes precedence over the stored one.
                        STR_InicioFinalQR = DEVOLUCION_PRIMARIA_SQL("Select ID_CP,CAE from [CP] where ID_CP=" & IdNexoItemLocal, "CAE")

                        ' If the QR cannot be generated, only a message is shown and printing
                        ' continues.
                        If IsNothing(feCAE) Then
                            If GENERAR_QR(STR_InicioQR, STR_InicioFinalQR) = False Then
                                MsgBox("error QR")
                            End If
                        Else

                            If GENERAR_QR(STR_InicioQR, feCAE) = False Then
                                MsgBox("error QR")
                            End If
                        End If
                        .RPT_ViaPDF = True

                        ' Presets the output mode from the current SalidaDatos value. The mode is
                        ' set again after the output selector below, where the user's choice can
                        ' change it.
                        Select Case SalidaDatos
                            Case "PANTALLA"
                                .RPT_ModoImpresion = 4
                                mImpresionSucursal.NombreImpresora = "Ninguna"
                            Case "PAPEL"
                                .RPT_ModoImpresion = 5
                                mImpresionSucursal.NombreImpresora = "Ninguna"
                            Case "EMAIL"
                                .RPT_ModoImpresion = 6
                                mImpresionSucursal.NombreImpresora = "Ninguna"
                        End Select

                        ' PDF file written by the report. The existing-voucher branch opens a file
                        ' built from the same parts.
                        .RPT_PathPDF = PARAMETRO_SISTEMA("FEPPDF") & Referencia & "-" & Replace(GridLookUpEditEntidades.Text, "/", "") & ".pdf"
                        .RPT_CopiasImpresion = 1
                        Dim Remito As String
                        ' The last argument is passed as True here, while the customer CUIT lookup
                        ' below passes False.
                        Remito = DEVOLUCION_PRIMARIA("REM", "REFERENCIA", "CONTROL", QR2, True)
                        ' The amount in words is padded with "-" up to 88 characters, so short
                        ' amounts fill the line. Longer text is left as it is.
                        .RPT_Parametros = "IMPORTE_LETRAS=" & Numeros2Letras(txtTotal.Text, "Pesos").PadRight(88, "-"c) & "&LEYENDA_COPIA_FIEL=" & Leyenda & "&REMITO=" & Remito

                        ' Only a "Factura" with letter B adds the IVA contained.
                        ' CALCULAR_IVAS_COMPROBANTE must run first, because it fills
                        ' TotalIvaComprobanteElectronico. B debit and credit notes send 0, and
                        ' every other type sends no IVACONTENIDO pair.
                        If ComprobanteVenta = "Factura" And txtLETRA.Text = "B" Then
                            'need to know iva to print
                            Dim iva As Double = 0
                            CALCULAR_IVAS_COMPROBANTE()
                            iva = TotalIvaComprobanteElectronico
                            .RPT_Parametros &= "&IVACONTENIDO=" & FORMATO_IMPORTE(iva)
                        ElseIf (ComprobanteVenta = "Nota de Crédito" Or ComprobanteVenta = "Nota de Débito") And txtLETRA.Text = "B" Then
                            .RPT_Parametros &= "&IVACONTENIDO=0"
                        End If
                        Dim strComprobante As String
                        Select Case ComprobanteVenta
                            Case "Factura"
                                strComprobante = "FACTURA"
                            Case "Nota de Débito"
                                strComprobante = "NOTA DEBITO"
                            Case "Nota de Crédito"
                                strComprobante = "NOTA CREDITO"
                            Case "FCE Factura"
                                strComprobante = "FACTURA DE CREDITO"
                            Case "FCE Nota de Débito"
                                strComprobante = "NOTA DE DEBITO ELECTRONICA"
                            Case "FCE Nota de Crédito"
                                strComprobante = "NOTA DE CREDITO ELECTRONICA"
                            Case Else
                                strComprobante = "?"
                        End Select
                        ' Produces text such as "FACTURA N° 0003 - 00000125". Any type not listed
                        ' shows "?".
                        .RPT_Parametros &= "&TIPO_COMPROBANTE=" & strComprobante & " N° " & txtNroTalonario.Text & " - " & txtNroComprobante.Text & "&LETRA=" & txtLETRA.Text
                        ' Each company data field comes from its own system parameter.
                        .RPT_Parametros &= "&IB=" & PARAMETRO_SISTEMA("IB")
                        .RPT_Parametros &= "&INIACT=" & PARAMETRO_SISTEMA("INIACT")
                        .RPT_Parametros &= "&CUIT=" & PARAMETRO_SISTEMA("CUIT")
                        .RPT_Parametros &= "&EMPRESA=" & PARAMETRO_SISTEMA("RAZONSOCIAL")
                        .RPT_Parametros &= "&EMP2=" & PARAMETRO_SISTEMA("LN1")
                        .RPT_Parametros &= "&EMP3=" & PARAMETRO_SISTEMA("LN2")
                        .RPT_Parametros &= "&EMP4=" & PARAMETRO_SISTEMA("LN3")
                        .RPT_Parametros &= "&UNIDAD=" & DEVOLUCION_DETALLE_UNIDAD_FE(IdNexoItemLocal)
                        ' Builds COD_BARRAS_FE from the customer CUIT with its dashes removed, the
                        ' type code and the point of sale as an integer, so "0003" is passed as
                        ' "3". The result is then saved to the CP row, with single quotes doubled
                        ' for SQL. A failed save stops execution only while a debugger is
                        ' attached, and otherwise printing goes on.
                        OBTENER_CODIGO_BARRAS2(Replace(DEVOLUCION_PRIMARIA("VISTA ENTIDADES", "ID_ENTIDAD", "CUIT", GridLookUpEditEntidades.EditValue, False), "-", ""), iTipoComprobante, CInt(txtNroTalonario.Text).ToString)
                        'guardar codigo de barras en tabla cp
                        If EJECUTAR_SQL("update [CP] set COD_BARRAS='" & Replace(COD_BARRAS_FE, "'", "''") & "' WHERE ID_CP=" & IdNexoItemLocal) = False AndAlso System.Diagnostics.Debugger.IsAttached Then Stop

                        ' "&" separates parameters in RPT_Parametros, so any "&" in the encoded
                        ' Interleaved 2 of 5 text is removed to keep it from splitting the pair.
                        .RPT_Parametros &= "&BARRAS=" & Replace(Code25I(COD_BARRAS_FE, False), "&", "")
                        ' The CBU is sent only when the chosen layout is the FEC one.
                        If EsEmisorFCE = True Then
                            If .RPT_Name.StartsWith(LanraTro.PathRPT & "FEC") Then
                                .RPT_Parametros &= "&CBU=" & PARAMETRO_SISTEMA("FCE_CBU")
                            End If
                        End If
                        ' The output selector runs after all parameters are built, and the user's
                        ' choice is read back through SalidaDatos.
                        SelectorSalida.ShowDialog()
                        SelectorSalida.Dispose()

                        mbCancelar = False

                        ' Choosing "NINGUNA" leaves without showing the report, but the QR and the
                        ' saved barcode stay in place.
                        Select Case SalidaDatos
                            Case "PANTALLA"
                                .RPT_ModoImpresion = 4
                                mImpresionSucursal.NombreImpresora = "Ninguna"
                            Case "PAPEL"
                                .RPT_ModoImpresion = 5
                                mImpresionSucursal.NombreImpresora = "Ninguna"
                            Case "EMAIL"
                                .RPT_ModoImpresion = 6
                                mImpresionSucursal.NombreImpresora = "Ninguna"
                            Case "NINGUNA"
                                Exit Sub
                        End Select

                        ' The voucher type text is handed to the report before it is shown.
                        .RPT_Comprobante = txtTC.Text
                        FocalizarGrilla = False
                        ' For email, the report is shown non-modally and disposed, the reference
                        ' is rebuilt, and g_IDENTIDAD and g_REFERENCIA are set only for the email
                        ' dialog. g_IDENTIDAD is set back to "?" once that dialog closes.
                        If LanraTro.SalidaDatos = "EMAIL" Then

                            .Show()

                            .Dispose()
                            COMPONER_REFERENCIA()
                            g_IDENTIDAD = IdNexoItemLocal
                            g_REFERENCIA = Referencia
                            EnviarEmailComprobante.ShowDialog()
                            EnviarEmailComprobante.Dispose()
                            g_IDENTIDAD = "?"

                        ElseIf LanraTro.SalidaDatos = "PAPEL" Then

                            .Show()

                        Else

                            ' Screen output is modal. Paper output uses Show, like the email path.
                            .ShowDialog()
                        End If
                        ' Every output path reaches this Dispose, including the email path, which
                        ' has already disposed the report.
                        .Dispose()
                    Else
                        ' The legend text is stamped into the PDF only when all three conditions
                        ' hold: the company is "Responsable Inscripto", the customer is
                        ' "Monotributo" and FAC_MON is "S".
                        If USR_VariablesGlobalesProyecto.msIvaEmpresa = "Responsable Inscripto" And ResponsabilidadIVA = "Monotributo" AndAlso PARAMETRO_SISTEMA("FAC_MON") = "S" Then

                            Dim RutaPDF As String
                            ' This path puts a fixed folder in front of the same relative name
                            ' that is opened below.
                            RutaPDF = "C:\SistemasObrinia\LanraTro\" & PARAMETRO_SISTEMA("FEPPDF") & Referencia & "-" & Replace(GridLookUpEditEntidades.Text, "/", "") & ".pdf"
                            INSERTAR_TEXTO_PDF_LEY_27618(RutaPDF)
                        End If

                        ' Opens the PDF with its associated program through the shell.
                        Try
                            Dim Proc As New System.Diagnostics.ProcessStartInfo()
                            Proc.UseShellExecute = True
                            ' rutas del archivo a mostrar
                            Proc.FileName = PARAMETRO_SISTEMA("FEPPDF") & Referencia & "-" & Replace(GridLookUpEditEntidades.Text, "/", "") & ".pdf"
                            ' muestro
                            System.Diagnostics.Process.Start(Proc)
                            Proc = Nothing
                        Catch ex As Exception
                            ' Two messages are shown: the raw exception text and then a fixed
                            ' message asking the user to reprint.
                            MsgBox(ex.Message)
                            XtraMessageBox.Show("Error al visualizar el comprobante PDF, verifique la configuración y reimprima el comprobante.", "Reemisión factura electrónica", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End Try
                        ' Existing electronic vouchers end here, with no report object shown.
                        Exit Sub
                    End If

                End With

            Else
                ' Blocks the UI thread for 1.5 seconds before the layout is chosen.
                System.Threading.Thread.Sleep(1500)
                With Reportes
                    ' A new voucher (tbl holds no row: it was loaded before the voucher was saved)
                    ' or an empty or one-character CAE selects the CIF layout. An FCE issuer over
                    ' the FCE amount gets CIEC, and everything else gets CIE.
                    If tbl.Rows.Count = 0 OrElse Len(tbl.Rows(0)("CAE").ToString) < 2 Then
                        .RPT_Name = PathRPT & "CIF" & txtLETRA.Text & ".rpt"
                    ElseIf EsEmisorFCE And SuperaMontoFCE Then
                        .RPT_Name = PathRPT & "CIEC" & txtLETRA.Text & ".rpt"
                    Else
                        .RPT_Name = PathRPT & "CIE" & txtLETRA.Text & ".rpt"
                    End If

                    ' This path always uses the print dialog, with no PDF and one copy.
                    .RPT_FiltroSQL = "{VISTA_CP.ID_CP}=" & IdNexoItemLocal
                    .RPT_ModoImpresion = ModoDeImpresion.Dialogo
                    .RPT_ViaPDF = False
                    .RPT_PathPDF = ""
                    .RPT_CopiasImpresion = 1

                    ' The remito key follows the same rules as the electronic path: invoices get a
                    ' key, and every other type gets ".".
                    Dim QR2Fiscal As String
                    Select Case ComprobanteVenta
                        Case "Factura"
                            QR2Fiscal = "FCC-" & txtLETRA.Text & "-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text
                        Case "Nota de Débito"
                            QR2Fiscal = "."
                        Case "Nota de Crédito"
                            QR2Fiscal = "."
                        Case "FCE Factura"
                            QR2Fiscal = "FCE-" & txtLETRA.Text & "-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text
                        Case "FCE Nota de Débito"
                            QR2Fiscal = "."
                        Case "FCE Nota de Crédito"
                            QR2Fiscal = "."
                        Case Else
                            QR2Fiscal = "."
                    End Select

                    Dim RemitoFiscal As String
                    RemitoFiscal = DEVOLUCION_PRIMARIA("REM", "REFERENCIA", "CONTROL", QR2Fiscal, True)
                    ' The same amount-in-words padding and REMITO lookup as the electronic path.
                    ' No IVACONTENIDO pair is added on this path.
                    .RPT_Parametros = "IMPORTE_LETRAS=" & Numeros2Letras(txtTotal.Text, "Pesos").PadRight(88, "-"c) & "&LEYENDA_COPIA_FIEL=" & Leyenda & "&REMITO=" & RemitoFiscal

                    Dim strComprobanteFiscal As String
                    Select Case ComprobanteVenta
                        Case "Factura"
                            strComprobanteFiscal = "FACTURA"
                        Case "Nota de Débito"
                            strComprobanteFiscal = "NOTA DEBITO"
                        Case "Nota de Crédito"
                            strComprobanteFiscal = "NOTA CREDITO"
                        Case "FCE Factura"
                            strComprobanteFiscal = "FACTURA DE CREDITO"
                        Case "FCE Nota de Débito"
                            strComprobanteFiscal = "NOTA DE DEBITO ELECTRONICA"
                        Case "FCE Nota de Crédito"
                            strComprobanteFiscal = "NOTA DE CREDITO ELECTRONICA"
                        Case Else
                            strComprobanteFiscal = "?"
                    End Select
                    .RPT_Parametros &= "&TIPO_COMPROBANTE=" & strComprobanteFiscal & " N° " & txtNroTalonario.Text & " - " & txtNroComprobante.Text & "&LETRA=" & txtLETRA.Text
                    .RPT_Parametros &= "&IB=" & PARAMETRO_SISTEMA("IB")
                    .RPT_Parametros &= "&INIACT=" & PARAMETRO_SISTEMA("INIACT")
                    .RPT_Parametros &= "&CUIT=" & PARAMETRO_SISTEMA("CUIT")
                    .RPT_Parametros &= "&EMPRESA=" & PARAMETRO_SISTEMA("RAZONSOCIAL")
                    .RPT_Parametros &= "&EMP2=" & PARAMETRO_SISTEMA("LN1")
                    .RPT_Parametros &= "&EMP3=" & PARAMETRO_SISTEMA("LN2")
                    .RPT_Parametros &= "&EMP4=" & PARAMETRO_SISTEMA("LN3")
                    .RPT_Parametros &= "&UNIDAD=" & DEVOLUCION_DETALLE_UNIDAD_FE(IdNexoItemLocal)
                    ' Uses OBTENER_CODIGO_BARRAS rather than the "2" variant. The type code here
                    ' is 0, because the type mapping was skipped, and the result is saved to CP in
                    ' the same way.
                    OBTENER_CODIGO_BARRAS(Replace(DEVOLUCION_PRIMARIA("VISTA ENTIDADES", "ID_ENTIDAD", "CUIT", GridLookUpEditEntidades.EditValue, False), "-", ""), iTipoComprobante, CInt(txtNroTalonario.Text).ToString)
                    'guardar codigo de barras en tabla cp
                    If EJECUTAR_SQL("update [CP] set COD_BARRAS='" & Replace(COD_BARRAS_FE, "'", "''") & "' WHERE ID_CP=" & IdNexoItemLocal) = False AndAlso System.Diagnostics.Debugger.IsAttached Then Stop

                    .RPT_Parametros &= "&BARRAS=" & Replace(Code25I(COD_BARRAS_FE, False), "&", "")
                    ' The CBU is added only with the CIEC layout, which the layout choice above
                    ' gives only to FCE issuers over the FCE amount.
                    If EsEmisorFCE AndAlso .RPT_Name.StartsWith(PathRPT & "CIEC") Then
                        .RPT_Parametros &= "&CBU=" & PARAMETRO_SISTEMA("FCE_CBU")
                    End If
                    .RPT_Comprobante = txtTC.Text
                    ' Shown modally, and there is no output selector on this path.
                    .ShowDialog()
                End With
            End If

        End If
    End Sub


    ''' <summary>
    ''' Handles the calculator button in the items grid.
    ''' </summary>
    Private Sub RepositoryItemCalcEdit2_ButtonPressed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemCalcEdit2.ButtonPressed
        With GridViewITEMS
            ' Only the column with absolute index 6 opens the with-IVA/without-IVA dialog. Presses
            ' in other columns do nothing.
            If (.FocusedColumn.AbsoluteIndex = 6) Then
                ConIvaSinIvaComp.ShowDialog()
                ConIvaSinIvaComp.Dispose()
                ' Amounts are recalculated after the dialog closes, so any value it changed
                ' reaches the totals.
                ACTUALIZAR_IMPORTES()
            Else
                Exit Sub
            End If
        End With
    End Sub

    Private Sub RadioGroupFormaImputacion_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioGroupFormaImputacion.SelectedIndexChanged
        ' Index 0 labels the operation as cash and index 1 as current account. Any other index,
        ' including -1 with nothing selected, leaves the label unchanged.
        Select Case RadioGroupFormaImputacion.SelectedIndex
            Case 0 : lblTipoOperacion.Text = "[ CONTADO ]"
            Case 1 : lblTipoOperacion.Text = "[ CUENTA CORRIENTE ]"
        End Select
    End Sub


    Private Sub txtFechaComprobante_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFechaComprobante.LostFocus
        ' The due date is recomputed only while a new voucher is being added, so the date on a
        ' saved voucher is not changed by leaving the field.
        If mbAddNewFlag = False Then Exit Sub

        SETEAR_FECHA_VENCIMIENTO()

    End Sub
End Class
