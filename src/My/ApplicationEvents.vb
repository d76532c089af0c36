Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' The framework's handler for what an event handler leaves uncaught: the exception is logged
        ''' and shown, and the program goes on.
        ''' </summary>
        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            Logger.WriteException(e.Exception)
            MsgBox(e.Exception.Message, MsgBoxStyle.Critical)
            e.ExitApplication = False
        End Sub

    End Class

End Namespace
