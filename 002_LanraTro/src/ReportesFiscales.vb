''' <summary>
''' Emits fiscal printer reports from a radio-group choice: index 0 a Z closing, 1 an X report, 2 Z
''' reports by number range and 3 Z reports by date range. F11/F12 and the toolbar buttons both go
''' to EMITIR and CERRAR. EMITIR validates any range, then calls one of four CIERRE functions. Each
''' of these sets up AxHASAR1 the same way and runs one report. On success EMITIR calls Finalizar
''' and closes the form, and for a Z closing it first stores the server time in config.ini. The
''' m_cancelar flag is shared by CERRAR, FormClosing and EMITIR's Finally block to tell a deliberate
''' close from a user close.
''' </summary>
Public Class ReportesFiscales

    ''' <summary>
    ''' Set to True only by CERRAR and never reset. While False, FormClosing blocks user closes and
    ''' EMITIR shows the Emitir button again.
    ''' </summary>
    Private m_cancelar As Boolean = False


    Private Sub ReportesFiscales_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A user close is cancelled unless CERRAR has set m_cancelar first, so the title-bar close
        ' button and Alt+F4 do nothing; the form closes only through F12, the Salir button or a
        ' successful emission.
        If Not m_cancelar AndAlso e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
    End Sub

    ''' <summary>
    ''' F11 and F12 do the same as the "(F11) Emitir" and "(F12) Salir" buttons handled in
    ''' BOTONERA_ButtonClick.
    ''' </summary>
    Private Sub ReportesFiscales_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11 'GUARDAR
                EMITIR()
            Case Keys.F12 'CERRAR
                CERRAR()
        End Select
    End Sub


    ''' <summary>
    ''' Shows only the input panel the chosen report needs. Indexes 0 and 1 take no parameters, so
    ''' both panels are hidden for them.
    ''' </summary>
    Private Sub RadioGroupREPORTES_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles RadioGroupREPORTES.SelectedIndexChanged
        Dim fg As New KRN_FuncionesGenerales.FuncionesGenerales

        Select Case RadioGroupREPORTES.SelectedIndex
            Case 0
                PANEL_FECHAS_Z.Visible = False
                PANEL_FECHAS_AUDITORIA.Visible = False
            Case 1
                PANEL_FECHAS_Z.Visible = False
                PANEL_FECHAS_AUDITORIA.Visible = False
            Case 2
                PANEL_FECHAS_Z.Visible = True
                PANEL_FECHAS_AUDITORIA.Visible = False
                ' With both fields reset to "0", an untouched range 0..0 passes EMITIR's empty and
                ' order checks.
                txtDesdeZ.Text = "0"
                txtHastaZ.Text = "0"
                txtDesdeZ.Select()
            Case 3
                PANEL_FECHAS_Z.Visible = False
                PANEL_FECHAS_AUDITORIA.Visible = True
                ' Both audit dates start at the date returned by DEVOLVER_FECHA_SERVER, which
                ' gives a one-day range by default.
                txtDesdeAuditoria.EditValue = fg.DEVOLVER_FECHA_SERVER(False)
                txtHastaAuditoria.EditValue = fg.DEVOLVER_FECHA_SERVER(False)
                txtDesdeAuditoria.Select()
        End Select

        fg = Nothing
    End Sub


    ''' <summary>
    ''' Returns True once ReporteZ completes without an exception. Any exception shows "Error
    ''' Fiscal", calls Abortar and returns False. Finalizar is left to EMITIR and is called only on
    ''' success.
    ''' </summary>
    Private Function CIERRE_Z() As Boolean
        Try
            ' The port is fixed at 1 in all four report functions.
            AxHASAR1.Puerto = 1

            ' Only the two model strings below are mapped to a printer model.
            Select Case USR_VariablesGlobalesProyecto.ModeloFiscal
                Case "MODELO_P320"
                    AxHASAR1.Modelo = FiscalPrinterLib.ModelosDeImpresoras.P320

                Case "MODELO_P330"
                    AxHASAR1.Modelo = FiscalPrinterLib.ModelosDeImpresoras.P330
                Case Else
                    AxHASAR1.Abortar()
            End Select

            ' Comenzar, TratarDeCancelarTodo, the header loop and then the report call run in the
            ' same order in all four report functions.
            AxHASAR1.Comenzar()
            AxHASAR1.TratarDeCancelarTodo()

            ' Sets header slots 1 through 20 to empty strings before the report is requested.
            For i As Integer = 1 To 20
                AxHASAR1.Encabezado(i) = ""
            Next

            AxHASAR1.ReporteZ()

            Return True

        Catch ex As Exception
            MsgBox("Error Fiscal")
            AxHASAR1.Abortar()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Same sequence as CIERRE_Z except that it calls ReporteX. EMITIR writes nothing to config.ini
    ''' after it.
    ''' </summary>
    Private Function CIERRE_X() As Boolean
        Try
            AxHASAR1.Puerto = 1

            Select Case USR_VariablesGlobalesProyecto.ModeloFiscal
                Case "MODELO_P320"
                    AxHASAR1.Modelo = FiscalPrinterLib.ModelosDeImpresoras.P320

                Case "MODELO_P330"
                    AxHASAR1.Modelo = FiscalPrinterLib.ModelosDeImpresoras.P330
                Case Else
                    AxHASAR1.Abortar()
            End Select

            AxHASAR1.Comenzar()
            AxHASAR1.TratarDeCancelarTodo()

            For i As Integer = 1 To 20
                AxHASAR1.Encabezado(i) = ""
            Next

            AxHASAR1.ReporteX()

            Return True

        Catch ex As Exception
            MsgBox("Error Fiscal")
            AxHASAR1.Abortar()
            Return False
        End Try
    End Function
    Private Function CIERRE_Z_POR_FECHA() As Boolean
        Try
            AxHASAR1.Puerto = 1

            Select Case USR_VariablesGlobalesProyecto.ModeloFiscal
                Case "MODELO_P320"
                    AxHASAR1.Modelo = FiscalPrinterLib.ModelosDeImpresoras.P320

                Case "MODELO_P330"
                    AxHASAR1.Modelo = FiscalPrinterLib.ModelosDeImpresoras.P330
                Case Else
                    AxHASAR1.Abortar()
            End Select

            AxHASAR1.Comenzar()
            AxHASAR1.TratarDeCancelarTodo()

            For i As Integer = 1 To 20
                AxHASAR1.Encabezado(i) = ""
            Next

            ' The date editors' display text is passed as is, so the printer receives dates in
            ' whatever format the editors show. The checkbox supplies the third argument.
            AxHASAR1.ReporteZPorFechas(txtDesdeAuditoria.Text, txtHastaAuditoria.Text, IIf(CheckEditDG_AUDIT.Checked, True, False))

            Return True

        Catch ex As Exception
            MsgBox("Error Fiscal")
            AxHASAR1.Abortar()
            Return False
        End Try
    End Function
    Private Function CIERRE_Z_POR_NRO() As Boolean
        Try
            AxHASAR1.Puerto = 1

            Select Case USR_VariablesGlobalesProyecto.ModeloFiscal
                Case "MODELO_P320"
                    AxHASAR1.Modelo = FiscalPrinterLib.ModelosDeImpresoras.P320

                Case "MODELO_P330"
                    AxHASAR1.Modelo = FiscalPrinterLib.ModelosDeImpresoras.P330
                Case Else
                    AxHASAR1.Abortar()
            End Select

            AxHASAR1.Comenzar()
            AxHASAR1.TratarDeCancelarTodo()

            For i As Integer = 1 To 20
                AxHASAR1.Encabezado(i) = ""
            Next

            ' The range is passed as the raw text of the two fields. EMITIR has already checked
            ' that both parse with CInt and that Desde is not greater than Hasta.
            AxHASAR1.ReporteZPorNumeros(txtDesdeZ.Text, txtHastaZ.Text, IIf(CheckEditDG_Z.Checked, True, False))

            Return True

        Catch ex As Exception
            MsgBox("Error Fiscal")
            AxHASAR1.Abortar()
            Return False
        End Try
    End Function


    ''' <summary>
    ''' When a report fails, a message is shown and the form stays open so the user can retry. Every
    ''' success path ends in CERRAR.
    ''' </summary>
    Private Sub EMITIR()
        ' The Emitir button is hidden while the report is emitted and shown again afterwards,
        ' unless the form has been closed.
        BOTONERA.Properties.Buttons(0).Visible = False
        Try

        Select Case RadioGroupREPORTES.SelectedIndex
            Case 0
                If Not CIERRE_Z() Then
                    DevExpress.XtraEditors.XtraMessageBox.Show("Hubo errores en el controlador fiscal, inténtelo nuevamente o comuníquese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    ' The path is built by plain concatenation, so PathPRG must already end with a
                    ' path separator.
                    Dim ini = New KRN_INI.ArchivosIni(USR_VariablesGlobalesProyecto.PathPRG + "config.ini")
                    Dim fg As New KRN_FuncionesGenerales.FuncionesGenerales

                    ' The [FISCAL] CIERREZ key is written only after a successful Z closing. No
                    ' other report updates it.
                    ini.WriteString("FISCAL", "CIERREZ", Format(fg.DEVOLVER_FECHA_SERVER(True), "dd/MM/yyyy HH:mm:ss"))
                    AxHASAR1.Finalizar()

                    ' Close does not end this method, so the notification panel is still refreshed
                    ' after the form starts closing.
                    CERRAR()

                    ini = Nothing
                    fg = Nothing

                    PanelCentral.REFRESCAR_PANEL_NOTIFICACIONES()
                End If

            Case 1
                If Not CIERRE_X() Then
                    DevExpress.XtraEditors.XtraMessageBox.Show("Hubo errores en el controlador fiscal, inténtelo nuevamente o comuníquese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    AxHASAR1.Finalizar()

                    CERRAR()
                End If

            Case 2
                ' Exit Sub inside the Try still runs the Finally block, so the Emitir button
                ' reappears after a validation message.
                If txtDesdeZ.Text = "" Then
                    DevExpress.XtraEditors.XtraMessageBox.Show("Debe ingresar una número de inicio.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    txtDesdeZ.Select()
                    Exit Sub
                End If

                If txtHastaZ.Text = "" Then
                    DevExpress.XtraEditors.XtraMessageBox.Show("Debe ingresar una número de finalización.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    txtHastaZ.Select()
                    Exit Sub
                End If

                ' For example, Desde "5" and Hasta "3" are rejected, while equal values such as 7
                ' and 7 pass as a one-report range.
                If CInt(txtHastaZ.Text) < CInt(txtDesdeZ.Text) Then
                    DevExpress.XtraEditors.XtraMessageBox.Show("El rango de numeración es incorrecto.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    txtDesdeZ.Select()
                    Exit Sub
                End If

                If Not CIERRE_Z_POR_NRO() Then
                    DevExpress.XtraEditors.XtraMessageBox.Show("Hubo errores en el controlador fiscal, inténtelo nuevamente o comuníquese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    AxHASAR1.Finalizar()

                    CERRAR()
                End If

            Case 3
                If txtDesdeAuditoria.Text = "" Then
                    DevExpress.XtraEditors.XtraMessageBox.Show("Debe ingresar una fecha de inicio.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    txtDesdeAuditoria.Select()
                    Exit Sub
                End If

                If txtHastaAuditoria.Text = "" Then
                    DevExpress.XtraEditors.XtraMessageBox.Show("Debe ingresar una fecha de finalización.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    txtHastaAuditoria.Select()
                    Exit Sub
                End If

                ' The dates are compared with CDate, so the order check follows the actual dates
                ' rather than the text.
                If CDate(txtHastaAuditoria.Text) < CDate(txtDesdeAuditoria.Text) Then
                    DevExpress.XtraEditors.XtraMessageBox.Show("El rango de fechas es incorrecto.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    txtDesdeAuditoria.Select()
                    Exit Sub
                End If

                If Not CIERRE_Z_POR_FECHA() Then
                    DevExpress.XtraEditors.XtraMessageBox.Show("Hubo errores en el controlador fiscal, inténtelo nuevamente o comuníquese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    AxHASAR1.Finalizar()

                    CERRAR()
                End If
        End Select
        Finally
            ' After a successful emission CERRAR has set m_cancelar, so the button stays hidden on
            ' the closing form.
            If Not m_cancelar Then BOTONERA.Properties.Buttons(0).Visible = True
        End Try
    End Sub
    ''' <summary>
    ''' Buttons are routed by their exact caption text. If a caption changes without a matching
    ''' change here, that button stops working.
    ''' </summary>
    Private Sub BOTONERA_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Select Case e.Button.Caption
            Case "(F11) Emitir"
                EMITIR()
            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub
    ''' <summary>
    ''' The flag must be set before Close so that FormClosing does not cancel this close.
    ''' </summary>
    Private Sub CERRAR()
        m_cancelar = True

        Me.Close()
    End Sub
End Class
