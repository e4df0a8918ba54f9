' Routes unhandled exceptions to the shared error reporter and tells the runtime not to close the
' application afterwards.
Namespace My

    Partial Friend Class MyApplication

        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            Global.Print_File_Manager.clsError.FormatErrorText(e.Exception, "")
            e.ExitApplication = False
        End Sub

    End Class

End Namespace
