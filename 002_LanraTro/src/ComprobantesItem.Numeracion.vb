' Builds value arrays from data rows for a fixed set of tables, and picks the number for a new
' voucher on this form. CreateRow chooses a column list by table name and copies the row's values
' in that order. SETEAR_NUMERACION reloads the talonario, then, only for a new record, fills
' txtNroComprobante from one of four sources: the electronic-invoicing calls
' (OBTENER_NUMERACION_FE with the shared feNro, ErrorFE and ProxNroFE values), a manually entered
' or parameter number, the AxHASAR1 control's counters, or DEVOLUCION_PROX_NRO_COMPROBANTE. The
' voucher type in txtTC and the letter in txtLETRA together choose the source. In
' txtNroComprobante, "00000000" means no usable number was found, and the electronic branch writes
' it on each of its failure paths.
Imports DevExpress.XtraEditors

Partial Public Class ComprobantesItem
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Campos"
    '---------------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' One row for the table named Tabla, with its values in the order of that table's columns:
    ''' "COMPROBANTE" follows Campos, the others the columns their CreateDataTable adds. Any other
    ''' name gives Nothing.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        ' Holds the column names whose order fixes the order of the returned values, so changing a
        ' list here reorders every array built for that table.
        Dim Columnas() As String
        ' The table name must match one of these literals exactly as written; for example "CP
        ' ITEMS" needs the space, and "CP_ITEMS" falls to Case Else.
        Select Case Tabla
            Case "COMPROBANTE"
                Columnas = Campos
            Case "ENTIDADES"
                Columnas = {"ID_ENTIDAD", "ENTIDAD_COMPLETA", "CLASE_ENTIDAD"}
            Case "ARTICULOS"
                Columnas = {"ID_ARTICULO", "ARTICULO"}
            Case "COD ARTICULOS"
                Columnas = {"ID_ARTICULO", "CODIGO"}
            Case "CP ITEMS"
                Columnas = {"ID_IC", "ID_CP", "ID_ARTICULO", "DESCRIPCION", "PUNIT", "CANTIDAD", "PORC_IVA", "IVA", "TOTAL", "ID_PH", "PRECIO_COSTO"}
            ' Callers get Nothing rather than an empty array for an unknown table, so they must
            ' test for Nothing before reading the result.
            Case Else
                Return Nothing
        End Select
        ' Sized to the chosen list. An empty Campos gives a zero-length array, and the loop below
        ' then does not run.
        Dim values(Columnas.Length - 1) As Object
        ' Copies each value by column name, so the row may hold extra columns, but a listed name
        ' that the row lacks makes the DataRow indexer throw. Null fields come back as
        ' DBNull.Value. For example, "ARTICULOS" yields a two-element array holding
        ' dr("ID_ARTICULO") and then dr("ARTICULO").
        For i As Integer = 0 To Columnas.Length - 1
            values(i) = dr(Columnas(i))
        Next
        Return values
    End Function
#End Region
#Region " Ingreso de datos "
#Region " Numeración del Comprobante "
    ''' <summary>
    ''' Chooses the next voucher number and writes it to txtNroComprobante. It reads txtTC, txtLETRA
    ''' and txtNroTalonario, and the mode flags mbAddNewFlag, FacturacionElectronica, mbFacManual,
    ''' FEManual and mbFiscal. It can also show a message box and turn lblFE dark red.
    ''' </summary>
    Private Sub SETEAR_NUMERACION()
        ' Runs before the Try and before the new-record test, so it runs on every call, and any
        ' exception it raises is not caught here.
        CARGAR_TALONARIO()
        Dim NroTalonario As Integer
        ' Default number for the electronic branch; it is still in place at the final assignment
        ' when no type or letter case matches.
        Dim NumeroFactura As String = "00000000"

        ' Existing records keep their number, so nothing past the talonario load happens for them.
        If mbAddNewFlag Then
            Try
                ' The electronic branch has its own Try. The outer Catch is therefore reached in
                ' practice only from the non-electronic branch below.
                If FacturacionElectronica Then
                    Try

                        ' Maps the voucher type name to the prefix that is joined with the letter
                        ' for the service call; for example "Nota de Crédito" with letter "B"
                        ' gives "NCB". Any other type gives an empty prefix, so only the letter is
                        ' sent.
                        Dim TP As String
                        Select Case txtTC.Text
                            Case "Factura"
                                TP = "FC"
                            Case "Nota de Débito"
                                TP = "ND"
                            Case "Nota de Crédito"
                                TP = "NC"
                            Case "FCE Factura"
                                TP = "FCE"
                            Case "FCE Nota de Débito"
                                TP = "NDE"
                            Case "FCE Nota de Crédito"
                                TP = "NCE"
                            Case Else
                                TP = ""
                        End Select
                        ' Cleared before the call, so any text found in ErrorFE afterwards comes
                        ' from this call and not from an earlier one.
                        ErrorFE = ""
                        StatusFE = ""
                        ' In manual mode the service is not asked for a number here; the number is
                        ' taken from IngresoComprobanteManual further down.
                        If mbFacManual Then
                        Else
                            ' CInt throws on non-numeric talonario text, and the inner Catch
                            ' handles that. Passing NroTalonario.ToString instead of the raw text
                            ' drops leading zeros, so "0003" is sent as "3".
                            NroTalonario = CInt(txtNroTalonario.Text)
                            If OBTENER_NUMERACION_FE(NroTalonario.ToString, TP & txtLETRA.Text) Then
                                ' feNro is read right after the call returns true and padded to
                                ' eight places through MASCARA_CEROS.
                                txtNroComprobante.Text = MASCARA_CEROS(feNro, 8)

                                NumeroFactura = txtNroComprobante.Text

                                ' A successful call can still leave text in ErrorFE. The form
                                ' stops only when CP ITEMS also has no rows; otherwise it keeps
                                ' the returned number and only marks the label.
                                If ErrorFE <> "" Then
                                    lblFE.ForeColor = Color.DarkRed
                                    ' The count covers every row the query returns from CP ITEMS,
                                    ' with no filter for this voucher.
                                    If CANTIDAD_REGISTROS("Select ID_IC from [CP ITEMS]") < 1 Then
                                        XtraMessageBox.Show("Hubo errores de comunicación con el servidor de AFIP, cierre esta ventana e ingrese nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                        '---------------------------------------------------------------------------
                                        txtNroComprobante.Text = "00000000"
                                        '---------------------------------------------------------------------------
                                        Exit Sub
                                    End If
                                End If
                                ' Jumps past the type and letter selection and past the final
                                ' assignment, so the service number stays in txtNroComprobante.
                                ' This path also skips disabling txtNroTalonario.
                                GoTo VerificarNumeracion

                            Else
                                ' When the call fails and CP ITEMS has rows, the code falls
                                ' through to local numbering below instead of stopping.
                                If ErrorFE <> "" Then
                                    lblFE.ForeColor = Color.DarkRed
                                    If CANTIDAD_REGISTROS("Select ID_IC from [CP ITEMS]") < 1 Then
                                        XtraMessageBox.Show("Hubo errores de comunicación con el servidor de AFIP, cierre esta ventana e ingrese nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                        '---------------------------------------------------------------------------
                                        txtNroComprobante.Text = "00000000"
                                        '---------------------------------------------------------------------------
                                        Exit Sub
                                    End If
                                End If

                            End If

                        End If
                        ' Locks the talonario once numbering falls back to local sources, so the
                        ' number chosen below stays tied to the talonario it was computed for.
                        txtNroTalonario.Enabled = False
                        ' Each type has the same shape: letters A, B and C take either the manual
                        ' entry (manual mode) or DEVOLUCION_PROX_NRO_COMPROBANTE for this type,
                        ' letter and talonario. Any other letter warns and zeroes the number.
                        Select Case txtTC.Text
                            Case "Factura"
                                Select Case txtLETRA.Text
                                    Case "A"
                                        If mbFacManual Then
                                            NumeroFactura = MASCARA_CEROS(IngresoComprobanteManual.txtNroComprobante.Text, 8)
                                        Else
                                            NumeroFactura = DEVOLUCION_PROX_NRO_COMPROBANTE(txtTC.Text, txtLETRA.Text, txtNroTalonario.Text)
                                        End If
                                    Case "B", "C"
                                        If mbFacManual Then
                                            NumeroFactura = MASCARA_CEROS(IngresoComprobanteManual.txtNroComprobante.Text, 8)
                                        Else
                                            NumeroFactura = DEVOLUCION_PROX_NRO_COMPROBANTE(txtTC.Text, txtLETRA.Text, txtNroTalonario.Text)
                                        End If
                                    ' NumeroFactura is not changed here, so the assignment after
                                    ' the Select writes its initial "00000000" again.
                                    Case Else
                                        XtraMessageBox.Show("Hay una incoherencia de relación TC y Letra", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                        lblFE.ForeColor = Color.DarkRed
                                        '---------------------------------------------------------------------------
                                        txtNroComprobante.Text = "00000000"
                                        '---------------------------------------------------------------------------
                                End Select
                            Case "Nota de Crédito"
                                Select Case txtLETRA.Text
                                    Case "A"
                                        If mbFacManual Then
                                            NumeroFactura = MASCARA_CEROS(IngresoComprobanteManual.txtNroComprobante.Text, 8)
                                        Else
                                            NumeroFactura = DEVOLUCION_PROX_NRO_COMPROBANTE(txtTC.Text, txtLETRA.Text, txtNroTalonario.Text)
                                        End If
                                    Case "B", "C"
                                        If mbFacManual Then
                                            NumeroFactura = MASCARA_CEROS(IngresoComprobanteManual.txtNroComprobante.Text, 8)
                                        Else
                                            NumeroFactura = DEVOLUCION_PROX_NRO_COMPROBANTE(txtTC.Text, txtLETRA.Text, txtNroTalonario.Text)
                                        End If
                                    Case Else
                                        XtraMessageBox.Show("Hay una incoherencia de relación TC y Letra", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                        lblFE.ForeColor = Color.DarkRed
                                        '---------------------------------------------------------------------------
                                        txtNroComprobante.Text = "00000000"
                                        '---------------------------------------------------------------------------
                                End Select
                            Case "Nota de Débito"
                                Select Case txtLETRA.Text
                                    Case "A"
                                        If mbFacManual Then
                                            NumeroFactura = MASCARA_CEROS(IngresoComprobanteManual.txtNroComprobante.Text, 8)
                                        Else
                                            NumeroFactura = DEVOLUCION_PROX_NRO_COMPROBANTE(txtTC.Text, txtLETRA.Text, txtNroTalonario.Text)
                                        End If
                                    Case "B", "C"
                                        If mbFacManual Then
                                            NumeroFactura = MASCARA_CEROS(IngresoComprobanteManual.txtNroComprobante.Text, 8)
                                        Else
                                            NumeroFactura = DEVOLUCION_PROX_NRO_COMPROBANTE(txtTC.Text, txtLETRA.Text, txtNroTalonario.Text)
                                        End If
                                    Case Else
                                        XtraMessageBox.Show("Hay una incoherencia de relación TC y Letra", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                        lblFE.ForeColor = Color.DarkRed
                                        '---------------------------------------------------------------------------
                                        txtNroComprobante.Text = "00000000"
                                        '---------------------------------------------------------------------------
                                End Select
                            Case "FCE Factura"
                                Select Case txtLETRA.Text
                                    Case "A"
                                        If mbFacManual Then
                                            NumeroFactura = MASCARA_CEROS(IngresoComprobanteManual.txtNroComprobante.Text, 8)
                                        Else
                                            NumeroFactura = DEVOLUCION_PROX_NRO_COMPROBANTE(txtTC.Text, txtLETRA.Text, txtNroTalonario.Text)
                                        End If
                                    Case "B", "C"
                                        If mbFacManual Then
                                            NumeroFactura = MASCARA_CEROS(IngresoComprobanteManual.txtNroComprobante.Text, 8)
                                        Else
                                            NumeroFactura = DEVOLUCION_PROX_NRO_COMPROBANTE(txtTC.Text, txtLETRA.Text, txtNroTalonario.Text)
                                        End If
                                    Case Else
                                        XtraMessageBox.Show("Hay una incoherencia de relación TC y Letra", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                        lblFE.ForeColor = Color.DarkRed
                                        '---------------------------------------------------------------------------
                                        txtNroComprobante.Text = "00000000"
                                        '---------------------------------------------------------------------------
                                End Select
                            Case "FCE Nota de Crédito"
                                Select Case txtLETRA.Text
                                    Case "A"
                                        If mbFacManual Then
                                            NumeroFactura = MASCARA_CEROS(IngresoComprobanteManual.txtNroComprobante.Text, 8)
                                        Else
                                            NumeroFactura = DEVOLUCION_PROX_NRO_COMPROBANTE(txtTC.Text, txtLETRA.Text, txtNroTalonario.Text)
                                        End If
                                    Case "B", "C"
                                        If mbFacManual Then
                                            NumeroFactura = MASCARA_CEROS(IngresoComprobanteManual.txtNroComprobante.Text, 8)
                                        Else
                                            NumeroFactura = DEVOLUCION_PROX_NRO_COMPROBANTE(txtTC.Text, txtLETRA.Text, txtNroTalonario.Text)
                                        End If
                                    Case Else
                                        XtraMessageBox.Show("Hay una incoherencia de relación TC y Letra", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                        lblFE.ForeColor = Color.DarkRed
                                        '---------------------------------------------------------------------------
                                        txtNroComprobante.Text = "00000000"
                                        '---------------------------------------------------------------------------
                                End Select
                            Case "FCE Nota de Débito"
                                Select Case txtLETRA.Text
                                    Case "A"
                                        If mbFacManual Then
                                            NumeroFactura = MASCARA_CEROS(IngresoComprobanteManual.txtNroComprobante.Text, 8)
                                        Else
                                            NumeroFactura = DEVOLUCION_PROX_NRO_COMPROBANTE(txtTC.Text, txtLETRA.Text, txtNroTalonario.Text)
                                        End If
                                    Case "B", "C"
                                        If mbFacManual Then
                                            NumeroFactura = MASCARA_CEROS(IngresoComprobanteManual.txtNroComprobante.Text, 8)
                                        Else
                                            NumeroFactura = DEVOLUCION_PROX_NRO_COMPROBANTE(txtTC.Text, txtLETRA.Text, txtNroTalonario.Text)
                                        End If
                                    Case Else
                                        XtraMessageBox.Show("Hay una incoherencia de relación TC y Letra", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                        lblFE.ForeColor = Color.DarkRed
                                        '---------------------------------------------------------------------------
                                        txtNroComprobante.Text = "00000000"
                                        '---------------------------------------------------------------------------
                                End Select
                        End Select
                        ' The result of the selection; a type not listed above leaves "00000000".
                        txtNroComprobante.Text = NumeroFactura
' Reached both by falling through from local numbering and by the jump after a successful service
' call. Either way, the checks below run on the number now in txtNroComprobante.
VerificarNumeracion:
                        '------------------------------------------------------------
                        If FEManual Then
                            ' Asks the service again, this time with the raw talonario text, so
                            ' ProxNroFE is current before the comparison. A failure stops
                            ' numbering with zeros.
                            If OBTENER_NUMERACION_FE(txtNroTalonario.Text, TP & txtLETRA.Text) = False Then
                                Err.Clear()
                                XtraMessageBox.Show("Hubo error al intentar conectar a AFIP, controle su conexión a internet e inténtelo nuevamente", "Obtener CAE", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                txtNroComprobante.Text = "00000000"
                                Exit Sub
                            End If
                            ' Only numbers below ProxNroFE pass. For example, with ProxNroFE
                            ' "00000125", 00000124 is kept and 00000125 is rejected. Both values
                            ' must parse as integers; otherwise CInt throws and the inner Catch
                            ' zeroes the number.
                            If CInt(txtNroComprobante.Text) >= CInt(ProxNroFE) Then
                                XtraMessageBox.Show("El comprobante " & txtTC.Text & " " & txtLETRA.Text & "-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text & " que intenta ingresar nunca fue autorizado por AFIP, controle la numeración e inténtelo ingresar por venta directa.", "Obtener CAE", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                txtNroComprobante.Text = "00000000"
                                Exit Sub
                            End If
                        End If
                        ' Runs in every electronic mode, after the number is final, so a number
                        ' already stored is never left in the box.
                        If COMPROBANTE_DUPLICADO() Then
                            ' The manual path has no Exit Sub, but nothing follows the If, so both
                            ' paths end the method with zeros.
                            If mbFacManual Then
                                XtraMessageBox.Show("El comprobante sugerido por parámetro " & txtTC.Text & " " & txtLETRA.Text & "-" & txtNroTalonario.Text & "-" & txtNroComprobante.Text & " ya fue ingresado al sistema, verifique la numeración manual en parámetros del sistema.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                txtNroComprobante.Text = "00000000"
                            Else
                                XtraMessageBox.Show("El comprobante sugerido por AFIP ya fue ingresado al sistema, verifique la numeración observando la última factura aprobada por AFIP.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                lblFE.ForeColor = Color.DarkRed
                                txtNroComprobante.Text = "00000000"
                                Exit Sub
                            End If
                        End If
                    Catch
                        ' Any exception in the electronic branch, including a failed CInt above,
                        ' ends here. The number is zeroed and the method returns normally.
                        Err.Clear()
                        XtraMessageBox.Show("Hubo error al intentar conectar a AFIP, controle su conexión a internet e inténtelo nuevamente", "Obtener CAE", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        txtNroComprobante.Text = "00000000"
                    End Try
                Else
                    ' Default for the non-electronic branch. An unknown letter only warns, and a
                    ' type other than the three below (such as an FCE type) leaves this value
                    ' silently.
                    Dim nro As String = "00000000"
                    Select Case txtTC.Text
                        Case "Factura"
                            Select Case txtLETRA.Text
                                Case "A"
                                    If mbFacManual Then
                                        ' Manual mode reads a stored parameter named by type and
                                        ' letter, such as NRO_FCA here or NRO_NCB for a B credit
                                        ' note.
                                        nro = MASCARA_CEROS(PARAMETRO_SISTEMA("NRO_FCA"), 8)
                                    ElseIf mbFiscal Then
                                        ' In fiscal mode, the next number is one past the
                                        ' control's last count; for example, a last count of 41
                                        ' passes 42 to MASCARA_CEROS.
                                        nro = MASCARA_CEROS(AxHASAR1.UltimoDocumentoFiscalA + 1, 8)
                                    Else
                                        nro = DEVOLUCION_PROX_NRO_COMPROBANTE(txtTC.Text, txtLETRA.Text, txtNroTalonario.Text)
                                    End If
                                Case "B", "C"
                                    If mbFacManual Then
                                        ' In manual mode, B and C keep separate parameters, while
                                        ' in fiscal mode below they share the single BC counter.
                                        If txtLETRA.Text = "B" Then
                                            nro = MASCARA_CEROS(PARAMETRO_SISTEMA("NRO_FCB"), 8)
                                        Else
                                            nro = MASCARA_CEROS(PARAMETRO_SISTEMA("NRO_FCC"), 8)
                                        End If
                                    ElseIf mbFiscal Then
                                        ' UltimoDocumentoFiscalBC serves both letters, so B and C
                                        ' invoices follow one count in fiscal mode.
                                        nro = MASCARA_CEROS(AxHASAR1.UltimoDocumentoFiscalBC + 1, 8)
                                    Else
                                        nro = DEVOLUCION_PROX_NRO_COMPROBANTE(txtTC.Text, txtLETRA.Text, txtNroTalonario.Text)
                                    End If
                                Case Else
                                    XtraMessageBox.Show("Hay una incoherencia de relación TC y Letra", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            End Select
                        Case "Nota de Crédito"
                            Select Case txtLETRA.Text
                                Case "A"
                                    If mbFacManual Then
                                        nro = MASCARA_CEROS(PARAMETRO_SISTEMA("NRO_NCA"), 8)
                                    ElseIf mbFiscal Then
                                        ' Credit notes in fiscal mode use their own counters,
                                        ' UltimaNotaCreditoA and UltimaNotaCreditoBC.
                                        nro = MASCARA_CEROS(AxHASAR1.UltimaNotaCreditoA + 1, 8)
                                    Else
                                        nro = DEVOLUCION_PROX_NRO_COMPROBANTE(txtTC.Text, txtLETRA.Text, txtNroTalonario.Text)
                                    End If
                                Case "B", "C"
                                    If mbFacManual Then
                                        If txtLETRA.Text = "B" Then
                                            nro = MASCARA_CEROS(PARAMETRO_SISTEMA("NRO_NCB"), 8)
                                        Else
                                            nro = MASCARA_CEROS(PARAMETRO_SISTEMA("NRO_NCC"), 8)
                                        End If
                                    ElseIf mbFiscal Then
                                        nro = MASCARA_CEROS(AxHASAR1.UltimaNotaCreditoBC + 1, 8)
                                    Else
                                        nro = DEVOLUCION_PROX_NRO_COMPROBANTE(txtTC.Text, txtLETRA.Text, txtNroTalonario.Text)
                                    End If
                                Case Else
                                    XtraMessageBox.Show("Hay una incoherencia de relación TC y Letra", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            End Select
                        Case "Nota de Débito"
                            Select Case txtLETRA.Text
                                Case "A"
                                    If mbFacManual Then
                                        nro = MASCARA_CEROS(PARAMETRO_SISTEMA("NRO_NDA"), 8)
                                    ElseIf mbFiscal Then
                                        ' Debit notes in fiscal mode read the same counters as
                                        ' invoices, UltimoDocumentoFiscalA and
                                        ' UltimoDocumentoFiscalBC.
                                        nro = MASCARA_CEROS(AxHASAR1.UltimoDocumentoFiscalA + 1, 8)
                                    Else
                                        nro = DEVOLUCION_PROX_NRO_COMPROBANTE(txtTC.Text, txtLETRA.Text, txtNroTalonario.Text)
                                    End If
                                Case "B", "C"
                                    If mbFacManual Then
                                        If txtLETRA.Text = "B" Then
                                            nro = MASCARA_CEROS(PARAMETRO_SISTEMA("NRO_NDB"), 8)
                                        Else
                                            nro = MASCARA_CEROS(PARAMETRO_SISTEMA("NRO_NDC"), 8)
                                        End If
                                    ElseIf mbFiscal Then
                                        nro = MASCARA_CEROS(AxHASAR1.UltimoDocumentoFiscalBC + 1, 8)
                                    Else
                                        nro = DEVOLUCION_PROX_NRO_COMPROBANTE(txtTC.Text, txtLETRA.Text, txtNroTalonario.Text)
                                    End If
                                Case Else
                                    XtraMessageBox.Show("Hay una incoherencia de relación TC y Letra", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            End Select
                    End Select
                    ' Written once after the selection, so a warning case still leaves "00000000"
                    ' in the box.
                    txtNroComprobante.Text = nro
                End If
            Catch
                ' Unlike the inner Catch, this one does not reset txtNroComprobante, so the box
                ' keeps whatever it held before the error.
                Err.Clear()
                XtraMessageBox.Show("Hubo algún error al intentar conectar a AFIP, controle su conexión a internet e inténtelo nuevamente", "Obtener CAE", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        End If
    End Sub

#End Region
#End Region
End Class
