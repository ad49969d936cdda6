''' <summary>
''' A form that exports the digital IVA book for a month and year the user enters. Load shows the
''' globally stored IVA period in the two fields. F11 or the "Generar Archivo" button runs GUARDAR,
''' and F12 or "Salir" runs CERRAR. Both set m_cancelar before closing, because FormClosing blocks
''' any user close without it. GUARDAR closes the form whether or not the export succeeds.
''' </summary>
Public Class RPT_LibroIvaDigitalRG4597

    ''' <summary>
    ''' Stays False until CERRAR or GUARDAR sets it, and nothing resets it.
    ''' </summary>
    Dim m_cancelar As Boolean = False

    Private Sub RPT_LibroIvaDigitalRG4597_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Every user close is cancelled unless m_cancelar was set first, so the title-bar X and Alt+F4
        ' do nothing; only CERRAR and GUARDAR can close the form.
        If m_cancelar = False AndAlso e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
    End Sub

    Private Sub RPT_LibroIvaDigitalRG4597_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11 : GUARDAR()
            Case Keys.F12 : Me.CERRAR()
        End Select
    End Sub

    Private Sub RPT_LibroIvaDigitalRG4597_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Called before the period globals are read into the fields.
        USR_SQL.ULTIMO_PERIODO_IVA_ABIERTO()
        Me.txtMes.EditValue = USR_VariablesGlobalesProyecto.MesIvaCompra
        Me.txtAño.EditValue = USR_VariablesGlobalesProyecto.AñoIvaCompra
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Matches the exact caption text, so renaming a button in the designer silently
        ' disconnects it.
        Select Case e.Button.Caption
            Case "(F12) Salir" : Me.CERRAR()
            Case "(F11) Generar Archivo" : GUARDAR()
        End Select
    End Sub

    'SALIR
    Private Sub CERRAR()
        Me.m_cancelar = True : Me.Close()
    End Sub

    'GUARDAR PERIODO OK
    Private Sub GUARDAR()
        Me.Cursor = Cursors.WaitCursor

        If KRN_LibroIvaDigitalRG4597.GENERAR_LIBRO_IVA_DIGITAL(CStr(Me.txtMes.EditValue), CStr(Me.txtAño.EditValue)) Then
            DevExpress.XtraEditors.XtraMessageBox.Show("La exportación LIBRO IVA DIGITAL RG4597/2019 se realizó con exito.", "LIBRO IVA DIGITAL RG4597/2019", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

            If Me.CheckArchivo.CheckState = CheckState.Checked Then
                ' The path is PathPRG, then "AFIP\", then the year text, then the month text
                ' passed through MASCARA_CEROS with width 2. It is quoted so spaces in PathPRG
                ' survive.
                Dim carpeta As String = "explorer.exe /root,""" & USR_VariablesGlobalesProyecto.PathPRG & "AFIP\" & txtAño.Text & USR_SQL.MASCARA_CEROS(Me.txtMes.Text, 2) & """"
                Shell(carpeta, AppWinStyle.NormalFocus)
            End If
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("La exportación generó errores, por favor comuníquese con su administrador.", "LIBRO IVA DIGITAL RG4597/2019", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        Me.Cursor = Cursors.Default
        ' Reached after both success and failure.
        Me.m_cancelar = True : Me.Close()
    End Sub

End Class
