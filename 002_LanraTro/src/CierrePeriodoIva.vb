' Closes the current IVA period: on load it shows the month and year held in MesIvaCompra and
' AñoIvaCompra, and F11 or the Cerrar Período button marks that period closed in CIERRE_IVA, then
' verifies it. F12 or Salir goes through CERRAR, the only path that sets m_cancelar, so the user
' can't dismiss the form any other way.
Imports DevExpress.XtraEditors
Imports System.Drawing.Imaging

Public Class CierrePeriodoIva
    Dim m_cancelar As Boolean = False

    Private Sub CierrePeriodoIva_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call ULTIMO_PERIODO_IVA_ABIERTO()
        txtMes.EditValue = MesIvaCompra
        txtAño.EditValue = AñoIvaCompra
    End Sub
    Private Sub CierrePeriodoIva_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only UserClosing is blocked; other close reasons, such as Windows shutting down, still
        ' pass while m_cancelar is False.
        If m_cancelar = False AndAlso e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
    End Sub
    Private Sub CierrePeriodoIva_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.F11
                GUARDAR()
            Case Keys.F12
                CERRAR()
        End Select
    End Sub

    Private Sub CERRAR()
        m_cancelar = True
        Me.Close()
    End Sub

    Private Sub GUARDAR()
        ' Any failed step shows a message, and End then terminates the whole application. The
        ' update runs before the checks, so if a later check fails, the row is already marked
        ' closed.
        If EJECUTAR_SQL("update [CIERRE_IVA] set CERRADO_B=1 where MES=" & MesIvaCompra & " and AÑO=" & AñoIvaCompra) = False Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Error en la registración del cierre de iva ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End
        End If

        If CONTROL_REGISTRO_IVA() = False Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Error en la registración del cierre de iva ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End
        End If

        If PERIODO_IVA_CERRADO(MesIvaCompra, AñoIvaCompra) = False Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Error en la registración del cierre de iva, el período NO se cerró ...", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End
        End If

        ' Disables both close-period buttons on the main screen only after all three steps
        ' succeed.
        PantallaPrincipal.btnCerrPerIVA1.Enabled = False
        PantallaPrincipal.btnCerrPerIVA2.Enabled = False

        CERRAR()
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Dim botonClick As String = e.Button.Caption
        ' Captions are matched as exact strings, so renaming a button's caption silently
        ' disconnects it.
        Select Case botonClick
            Case "(F12) Salir"
                CERRAR()
            Case "(F11) Cerrar Período"
                GUARDAR()
        End Select
    End Sub

End Class
