' Dialog for choosing how many days to extend a spare part's expiry. The answer goes back to the
' caller through USR_VariablesGlobalesProyecto.ExtenderDiasVencRep, not through a return value.
' The F11/F12 keys and the two toolbar buttons both lead to GUARDAR or CERRAR. GUARDAR stores 30,
' 60 or 90 days, or the day count up to a typed date. CERRAR stores -1, so the caller can tell a
' cancel from a choice.
Imports KRN_FuncionesGenerales
Public Class ExtenderVencimientoRepuesto
    Private m_cancelar As Boolean = False

    Private Sub ExtenderVencimientoRepuesto_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F11 Then
            GUARDAR()
        ElseIf e.KeyCode = Keys.F12 Then
            CERRAR()
        End If
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Dim nombre_boton As String = e.Button.Caption
        Select Case nombre_boton
            ' Buttons are matched by caption text, so changing a caption in the designer
            ' disconnects the button from its action.
            Case "(F11) Extender Vencimiento"
                GUARDAR()
            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub

    Private Sub ExtenderVencimientoRepuesto_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Preselects the 90-day option, because index 2 maps to 90 in GUARDAR.
        RadioGroupRANGOVENCIMIENTO.SelectedIndex = 2
    End Sub

    Private Sub CERRAR()
        USR_VariablesGlobalesProyecto.ExtenderDiasVencRep = -1
        Me.Close()
    End Sub

    Private Sub GUARDAR()
        ' The indexes must follow the radio group's item order: 0→30, 1→60, 2→90, 3→custom date.
        ' Any other index falls through to Close and leaves the shared value unchanged.
        Select Case RadioGroupRANGOVENCIMIENTO.SelectedIndex
            Case 0 : USR_VariablesGlobalesProyecto.ExtenderDiasVencRep = 30
            Case 1 : USR_VariablesGlobalesProyecto.ExtenderDiasVencRep = 60
            Case 2 : USR_VariablesGlobalesProyecto.ExtenderDiasVencRep = 90
            Case 3 : Dim objFuncionesGenerales As KRN_FuncionesGenerales.FuncionesGenerales = New KRN_FuncionesGenerales.FuncionesGenerales()
                ' Days are counted from the server date, not the local clock. A past date or more
                ' than 90 days leaves 0 in the shared value, is warned and keeps the form open.
                Dim Dias As Long = DateDiff(DateInterval.Day, objFuncionesGenerales.DEVOLVER_FECHA_SERVER(False), CDate(txtHasta.Text))
                If Dias < 0 OrElse Dias > 90 Then
                    USR_VariablesGlobalesProyecto.ExtenderDiasVencRep = 0
                    XtraMessageBox.Show("El vencimiento de la publicación debe estar entre hoy y los próximos 90 días.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    txtHasta.SelectAll()
                    Exit Sub
                Else
                    ' Example: server date 1 March and txtHasta 31 March give 30, which is in
                    ' range and is stored as 30.
                    USR_VariablesGlobalesProyecto.ExtenderDiasVencRep = CInt(Dias)
                    objFuncionesGenerales = Nothing
                End If
        End Select
        Me.Close()
    End Sub

    Private Sub RadioGroupRANGOVENCIMIENTO_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroupRANGOVENCIMIENTO.SelectedIndexChanged
        Select Case RadioGroupRANGOVENCIMIENTO.SelectedIndex
            Case 3 : Dim objFuncionesGenerales As KRN_FuncionesGenerales.FuncionesGenerales = New KRN_FuncionesGenerales.FuncionesGenerales()
                txtHasta.Visible = True
                txtHasta.Refresh()
                ' Fills the box with the server's current date, which GUARDAR accepts as 0 days.
                txtHasta.Text = CStr(objFuncionesGenerales.DEVOLVER_FECHA_SERVER(False))
                txtHasta.SelectAll()
                objFuncionesGenerales = Nothing
            ' For the fixed ranges the date box is hidden, and GUARDAR reads its text only for
            ' index 3.
            Case Else : txtHasta.Visible = False
        End Select
    End Sub
End Class
