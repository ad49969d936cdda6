' Sends the voucher shown on the form to the fiscal printer control AxHASAR1 and reports whether
' it printed. IMPRIMIR_COMPROBANTE_FISCAL loads the customer entity into a shared global, fills
' the printer header lines, and sets the customer's fiscal data from the IVA category. It then
' opens a fiscal document or a DNFH by voucher type and letter, prints the grid items, and adds
' perception, discount or surcharge and payment. Finally it closes the matching document kind and
' finalizes. DESCUENTO_RECARGO_FISCAL is called between items and payment, and DEVOLVER_UNICO_IVA
' scans the same item grid to tell whether a single IVA rate applies.
Imports iTextSharp.text.pdf
Imports iTextSharp.text
Imports FiscalPrinterLib

Partial Public Class ComprobantesItem
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Permite imprimir el comprobante en la impresora fiscal.
    ''' </summary>
    Public Function IMPRIMIR_COMPROBANTE_FISCAL() As Boolean
        ' Every step sits in one Try, so any failure lands in the Catch, which aborts the printer
        ' document and returns False. Failures include a non-numeric field in CDbl, an unsupported
        ' letter or a printer error.
        Try
            ' Loads the selected entity into USR_VariablesGlobalesProyecto.mEntidad. It must run
            ' first, because the CUIT, DNI, address, name and IVA category below are all read from
            ' that shared global.
            USR_SQL.DEVOLUCION_DETALLE_ENTIDAD_CTACTE(CStr(GridLookUpEditEntidades.EditValue))
            ' Dashes are removed from the CUIT and dots from the DNI, so the printer receives
            ' digits only.
            Dim EntidadCuit As String = Replace(USR_VariablesGlobalesProyecto.mEntidad.Cuit, "-", "")
            Dim EntidadDni As String = Replace(USR_VariablesGlobalesProyecto.mEntidad.Dni, ".", "")
            Dim EntidadDomicilio, EntidadLocalidad, EntidadIVA As String
            EntidadDomicilio = USR_VariablesGlobalesProyecto.mEntidad.Direccion
            EntidadLocalidad = USR_VariablesGlobalesProyecto.mEntidad.Localidad
            Dim letraFiscal, FormasPago As String
            Dim TotalFiscal As Double
            letraFiscal = txtLETRA.Text
            ' CDbl throws on an empty or non-numeric total, which jumps to the Catch before
            ' anything reaches the printer.
            TotalFiscal = CDbl(txtTotal.Text)
            Dim Usuario, Obs As String
            Dim LeyendaVehiculo As String
            Usuario = USR_VariablesGlobalesProyecto.msUsuarioActivo
            Obs = txtObservaciones.Text

            ' In the OT path the vehicle comes from the budget's vehicle id; otherwise it is
            ' looked up in CP ADICIONALES for this item's IdNexoItemLocal.
            If USR_VariablesGlobalesProyecto.mbViaOT Then
                ' The "0" prefix turns an empty id into "0" and leaves a numeric one readable,
                ' e.g. "15" becomes "015".
                LeyendaVehiculo = USR_SQL.DEVOLUCION_DETALLE_VEHICULO("0" & USR_VariablesGlobalesProyecto.IdVehiculoViaPre)
            Else
                Dim IdSemiremolque As String = USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_CP,ID_VEHICULO from [CP ADICIONALES] WHERE ID_CP=" & IdNexoItemLocal, "ID_VEHICULO")
                ' When the lookup yields "...", the legend starts as a single space instead of a
                ' vehicle description, and the claim, inspector and holder parts are still
                ' appended.
                If IdSemiremolque = "..." Then
                    LeyendaVehiculo = " "
                Else
                    LeyendaVehiculo = USR_SQL.DEVOLUCION_DETALLE_VEHICULO("0" & IdSemiremolque)
                End If
            End If

            '# SINIESTRO
            LeyendaVehiculo = LeyendaVehiculo & " Stro:" & USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_CP,NRO_SINIESTRO from [CP ADICIONALES] WHERE ID_CP=" & IdNexoItemLocal, "NRO_SINIESTRO")
            '# PERITO
            LeyendaVehiculo = LeyendaVehiculo & " Insp:" & USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_CP,PERITO from [VISTA CP ADICIONALES] WHERE ID_CP=" & IdNexoItemLocal, "PERITO")
            '# TITU
            LeyendaVehiculo = LeyendaVehiculo & " Tit:" & USR_SQL.DEVOLUCION_PRIMARIA_SQL("Select ID_CP,ENTREGADOA from [VISTA CP ADICIONALES] WHERE ID_CP=" & IdNexoItemLocal, "ENTREGADOA")

            EntidadIVA = USR_VariablesGlobalesProyecto.mEntidad.CatIva

            ' Index 0 of the radio group means cash; any other index is treated as current
            ' account, and that string later picks the payment line.
            If RadioGroupFormaImputacion.SelectedIndex = 0 Then
                FormasPago = "Contado"
            Else
                FormasPago = "Cuenta Corriente"
            End If

            ' All twenty header slots are written on each call; only 4, 11, 12 and 14 carry text,
            ' and the rest are set to empty strings.
            AxHASAR1.Encabezado(1) = ""
            AxHASAR1.Encabezado(2) = ""
            AxHASAR1.Encabezado(3) = ""
            AxHASAR1.Encabezado(4) = "CONDICIONES DE VENTA:" & FormasPago
            AxHASAR1.Encabezado(5) = ""
            AxHASAR1.Encabezado(6) = ""
            AxHASAR1.Encabezado(7) = ""
            AxHASAR1.Encabezado(8) = ""
            AxHASAR1.Encabezado(9) = ""
            AxHASAR1.Encabezado(10) = ""

            Dim CodigoDirecto As String
            If USR_VariablesGlobalesProyecto.mbViaOT Then
                ' Builds a reference to the open Presupuestos form, e.g. talonario 0001 and number
                ' 00001234 give "PR X-0001-00001234".
                CodigoDirecto = "PR X-" & Presupuestos.txtNroTalonario.Text & "-" & Presupuestos.txtNroComprobante.Text
            Else
                CodigoDirecto = "Fac.Dir."
            End If

            ' Header 11 combines origin, issuing user and observations, e.g. "Fac.Dir.,
            ' Emitió:admin Obs:urgent".
            AxHASAR1.Encabezado(11) = CodigoDirecto & ", Emitió:" & Usuario & " Obs:" & Obs

            ' The cut happens after all parts are appended, so the holder and inspector text at
            ' the end is lost first when the legend exceeds 120 characters.
            If Len(LeyendaVehiculo) > 120 Then
                LeyendaVehiculo = LeyendaVehiculo.Substring(0, 120)
            End If

            ' Each single quote is doubled, e.g. "it's" becomes "it''s", before the text goes to
            ' the header.
            LeyendaVehiculo = Replace(LeyendaVehiculo, "'", "''")

            AxHASAR1.Encabezado(12) = LeyendaVehiculo
            AxHASAR1.Encabezado(13) = ""

            ' The fiscal legend is read from the system parameter LEYENDAFISC and has its quotes
            ' doubled like the vehicle legend.
            Dim MensajeFisco As String = USR_SQL.PARAMETRO_SISTEMA("LEYENDAFISC")
            MensajeFisco = Replace(MensajeFisco, "'", "''")

            AxHASAR1.Encabezado(14) = MensajeFisco
            AxHASAR1.Encabezado(15) = ""
            AxHASAR1.Encabezado(16) = ""
            AxHASAR1.Encabezado(17) = ""
            AxHASAR1.Encabezado(18) = ""
            AxHASAR1.Encabezado(19) = ""
            AxHASAR1.Encabezado(20) = ""

            ' ToUpper makes the match case-insensitive; a category matching none of the cases
            ' sends no customer data at all.
            Select Case EntidadIVA.ToUpper
                Case "RESPONSABLE INSCRIPTO"
                    AxHASAR1.DatosCliente(USR_VariablesGlobalesProyecto.mEntidad.NombreEntidad, EntidadCuit, TiposDeDocumento.Cuit, TiposDeResponsabilidades.ResponsableInscripto, EntidadDomicilio & EntidadLocalidad)
                Case "RESPONSABLE NO INSCRIPTO"
                    AxHASAR1.DatosCliente(USR_VariablesGlobalesProyecto.mEntidad.NombreEntidad, EntidadCuit, TiposDeDocumento.Cuit, TiposDeResponsabilidades.ResponsableNOInscripto, EntidadDomicilio & EntidadLocalidad)
                Case "CONSUMIDOR FINAL"
                    ' For final consumers, a total below 1000 goes without a document qualifier.
                    ' At 1000 or more, the DNI is sent and appended to the name, e.g. 999.99 uses
                    ' SinCalificador and 1000 uses DNI.
                    If TotalFiscal < 1000 Then
                        AxHASAR1.DatosCliente(USR_VariablesGlobalesProyecto.mEntidad.NombreEntidad, EntidadCuit, TiposDeDocumento.SinCalificador, TiposDeResponsabilidades.ConsumidorFinal,
                                                         EntidadDomicilio & EntidadLocalidad)
                    Else
                        AxHASAR1.DatosCliente(USR_VariablesGlobalesProyecto.mEntidad.NombreEntidad & " (Dni: " & EntidadDni & ")", EntidadDni, TiposDeDocumento.DNI, TiposDeResponsabilidades.ConsumidorFinal,
                                                          EntidadDomicilio & EntidadLocalidad)
                    End If
                Case "EXENTO"
                    AxHASAR1.DatosCliente(USR_VariablesGlobalesProyecto.mEntidad.NombreEntidad, EntidadCuit, TiposDeDocumento.Cuit, TiposDeResponsabilidades.Exento, EntidadDomicilio & EntidadLocalidad)
                Case "MONOTRIBUTO"
                    AxHASAR1.DatosCliente(USR_VariablesGlobalesProyecto.mEntidad.NombreEntidad, EntidadCuit, TiposDeDocumento.Cuit, TiposDeResponsabilidades.Monotributo, EntidadDomicilio & EntidadLocalidad)
            End Select


            ' The voucher type text decides the document. A type matching no case opens and prints
            ' nothing, the closing Select also matches nothing, and Finalizar still runs.
            Select Case txtTC.Text
                Case "Nota de Débito"
                    ' Only letters A and B are mapped; any other letter throws, so the Catch
                    ' aborts before any item is sent.
                    Select Case letraFiscal
                        Case "A"
                            AxHASAR1.AbrirComprobanteFiscal(DocumentosFiscales.NotaDebitoA)
                        Case "B"
                            AxHASAR1.AbrirComprobanteFiscal(DocumentosFiscales.NotaDebitoB)
                        Case Else
                            Throw New Exception("Letra de comprobante no soportada por la impresora fiscal: " & letraFiscal)
                    End Select
                    'ITEMS 
                    Dim grillaDet As DevExpress.XtraGrid.Views.Grid.GridView
                    grillaDet = GridViewITEMS
                    Dim PrecioFiscal, PrecioInfoTotal, PrecioCant As Double
                    Dim DescItemFisc As String
                    ' The loop stops at RowCount - 2, so the last grid row is never printed; with
                    ' 5 rows, indexes 0 to 3 are sent.
                    For I As Integer = 0 To grillaDet.RowCount - 2
                        Select Case letraFiscal
                            Case "A"
                                PrecioInfoTotal = CDbl(grillaDet.GetRowCellValue(I, "TOTAL"))
                                PrecioCant = CDbl(grillaDet.GetRowCellValue(I, "CANTIDAD"))
                                ' For letter A the unit price is the row total divided by
                                ' quantity, then grossed up by IVA: TOTAL 200, CANTIDAD 2 and
                                ' PORC_IVA 21 give 100, then 121. A zero quantity yields Infinity
                                ' or NaN, since Double division does not throw.
                                PrecioFiscal = PrecioInfoTotal / PrecioCant
                                PrecioFiscal = PrecioFiscal * (CDbl(grillaDet.GetRowCellValue(I, "PORC_IVA")) / 100 + 1)
                                DescItemFisc = CStr(grillaDet.GetRowCellValue(I, "DESCRIPCION"))
                                AxHASAR1.ImprimirItem(DescItemFisc, CDbl(grillaDet.GetRowCellValue(I, "CANTIDAD")), PrecioFiscal, CDbl(grillaDet.GetRowCellValue(I, "PORC_IVA")), 0)
                            Case "B"
                                PrecioInfoTotal = CDbl(grillaDet.GetRowCellValue(I, "TOTAL"))
                                PrecioCant = CDbl(grillaDet.GetRowCellValue(I, "CANTIDAD"))
                                ' For letter B the row total divided by quantity is sent as is,
                                ' e.g. TOTAL 242 and CANTIDAD 2 give 121, with no IVA added.
                                PrecioFiscal = PrecioInfoTotal / PrecioCant
                                DescItemFisc = CStr(grillaDet.GetRowCellValue(I, "DESCRIPCION"))
                                AxHASAR1.ImprimirItem(DescItemFisc, CDbl(grillaDet.GetRowCellValue(I, "CANTIDAD")), PrecioFiscal, CDbl(grillaDet.GetRowCellValue(I, "PORC_IVA")), 0)
                        End Select
                    Next
                    'DESCUENTOS
                    DESCUENTO_RECARGO_FISCAL()
                    ' Payment is printed for the full screen total after the discount or
                    ' surcharge; exactly one of the two payment lines fires, because FormasPago
                    ' holds only these two values.
                    If FormasPago = "Contado" Then
                        AxHASAR1.ImprimirPago("EFECTIVO", CDbl(TotalFiscal))
                    End If
                    If FormasPago = "Cuenta Corriente" Then
                        AxHASAR1.ImprimirPago("CUENTA CORRIENTE", CDbl(TotalFiscal))
                    End If

                Case "Nota de Crédito"
                    ' The reference to the original voucher, as talonario-number, is set before
                    ' the DNFH opens.
                    AxHASAR1.DocumentoDeReferencia(1) = txtTalonarioRef.Text & "-" & txtNumeroRef.Text
                    Select Case letraFiscal
                        Case "A"
                            ' Credit notes open as DNFH, so they must close with CerrarDNFH below.
                            ' This branch adds no discount, surcharge or payment lines.
                            AxHASAR1.AbrirDNFH(DocumentosNoFiscales.NotaCreditoA)
                        Case "B"
                            AxHASAR1.AbrirDNFH(DocumentosNoFiscales.NotaCreditoB)
                        Case Else
                            Throw New Exception("Letra de comprobante no soportada por la impresora fiscal: " & letraFiscal)
                    End Select
                    'ITEMS 
                    Dim grillaDet As DevExpress.XtraGrid.Views.Grid.GridView
                    grillaDet = GridViewITEMS
                    Dim PrecioFiscal, PrecioInfoTotal, PrecioCant As Double
                    Dim DescItemFisc As String
                    For I As Integer = 0 To grillaDet.RowCount - 2
                        Select Case letraFiscal
                            Case "A"
                                PrecioInfoTotal = CDbl(grillaDet.GetRowCellValue(I, "TOTAL"))
                                PrecioCant = CDbl(grillaDet.GetRowCellValue(I, "CANTIDAD"))
                                PrecioFiscal = PrecioInfoTotal / PrecioCant
                                PrecioFiscal = PrecioFiscal * (CDbl(grillaDet.GetRowCellValue(I, "PORC_IVA")) / 100 + 1)
                                DescItemFisc = CStr(grillaDet.GetRowCellValue(I, "DESCRIPCION"))
                                AxHASAR1.ImprimirItem(DescItemFisc, CDbl(grillaDet.GetRowCellValue(I, "CANTIDAD")), PrecioFiscal, CDbl(grillaDet.GetRowCellValue(I, "PORC_IVA")), 0)
                            Case "B"
                                PrecioInfoTotal = CDbl(grillaDet.GetRowCellValue(I, "TOTAL"))
                                PrecioCant = CDbl(grillaDet.GetRowCellValue(I, "CANTIDAD"))
                                PrecioFiscal = PrecioInfoTotal / PrecioCant
                                DescItemFisc = CStr(grillaDet.GetRowCellValue(I, "DESCRIPCION"))
                                AxHASAR1.ImprimirItem(DescItemFisc, CDbl(grillaDet.GetRowCellValue(I, "CANTIDAD")), PrecioFiscal, CDbl(grillaDet.GetRowCellValue(I, "PORC_IVA")), 0)
                        End Select
                    Next
                    ' The IB perception is added only when the field is positive; an empty field
                    ' makes CDbl throw into the Catch.
                    If CDbl(txtPIBPROV.Text) > 0 Then
                        Dim DescripcionFIB As String = "Percepcion IB"
                        Dim ImporteFIB As Double = CDbl(txtPIBPROV.Text)

                        AxHASAR1.EspecificarPercepcionGlobal(DescripcionFIB, ImporteFIB)
                    End If
                Case "Factura"

                    Select Case letraFiscal
                        Case "A"
                            AxHASAR1.AbrirComprobanteFiscal(DocumentosFiscales.FacturaA)
                        Case "B"
                            AxHASAR1.AbrirComprobanteFiscal(DocumentosFiscales.FacturaB)
                        Case Else
                            Throw New Exception("Letra de comprobante no soportada por la impresora fiscal: " & letraFiscal)
                    End Select

                    'ITEMS 
                    Dim grillaDet As DevExpress.XtraGrid.Views.Grid.GridView
                    grillaDet = GridViewITEMS
                    Dim PrecioFiscal, PrecioInfoTotal, PrecioCant As Double
                    Dim DescItemFisc As String
                    For I As Integer = 0 To grillaDet.RowCount - 2
                        Select Case letraFiscal
                            Case "A"
                                PrecioInfoTotal = CDbl(grillaDet.GetRowCellValue(I, "TOTAL"))
                                PrecioCant = CDbl(grillaDet.GetRowCellValue(I, "CANTIDAD"))
                                PrecioFiscal = PrecioInfoTotal / PrecioCant
                                PrecioFiscal = PrecioFiscal * (CDbl(grillaDet.GetRowCellValue(I, "PORC_IVA")) / 100 + 1)
                                DescItemFisc = CStr(grillaDet.GetRowCellValue(I, "DESCRIPCION"))
                                AxHASAR1.ImprimirItem(DescItemFisc, CDbl(grillaDet.GetRowCellValue(I, "CANTIDAD")), PrecioFiscal, CDbl(grillaDet.GetRowCellValue(I, "PORC_IVA")), 0)
                            Case "B"
                                PrecioInfoTotal = CDbl(grillaDet.GetRowCellValue(I, "TOTAL"))
                                PrecioCant = CDbl(grillaDet.GetRowCellValue(I, "CANTIDAD"))
                                PrecioFiscal = PrecioInfoTotal / PrecioCant
                                DescItemFisc = CStr(grillaDet.GetRowCellValue(I, "DESCRIPCION"))
                                AxHASAR1.ImprimirItem(DescItemFisc, CDbl(grillaDet.GetRowCellValue(I, "CANTIDAD")), PrecioFiscal, CDbl(grillaDet.GetRowCellValue(I, "PORC_IVA")), 0)
                        End Select
                    Next

                    ' In invoices the perception is sent after the items and before the discount
                    ' and payment lines.
                    If CDbl(txtPIBPROV.Text) > 0 Then
                        Dim DescripcionFIB As String = "Percepcion IB"
                        Dim ImporteFIB As Double = CDbl(txtPIBPROV.Text)

                        AxHASAR1.EspecificarPercepcionGlobal(DescripcionFIB, ImporteFIB)
                    End If

                    'DESCUENTOS
                    DESCUENTO_RECARGO_FISCAL()

                    If FormasPago = "Contado" Then
                        AxHASAR1.ImprimirPago("EFECTIVO", CDbl(TotalFiscal))
                    End If
                    If FormasPago = "Cuenta Corriente" Then
                        AxHASAR1.ImprimirPago("CUENTA CORRIENTE", CDbl(TotalFiscal))
                    End If

            End Select

            ' The close call must match the open call: fiscal documents use
            ' CerrarComprobanteFiscal and DNFH uses CerrarDNFH.
            Select Case txtTC.Text
                Case "Nota de Débito"
                    AxHASAR1.CerrarComprobanteFiscal()
                Case "Nota de Crédito"
                    AxHASAR1.CerrarDNFH()
                Case "Factura"
                    AxHASAR1.CerrarComprobanteFiscal()
            End Select

            ' Finalizar runs only after a normal close, and True is returned only on this path.
            AxHASAR1.Finalizar()
            Return True

        Catch ex As Exception
            ' Any exception shows the same printer-model message, aborts the open document and
            ' returns False, so callers see only success or failure.
            MsgBox("Corrobore el modelo de impresora fiscal ej: P330,p320,etc. Sino comuníquese con el administrador.")
            AxHASAR1.Abortar()
            Err.Clear()
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Sends one global discount or surcharge to the open printer document, based on the bonus
    ''' field. It is called after the items and before the payment, and converts the amount to the
    ''' printer's gross basis for letters A and M.
    ''' </summary>
    Private Sub DESCUENTO_RECARGO_FISCAL()
        'DESCUENTOS
        'Si Cliente Tiene Descuento: Resto Valor DescTotal a SubTotal, descuento unico
        Dim TotalDesc As Double = CDbl(txtBonificacion.Text)
        Dim ImporteDescuento As Double
        Dim SubtotalPantalla As Double = CDbl(txtSubtotal.Text)
        ' The sign of the bonus decides the case: negative is a discount, positive a surcharge,
        ' and zero sends nothing.
        Select Case TotalDesc
            Case Is < 0 'Descuento
                If CheckEditDESCUENTO.Checked Then
                    ' In percentage mode the amount is subtotal × bonus / 100, e.g. subtotal 1000
                    ' and bonus -10 give -100. Otherwise the bonus itself is the amount, e.g. -50.
                    ImporteDescuento = SubtotalPantalla * TotalDesc / 100 'PARA QUE TOME EL IVA RECARGADO, SUBTOTALPANTA ES EL TOTAL DE TT LOS ITEMS PORCENT
                Else
                    ImporteDescuento = TotalDesc
                End If
                ' Letters A and M multiply by 1.21, so -100 becomes -121 and -50 becomes -60.5;
                ' letter B keeps the amount unchanged.
                If txtLETRA.Text = "A" Or txtLETRA.Text = "M" Then
                    ImporteDescuento = ImporteDescuento * 1.21
                End If
                If CheckEditDESCUENTO.Checked Then
                    ' Math.Abs sends a positive amount because the discount or surcharge direction
                    ' travels in the True/False flag; the label repeats the bonus text followed by
                    ' " %".
                    AxHASAR1.DescuentoGeneral("Descuento " & txtBonificacion.Text & " %", Math.Abs(ImporteDescuento), True)
                Else
                    AxHASAR1.DescuentoGeneral("Descuento", Math.Abs(ImporteDescuento), True)
                End If
            Case 0
            Case Is > 0 'Recargo
                If CheckEditDESCUENTO.Checked Then
                    ImporteDescuento = SubtotalPantalla * TotalDesc / 100 'PARA QUE TOME EL IVA RECARGADO, SUBTOTALPANTA ES EL TOTAL DE TT LOS ITEMS PORCENT
                Else
                    ImporteDescuento = TotalDesc
                End If
                If txtLETRA.Text = "A" Or txtLETRA.Text = "M" Then
                    ImporteDescuento = ImporteDescuento * 1.21
                End If
                If CheckEditDESCUENTO.Checked Then
                    AxHASAR1.DescuentoGeneral("Recargo " & txtBonificacion.Text & " %", Math.Abs(ImporteDescuento), False)
                Else
                    AxHASAR1.DescuentoGeneral("Recargo", Math.Abs(ImporteDescuento), False)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Returns 0 when no row has a non-zero IVA rate, the rate itself when exactly one change is
    ''' counted, and 99 when the counter exceeds one.
    ''' </summary>
    Public Function DEVOLVER_UNICO_IVA() As Double
        Dim IvaUnitario, UnicoIva, IvaAcum As Double
        UnicoIva = 0
        IvaAcum = 0
        ' Unlike the printing loops, this scan reads every row, including the last one.
        For I As Integer = 0 To GridViewITEMS.RowCount - 1
            IvaUnitario = CDbl(GridViewITEMS.GetRowCellValue(I, "PORC_IVA"))
            ' Changes of non-zero rate are counted, not distinct rates: 21, 10.5, 21 count 3 and
            ' return 99, while 21, 21, 0 count 1 and return 21. Zero-rate rows never count.
            If IvaUnitario <> UnicoIva And IvaUnitario <> 0 Then
                IvaAcum = IvaAcum + 1
                UnicoIva = IvaUnitario
            End If
        Next
        ' 99 stands apart from any real rate, so callers can tell mixed rates from a single rate
        ' or none.
        Select Case IvaAcum
            Case 0
                Return 0
            Case 1
                Return UnicoIva
            Case Is > 1
                Return 99
        End Select
    End Function

End Class
