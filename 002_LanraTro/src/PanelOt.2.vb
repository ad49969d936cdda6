Partial Public Class PanelOT
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub PanelOT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        CARGAR_CUSTOMIZACION()

    End Sub

    Private Sub btn01_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btn01.MouseDown

        ' Only right-clicks open customization; other mouse buttons are ignored here.
        If e.Button = Windows.Forms.MouseButtons.Right Then

            ' Tag must hold an integer-convertible value; non-numeric text throws
            ' InvalidCastException, and an unset Tag gives index 0.
            USR_VariablesGlobalesProyecto.IndiceItemPanelOt = CInt(btn01.Tag)

            CUSTOMIZAR(USR_VariablesGlobalesProyecto.IndiceItemPanelOt)

        End If

    End Sub

End Class
