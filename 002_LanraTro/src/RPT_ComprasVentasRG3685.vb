' Generates the purchases/sales RG3685 export for a chosen month and year, with both fields
' prefilled from global VAT period values. F11 or the generate button runs
' KRN_CompraVentasRG3685.GENERAR_TXT and reports the result; F12 or the exit button closes the
' form. Both paths set m_cancelar before Close, so the FormClosing guard lets the close through.
' The form closes after every export attempt, whether it succeeded or failed.
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository

Public Class RPT_ComprasVentasRG3685

    ''' <summary>
    ''' A user close is blocked unless this is True, so the title-bar close button does nothing; only
    ''' CERRAR or GUARDAR can close the form.
    ''' </summary>
    Dim m_cancelar As Boolean = False
    Private Sub RPT_ComprasVentasRG3685_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not m_cancelar AndAlso e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
    End Sub
#Region "Botonera y KEY_EVENTS"
    Private Sub RPT_ComprasVentasRG3685_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11
                GUARDAR()
            Case Keys.F12
                CERRAR()
        End Select
    End Sub
#End Region

#Region "INICIO"
    Private Sub RPT_ComprasVentasRG3685_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' Runs before the global month and year are read, so the fields show whatever values this
        ' call leaves in them.
        USR_SQL.ULTIMO_PERIODO_IVA_ABIERTO()
        txtMes.EditValue = USR_VariablesGlobalesProyecto.MesIvaCompra
        txtAño.EditValue = USR_VariablesGlobalesProyecto.AñoIvaCompra
    End Sub
#End Region

    Private Sub BOTONERA_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Dim varNombre As String = e.Button.Caption
        ' Buttons are matched by their exact caption text, so changing a caption in the designer
        ' silently disconnects that button.
        Select Case varNombre
            Case "(F12) Salir"
                CERRAR()
            Case "(F11) Generar Archivo"
                GUARDAR()
        End Select
    End Sub
    Private Sub CERRAR()
        m_cancelar = True
        Me.Close()
    End Sub
    Private Sub GUARDAR()
        Me.Cursor = Cursors.WaitCursor
        If KRN_CompraVentasRG3685.GENERAR_TXT(CStr(txtMes.EditValue), CStr(txtAño.EditValue)) Then
            XtraMessageBox.Show("La exportación COMPRAS/VENTAS RG3685 se realizó con exito.", "Régimen de información Compras y Ventas", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If CheckArchivo.CheckState = CheckState.Checked Then
                ' Opens Explorer rooted at PathPRG & "AFIP\" followed by the year and the month
                ' passed through MASCARA_CEROS with width 2.
                Shell("explorer.exe /root,""" & USR_VariablesGlobalesProyecto.PathPRG & "AFIP\" & txtAño.Text & USR_SQL.MASCARA_CEROS(txtMes.Text, 2) & """", AppWinStyle.NormalFocus, False, -1)
            End If
        Else
            XtraMessageBox.Show("La exportación generó errores, por favor comuníquese con su administrador.", "Régimen de información Compras y Ventas", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End If
        ' Reached on both success and failure, so the form always closes after an export attempt.
        Me.Cursor = Cursors.Default
        m_cancelar = True
        Me.Close()
    End Sub

End Class
