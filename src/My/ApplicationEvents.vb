Namespace My

    Partial Friend Class MyApplication

        ' A project file named on the command line (as when a *.светофор2 file is opened with the
        ' program) is opened by main_Load.
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            If e.CommandLine.Count > 0 Then
                filename = e.CommandLine(0)
            End If
        End Sub
    End Class
End Namespace
