Namespace My

    Partial Friend Class MyApplication

        ' Mono ends the program on an exception that a form's event leaves unhandled; show it and
        ' go on instead, as Windows Forms does by default.
        Private Sub MyApplication_UnhandledException(sender As Object, e As ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            MessageBox.Show(e.Exception.Message)
            e.ExitApplication = False
        End Sub

    End Class

End Namespace
