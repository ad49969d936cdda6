''' <summary>
''' Tells the user that the server of the local network has a newer version. After this dialog
''' WebUpdate removes the logged user and ends the program: Actualizar leaves
''' CerrarSistema cleared, so UpdateWeb.exe is started first; Salir del Sistema sets it, so the
''' program ends without updating.
''' </summary>
Public Class ActualizacionLan

    Private m_cancelar As Boolean = False

    Private Sub ActualizacionLan_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblVersiones.Text = "Versión instalada: " & FVLOCAL & "  -  Versión en el servidor: " & FVSERVER
    End Sub

    Private Sub ActualizacionLan_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not m_cancelar Then
            If e.CloseReason = CloseReason.UserClosing Then e.Cancel = True Else CerrarSistema = True
        End If
    End Sub

    Private Sub ActualizacionLan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11
                CERRAR(False)
            Case Keys.F12
                CERRAR(True)
        End Select
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Select Case e.Button.Caption
            Case "(F11) Actualizar"
                CERRAR(False)
            Case "(F12) Salir del Sistema"
                CERRAR(True)
        End Select
    End Sub

    Private Sub CERRAR(ByVal Salir As Boolean)
        CerrarSistema = Salir
        m_cancelar = True
        Me.Close()
    End Sub

End Class
