' Hooks the application's unhandled-exception event with a handler that takes no action.
Namespace My
    Partial Friend Class MyApplication
        Private Sub MyApplication_UnhandledException(sender As Object, e As ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
        End Sub
    End Class
End Namespace
