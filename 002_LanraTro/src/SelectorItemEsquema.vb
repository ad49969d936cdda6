''' <summary>
''' Lets the user pick an item type by setting the shared value
''' USR_VariablesGlobalesProyecto.SeleccionItemEsquema to a one-letter code and then closing: btnC,
''' btnR and btnT store "C", "R" and "T", btnNinguno stores "X", and btnCancelar stores "?". On
''' load, it shows the part description copied from EsquemaCalbeDor's label. Closing the form any
''' other way leaves the shared value unchanged.
''' </summary>
Public Class SelectorItemEsquema
    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        USR_VariablesGlobalesProyecto.SeleccionItemEsquema = "?"
        Me.Close()
    End Sub
    Private Sub btnC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnC.Click
        USR_VariablesGlobalesProyecto.SeleccionItemEsquema = "C"
        Me.Close()
    End Sub

    Private Sub btnR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnR.Click
        USR_VariablesGlobalesProyecto.SeleccionItemEsquema = "R"
        Me.Close()
    End Sub

    Private Sub btnT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnT.Click
        USR_VariablesGlobalesProyecto.SeleccionItemEsquema = "T"
        Me.Close()
    End Sub

    Private Sub SelectorItemEsquema_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The description is copied from the label on EsquemaCalbeDor, so that label must be
        ' filled before this form loads.
        lblDescripcionParte.Text = EsquemaCalbeDor.lblDescripcionParte.Text
    End Sub

    Private Sub btnNinguno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNinguno.Click
        USR_VariablesGlobalesProyecto.SeleccionItemEsquema = "X"
        Me.Close()
    End Sub
End Class
