''' <summary>
''' Non-inheritable window whose OK button click only closes it, with no other action.
''' </summary>
Public NotInheritable Class DatosCBU

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

End Class
