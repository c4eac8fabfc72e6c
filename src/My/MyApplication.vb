' Shows any unhandled exception's full text in a critical message box, then sets ExitApplication
' so the application shuts down.
Namespace My

    Partial Friend Class MyApplication

        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            MsgBox(e.Exception.ToString, MsgBoxStyle.Critical, "Unhandled Exception")
            e.ExitApplication = True
        End Sub

    End Class

End Namespace
