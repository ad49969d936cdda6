Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' An exception that no handler of the program takes: on Windows the framework shows it in
        ''' its error dialog and the program goes on; under Mono it would end the program. It is
        ''' shown the same way here.
        ''' </summary>
        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            e.ExitApplication = False
            Using Dialogo As New ThreadExceptionDialog(e.Exception)
                Dialogo.ShowDialog()
            End Using
        End Sub
    End Class
End Namespace
