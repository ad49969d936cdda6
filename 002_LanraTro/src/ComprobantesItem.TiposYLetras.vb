' Picks the voucher letters offered to the user from the entity's VAT condition and the company's
' own, then adjusts the header, amount fields and item grid to match. CARGAR_LETRAS and
' CARGAR_TIPOS_COMPROBANTES both read COND_IVA for the selected entity into ResponsabilidadIVA,
' using the Cliente or Proveedor rows depending on EsProveedor. The letter in txtLETRA then drives
' ACTUALIZA_HEADER_COLUMNAS, which sets grid captions and calls HABILITAR_IMPORTES, and the
' letter-change handler, which loads the talonario and numbering. Most branches also depend on
' mbAddNewFlag and on shared project flags such as EsProveedor, EnNegro, mbFiscal and mbFacManual.
Imports DevExpress.XtraEditors

Partial Public Class ComprobantesItem
    Inherits DevExpress.XtraEditors.XtraForm

#Region "FUNCIONES"

    ''' <summary>
    ''' Matches the voucher type text in txtTC exactly. Plain types turn the header SkyBlue and FCE
    ''' types turn it Thistle; any other text leaves the color as it was. Only new customer vouchers
    ''' get the extra setup: due date enabled for plain types, or, for FCE types, imputation option
    ''' 1 plus SETEAR_FECHA_VENCIMIENTO.
    ''' </summary>
    Private Sub ACTUALIZAR_COLOR_CABEZERA()
        Dim sTipoVenta As String
        sTipoVenta = txtTC.Text
        Select Case sTipoVenta
            Case "Nota de Débito", "Factura", "Nota de Crédito"
                Me.GroupControlDATOS.BackColor = Color.SkyBlue
                If mbAddNewFlag = True And Not USR_VariablesGlobalesProyecto.EsProveedor Then
                    Me.txtFechaVencimiento.Enabled = True
                End If
                Me.btnVencimientosFCE.Visible = False
            Case "FCE Nota de Crédito", "FCE Nota de Débito", "FCE Factura"
                Me.GroupControlDATOS.BackColor = Color.Thistle
                If mbAddNewFlag = True And Not USR_VariablesGlobalesProyecto.EsProveedor Then
                    Me.RadioGroupFormaImputacion.SelectedIndex = 1
                    SETEAR_FECHA_VENCIMIENTO()
                End If
        End Select
        ' This second pass on the same text runs last, so it sets the final visibility of
        ' btnVencimientosFCE. The button shows only for FCE types on a record that is not new, and
        ' lblNC is hidden only for FCE types, never shown again here.
        Dim sTipoFCE As String = txtTC.Text
        Select Case sTipoFCE
            Case "FCE Factura", "FCE Nota de Crédito", "FCE Nota de Débito"
                lblNC.Visible = False
                If mbAddNewFlag = True Then
                    Me.btnVencimientosFCE.Visible = False
                Else
                    Me.btnVencimientosFCE.Visible = True
                End If
            Case Else
                Me.btnVencimientosFCE.Visible = False
        End Select
    End Sub

#End Region

#Region "EVENTOS"

    ''' <summary>
    ''' Talonario and numbering are loaded only when both type and letter are filled in and the form
    ''' is working for customers. New records get a number here only when electronic invoicing is
    ''' off. CONTROL_CAI runs on every change, even with empty texts or for suppliers.
    ''' </summary>
    Private Sub txtLETRA_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLETRA.SelectedValueChanged
        If Me.txtTC.Text <> "" And Me.txtLETRA.Text <> "" Then
            If Not USR_VariablesGlobalesProyecto.EsProveedor Then
                CARGAR_TALONARIO()
                If mbAddNewFlag = True Then
                    If KRN_FacturacionElectronica.FacturacionElectronica = False Then
                        SETEAR_NUMERACION()
                    End If
                End If
            End If
        End If
        CONTROL_CAI()
    End Sub

    ''' <summary>
    ''' Acts only on new records that have a real entity chosen. The placeholder "N/A
    ''' (00-00000000-0)", bracketed text and empty text all exit early.
    ''' </summary>
    Private Sub RadioGroupFormaImputacion_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroupFormaImputacion.EditValueChanged
        If mbAddNewFlag = False Then Exit Sub
        If Me.GridLookUpEditEntidades.Text = "N/A (00-00000000-0)" Or Me.GridLookUpEditEntidades.Text.StartsWith("[") = True Or Me.GridLookUpEditEntidades.Text = "" Then Exit Sub
        If USR_VariablesGlobalesProyecto.mbFacManual = False Then
            ' Option 0 resets the due date to the server date, passed through FORMATO_FECHA twice
            ' and then CDate. Any other option leaves the date unchanged, and manual invoicing
            ' skips this entirely.
            If Me.RadioGroupFormaImputacion.SelectedIndex = 0 Then
                Me.txtFechaVencimiento.DateTime = CDate(SIS_FuncionesGenerales.FORMATO_FECHA(SIS_FuncionesGenerales.FORMATO_FECHA(CStr(FG.DEVOLVER_FECHA_SERVER(False)))))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the list of allowed letters and the default letter from the entity's VAT condition,
    ''' read from [VISTA ENTIDADES], crossed with msIvaEmpresa. A condition or company value not
    ''' listed below leaves the list empty and the letter blank.
    ''' </summary>
    Private Sub CARGAR_LETRAS()
        If USR_VariablesGlobalesProyecto.EsProveedor Then
            ' Single quotes in the entity name are doubled so the name can sit inside the SQL
            ' literal. The lookup returns the COND_IVA column of the matching row.
            ResponsabilidadIVA = USR_SQL.DEVOLUCION_PRIMARIA_SQL("select ENTIDAD_COMPLETA,COND_IVA,TIPO_ENTIDAD from [VISTA ENTIDADES] WHERE TIPO_ENTIDAD = 'Proveedor' AND ENTIDAD_COMPLETA='" & Replace(Me.GridLookUpEditEntidades.Text, "'", "''") & "'", "COND_IVA")
        Else
            ResponsabilidadIVA = USR_SQL.DEVOLUCION_PRIMARIA_SQL("select ENTIDAD_COMPLETA,COND_IVA,TIPO_ENTIDAD from [VISTA ENTIDADES] WHERE TIPO_ENTIDAD = 'Cliente' AND ENTIDAD_COMPLETA='" & Replace(Me.GridLookUpEditEntidades.Text, "'", "''") & "'", "COND_IVA")
        End If
        ' The list is cleared before the "N/A" check, so an entity with no VAT condition leaves no
        ' letter to pick. An empty letter is what the article validation below then blocks on.
        Me.txtLETRA.Properties.Items.Clear()
        Me.txtLETRA.Text = ""
        If ResponsabilidadIVA = "N/A" Then
            XtraMessageBox.Show("La entidad no tiene indicada la responsabilidad ante el I.V.A., asigne una responsabilidad e inténtelo nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Supplier matrix. It mirrors the letter the supplier would issue to the company, and it
        ' is the only branch that sets EsRI. Customer entries leave EsRI at its previous value.
        If USR_VariablesGlobalesProyecto.EsProveedor Then
            Select Case ResponsabilidadIVA
                Case "Responsable Inscripto"
                    EsRI = True
                    Select Case USR_VariablesGlobalesProyecto.msIvaEmpresa
                        Case "Responsable Inscripto"
                            Me.txtLETRA.Properties.Items.Add("A")
                            Me.txtLETRA.Properties.Items.Add("M")
                            ' FAC_RIM set to "S" makes M the default between A and M. For example,
                            ' supplier RI and company RI with FAC_RIM "S" gives items A and M with
                            ' M selected, and any other value selects A.
                            If USR_SQL.PARAMETRO_SISTEMA("FAC_RIM") = "S" Then
                                Me.txtLETRA.Text = "M"
                            Else
                                Me.txtLETRA.Text = "A"
                            End If
                        Case "Monotributo"
                            ' FAC_MON set to "S" lets a Monotributo company receive A or M from an
                            ' RI supplier. Otherwise the list holds B and the text is set to C.
                            If USR_SQL.PARAMETRO_SISTEMA("FAC_MON") = "S" Then
                                Me.txtLETRA.Properties.Items.Add("A")
                                Me.txtLETRA.Properties.Items.Add("M")
                                If USR_SQL.PARAMETRO_SISTEMA("FAC_RIM") = "S" Then
                                    Me.txtLETRA.Text = "M"
                                Else
                                    Me.txtLETRA.Text = "A"
                                End If
                            Else
                                Me.txtLETRA.Properties.Items.Add("B")
                                Me.txtLETRA.Text = "C"
                            End If
                        Case "Exento"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                    End Select
                Case "Responsable No Inscripto"
                    EsRI = False
                    Select Case USR_VariablesGlobalesProyecto.msIvaEmpresa
                        Case "Responsable Inscripto"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                        Case "Monotributo"
                            Me.txtLETRA.Properties.Items.Add("B")
                            Me.txtLETRA.Text = "C"
                        Case "Exento"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                    End Select
                Case "Consumidor Final"
                    EsRI = False
                    Select Case USR_VariablesGlobalesProyecto.msIvaEmpresa
                        Case "Responsable Inscripto"
                            Me.txtLETRA.Properties.Items.Add("B")
                            Me.txtLETRA.Text = "C"
                        Case "Monotributo"
                            Me.txtLETRA.Properties.Items.Add("B")
                            Me.txtLETRA.Text = "C"
                        Case "Exento"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                    End Select
                Case "Exento"
                    EsRI = False
                    Select Case USR_VariablesGlobalesProyecto.msIvaEmpresa
                        Case "Responsable Inscripto"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                        Case "Monotributo"
                            Me.txtLETRA.Properties.Items.Add("B")
                            Me.txtLETRA.Text = "C"
                        Case "Exento"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                    End Select
                Case "Monotributo"
                    EsRI = False
                    Select Case USR_VariablesGlobalesProyecto.msIvaEmpresa
                        Case "Responsable Inscripto"
                            Me.txtLETRA.Properties.Items.Add("B")
                            Me.txtLETRA.Text = "C"
                        Case "Monotributo"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                        Case "Exento"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                    End Select
            End Select
        Else
            ' Customer matrix: the letter the company issues. For example, company RI with a
            ' Consumidor Final, Exento or Responsable No Inscripto customer gives B. A Monotributo
            ' or Exento company always gives C.
            Select Case ResponsabilidadIVA
                Case "Responsable Inscripto"
                    Select Case USR_VariablesGlobalesProyecto.msIvaEmpresa
                        Case "Responsable Inscripto"
                            Me.txtLETRA.Properties.Items.Add("A")
                            Me.txtLETRA.Properties.Items.Add("M")
                            If USR_SQL.PARAMETRO_SISTEMA("FAC_RIM") = "S" Then
                                Me.txtLETRA.Text = "M"
                            Else
                                Me.txtLETRA.Text = "A"
                            End If
                        Case "Monotributo"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                        Case "Exento"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                    End Select
                Case "Responsable No Inscripto"
                    Select Case USR_VariablesGlobalesProyecto.msIvaEmpresa
                        Case "Responsable Inscripto"
                            Me.txtLETRA.Properties.Items.Add("B")
                            Me.txtLETRA.Text = "B"
                        Case "Monotributo"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                        Case "Exento"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                    End Select
                Case "Consumidor Final"
                    Select Case USR_VariablesGlobalesProyecto.msIvaEmpresa
                        Case "Responsable Inscripto"
                            Me.txtLETRA.Properties.Items.Add("B")
                            Me.txtLETRA.Text = "B"
                        Case "Monotributo"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                        Case "Exento"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                    End Select
                Case "Exento"
                    Select Case USR_VariablesGlobalesProyecto.msIvaEmpresa
                        Case "Responsable Inscripto"
                            Me.txtLETRA.Properties.Items.Add("B")
                            Me.txtLETRA.Text = "B"
                        Case "Monotributo"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                        Case "Exento"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                    End Select
                Case "Monotributo"
                    Select Case USR_VariablesGlobalesProyecto.msIvaEmpresa
                        Case "Responsable Inscripto"
                            ' For a Monotributo customer of an RI company, FAC_MON "S" offers A
                            ' only. Any other value offers B only.
                            If USR_SQL.PARAMETRO_SISTEMA("FAC_MON") = "S" Then
                                Me.txtLETRA.Properties.Items.Add("A")
                                Me.txtLETRA.Text = "A"
                            Else
                                Me.txtLETRA.Properties.Items.Add("B")
                                Me.txtLETRA.Text = "B"
                            End If
                        Case "Monotributo"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                        Case "Exento"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                    End Select
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Refreshes ResponsabilidadIVA the same way CARGAR_LETRAS does, but does not fill the letters.
    ''' It empties the letter list and text, resets EsRI to False, and sets the voucher type to
    ''' ComprobanteVenta. CONTROL_TC runs before the type is assigned.
    ''' </summary>
    Private Sub CARGAR_TIPOS_COMPROBANTES()
        If USR_VariablesGlobalesProyecto.EsProveedor Then
            ResponsabilidadIVA = USR_SQL.DEVOLUCION_PRIMARIA_SQL("select ENTIDAD_COMPLETA,COND_IVA,TIPO_ENTIDAD from [VISTA ENTIDADES] WHERE TIPO_ENTIDAD = 'Proveedor' AND ENTIDAD_COMPLETA='" & Replace(Me.GridLookUpEditEntidades.Text, "'", "''") & "'", "COND_IVA")
        Else
            ResponsabilidadIVA = USR_SQL.DEVOLUCION_PRIMARIA_SQL("select ENTIDAD_COMPLETA,COND_IVA,TIPO_ENTIDAD from [VISTA ENTIDADES] WHERE TIPO_ENTIDAD = 'Cliente' AND ENTIDAD_COMPLETA='" & Replace(Me.GridLookUpEditEntidades.Text, "'", "''") & "'", "COND_IVA")
        End If

        Me.txtLETRA.Properties.Items.Clear()
        CONTROL_TC()
        Me.txtLETRA.Text = ""
        EsRI = False

        ' The Then branch is empty, so the CAI label and field are made visible in every case
        ' except fiscal mode on a new record. Nothing here ever hides them.
        If USR_VariablesGlobalesProyecto.mbFiscal = True And mbAddNewFlag = True Then
        Else
            Me.LabelControl6.Visible = True
            Me.txtNroCAI.Visible = True
        End If

        Me.txtTC.Text = USR_VariablesGlobalesProyecto.ComprobanteVenta

    End Sub

    ''' <summary>
    ''' Enables or disables the amount inputs for the current letter. Exento, Gravado and PIBPROV
    ''' follow Habilitar. The remaining tax fields follow the supplier or customer rules below.
    ''' </summary>
    Private Sub HABILITAR_IMPORTES(ByVal Habilitar As Boolean)
        Me.txtExento.Enabled = Habilitar
        Me.txtGravado.Enabled = Habilitar
        Me.txtPIBPROV.Enabled = Habilitar


        If USR_VariablesGlobalesProyecto.EsProveedor Then
            ' For supplier vouchers with letter C, or when EnNegro is set, every amount resets to
            ' "0,00" (comma decimal text) and percepción IVA is locked. Gravado and PIBPROV are
            ' then re-enabled according to Habilitar.
            If txtLETRA.Text = "C" Or USR_VariablesGlobalesProyecto.EnNegro Then
                Me.txtPIVA.Enabled = False
                txtBonificacion.Text = "0,00"
                txtGravado.Text = "0,00"
                txtExento.Text = "0,00"
                txtIVA.Text = "0,00"
                txtPIVA.Text = "0,00"
                txtPIB.Text = "0,00"
                txtPIBPROV.Text = "0,00"
                txtII.Text = "0,00"
                Me.txtGravado.Enabled = Habilitar
                Me.txtPIBPROV.Enabled = Habilitar
            Else
                Me.txtPIVA.Enabled = Habilitar
            End If
            ' For suppliers the IVA amount stays editable whatever Habilitar is.
            Me.txtIVA.Enabled = True
            Me.txtPIB.Enabled = Habilitar
            Me.txtII.Enabled = Habilitar
        Else
            ' For customers the tax fields are always disabled, whatever the letter.
            Me.txtPIVA.Enabled = False
            Me.txtPIB.Enabled = False
            Me.txtPIBPROV.Enabled = False
            Me.txtII.Enabled = False
            Me.txtIVA.Enabled = False
        End If
        ' Every call, from either branch, unchecks the discount option.
        CheckEditDESCUENTO.CheckState = CheckState.Unchecked
    End Sub

    ''' <summary>
    ''' Letters A, X and M show unit prices and totals without VAT, and B and C show them with VAT.
    ''' An empty or unlisted letter leaves the captions and fields unchanged.
    ''' </summary>
    Private Sub ACTUALIZA_HEADER_COLUMNAS()


        Select Case Me.txtLETRA.Text
            Case "A", "X", "M"
                GridViewITEMS.Columns("PUNIT").Caption = "P.Unit.S/Iva"
                GridViewITEMS.Columns("TOTAL").Caption = "Total.S/Iva"
            Case "B", "C"
                GridViewITEMS.Columns("PUNIT").Caption = "P.Unit.C/Iva"
                GridViewITEMS.Columns("TOTAL").Caption = "Total.C/Iva"
        End Select

        ' Only A and M open the amount fields. B, X and C close them.
        Select Case Me.txtLETRA.Text
            Case "A", "M" ' Responsable Inscripto
                'Discrimina IVA en factura 
                HABILITAR_IMPORTES(True)
            Case "B" ' Responsable Inscripto a Consumidor Final
                HABILITAR_IMPORTES(False)
            Case "X"
                HABILITAR_IMPORTES(False)
            Case "C"
                HABILITAR_IMPORTES(False)
        End Select

        ' EnNegro overrides the letter, so with A the fields are first enabled and then disabled
        ' again. On a supplier voucher that second call also zeroes every amount.
        If USR_VariablesGlobalesProyecto.EnNegro Then
            HABILITAR_IMPORTES(False)
        End If
    End Sub

    Private Sub GridLookUpEditIVA_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLookUpEditIVA.GotFocus
        HABILITAR_IVA_CLIENTE()
    End Sub

    ''' <summary>
    ''' Customers only. Nothing changes when the IVA rate text is "0".
    ''' </summary>
    Private Sub HABILITAR_IVA_CLIENTE()
        If USR_VariablesGlobalesProyecto.EsProveedor Or Me.GridLookUpEditIVA.Text = "0" Then Exit Sub
        ' The rate can be edited only while the item grid has at most one row. With two or more
        ' rows the rate control is locked.
        If Me.GridViewITEMS.RowCount <= 1 Then
            If Not USR_VariablesGlobalesProyecto.EsProveedor Then Me.GridLookUpEditIVA.Enabled = True
        Else
            Me.GridLookUpEditIVA.Enabled = False
        End If
    End Sub

    Private Sub RepositoryItemGridLookUpEditARTICULOS_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles RepositoryItemGridLookUpEditARTICULOS.Validating
        If mbAddNewFlag = False Then Exit Sub
        ' Applies to new records only. An empty letter cancels validation, which keeps the user in
        ' the article cell until the entity data lets CARGAR_LETRAS assign a letter.
        If Me.txtLETRA.Text = "" Then
            XtraMessageBox.Show("La entidad no posee un número de CUIT/CUIL correcto, asignele un número de CUIT e inténtelo nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True
            Exit Sub
        End If
    End Sub

#End Region

End Class
