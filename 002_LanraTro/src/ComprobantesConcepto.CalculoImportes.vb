' Recalculates and shows the amounts of a voucher form. Grid item totals give a subtotal, then a
' discount or surcharge, the taxable and exempt split, VAT, provincial perception, and a total
' whose formula depends on the voucher letter. Two shared flags control the recalculation:
' ActualizarImportes must be True for ACTUALIZAR_IMPORTES to run, and Balancear must be True for
' the exempt/taxable balancing to run. Both are turned off while code writes the amount boxes, so
' the edit events this raises do not re-enter. Date handlers choose cash or current-account
' imputation and the due date, button and F11/F12 handlers set outcome flags before closing, and
' printing opens a report filtered to the current voucher.
Imports System.Math
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraBars
Imports System.Management
Imports DevExpress.Utils
Imports DevExpress.XtraEditors

Partial Public Class ComprobantesConcepto
    Inherits DevExpress.XtraEditors.XtraForm

#Region "PRIVADAS"


    ''' <summary>
    ''' Only for a new voucher, and only when the "CONTADO" system parameter is "S". Equal issue and
    ''' due dates select cash (index 0), and different dates select current account (index 1).
    ''' mbFacManual is forced True only while index 0 is being set, then its earlier value is
    ''' restored.
    ''' </summary>
    Private Sub txtFechaVencimiento_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFechaVencimiento.LostFocus
        If Not mbAddNewFlag Then Exit Sub
        If USR_SQL.PARAMETRO_SISTEMA("CONTADO") <> "S" Then Exit Sub
        If txtFechaComprobante.Text = "" Or txtFechaVencimiento.Text = "" Then Exit Sub
        If CDate(txtFechaComprobante.Text) = CDate(txtFechaVencimiento.Text) Then
            Dim b As Boolean = USR_VariablesGlobalesProyecto.mbFacManual
            USR_VariablesGlobalesProyecto.mbFacManual = True
            RadioGroupFormaImputacion.SelectedIndex = 0
            USR_VariablesGlobalesProyecto.mbFacManual = b
        Else
            RadioGroupFormaImputacion.SelectedIndex = 1
        End If
    End Sub
    ''' <summary>
    ''' Supplier vouchers are never printed here. The report file is PathRPT &amp; "CC" &amp; letter
    ''' &amp; ".rpt", so letter "B" gives ...CCB.rpt, and the filter limits it to ID_CP =
    ''' IdNexoItemLocal.
    ''' </summary>
    Private Sub IMPRIMIR_COMPROBANTE()

        If USR_VariablesGlobalesProyecto.EsProveedor Then Exit Sub

        If USR_VariablesGlobalesProyecto.EnNegro Then
            ' Blocks the UI thread for 1.5 seconds before the report is set up.
            System.Threading.Thread.Sleep(1500)
            With Reportes
                .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "CC" & txtLETRA.Text & ".rpt"
                .RPT_FiltroSQL = "{VISTA_CP.ID_CP}=" & IdNexoItemLocal
                .RPT_ModoImpresion = ModoDeImpresion.Dialogo
                .RPT_CopiasImpresion = 1
                ' The total spelled out by Numeros2Letras is right-padded with dashes to at least
                ' 88 characters; longer text is not cut. Parameters are joined with "&".
                .RPT_Parametros = "IMPORTE_LETRAS=" & Numeros2Letras(txtTotal.Text, "Pesos").PadRight(88, "-"c) & "&LEYENDA_COPIA_FIEL=" & Leyenda
                .ShowDialog()
            End With
            Exit Sub
        End If

        If XtraMessageBox.Show("Prepare la impresora y presione Aceptar.", "Emisión factura", MessageBoxButtons.OK, MessageBoxIcon.Information) = Windows.Forms.DialogResult.OK Then
            System.Threading.Thread.Sleep(1500)
            With Reportes
                .RPT_Comprobante = txtTC.Text
                .RPT_Name = USR_VariablesGlobalesProyecto.PathRPT & "CC" & txtLETRA.Text & ".rpt"
                .RPT_FiltroSQL = "{VISTA_CP.ID_CP}=" & IdNexoItemLocal
                ' A new voucher prints 2 copies straight away, while a reprint of an existing one
                ' opens the dialog mode with 1 copy.
                If mbAddNewFlag Then
                    .RPT_ModoImpresion = ModoImpresion.ImpresionRPT
                    .RPT_CopiasImpresion = 2
                Else
                    .RPT_ModoImpresion = ModoDeImpresion.Dialogo
                    .RPT_CopiasImpresion = 1
                End If
                .RPT_Parametros = "IMPORTE_LETRAS=" & Numeros2Letras(txtTotal.Text, "Pesos").PadRight(88, "-"c) & "&LEYENDA_COPIA_FIEL=" & Leyenda
                .RPT_Comprobante = txtTC.Text
                .ShowDialog()
            End With
        End If

    End Sub
    ''' <summary>
    ''' Runs only with an entity chosen and ActualizarImportes True. It sums the grid's TOTAL
    ''' column, derives DescuentoRecargo, then sets taxable, VAT, perception and total in that
    ''' order, because each later amount reads the earlier boxes.
    ''' </summary>
    Private Sub ACTUALIZAR_IMPORTES()

        If GridLookUpEditEntidades.Text = "" Then Exit Sub

        If Not ActualizarImportes Then Exit Sub


        Dim ix As Integer
        Dim strcuit As String

        Subtotal = 0
        ' An empty grid runs the loop zero times and leaves Subtotal at 0.
        If GridViewITEMS.RowCount >= 0 Then
            For ix = 0 To GridViewITEMS.RowCount - 1
                Subtotal = Subtotal + CDbl(GridViewITEMS.GetRowCellValue(ix, "TOTAL"))

            Next
        End If
        ActualizarImportes = False
        ' The Double becomes text in the current culture, the same culture CDbl uses when the box
        ' is read back.
        txtSubtotal.Text = Subtotal

        Dim DescuentoRecargo As Double

        ' SUBTOTAL - DESCUENTO - GRAVADO - EXENTO - PERCIBIDO IB - PERCIBIDO IVA - IVA
        Select Case CDbl(txtBonificacion.Text)
            Case Is < 0
                If CheckEditDESCUENTO.Checked Then
                    LabelControl17.Text = "Descuento %"
                    LabelControl17.Refresh()
                    ' Example: subtotal 1000 and -10 % give DescuentoRecargo = -100. Unchecked,
                    ' DescuentoRecargo is the typed amount itself.
                    DescuentoRecargo = Subtotal * CDbl(txtBonificacion.Text) / 100
                Else
                    LabelControl17.Text = "Descuento $"
                    LabelControl17.Refresh()
                    DescuentoRecargo = CDbl(txtBonificacion.Text)
                End If
            ' Zero leaves DescuentoRecargo at its default of 0.
            Case 0
                LabelControl17.Text = "Desc./Rec. %"
                LabelControl17.Refresh()
            Case Is > 0
                If CheckEditDESCUENTO.Checked Then
                    LabelControl17.Text = "Recargo %"
                    LabelControl17.Refresh()
                    DescuentoRecargo = Subtotal * CDbl(txtBonificacion.Text) / 100
                Else
                    LabelControl17.Text = "Recargo $"
                    LabelControl17.Refresh()
                    DescuentoRecargo = CDbl(txtBonificacion.Text)
                End If
        End Select

        ' In this mode taxable and exempt are zeroed, no tax is computed, and the total is
        ' Subtotal + DescuentoRecargo.
        If USR_VariablesGlobalesProyecto.EnNegro Then
            ActualizarImportes = False
            Balancear = False
            txtGravado.Text = "0,00"
            txtExento.Text = "0,00"
            Balancear = True
            txtTotal.Text = Subtotal + DescuentoRecargo
            ActualizarImportes = True
            Exit Sub
        End If

        ActualizarImportes = False
        ' With Balancear False, writing txtGravado raises EditValueChanged, but BALANCEAR_GRAVADO
        ' then exits at once instead of rewriting txtExento.
        Balancear = False
        ' Example: subtotal 1000, exempt 200 and DescuentoRecargo -80 give taxable 720.
        txtGravado.Text = Subtotal - CDbl(txtExento.Text) + DescuentoRecargo
        Balancear = True
        ActualizarImportes = True

        ' Suppliers get VAT recomputed only while CheckIva is unchecked, so a checked box keeps
        ' the VAT already shown. Customers always get it recomputed.
        If USR_VariablesGlobalesProyecto.EsProveedor Then
            If CheckIva.CheckState = CheckState.Unchecked Then

                ACTUALIZAR_IVA()
            End If
        Else
            ACTUALIZAR_IVA()
        End If

        If USR_VariablesGlobalesProyecto.EsProveedor Then
        Else
            ' Perception applies only to customers: a final consumer gets 0. Otherwise, when
            ' PercibeIB is "P" and taxable is at least 50, the rate comes from the register by
            ' CUIT with its dashes removed. Example: taxable 1000 at rate 3 gives 30, while
            ' taxable 49.99 gives 0.
            If ResponsabilidadIVA = "Consumidor Final" Then
                LabelControl27.Text = "Per.I.B.Pcia.( 0 %)"
                txtPIBPROV.Text = "0,00"
            Else
                If KRN_PadronWeb.PercibeIB = "P" Then
                    If CDbl(txtGravado.Text) >= 50 Then

                        txtPIBPROV.Enabled = False

                        ' Runs before USR_VariablesGlobalesProyecto.mEntidad.Cuit is read on the
                        ' next lines, for the entity in EditValue.
                        USR_SQL.DEVOLUCION_DETALLE_ENTIDAD_CTACTE(GridLookUpEditEntidades.EditValue)


                        strcuit = Replace(USR_VariablesGlobalesProyecto.mEntidad.Cuit, "-", "")
                        KRN_PadronWeb.DEVOLVER_COEFICIENTES_PADRON(strcuit, "P")

                        ' A register result of -1 is replaced with a rate of 8 before the label
                        ' and amount are built.
                        If KRN_PadronWeb.CoefPercIB = -1 Then
                            KRN_PadronWeb.CoefPercIB = 8
                        End If
                        LabelControl27.Text = "Per.I.B.Pcia.(" + SIS_FuncionesGenerales.FORMATO_IMPORTE(KRN_PadronWeb.CoefPercIB.ToString()) + "%)"
                        txtPIBPROV.Text = CDbl(txtGravado.Text) * (KRN_PadronWeb.CoefPercIB / 100)
                    Else
                        LabelControl27.Text = "Per.I.B.Pcia.( 0 %)"
                        txtPIBPROV.Text = "0,00"
                    End If
                Else
                    ' This branch sits inside the customer case, so here the field ends disabled
                    ' and its amount is left unchanged.
                    If USR_VariablesGlobalesProyecto.EsProveedor Then
                        txtPIBPROV.Enabled = True
                    Else
                        txtPIBPROV.Enabled = False
                    End If
                End If
            End If
        End If

        ' ActualizarImportes stays False from here. Another recalculation needs a LostFocus on
        ' taxable or exempt, or a balancing method, to set it True again.
        ActualizarImportes = False

        ' A and M add up each component. B, X and C take subtotal plus DescuentoRecargo plus provincial
        ' perception. Any other letter leaves the total as it was.
        Select Case txtLETRA.Text
            Case "A", "M"
                ' Example for letter A: exempt 200, taxable 720 and VAT 151.20, with the other
                ' boxes at 0, give 1071.20.
                txtTotal.Text = CDbl(txtExento.Text) + CDbl(txtGravado.Text) + CDbl(txtIVA.Text) + CDbl(txtPIVA.Text) + CDbl(txtPIB.Text) + CDbl(txtPIBPROV.Text) + CDbl(CDbl(txtII.Text).ToString)
            Case "B", "X", "C"
                txtTotal.Text = Subtotal + DescuentoRecargo + CDbl(txtPIBPROV.Text)
        End Select

    End Sub
    ''' <summary>
    ''' Editing exempt rebalances taxable to match the subtotal, and the handler below does the
    ''' reverse.
    ''' </summary>
    Private Sub txtExento_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExento.EditValueChanged
        If txtExento.Text = "" Then Exit Sub
        BALANCEAR_EXENTO()
    End Sub
    Private Sub txtGravado_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGravado.EditValueChanged
        If txtGravado.Text = "" Then Exit Sub
        BALANCEAR_GRAVADO()
    End Sub
    ''' <summary>
    ''' Leaving the box sets ActualizarImportes to True again, so the next balancing call
    ''' recalculates.
    ''' </summary>
    Private Sub txtGravado_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGravado.LostFocus
        If txtGravado.Text = "" Then Exit Sub
        ActualizarImportes = True
    End Sub

    Private Sub txtExento_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtExento.LostFocus
        If txtExento.Text = "" Then Exit Sub
        ActualizarImportes = True
    End Sub

    ''' <summary>
    ''' Only for new vouchers with Balancear True. When subtotal, exempt and taxable don't add up,
    ''' taxable becomes subtotal minus exempt, so 1000 and 300 give 700. Writing txtGravado triggers
    ''' BALANCEAR_GRAVADO nested inside this one. A negative result sets taxable to 0,00 and returns
    ''' with no recalculation and ActualizarImportes still False.
    ''' </summary>
    Private Sub BALANCEAR_EXENTO()

        If Not mbAddNewFlag Then Exit Sub
        If Not Balancear Then Exit Sub
        If CDbl(txtSubtotal.Text) - CDbl(txtExento.Text) - CDbl(txtGravado.Text) <> 0 Then
            ActualizarImportes = False
            Dim bonif As Double
            bonif = CDbl(txtSubtotal.Text) - CDbl(txtExento.Text)
            If bonif < 0 Then
                txtGravado.Text = "0,00"
                Exit Sub
            Else
                txtGravado.Text = bonif
            End If
        End If
        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()

    End Sub
    ''' <summary>
    ''' Mirror of BALANCEAR_EXENTO: exempt becomes subtotal minus taxable, with the same early
    ''' return when that result is negative.
    ''' </summary>
    Private Sub BALANCEAR_GRAVADO()

        If Not mbAddNewFlag Then Exit Sub
        If Not Balancear Then Exit Sub
        If CDbl(txtSubtotal.Text) - CDbl(txtExento.Text) - CDbl(txtGravado.Text) <> 0 Then
            ActualizarImportes = False
            Dim bonif As Double
            bonif = CDbl(txtSubtotal.Text) - CDbl(txtGravado.Text)
            If bonif < 0 Then
                txtExento.Text = "0,00"
                Exit Sub
            Else
                txtExento.Text = bonif
            End If
        End If
        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()

    End Sub
    ''' <summary>
    ''' Builds prefix, letter, pad number and voucher number, joined with dashes. A customer invoice
    ''' with letter A, pad 0001 and number 00000123 gives "FCC-A-0001-00000123". For retention types
    ''' and unlisted types, Referencia keeps whatever it held and these parts are appended to it.
    ''' </summary>
    Private Sub COMPONER_REFERENCIA()

        'Facturas
        Select Case txtTC.Text
            Case "Factura"
                If USR_VariablesGlobalesProyecto.EsProveedor Then
                    Referencia = "FCP-"
                Else
                    Referencia = "FCC-"
                End If

            Case "Nota de Débito"
                If USR_VariablesGlobalesProyecto.EsProveedor Then
                    Referencia = "NDP-"
                Else
                    Referencia = "NDC-"
                End If

            Case "Nota de Crédito"
                If USR_VariablesGlobalesProyecto.EsProveedor Then
                    Referencia = "NCP-"
                Else
                    Referencia = "NCC-"
                End If
            Case "Retención Ganancias", "Retención Ingresos Brutos", "Retención SUSS"
                XtraMessageBox.Show("El tipo de comprobante seleccionado no se asienta en cuenta corriente, el mismo se ingresa en condición de contado.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            Case "Asistencia Técnica"
                Referencia = "ATC-"
        End Select
        Referencia = Referencia & txtLETRA.Text & "-" _
                       & txtNroTalonario.Text & "-" _
                       & txtNroComprobante.Text
    End Sub
    Private Sub RadioGroupFormaImputacion_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioGroupFormaImputacion.SelectedIndexChanged
        Select Case RadioGroupFormaImputacion.SelectedIndex
            Case 0
                lblTipoOperacion.Text = "[ CONTADO ]"
            Case 1
                lblTipoOperacion.Text = "[ CUENTA CORRIENTE ]"
        End Select
    End Sub

    Private Sub txtFechaComprobante_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFechaComprobante.LostFocus
        If Not mbAddNewFlag Then Exit Sub
        SETEAR_FECHA_VENCIMIENTO()
    End Sub
    ''' <summary>
    ''' An existing voucher only has its imputation derived from the two dates. A new one reads the
    ''' entity's MODALIDAD_PAGO as a number of days: 0 selects cash, any other value selects current
    ''' account, and the due date is the issue date plus those days, so 30 gives 30 days after
    ''' issue.
    ''' </summary>
    Private Sub SETEAR_FECHA_VENCIMIENTO()

        If Not mbAddNewFlag Then
            If CDate(txtFechaComprobante.Text) = CDate(txtFechaVencimiento.Text) Then
                Dim b As Boolean = USR_VariablesGlobalesProyecto.mbFacManual
                USR_VariablesGlobalesProyecto.mbFacManual = True
                RadioGroupFormaImputacion.SelectedIndex = 0
                USR_VariablesGlobalesProyecto.mbFacManual = b
            Else
                RadioGroupFormaImputacion.SelectedIndex = 1
            End If
            Exit Sub
        End If

        Dim sPeriodo As String

        ' Stops when no entity is chosen or the editor holds a placeholder starting with "[Sele".
        If IsNothing(GridLookUpEditEntidades.EditValue) OrElse GridLookUpEditEntidades.EditValue.ToString.StartsWith("[Sele") Then Exit Sub
        If GridLookUpEditEntidades.Text = "" Then Exit Sub
        sPeriodo = USR_SQL.DEVOLUCION_PRIMARIA("ENTIDADES", "ID_ENTIDAD", "MODALIDAD_PAGO", GridLookUpEditEntidades.EditValue, False)
        ' "..." from the lookup is treated as no value, so nothing changes.
        If sPeriodo = "..." Then Exit Sub

        If CInt(sPeriodo) = 0 Then
            RadioGroupFormaImputacion.SelectedIndex = 0
        Else
            RadioGroupFormaImputacion.SelectedIndex = 1
        End If
        txtFechaVencimiento.DateTime = DateAdd(DateInterval.Day, CInt(sPeriodo), CDate(txtFechaComprobante.Text))

    End Sub
    ''' <summary>
    ''' F11 saves and closes, and F12 cancels and closes.
    ''' </summary>
    Private Sub ComprobantesConcepto_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11
                GUARDAR()
            Case Keys.F12
                CERRAR()
        End Select
    End Sub
    ''' <summary>
    ''' Records a cancel outcome in the m_ flags for whatever reads them after Close, and resets
    ''' mControlFactura to "-".
    ''' </summary>
    Private Sub CERRAR()
        CaptionBotonera = "(F12) Salir"
        USR_VariablesGlobalesProyecto.mControlFactura = "-"
        m_cambios = False
        m_confirmar = False
        m_guardar = False
        m_cancelar = True
        Me.Close()
    End Sub
    ''' <summary>
    ''' Records a save outcome; m_cancelar is left as it was.
    ''' </summary>
    Private Sub GUARDAR()
        CaptionBotonera = "(F11) Guardar y Cerrar"
        m_cambios = True
        m_confirmar = False
        m_guardar = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' CloseEditor commits any cell still being edited, so the item totals are final before saving.
    ''' GUARDAR and CERRAR overwrite CaptionBotonera with their own captions, so the caption stored
    ''' here remains only for Reimprimir and unlisted buttons.
    ''' </summary>
    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        CaptionBotonera = e.Button.Caption

        GridViewITEMS.CloseEditor()

        Select Case e.Button.Caption
            Case "(F11) Guardar y Cerrar", "Facturar y Cerrar"

                GUARDAR()

            Case "Guardar y Agregar Nuevo", "Facturar y Agregar Nuevo"

                GUARDAR()


            Case "(F12) Cancelar", "(F12) Salir"

                CERRAR()

                Me.Close()
            ' Leyenda stays "ES COPIA FIEL" after the reprint, because nothing here clears it.
            Case "Reimprimir"
                Leyenda = "ES COPIA FIEL"
                IMPRIMIR_COMPROBANTE()
            Case "Anular Comprobante"

        End Select
    End Sub

#End Region


End Class
