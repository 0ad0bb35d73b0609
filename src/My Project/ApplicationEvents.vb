Namespace My
    Partial Friend Class MyApplication
        ' An exception that escapes a screen's event handler shows the exception dialog, as .NET's
        ' Windows Forms does when no handler is set: Abort ends the program, the other choice goes
        ' on. Mono ends its message loop instead when no handler is set.
        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            e.ExitApplication = New ThreadExceptionDialog(e.Exception).ShowDialog() = DialogResult.Abort
        End Sub
    End Class
End Namespace
