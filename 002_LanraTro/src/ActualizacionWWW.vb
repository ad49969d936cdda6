''' <summary>
''' Offers the newer version that CONTROL_VERSIONES found on the web server. Actualizar sets
''' CerrarSistema, and WebUpdate then starts UpdateWeb.exe and the program ends; Más Tarde clears
''' it and the program goes on.
''' </summary>
Public Class ActualizacionWWW

    Private m_cancelar As Boolean = False

    Private Sub ActualizacionWWW_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblVersiones.Text = "Versión instalada: " & FVLOCAL & "  -  Versión disponible: " & FVSERVER
    End Sub

    Private Sub ActualizacionWWW_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not m_cancelar AndAlso e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
    End Sub

    Private Sub ActualizacionWWW_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11
                CERRAR(True)
            Case Keys.F12
                CERRAR(False)
        End Select
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Select Case e.Button.Caption
            Case "(F11) Actualizar"
                CERRAR(True)
            Case "(F12) Más Tarde"
                CERRAR(False)
        End Select
    End Sub

    Private Sub CERRAR(ByVal Actualizar As Boolean)
        CerrarSistema = Actualizar
        m_cancelar = True
        Me.Close()
    End Sub

End Class
