' Runs CARGAR_CUSTOMIZACION once when the form loads, and sends a right mouse press on any of the
' 28 buttons btn01 to btn28 to CUSTOMIZAR with that button's index.
Partial Public Class PanelOT
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub PanelOT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        CARGAR_CUSTOMIZACION()

    End Sub

    Private Sub btn01_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btn01.MouseDown, btn02.MouseDown, btn03.MouseDown, btn04.MouseDown, btn05.MouseDown, btn06.MouseDown, btn07.MouseDown, _
        btn08.MouseDown, btn09.MouseDown, btn10.MouseDown, btn11.MouseDown, btn12.MouseDown, btn13.MouseDown, btn14.MouseDown, _
        btn15.MouseDown, btn16.MouseDown, btn17.MouseDown, btn18.MouseDown, btn19.MouseDown, btn20.MouseDown, btn21.MouseDown, _
        btn22.MouseDown, btn23.MouseDown, btn24.MouseDown, btn25.MouseDown, btn26.MouseDown, btn27.MouseDown, btn28.MouseDown

        ' Left and middle presses fall through and do nothing here.
        If e.Button = Windows.Forms.MouseButtons.Right Then

            ' Each button's Tag must convert to an integer. The index is stored in the shared
            ' global before CUSTOMIZAR runs, so other code can read which button was pressed.
            USR_VariablesGlobalesProyecto.IndiceItemPanelOt = CInt(CType(sender, Control).Tag)

            CUSTOMIZAR(USR_VariablesGlobalesProyecto.IndiceItemPanelOt)

        End If

    End Sub

End Class
