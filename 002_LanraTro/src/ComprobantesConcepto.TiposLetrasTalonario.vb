' Reacts to edits on a voucher form. When a tax amount box loses focus, the amounts are
' recalculated. When the voucher type (txtTC) or letter (txtLETRA) changes, the code reloads the
' letter list or the booklet number and, for new entries, fetches the next voucher number.
' CARGAR_LETRAS chooses which letters to offer by crossing the selected entity's IVA condition
' with the company's own, and CARGAR_TALONARIO maps type and letter to a stored key that becomes
' the booklet number. State is shared through USR_VariablesGlobalesProyecto (EsProveedor,
' ComprobanteVenta, EnNegro, msIvaEmpresa) and through form fields such as mbAddNewFlag, EsRI and
' ResponsabilidadIVA, so ComprobanteVenta must be set before either loader reads it.
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls

Partial Public Class ComprobantesConcepto
    Inherits DevExpress.XtraEditors.XtraForm

#Region "CAMBIOS CONDICIONES"
    ''' <summary>
    ''' Only for providers does leaving the IVA box recalculate anything: ACTUALIZAR_IVA runs before
    ''' ACTUALIZAR_IMPORTES so the totals use the IVA just typed. Unlike the other amount boxes,
    ''' this handler does not set ActualizarImportes first.
    ''' </summary>
    Private Sub txtIVA_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIVA.LostFocus
        ' An empty box skips the work, but the reset value "0,00" is not empty and still triggers
        ' it.
        If Me.txtIVA.Text = "" Then Exit Sub
        If USR_VariablesGlobalesProyecto.EsProveedor = True Then
            ACTUALIZAR_IVA()
            ACTUALIZAR_IMPORTES()
        End If
    End Sub

    Private Sub txtPIVA_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPIVA.LostFocus
        If Me.txtPIVA.Text = "" Then Exit Sub
        ' ActualizarImportes is raised before the call so ACTUALIZAR_IMPORTES sees it set on
        ' entry.
        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()
    End Sub

    ''' <summary>
    ''' Same pattern as txtPIVA_LostFocus: skip when empty, otherwise raise ActualizarImportes and
    ''' recalculate.
    ''' </summary>
    Private Sub txtPIB_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPIB.LostFocus
        If Me.txtPIB.Text = "" Then Exit Sub
        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()
    End Sub

    ''' <summary>
    ''' Same pattern as txtPIVA_LostFocus for the II amount.
    ''' </summary>
    Private Sub txtII_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtII.LostFocus
        If Me.txtII.Text = "" Then Exit Sub
        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()
    End Sub

    ''' <summary>
    ''' Same pattern as txtPIVA_LostFocus for the PIBPROV amount.
    ''' </summary>
    Private Sub txtPIBPROV_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPIBPROV.LostFocus
        If Me.txtPIBPROV.Text = "" Then Exit Sub
        ActualizarImportes = True
        ACTUALIZAR_IMPORTES()
    End Sub

    Private Sub txtLETRA_MouseDown(sender As Object, e As MouseEventArgs) Handles txtLETRA.MouseDown
    End Sub
#End Region

    ''' <summary>
    ''' Clears the form for a new voucher. CONTROL_TC runs first, then the identifying fields are
    ''' blanked, the items grid is emptied and every amount box is reset to "0,00".
    ''' </summary>
    Private Sub REINICIAR_COMPROBANTE()
        CONTROL_TC()
        Me.txtLETRA.Text = ""
        Me.txtNroTalonario.Text = ""
        Me.txtNroComprobante.Text = ""
        Me.txtNroCAI.Text = ""
        Me.txtFechaVencimiento.EditValue = ""
        ' The grid is detached from its source and the items table is emptied, so the next bind
        ' starts with no rows.
        Me.GridControlITEMS.DataSource = Nothing
        Me.tblItemConceptos.Clear()
        Me.txtObservaciones.Text = ""
        ' Amounts use a comma as the decimal separator, so each box is reset to the text "0,00"
        ' rather than to a number.
        Me.txtSubtotal.Text = "0,00"
        Me.txtBonificacion.Text = "0,00"
        Me.txtGravado.Text = "0,00"
        Me.txtExento.Text = "0,00"
        Me.txtIVA.Text = "0,00"
        Me.txtPIVA.Text = "0,00"
        Me.txtPIB.Text = "0,00"
        Me.txtPIBPROV.Text = "0,00"
        Me.txtII.Text = "0,00"
        Me.txtTotal.Text = "0,00"
        ' mbAddNewFlag is False only while the entity text is cleared, so any handler that checks
        ' it skips its new-entry work during the clear. It ends True with focus on the entity
        ' lookup, leaving the form in new-entry mode.
        mbAddNewFlag = False
        Me.GridLookUpEditEntidades.Text = ""
        mbAddNewFlag = True
        Me.GridLookUpEditEntidades.Select()
    End Sub

    Private Sub txtTC_SelectedValueChanged(sender As Object, e As EventArgs) Handles txtTC.SelectedValueChanged
        ' The type is copied to the global first because CARGAR_LETRAS and CARGAR_TALONARIO read
        ' ComprobanteVenta, not txtTC.
        USR_VariablesGlobalesProyecto.ComprobanteVenta = Me.txtTC.Text
        ' Nothing is loaded until both type and letter are non-empty. On a first type selection
        ' with no letter yet, only CONTROL_CAI runs.
        If Me.txtTC.Text <> "" And Me.txtLETRA.Text <> "" Then
            If USR_VariablesGlobalesProyecto.EsProveedor = True Then
                ' For providers the letter list is rebuilt, which also clears and reselects
                ' txtLETRA. No booklet or number lookup is done on this path.
                CARGAR_LETRAS()
            Else
                CARGAR_TALONARIO()
                If mbAddNewFlag = True Then
                    ' The next number depends on the booklet text, so CARGAR_TALONARIO must run
                    ' first. When it matches no case, txtNroTalonario keeps its previous text.
                    ' Existing vouchers (mbAddNewFlag False) keep their number.
                    Me.txtNroComprobante.Text = USR_SQL.DEVOLUCION_PROX_NRO_COMPROBANTE(Me.txtTC.Text, Me.txtLETRA.Text, Me.txtNroTalonario.Text)
                End If
            End If
        End If
        ' CONTROL_CAI runs on every type change, whether or not anything was loaded.
        CONTROL_CAI()
    End Sub

    Private Sub txtLETRA_SelectedValueChanged(sender As Object, e As EventArgs) Handles txtLETRA.SelectedValueChanged
        If Me.txtTC.Text <> "" And Me.txtLETRA.Text <> "" Then
            ' Booklet and number lookups happen only for non-providers. Provider letters come from
            ' CARGAR_LETRAS.
            If USR_VariablesGlobalesProyecto.EsProveedor <> True Then
                CARGAR_TALONARIO()
                If mbAddNewFlag = True Then
                    Me.txtNroComprobante.Text = USR_SQL.DEVOLUCION_PROX_NRO_COMPROBANTE(Me.txtTC.Text, Me.txtLETRA.Text, Me.txtNroTalonario.Text)
                End If
            End If
        End If
        CONTROL_CAI()
        ' The amount columns are re-enabled or disabled on every letter change, including when the
        ' letter is cleared.
        ACTUALIZA_HEADER_COLUMNAS()
    End Sub

    Private Sub CARGAR_LETRAS()
        ' COND_IVA is read for the entity whose ENTIDAD_COMPLETA equals the lookup text. Single
        ' quotes are doubled so a name containing an apostrophe stays inside the SQL literal.
        ResponsabilidadIVA = USR_SQL.DEVOLUCION_PRIMARIA_SQL("select ENTIDAD_COMPLETA,COND_IVA from [VISTA ENTIDADES] WHERE ENTIDAD_COMPLETA='" & Replace(Me.GridLookUpEditEntidades.Text, "'", "''") & "'", "COND_IVA")
        ' The list and text are cleared before the "N/A" check, so an entity without a condition
        ' leaves no letter selectable.
        Me.txtLETRA.Properties.Items.Clear()
        Me.txtLETRA.Text = ""
        If ResponsabilidadIVA = "N/A" Then
            DevExpress.XtraEditors.XtraMessageBox.Show("La entidad no tiene indicada la responsabilidad ante el I.V.A., asigne una responsabilidad e inténtelo nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' For Nota de Crédito and Nota de Débito the discount checkbox and bonificación box are
        ' disabled, and for any other type they are re-enabled. This runs before the provider
        ' split, so it applies to both branches.
        If USR_VariablesGlobalesProyecto.ComprobanteVenta = "Nota de Crédito" Or USR_VariablesGlobalesProyecto.ComprobanteVenta = "Nota de Débito" Then
            Me.CheckEditDESCUENTO.Enabled = False
            Me.txtBonificacion.Enabled = False
        Else
            Me.CheckEditDESCUENTO.Enabled = True
            Me.txtBonificacion.Enabled = True
        End If
        ' Provider table: an RI entity with an RI company gets A and M (A selected), and with a
        ' Monotributo or Exento company gets B. Every other listed entity condition gets C. A
        ' condition outside these cases leaves the list empty.
        If USR_VariablesGlobalesProyecto.EsProveedor = True Then
            Select Case ResponsabilidadIVA
                Case "Responsable Inscripto"
                    ' Among the provider cases, only this one sets EsRI to True. The non-provider
                    ' branch below never changes EsRI.
                    EsRI = True
                    Select Case USR_VariablesGlobalesProyecto.msIvaEmpresa
                        Case "Responsable Inscripto"
                            Me.txtLETRA.Properties.Items.Add("A")
                            Me.txtLETRA.Properties.Items.Add("M")
                            Me.txtLETRA.Text = "A"
                        Case "Monotributo"
                            Me.txtLETRA.Properties.Items.Add("B")
                            Me.txtLETRA.Text = "B"
                        Case "Exento"
                            Me.txtLETRA.Properties.Items.Add("B")
                            Me.txtLETRA.Text = "B"
                    End Select
                Case "Responsable No Inscripto"
                    EsRI = False
                    Select Case USR_VariablesGlobalesProyecto.msIvaEmpresa
                        Case "Responsable Inscripto"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                        Case "Monotributo"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                        Case "Exento"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                    End Select
                Case "Consumidor Final"
                    EsRI = False
                    Select Case USR_VariablesGlobalesProyecto.msIvaEmpresa
                        Case "Responsable Inscripto"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                        Case "Monotributo"
                            Me.txtLETRA.Properties.Items.Add("C")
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
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                        Case "Exento"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                    End Select
                Case "Monotributo"
                    EsRI = False
                    Select Case USR_VariablesGlobalesProyecto.msIvaEmpresa
                        Case "Responsable Inscripto"
                            Me.txtLETRA.Properties.Items.Add("C")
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
            ' Non-provider table: with an RI company, an RI entity gets A and M (A selected) and
            ' every other listed condition gets B. For example, Consumidor Final gives B. With a
            ' Monotributo or Exento company, every listed condition gets C.
            Select Case ResponsabilidadIVA
                Case "Responsable Inscripto"
                    Select Case USR_VariablesGlobalesProyecto.msIvaEmpresa
                        Case "Responsable Inscripto"
                            Me.txtLETRA.Properties.Items.Add("A")
                            Me.txtLETRA.Properties.Items.Add("M")
                            Me.txtLETRA.Text = "A"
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
                            Me.txtLETRA.Properties.Items.Add("B")
                            Me.txtLETRA.Text = "B"
                        Case "Monotributo"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                        Case "Exento"
                            Me.txtLETRA.Properties.Items.Add("C")
                            Me.txtLETRA.Text = "C"
                    End Select
            End Select
            ' In new-entry mode the type is forced to "Factura" in both txtTC and the global, so a
            ' later CARGAR_TALONARIO resolves Factura keys.
            If mbAddNewFlag Then
                Me.txtTC.Text = "Factura"
                USR_VariablesGlobalesProyecto.ComprobanteVenta = "Factura"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Picks a key from ComprobanteVenta and txtLETRA and reads it through CONTROL_CLAVE(key, "N").
    ''' The value goes through CInt and back to text, so a stored "07" becomes "7", and is then
    ''' passed to MASCARA_CEROS with width 4. Text that CInt cannot convert raises an exception.
    ''' Combinations not listed, such as letters C or M, leave txtNroTalonario unchanged.
    ''' </summary>
    Private Sub CARGAR_TALONARIO()
        Select Case USR_VariablesGlobalesProyecto.ComprobanteVenta
            Case "Asistencia Técnica"
                Select Case Me.txtLETRA.Text
                    ' Asistencia Técnica has a booklet only for letter X.
                    Case "X"
                        Me.txtNroTalonario.Text = USR_SQL.MASCARA_CEROS(CStr(CInt(USR_SQL.CONTROL_CLAVE("TAL_AT", "N"))), 4)
                End Select
            Case "Factura"
                Select Case Me.txtLETRA.Text
                    Case "A"
                        ' For Factura A the key depends on EnNegro: False reads TAL_FCA, True
                        ' reads TAL_DIA. TAL_DIA is also the EnNegro key for Nota de Débito A, so
                        ' both read the same stored value.
                        If USR_VariablesGlobalesProyecto.EnNegro = False Then
                            Me.txtNroTalonario.Text = USR_SQL.MASCARA_CEROS(CStr(CInt(USR_SQL.CONTROL_CLAVE("TAL_FCA", "N"))), 4)
                        Else
                            Me.txtNroTalonario.Text = USR_SQL.MASCARA_CEROS(CStr(CInt(USR_SQL.CONTROL_CLAVE("TAL_DIA", "N"))), 4)
                        End If
                    Case "B"
                        ' Factura B with EnNegro reads TAL_DIB, the same key as Nota de Débito B
                        ' with EnNegro.
                        If USR_VariablesGlobalesProyecto.EnNegro = True Then
                            Me.txtNroTalonario.Text = USR_SQL.MASCARA_CEROS(CStr(CInt(USR_SQL.CONTROL_CLAVE("TAL_DIB", "N"))), 4)
                        Else
                            Me.txtNroTalonario.Text = USR_SQL.MASCARA_CEROS(CStr(CInt(USR_SQL.CONTROL_CLAVE("TAL_FCB", "N"))), 4)
                        End If
                End Select
            ' Nota de Crédito uses its own key pairs: TAL_CIA and TAL_CIB when EnNegro is True,
            ' TAL_NCA and TAL_NCB otherwise.
            Case "Nota de Crédito"
                Select Case Me.txtLETRA.Text
                    Case "A"
                        If USR_VariablesGlobalesProyecto.EnNegro = True Then
                            Me.txtNroTalonario.Text = USR_SQL.MASCARA_CEROS(CStr(CInt(USR_SQL.CONTROL_CLAVE("TAL_CIA", "N"))), 4)
                        Else
                            Me.txtNroTalonario.Text = USR_SQL.MASCARA_CEROS(CStr(CInt(USR_SQL.CONTROL_CLAVE("TAL_NCA", "N"))), 4)
                        End If
                    Case "B"
                        If USR_VariablesGlobalesProyecto.EnNegro = True Then
                            Me.txtNroTalonario.Text = USR_SQL.MASCARA_CEROS(CStr(CInt(USR_SQL.CONTROL_CLAVE("TAL_CIB", "N"))), 4)
                        Else
                            Me.txtNroTalonario.Text = USR_SQL.MASCARA_CEROS(CStr(CInt(USR_SQL.CONTROL_CLAVE("TAL_NCB", "N"))), 4)
                        End If
                End Select
            ' Nota de Débito uses TAL_NDA and TAL_NDB when EnNegro is False.
            Case "Nota de Débito"
                Select Case Me.txtLETRA.Text
                    Case "A"
                        If USR_VariablesGlobalesProyecto.EnNegro = True Then
                            Me.txtNroTalonario.Text = USR_SQL.MASCARA_CEROS(CStr(CInt(USR_SQL.CONTROL_CLAVE("TAL_DIA", "N"))), 4)
                        Else
                            Me.txtNroTalonario.Text = USR_SQL.MASCARA_CEROS(CStr(CInt(USR_SQL.CONTROL_CLAVE("TAL_NDA", "N"))), 4)
                        End If
                    Case "B"
                        If USR_VariablesGlobalesProyecto.EnNegro = True Then
                            Me.txtNroTalonario.Text = USR_SQL.MASCARA_CEROS(CStr(CInt(USR_SQL.CONTROL_CLAVE("TAL_DIB", "N"))), 4)
                        Else
                            Me.txtNroTalonario.Text = USR_SQL.MASCARA_CEROS(CStr(CInt(USR_SQL.CONTROL_CLAVE("TAL_NDB", "N"))), 4)
                        End If
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Prepares the form for choosing a voucher type. It refreshes ResponsabilidadIVA, empties the
    ''' letter list, runs CONTROL_TC, and then writes the global ComprobanteVenta back into txtTC.
    ''' </summary>
    Private Sub CARGAR_TIPOS_COMPROBANTES()
        ResponsabilidadIVA = USR_SQL.DEVOLUCION_PRIMARIA_SQL("select ENTIDAD_COMPLETA,COND_IVA from [VISTA ENTIDADES] WHERE ENTIDAD_COMPLETA='" & Replace(Me.GridLookUpEditEntidades.Text, "'", "''") & "'", "COND_IVA")
        Me.txtLETRA.Properties.Items.Clear()
        CONTROL_TC()
        Me.txtLETRA.Text = ""
        ' The default IVA rate is the ID_TI of the [TASAS IVA] row whose TI is '21'.
        Me.GridLookUpEditIVA.EditValue = USR_SQL.DEVOLUCION_PRIMARIA_SQL("select * from [TASAS IVA] WHERE TI='21'", "ID_TI")
        ' EsRI is reset here and is set to True again only by the provider RI case in
        ' CARGAR_LETRAS.
        EsRI = False
        ' The CAI label and box are made visible here. Other code can change their visibility
        ' later.
        Me.LabelControl6.Visible = True
        Me.txtNroCAI.Visible = True
        Me.txtTC.Text = USR_VariablesGlobalesProyecto.ComprobanteVenta
    End Sub

    ''' <summary>
    ''' Letters A and M enable the amount columns, while B, X and C disable them. An empty or
    ''' unlisted letter makes no call from the Select.
    ''' </summary>
    Private Sub ACTUALIZA_HEADER_COLUMNAS()
        Select Case Me.txtLETRA.Text
            Case "A", "M" 'Incluyendo la "M"
                HABILITAR_IMPORTES(True)
            Case "B", "X", "C"
                HABILITAR_IMPORTES(False)
        End Select
        ' EnNegro overrides the letter: with letter A and EnNegro True, HABILITAR_IMPORTES(True)
        ' runs and then HABILITAR_IMPORTES(False), so the columns end disabled.
        If USR_VariablesGlobalesProyecto.EnNegro = True Then
            HABILITAR_IMPORTES(False) 'Provisorio hasta diferenciar importes ventas en negro de operaciones formales
        End If
    End Sub
End Class
