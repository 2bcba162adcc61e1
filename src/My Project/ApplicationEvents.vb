Namespace My
    ' Started with the argument "debug", the window logs the errors it catches (write_error).
    Partial Friend Class MyApplication
        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            UI.debug_mode = e.CommandLine.Contains("debug")
        End Sub
    End Class
End Namespace
