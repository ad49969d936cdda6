''' <summary>
''' Turns several buttons on the form into four-step counters that move forward on each click. Every
''' Click handler passes its sender to CAMBIAR_ESTADO. That routine reads the button's caption as
''' the current state and writes the next caption with matching colours, so the caption is the only
''' state kept. The cycle runs 0, 1, 2, 3 and then wraps back to 0.
''' </summary>
Public Class EsquemaSegmento

    Private Sub btnF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnF.Click
        Call CAMBIAR_ESTADO(sender)
    End Sub
    ''' <summary>
    ''' Advances the button by one state by matching its current caption. A caption other than "0"
    ''' to "3" matches no case and leaves the button unchanged, so captions must start at one of
    ''' these values.
    ''' </summary>
    Private Sub CAMBIAR_ESTADO(ByVal btn As DevExpress.XtraEditors.SimpleButton)
        With btn
            Select Case btn.Text
                Case "0"
                    .Text = "1"
                    .Appearance.BackColor = Color.Yellow
                    .ForeColor = Color.Black
                Case "1"
                    .Text = "2"
                    .Appearance.BackColor = Color.Orange
                    .ForeColor = Color.Black
                Case "2"
                    .Text = "3"
                    ' In the darkest state the text turns white so the digit stays readable on the
                    ' dark red.
                    .Appearance.BackColor = Color.DarkRed
                    .ForeColor = Color.White
                Case "3"
                    .Text = "0"
                    ' Nothing sets the background to an empty colour, so the button returns to its
                    ' default look. For example, clicks starting from "2" give "3" and then "0".
                    .Appearance.BackColor = Nothing
                    .ForeColor = Color.Black
            End Select
        End With
    End Sub

    ''' <summary>
    ''' The clicked control is passed straight through and converted to a SimpleButton for the call.
    ''' </summary>
    Private Sub btnFD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFD.Click
        Call CAMBIAR_ESTADO(sender)
    End Sub

    Private Sub btnID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnID.Click
        Call CAMBIAR_ESTADO(sender)
    End Sub

    Private Sub btnD_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Call CAMBIAR_ESTADO(sender)
    End Sub

    Private Sub btnDTR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDTR.Click
        Call CAMBIAR_ESTADO(sender)
    End Sub

    Private Sub btnTRD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTRD.Click
        Call CAMBIAR_ESTADO(sender)
    End Sub

    Private Sub btnTR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTR.Click
        Call CAMBIAR_ESTADO(sender)
    End Sub

    Private Sub btnTRI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTRI.Click
        Call CAMBIAR_ESTADO(sender)
    End Sub

    Private Sub btnITR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnITR.Click
        Call CAMBIAR_ESTADO(sender)
    End Sub

    Private Sub btnI_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Call CAMBIAR_ESTADO(sender)
    End Sub

    Private Sub btnIS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIS.Click
        Call CAMBIAR_ESTADO(sender)
    End Sub

    Private Sub btnFI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFI.Click
        Call CAMBIAR_ESTADO(sender)
    End Sub

    ''' <summary>
    ''' All handlers share one state cycle, so another button needs only a handler like this one.
    ''' </summary>
    Private Sub btnTE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTE.Click
        Call CAMBIAR_ESTADO(sender)
    End Sub
End Class
