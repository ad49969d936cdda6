''' <summary>
''' Tells the user that the installed version is older than the one the installer must set up
''' again (FVSETUP). After it closes, WebUpdate sets CerrarSistema and starts setup.exe.
''' </summary>
Public Class ActualizacionReinicio

    Private m_cancelar As Boolean = False

    Private Sub ActualizacionReinicio_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblVersiones.Text = "Versión instalada: " & FVLOCAL & "  -  Versión a instalar: " & FVSERVER
    End Sub

    Private Sub ActualizacionReinicio_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not m_cancelar AndAlso e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
    End Sub

    Private Sub ActualizacionReinicio_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F11 Then CERRAR()
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        If e.Button.Caption = "(F11) Aceptar" Then CERRAR()
    End Sub

    Private Sub CERRAR()
        m_cancelar = True
        Me.Close()
    End Sub

End Class
