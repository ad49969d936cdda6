' Edits one withholding (retención) line of a receipt, stored as a row of [RECIBOS-VALORES]. On
' load, the global ModoAddSimple flag chooses the mode. Add mode seeds both dates from the server
' and takes the emitter and reference from the open Recibos form; edit mode reads each RET_ column
' of row IdRegistroActual. Every exit goes through FormClosing: GUARDAR (F11) and CERRAR (F12) set
' the m_ flags and call Close, and the handler then either runs ACTUALIZAR_REGISTRO, staying open
' if it fails, or lets the form go. New tipo de retención entries can be added to the lookup
' through the RegistroSimple dialog.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Public Class ReciboRetencion

    ''' <summary>
    ''' Close-control flags read by FormClosing; GUARDAR and CERRAR set all four before calling
    ''' Close. m_confirmar starts True, so the Yes/No/Cancel prompt shows only if m_cambios becomes
    ''' True while m_confirmar is still set.
    ''' </summary>
    Dim m_confirmar As Boolean = True
    Dim m_cambios As Boolean = False
    Dim m_guardar As Boolean = False
    ''' <summary>
    ''' m_cancelar is what lets a close with no pending save through; only CERRAR sets it, so the
    ''' window's own close button is refused until F12 or the Salir button is used.
    ''' </summary>
    Dim m_cancelar As Boolean = False

    ''' <summary>
    ''' Used for the database server's date, both for defaults and for the date checks before
    ''' saving.
    ''' </summary>
    Dim FG As New KRN_FuncionesGenerales.FuncionesGenerales
    ''' <summary>
    ''' Backing table for GridLookUpEditTR, filled and refreshed by CreateDataTableTR.
    ''' </summary>
    Dim tblTR As New DataTable("TIPO RETENCION")
    ''' <summary>
    ''' True means insert a new row, False means update row IdRegistroActual; set only in Load, and
    ''' it decides which SQL text and which parameters ACTUALIZAR_REGISTRO builds.
    ''' </summary>
    Dim mbAddNewFlag As Boolean
    '----------------------------------------------------------------
    Dim ImporteOriginal As Double = 0

    Private Sub ReciboRetencion_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        FG = Nothing
    End Sub

    Private Sub ReciboRetencion_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Me.Close() from GUARDAR or CERRAR also arrives as UserClosing, so the flag logic applies
        ' to them; closes for other reasons skip it entirely.
        If e.CloseReason = CloseReason.UserClosing Then
            If m_cambios Then
                If m_confirmar Then
                    Dim Respuesta As New DialogResult
                    ' Yes saves, No closes without saving, Cancel keeps the form open.
                    Respuesta = XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
                    Select Case Respuesta
                        Case Windows.Forms.DialogResult.Yes
                            m_guardar = True
                        Case Windows.Forms.DialogResult.No
                            m_guardar = False
                        Case Windows.Forms.DialogResult.Cancel
                            e.Cancel = True
                    End Select
                Else
                    ' Reached from GUARDAR, which clears m_confirmar: save without asking.
                    m_guardar = True
                End If
                If m_guardar Then
                    ' A failed validation or database error keeps the form open so the user can
                    ' correct the data.
                    If Not ACTUALIZAR_REGISTRO() Then e.Cancel = True
                End If
            Else
                ' No pending save: the close goes ahead only when CERRAR set m_cancelar; with all
                ' flags at their initial values it is cancelled.
                If Not m_cancelar Then e.Cancel = True
            End If
        End If
    End Sub

    Private Sub ReciboRetencion_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles Me.KeyDown
        ' F11 and F12 do the same as the two BOTONERA buttons.
        Select Case e.KeyCode
            Case Keys.F11
                GUARDAR()
            Case Keys.F12
                CERRAR()
        End Select
    End Sub

    ''' <summary>
    ''' Loads the TIPO RETENCION table into tblTR and binds it to GridLookUpEditTR with ID_TR as key
    ''' column and TR as text. Refrescar is False on first load and True after ADD_ITEM has added a
    ''' type; callers ignore the returned table.
    ''' </summary>
    Function CreateDataTableTR(ByVal Refrescar As Boolean) As DataTable
        Return KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblTR, _
                                                    GridLookUpEditTR, _
                                                    "TIPO RETENCION", _
                                                    "ID_TR", _
                                                    "TR", _
                                                    "Tipo Retención", _
                                                    mbAddNewFlag, _
                                                    Refrescar)
    End Function

    Private Sub ReciboRetencion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When the global is False the form edits the row whose ID_RV is IdRegistroActual.
        If USR_VariablesGlobalesProyecto.ModoAddSimple Then
            mbAddNewFlag = True
        End If
        ' The lookup has to be filled before either branch below assigns its EditValue.
        Call CreateDataTableTR(False)
        If mbAddNewFlag Then
            Me.Text = Me.Text & " - NUEVO"
            ' Both dates default to the database server's date, the same clock the save checks
            ' compare against.
            Me.txtFechaEmision.EditValue = SIS_FuncionesGenerales.FORMATO_FECHA(CStr(FG.DEVOLVER_FECHA_SERVER(False)))
            Me.txtFechaOperacion.EditValue = SIS_FuncionesGenerales.FORMATO_FECHA(CStr(FG.DEVOLVER_FECHA_SERVER(False)))
            ' Emitter and reference come from the Recibos form and are locked; the insert rebuilds
            ' the same reference from Recibos rather than reading txtReferencia.
            Me.txtEmisor.Text = Recibos.GridLookUpEditENTIDADES.Text
            Me.txtEmisor.Enabled = False
            Me.txtNumero.Text = ""
            Me.txtBase.Text = "0,00"
            Me.txtAlicuota.Text = "0,00"
            ' E.g. talonario 0001 and recibo 123 give "RC-X-0001-123".
            Me.txtReferencia.Text = "RC-X-" + Recibos.txtNroTalonario.Text + "-" + Recibos.txtNroRecibo.Text
            Me.txtReferencia.Enabled = False
            Me.GridLookUpEditTR.Select()
        Else
            Dim IdTR As String
            Me.Text = Me.Text & " - MODIFICACION"
            ' Type, number and emitter are locked in edit mode because the update statement does
            ' not write RET_TIPO, RET_NRO or RET_EMISOR.
            Me.GridLookUpEditTR.Enabled = False
            ' RET_TIPO holds the type's display text (the insert saves GridLookUpEditTR.Text), so
            ' that text is matched against TR in TIPO RETENCION to get back the ID_TR set as
            ' EditValue.
            IdTR = USR_SQL.DEVOLUCION_PRIMARIA("RECIBOS-VALORES", _
                                            "ID_RV", _
                                            "RET_TIPO", _
                                            USR_VariablesGlobalesProyecto.IdRegistroActual, False)
            Me.GridLookUpEditTR.EditValue = CStr(USR_SQL.DEVOLUCION_PRIMARIA("TIPO RETENCION", _
                                            "TR", _
                                            "ID_TR", _
                                            IdTR, True))
            Me.txtNumero.Enabled = False
            ' Each field costs one separate query against the same row, keyed by IdRegistroActual.
            Me.txtNumero.Text = USR_SQL.DEVOLUCION_PRIMARIA("RECIBOS-VALORES", _
                                            "ID_RV", _
                                            "RET_NRO", _
                                            USR_VariablesGlobalesProyecto.IdRegistroActual, False)
            Me.txtEmisor.Enabled = False
            Me.txtEmisor.Text = USR_SQL.DEVOLUCION_PRIMARIA("RECIBOS-VALORES", _
                                            "ID_RV", _
                                            "RET_EMISOR", _
                                            USR_VariablesGlobalesProyecto.IdRegistroActual, False)
            Me.txtFechaEmision.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("RECIBOS-VALORES", _
                                            "ID_RV", _
                                            "RET_FEC_EMISION", _
                                            USR_VariablesGlobalesProyecto.IdRegistroActual, False)
            Me.txtFechaOperacion.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("RECIBOS-VALORES", _
                                            "ID_RV", _
                                            "RET_FEC_OPERACION", _
                                            USR_VariablesGlobalesProyecto.IdRegistroActual, False)
            Me.txtReferencia.Text = USR_SQL.DEVOLUCION_PRIMARIA("RECIBOS-VALORES", _
                                            "ID_RV", _
                                            "RET_REFERENCIA", _
                                            USR_VariablesGlobalesProyecto.IdRegistroActual, False)
            Me.txtAuxiliar.Text = USR_SQL.DEVOLUCION_PRIMARIA("RECIBOS-VALORES", _
                                            "ID_RV", _
                                            "RET_AUX", _
                                            USR_VariablesGlobalesProyecto.IdRegistroActual, False)
            Me.txtBase.Text = USR_SQL.DEVOLUCION_PRIMARIA("RECIBOS-VALORES", _
                                            "ID_RV", _
                                            "RET_BASE", _
                                            USR_VariablesGlobalesProyecto.IdRegistroActual, False)
            Me.txtAlicuota.Text = USR_SQL.DEVOLUCION_PRIMARIA("RECIBOS-VALORES", _
                                            "ID_RV", _
                                            "RET_ALICUOTA", _
                                            USR_VariablesGlobalesProyecto.IdRegistroActual, False)
            Me.txtImporte.Text = USR_SQL.DEVOLUCION_PRIMARIA("RECIBOS-VALORES", _
                                            "ID_RV", _
                                            "RET_IMPORTE", _
                                            USR_VariablesGlobalesProyecto.IdRegistroActual, False)
            ' Focus starts on the amount; leaving it recomputes txtAlicuota from the loaded base.
            Me.txtImporte.Select()
        End If

    End Sub

    ''' <summary>
    ''' Checks the inputs in screen order and stops at the first failure, clearing m_guardar,
    ''' focusing the field and returning False; otherwise inserts or updates the [RECIBOS-VALORES]
    ''' row and returns True. Any exception, including CDate or CDbl on text that can't be
    ''' converted, is shown in a message and returns False, so FormClosing keeps the form open.
    ''' </summary>
    Private Function ACTUALIZAR_REGISTRO() As Boolean
        Dim oConn As SqlConnection = Nothing
        Try
            m_guardar = True
            'VALIDACIONES:
            If Me.GridLookUpEditTR.Text = "" Then
                If XtraMessageBox.Show("Ingrese un tipo de retención válido.", "Validación", _
                                   MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    Me.GridLookUpEditTR.Select()
                    m_guardar = False
                    Return False
                End If
            End If
            If Me.txtNumero.Text = "" Then
                If XtraMessageBox.Show("Debe ingresar un valor.", "Validación", _
                                   MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    Me.txtNumero.Select()
                    m_guardar = False
                    Return False
                End If
            End If
            If Me.txtEmisor.Text = "" Then
                If XtraMessageBox.Show("Debe ingresar un valor.", "Validación", _
                                   MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    Me.txtEmisor.Select()
                    m_guardar = False
                    Return False
                End If
            End If
            If Me.txtFechaEmision.Text = "" Then
                If XtraMessageBox.Show("Debe ingresar un valor.", "Validación", _
                                   MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    Me.txtFechaEmision.Select()
                    m_guardar = False
                    Return False
                End If
            End If
            If Me.txtFechaOperacion.Text = "" Then
                If XtraMessageBox.Show("Debe ingresar un valor.", "Validación", _
                                   MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    Me.txtFechaOperacion.Select()
                    m_guardar = False
                    Return False
                End If
            End If
            'VALIDAR FECHAS
            If CDate(Me.txtFechaEmision.Text) > FG.DEVOLVER_FECHA_SERVER(False) Then
                If XtraMessageBox.Show("Debe ingresar una fecha válida.", "Validación", _
                                   MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    Me.txtFechaEmision.Select()
                    m_guardar = False
                    Return False
                End If
            End If
            If CDate(Me.txtFechaOperacion.Text) > FG.DEVOLVER_FECHA_SERVER(False) Then
                If XtraMessageBox.Show("Debe ingresar una fecha válida.", "Validación", _
                                   MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    Me.txtFechaOperacion.Select()
                    m_guardar = False
                    Return False
                End If
            End If

            If Me.txtAlicuota.Text = "" Then
                If XtraMessageBox.Show("La cifra ingresada no es válida.", "Validación", _
                                   MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    Me.txtAlicuota.Select()
                    m_guardar = False
                    Return False
                End If
            End If
            ' Rates above 100 are rejected; exactly 100 and negative rates pass.
            If CDbl(Me.txtAlicuota.Text) > 100 Then
                If XtraMessageBox.Show("La cifra ingresada no es válida.", "Validación", _
                                  MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    Me.txtAlicuota.Select()
                    m_guardar = False
                    Return False
                End If
            End If
            If Me.txtImporte.Text = "" Then
                If XtraMessageBox.Show("La cifra ingresada no es un importe válido.", "Validación", _
                                   MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    Me.txtImporte.Select()
                    m_guardar = False
                    Return False
                End If
            End If
            ' A zero amount is rejected, so e.g. base 1000 with rate 0 cannot be saved.
            If CDbl(Me.txtImporte.Text) = 0 Then
                If XtraMessageBox.Show("La cifra ingresada no es un importe válido.", "Validación", _
                                   MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    Me.txtImporte.Select()
                    m_guardar = False
                    Return False
                End If
            End If


            '--------------------------------------------------
            oConn = New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            Dim oCmd As New SqlCommand
            Dim mySQL As String
            Dim myRs As SqlDataReader
            '--------------------------------------------------
            If mbAddNewFlag Then
                mySQL = "insert into [RECIBOS-VALORES] ("
                mySQL = mySQL & "NRO_REC,"
                mySQL = mySQL & "ID_TPE,"
                mySQL = mySQL & "DESCRIPCION,"
                mySQL = mySQL & "CANTIDAD,"
                mySQL = mySQL & "IMPORTE,"
                mySQL = mySQL & "ID_MONEDA,"
                mySQL = mySQL & "COTIZACION,"
                mySQL = mySQL & "FECHA,"
                mySQL = mySQL & "RET_TIPO,"
                mySQL = mySQL & "RET_NRO,"
                mySQL = mySQL & "RET_EMISOR,"
                mySQL = mySQL & "RET_FEC_EMISION,"
                mySQL = mySQL & "RET_FEC_OPERACION,"
                mySQL = mySQL & "RET_REFERENCIA,"
                mySQL = mySQL & "RET_AUX,"
                mySQL = mySQL & "RET_BASE,"
                mySQL = mySQL & "RET_ALICUOTA,"
                mySQL = mySQL & "RET_IMPORTE"
                mySQL = mySQL & ") values ("
                mySQL = mySQL & "@NRO_REC,"
                mySQL = mySQL & USR_VariablesGlobalesProyecto.IdTPE & ","
                mySQL = mySQL & "@DESCRIPCION,"
                ' CANTIDAD, IMPORTE and RET_IMPORTE all receive the same withholding amount.
                mySQL = mySQL & SIS_FuncionesGenerales.FORMATO_IMPORTE(Me.txtImporte.Text) & ","
                mySQL = mySQL & SIS_FuncionesGenerales.FORMATO_IMPORTE(Me.txtImporte.Text) & ","
                mySQL = mySQL & "1,"
                mySQL = mySQL & "1,"
                mySQL = mySQL & "@FECHA,"
                mySQL = mySQL & "@RET_TIPO,"
                mySQL = mySQL & "@RET_NRO,"
                mySQL = mySQL & "@RET_EMISOR,"
                mySQL = mySQL & "@RET_FEC_EMISION,"
                mySQL = mySQL & "@RET_FEC_OPERACION,"
                mySQL = mySQL & "@RET_REFERENCIA,"
                mySQL = mySQL & "@RET_AUX,"
                mySQL = mySQL & SIS_FuncionesGenerales.FORMATO_IMPORTE(Me.txtBase.Text) & ","
                mySQL = mySQL & SIS_FuncionesGenerales.FORMATO_IMPORTE(Me.txtAlicuota.Text) & ","
                mySQL = mySQL & SIS_FuncionesGenerales.FORMATO_IMPORTE(Me.txtImporte.Text)
                mySQL = mySQL & ")"
            Else
                ' Edit mode rewrites only the dates, auxiliary text, base, rate and amount,
                ' keeping CANTIDAD and IMPORTE equal to RET_IMPORTE as on insert.
                mySQL = "update [RECIBOS-VALORES] SET "
                mySQL = mySQL & "[RET_FEC_EMISION]=@RET_FEC_EMISION,"
                mySQL = mySQL & "[RET_FEC_OPERACION]=@RET_FEC_OPERACION,"
                mySQL = mySQL & "[RET_AUX]=@RET_AUX,"
                mySQL = mySQL & "[RET_BASE]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(Me.txtBase.Text) & ","
                mySQL = mySQL & "[RET_ALICUOTA]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(Me.txtAlicuota.Text) & ","
                mySQL = mySQL & "[RET_IMPORTE]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(Me.txtImporte.Text) & ","
                mySQL = mySQL & "[CANTIDAD]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(Me.txtImporte.Text) & ","
                mySQL = mySQL & "[IMPORTE]=" & SIS_FuncionesGenerales.FORMATO_IMPORTE(Me.txtImporte.Text)
            End If
            If mbAddNewFlag Then

            Else
                ' Restricts the update to the row being edited.
                mySQL = mySQL & " WHERE ID_RV=" & USR_VariablesGlobalesProyecto.IdRegistroActual
            End If

            oConn.Open()
            oCmd = New SqlCommand(mySQL, oConn)
            ' Added only in add mode because the update text never names these parameters.
            If mbAddNewFlag Then
                oCmd.Parameters.AddWithValue("@NRO_REC", Recibos.txtNroRecibo.Text)
                oCmd.Parameters.AddWithValue("@DESCRIPCION", Me.GridLookUpEditTR.Text & " N° - " & _
                                                             Me.txtNumero.Text & " - " & _
                                                             Me.txtFechaEmision.Text)
                oCmd.Parameters.AddWithValue("@FECHA", Me.txtFechaEmision.Text)
                oCmd.Parameters.AddWithValue("@RET_TIPO", Me.GridLookUpEditTR.Text)
                oCmd.Parameters.AddWithValue("@RET_NRO", Me.txtNumero.Text)
                oCmd.Parameters.AddWithValue("@RET_EMISOR", Me.txtEmisor.Text)
                ' Reference is rebuilt from Recibos in the same "RC-X-talonario-recibo" form that
                ' Load shows.
                oCmd.Parameters.AddWithValue("@RET_REFERENCIA", "RC-X-" & Recibos.txtNroTalonario.Text & "-" & Recibos.txtNroRecibo.Text)
            End If
            ' These three parameters are used by both the insert and the update.
            oCmd.Parameters.AddWithValue("@RET_FEC_EMISION", SIS_FuncionesGenerales.FORMATO_FECHA(Me.txtFechaEmision.Text))
            oCmd.Parameters.AddWithValue("@RET_FEC_OPERACION", SIS_FuncionesGenerales.FORMATO_FECHA(Me.txtFechaOperacion.Text))
            oCmd.Parameters.AddWithValue("@RET_AUX", Me.txtAuxiliar.Text)
            ' ExecuteReader runs the statement; closing the connection right after also ends the
            ' reader.
            myRs = oCmd.ExecuteReader
            oConn.Close()
            Return True
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message.ToString, "error", _
                                                            MessageBoxButtons.OK, _
                                                            MessageBoxIcon.Error)
            ' On failure the connection is released here before returning.
            If oConn IsNot Nothing Then oConn.Dispose()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Recomputes the amount as base × rate / 100 when both fields have text; e.g. base 1000 and
    ''' rate 3 give 30.
    ''' </summary>
    Private Sub txtAlicuota_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAlicuota.LostFocus
        If Me.txtBase.Text = "" OrElse Me.txtAlicuota.Text = "" Then Exit Sub
        Me.txtImporte.Text = CStr(CDbl(Me.txtBase.Text) * (CDbl(Me.txtAlicuota.Text) / 100))
    End Sub

    ''' <summary>
    ''' Inverse of the rate handler: rate = amount × 100 / base, e.g. amount 30 on base 1000 gives
    ''' 3; a zero base sets the rate to 0 instead of dividing by zero.
    ''' </summary>
    Private Sub txtImporte_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte.LostFocus
        If Me.txtBase.Text = "" OrElse Me.txtImporte.Text = "" Then Exit Sub
        If CDbl(Me.txtBase.Text) = 0 Then
            Me.txtAlicuota.Text = "0"
        Else
            Me.txtAlicuota.Text = CStr(CDbl(Me.txtImporte.Text) * 100 / CDbl(Me.txtBase.Text))
        End If
    End Sub


    ''' <summary>
    ''' Points the global mRegistroSimple description at the TIPO RETENCION table and opens the
    ''' RegistroSimple dialog; if it leaves a new value in ValorNuevoSimple, the lookup is reloaded
    ''' and that entry selected. Only the "RETENCIONES" key is handled; any other key does nothing.
    ''' </summary>
    Private Sub ADD_ITEM(ByVal TablaCombo As String)
        ' Cleared first so that only a value written during this dialog run counts as new.
        USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
        USR_VariablesGlobalesProyecto.ModoEdicionSimple = True
        Select Case UCase(TablaCombo)
            Case "RETENCIONES"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmCaption = "Tipo de Retención"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmLabel = "Tipo de Retención"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreTabla = "TIPO RETENCION"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreIdRegistro = "ID_TR"
                USR_VariablesGlobalesProyecto.mRegistroSimple.frmNombreRegistro = "TR"
                USR_VariablesGlobalesProyecto.AgregaItem = True
                USR_VariablesGlobalesProyecto.IdNexoItem = CStr(0)
                If USR_VariablesGlobalesProyecto.ValorNuevoSimple = "" Then
                    USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
                    ' ShowDialog blocks until the dialog closes, so the global is read only after
                    ' the user has finished.
                    RegistroSimple.ShowDialog()
                    RegistroSimple.Dispose()
                    If USR_VariablesGlobalesProyecto.ValorNuevoSimple <> "" Then
                        ' Reload before setting EditValue so the new row is already in the
                        ' lookup's data.
                        Call CreateDataTableTR(True)
                        If Not USR_VariablesGlobalesProyecto.ValorNuevoSimple Is Nothing Then
                            ' The new value is matched against TR to find its ID_TR, the same
                            ' mapping Load uses for a stored type.
                            Me.GridLookUpEditTR.EditValue = CStr(USR_SQL.DEVOLUCION_PRIMARIA("TIPO RETENCION", _
                                                             "TR", _
                                                             "ID_TR", _
                                                             USR_VariablesGlobalesProyecto.ValorNuevoSimple, True))
                        End If
                        Me.Text = USR_VariablesGlobalesProyecto.ValorNuevoSimple
                        ' Cleared again so a later reader of the global does not pick up this
                        ' entry.
                        USR_VariablesGlobalesProyecto.ValorNuevoSimple = ""
                    End If
                End If
        End Select

    End Sub

    Private Sub GridLookUpEditTR_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles GridLookUpEditTR.ButtonClick
        ' Button 0 needs no handling here; button 1 adds a new type.
        Select Case e.Button.Index
            Case 0
            Case 1 'Agregar items al combo dinámicamente
                Call ADD_ITEM("RETENCIONES")
        End Select
    End Sub

    Private Sub GridLookUpEditTR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLookUpEditTR.KeyDown
        ' Keys.Add is the numeric-keypad plus key, a keyboard route to the same add dialog.
        If e.KeyCode = Keys.Add Then ADD_ITEM("RETENCIONES")
    End Sub

    ''' <summary>
    ''' Leave without saving: m_cancelar lets FormClosing accept the close and m_cambios False skips
    ''' the save.
    ''' </summary>
    Private Sub CERRAR()
        m_cambios = False
        m_confirmar = False
        m_guardar = False
        m_cancelar = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Save and leave: FormClosing sees a pending save with no confirmation and calls
    ''' ACTUALIZAR_REGISTRO, staying open if it returns False.
    ''' </summary>
    Private Sub GUARDAR()
        m_cambios = True
        m_confirmar = False
        m_guardar = True
        Me.Close()
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Dim Opcion As String
        ' Dispatch is by caption text, so these strings must match the button captions exactly;
        ' renaming a button stops it working.
        Opcion = e.Button.Caption
        Select Case Opcion
            Case "(F11) Ingresar y Cerrar"
                GUARDAR()
            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub


End Class
