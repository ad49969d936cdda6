' Records a bank account adjustment and can post a matching cash movement. Load takes a new
' adjustment number, fills the account-holder and concept lookups, defaults the concept to "N/A"
' and sets the date from the server. The buttons and F11/F12 keys only validate, set the four
' flags and call Close. FormClosing reads those flags and the last button caption and calls
' REALIZAR_AJUSTE, so posting happens during closing. The "and new" mode cancels the close to keep
' the dialog open.
Imports DevExpress.XtraEditors
Public Class AjusteBancos

    ''' <summary>
    ''' When True and a save is pending, closing asks Yes/No/Cancel. GUARDAR clears it, so its save
    ''' goes ahead without the question.
    ''' </summary>
    Dim m_confirmar As Boolean = True
    ''' <summary>
    ''' Set True only by GUARDAR. While it is False, FormClosing posts nothing.
    ''' </summary>
    Dim m_cambios As Boolean = False
    Dim m_guardar As Boolean = False
    ''' <summary>
    ''' Set only by CERRAR. Without it, a user close with no pending save is cancelled, so the
    ''' dialog stays open.
    ''' </summary>
    Dim m_cancelar As Boolean = False

    'Variables Cargas Lookupedit
    Dim CaptionBotonera As String
    ''' <summary>
    ''' Kept as fields, so each reload passes the same table instances to CARGAR_COMBOBOX.
    ''' </summary>
    Dim tblTitulares As New DataTable("TITULARES")
    Dim tblConceptos As New DataTable("CONCEPTOS")

#Region "GRILLA DE TITULARES"
    ''' <summary>
    ''' The value member is ID_BC. REALIZAR_AJUSTE uses that EditValue to fetch ID_TCB and NRO_CBU
    ''' from the same view.
    ''' </summary>
    Public Function CreateDataTableTitulares(ByVal Refrescar As Boolean) As DataTable

        Return KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblTitulares, GridLookUpEditTITULARES, "VISTA BANCO-CUENTA-PROPIAS", "ID_BC", "BANCO_COMPLETO", "Titular Cuenta", False, Refrescar)
    End Function
#End Region

#Region "GRILLA DE CONCEPTOS"
    ''' <summary>
    ''' The displayed CB text, not the ID, selects the cash branch in REALIZAR_AJUSTE. It is also
    ''' passed as the concept of the bank movement.
    ''' </summary>
    Public Function CreateDataTableConceptos(ByVal Refrescar As Boolean) As DataTable

        Return KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblConceptos, GridLookUpEditCONCEPTOS, "CONCEPTOS BANCOS", "ID_CB", "CB", "Conceptos Bancos", False, Refrescar)
    End Function
#End Region

    ''' <summary>
    ''' F11 clicks the button bar's button at index 1, whatever its caption. F12 closes through
    ''' CERRAR without saving.
    ''' </summary>
    Private Sub AjusteBancos_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11
                BOTONERA.PerformClick(BOTONERA.Properties.Buttons(1))
            Case Keys.F12
                CERRAR()
        End Select
    End Sub

    Private Sub AjusteBancos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The same number appears in the label and in the cash movement description "Ajuste Nro:
        ' ".
        lblNroAjuste.Text = USR_SQL.CONTROL_CLAVE("NRO_AJUSTE_B", "A")
        CreateDataTableTitulares(False)
        CreateDataTableConceptos(False)
        GridLookUpEditCONCEPTOS.Select()
        BOTONERA.Properties.Buttons(0).Visible = True
        BOTONERA.Properties.Buttons(1).Visible = True
        BOTONERA.Properties.Buttons(2).Visible = True
        ' Defaults to the concept whose CB is "N/A". With that concept, REALIZAR_AJUSTE posts only
        ' the bank movement.
        GridLookUpEditCONCEPTOS.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("CONCEPTOS BANCOS", "CB", "ID_CB", "N/A", True)

        Dim daux As New KRN_FuncionesGenerales.FuncionesGenerales
        ' Uses the server date, the same source REALIZAR_AJUSTE compares the adjustment date
        ' against.
        txtFechaAjuste.DateTime = SIS_FuncionesGenerales.FORMATO_FECHA(daux.DEVOLVER_FECHA_SERVER(False))
        daux = Nothing

        GridLookUpEditTITULARES.Select()
    End Sub

    ''' <summary>
    ''' Configures the shared mRegistroSimple settings and opens RegistroSimple. The dialog reports
    ''' the added text through ValorNuevoSimple, and an empty value means nothing was added. Only
    ''' "CONCEPTOS BANCOS" is handled; any other name just resets the two shared variables.
    ''' </summary>
    Private Sub ADD_ITEM(ByVal TablaCombo As String)
        ValorNuevoSimple = ""
        ModoEdicionSimple = True

        Select Case UCase(TablaCombo)
            Case "CONCEPTOS BANCOS"
                ' The TBL_ADD permission is required before the dialog is shown.
                If Not USR_SQL.AUTORIZAR_PERMISO("TBL_ADD") Then
                    XtraMessageBox.Show("No posee permisos para realizar esta acción.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                mRegistroSimple.frmCaption = "Conceptos Bancos"
                mRegistroSimple.frmLabel = "Concepto Banco"
                mRegistroSimple.frmNombreTabla = "CONCEPTOS BANCOS"
                mRegistroSimple.frmNombreIdRegistro = "ID_CB"
                mRegistroSimple.frmNombreRegistro = "CB"
                AgregaItem = True
                IdNexoItem = 0
                ' ValorNuevoSimple was set to "" on entry, so this branch is always taken.
                If ValorNuevoSimple = "" Then
                    ValorNuevoSimple = ""
                    RegistroSimple.ShowDialog()
                    RegistroSimple.Dispose()
                    If ValorNuevoSimple = "" Then
                        Exit Sub
                    Else
                        ' The list is reloaded before EditValue is set, so the new concept is in
                        ' the list when its ID is looked up by text.
                        CreateDataTableConceptos(True)
                        If ValorNuevoSimple IsNot Nothing Then
                            GridLookUpEditCONCEPTOS.EditValue = USR_SQL.DEVOLUCION_PRIMARIA(mRegistroSimple.frmNombreTabla, mRegistroSimple.frmNombreRegistro, mRegistroSimple.frmNombreIdRegistro, ValorNuevoSimple, True)
                        End If
                        ' Cleared so the value does not carry over to the next ADD_ITEM call.
                        ValorNuevoSimple = ""
                    End If
                End If
        End Select
    End Sub

#Region "EVENTOS Y BOTONERA"

    Private Sub GridLookUpEditCONCEPTOS_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditCONCEPTOS.ButtonClick
        ' Button index 0 does nothing here. Index 1 adds a concept.
        Select Case e.Button.Index
            Case 0
            Case 1
                ADD_ITEM("CONCEPTOS BANCOS")
        End Select
    End Sub

    Private Sub GridLookUpEditCONCEPTOS_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditCONCEPTOS.KeyDown
        ' Keys.Add is the numeric keypad plus key.
        If e.KeyCode = System.Windows.Forms.Keys.Add Then
            ADD_ITEM("CONCEPTOS BANCOS")
        End If
    End Sub

    Private Sub AjusteBancos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Me.Close from GUARDAR and CERRAR also arrives as UserClosing. Other close reasons skip
        ' all of this logic.
        If e.CloseReason = CloseReason.UserClosing Then
            If m_cambios Then
                If m_confirmar Then
                    ' Both GUARDAR and CERRAR clear m_confirmar, so this question is not reached
                    ' through the shown paths.
                    Select Case XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
                        Case Windows.Forms.DialogResult.Yes
                            m_guardar = True
                        Case Windows.Forms.DialogResult.No
                            m_guardar = False
                        Case Windows.Forms.DialogResult.Cancel
                            e.Cancel = True
                    End Select
                Else
                    m_guardar = True
                End If
                If m_guardar Then
                    Select Case CaptionBotonera
                        Case "(F11) Ajustar y Cerrar"
                            ' If posting fails, the close is cancelled and focus returns to the
                            ' account holder, so the user can correct the data and retry.
                            If REALIZAR_AJUSTE() = False Then
                                GridLookUpEditTITULARES.Select()
                                e.Cancel = True
                                Exit Sub
                            Else
                                XtraMessageBox.Show("Ajuste realizado correctamente.", "Mensaje", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                        Case "Realiza Ajuste y Nuevo"
                            If REALIZAR_AJUSTE() = False Then
                                GridLookUpEditTITULARES.Select()
                                e.Cancel = True
                                Exit Sub
                            Else
                                XtraMessageBox.Show("Ajuste realizado correctamente.", "Mensaje", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                ' Takes a fresh number and resets the amount to the comma-decimal
                                ' zero "0,00", which the button validation rejects until a new
                                ' amount is entered.
                                lblNroAjuste.Text = USR_SQL.CONTROL_CLAVE("NRO_AJUSTE_B", "A")
                                txtImporte.Text = "0,00"
                                CreateDataTableTitulares(True)
                                CreateDataTableConceptos(True)
                                GridLookUpEditTITULARES.Select()
                                ' Cancelling the close keeps the dialog open for the next
                                ' adjustment after the number, amount, lookups and save request
                                ' are reset.
                                m_cambios = False
                                e.Cancel = True
                            End If
                    End Select
                End If
            Else
                ' No pending save. The close goes through only when CERRAR set m_cancelar.
                If Not m_cancelar Then
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        CaptionBotonera = e.Button.Caption
        Select Case e.Button.Caption
            Case "(F11) Ajustar y Cerrar"
                If GridLookUpEditTITULARES.Text = "" Then
                    XtraMessageBox.Show("Debe ingresar un titular.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    GridLookUpEditTITULARES.Select()
                    Exit Sub
                ElseIf txtImporte.Text = 0 Then
                    XtraMessageBox.Show("Debe ingresar un importe en efectivo.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    txtImporte.Select()
                    Exit Sub
                Else
                    ' Validation passed. GUARDAR closes the form, and FormClosing performs the
                    ' posting.
                    GUARDAR()
                End If
            Case "Realiza Ajuste y Nuevo"
                If GridLookUpEditTITULARES.Text = "" Then
                    XtraMessageBox.Show("Debe ingresar un titular.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    GridLookUpEditTITULARES.Select()
                    Exit Sub
                ElseIf txtImporte.Text = 0 Then
                    XtraMessageBox.Show("Debe ingresar un importe en efectivo.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    txtImporte.Select()
                    Exit Sub
                Else
                    GUARDAR()

                End If
            Case "(F12) Salir"
                CERRAR()

        End Select
    End Sub
#End Region

#Region "REALIZAR AJUSTE"
    ''' <summary>
    ''' Returns False when the cash movement fails, before the bank movement is posted, and
    ''' otherwise the result of the bank movement. Any exception is shown and returns False, which
    ''' makes FormClosing cancel the close.
    ''' </summary>
    Private Function REALIZAR_AJUSTE() As Boolean
        ' Used only for the server date in the CAJA and CAJA DIARIA date checks.
        Dim daux As New KRN_FuncionesGenerales.FuncionesGenerales
        Try
            Dim ResultadoConsultaBancos As Boolean
            Dim ResultadoConsultaCaja As Boolean
            Dim NroTitular As String

            Dim IdTCB As String
            Dim EsIngreso As Boolean
            Dim IdBC As String = GridLookUpEditTITULARES.EditValue
            ' ID_TCB and NRO_CBU are looked up by the selected ID_BC. Both are passed to
            ' INGRESAR_MOVIMIENTO_BANCOS.
            IdTCB = USR_SQL.DEVOLUCION_PRIMARIA("VISTA BANCO-CUENTA-PROPIAS", "ID_BC", "ID_TCB", IdBC, False)
            NroTitular = USR_SQL.DEVOLUCION_PRIMARIA("VISTA BANCO-CUENTA-PROPIAS", "ID_BC", "NRO_CBU", IdBC, False)

            ' Radio index 0 makes the bank movement an income. The cash calls get the opposite
            ' flag through IIf: False at index 0, True otherwise.
            If RadioGroupTA.SelectedIndex = 0 Then
                EsIngreso = True
            Else
                EsIngreso = False
            End If
            ' "CAJA" needs a date before the server date, and "CAJA DIARIA" needs the server date
            ' itself. "RETENCION" only shows a message. Every other text, "N/A" included, posts no
            ' cash movement, and every path then reaches the bank movement.
            Select Case GridLookUpEditCONCEPTOS.Text
                Case "CAJA"
                    If (txtFechaAjuste.Text >= daux.DEVOLVER_FECHA_SERVER(False)) Then
                        XtraMessageBox.Show("La fecha de ajuste debe ser anterior la fecha actual.", "Mensaje", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Return False
                    Else
                        ' The first argument is False here and True for CAJA DIARIA. Concept
                        ' "AJUSTE BANCOS", payment type "EFECTIVO" and quantity 1 at factor 1.0
                        ' are fixed. Single quotes in the observations are doubled.
                        ResultadoConsultaCaja = SIS_FuncionesCaja.INGRESAR_MOVIMIENTO_CAJA(False, "Ajuste Nro: " & lblNroAjuste.Text, USR_SQL.DEVOLUCION_PRIMARIA("CONCEPTOS CAJA", "CC", "ID_CC", "AJUSTE BANCOS", True), IIf(RadioGroupTA.SelectedIndex = 0, False, True), USR_SQL.DEVOLUCION_PRIMARIA("TIPOS PAGO CAJA", "TP", "ID_TP", "EFECTIVO", True), txtFechaAjuste.Text, 1, 1.0, txtImporte.Text, Replace(txtObservaciones.Text, "'", "''"))
                        ' A failed cash movement returns before the bank movement is posted.
                        If ResultadoConsultaCaja = False Then Return False
                    End If
                Case "CAJA DIARIA"
                    If (txtFechaAjuste.Text <> daux.DEVOLVER_FECHA_SERVER(False)) Then
                        XtraMessageBox.Show("La fecha de ajuste debe ser la fecha actual.", "Mensaje", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Return False
                    Else
                        ' EnNegro is cleared only before the daily cash movement. The CAJA branch
                        ' leaves it as it is.
                        USR_VariablesGlobalesProyecto.EnNegro = False
                        ResultadoConsultaCaja = SIS_FuncionesCaja.INGRESAR_MOVIMIENTO_CAJA(True, "Ajuste Nro: " & lblNroAjuste.Text, USR_SQL.DEVOLUCION_PRIMARIA("CONCEPTOS CAJA", "CC", "ID_CC", "AJUSTE BANCOS", True), IIf(RadioGroupTA.SelectedIndex = 0, False, True), USR_SQL.DEVOLUCION_PRIMARIA("TIPOS PAGO CAJA", "TP", "ID_TP", "EFECTIVO", True), txtFechaAjuste.Text, 1, 1.0, txtImporte.Text, Replace(txtObservaciones.Text, "'", "''"))
                        If ResultadoConsultaCaja = False Then Return False
                    End If
                Case "RETENCION"
                    MsgBox("En desarrollo...")
            End Select
            ' The date goes through FORMATO_FECHA here, while the cash calls receive the raw text.
            ResultadoConsultaBancos = SIS_FuncionesBancos.INGRESAR_MOVIMIENTO_BANCOS(SIS_FuncionesGenerales.FORMATO_FECHA(txtFechaAjuste.Text), GridLookUpEditTITULARES.EditValue, IdTCB, NroTitular, GridLookUpEditCONCEPTOS.Text, EsIngreso, 1, 1.0, txtImporte.Text, Replace(txtObservaciones.Text, "'", "''"))

            daux = Nothing
            Return ResultadoConsultaBancos
        Catch ex As Exception
            ' The error is reported through PROCESAR_ERROR with Err.Number and the exception
            ' message.
            PROCESAR_ERROR("REALIZAR_AJUSTE", Err.Number, ex.Message, True, False)
            Return False

        End Try

    End Function


#End Region

#Region "CERRAR"
    ''' <summary>
    ''' Clears every save flag and sets m_cancelar, so FormClosing lets the close through without
    ''' posting or asking.
    ''' </summary>
    Private Sub CERRAR()
        m_cambios = False
        m_confirmar = False
        m_guardar = False
        m_cancelar = True
        Me.Close()
    End Sub
#End Region

#Region "GUARDAR"
    ''' <summary>
    ''' Marks a save as pending with no confirmation, so FormClosing goes straight to
    ''' REALIZAR_AJUSTE for the mode in CaptionBotonera.
    ''' </summary>
    Private Sub GUARDAR()
        m_cambios = True
        m_confirmar = False
        m_guardar = True
        Me.Close()
    End Sub
#End Region

End Class
