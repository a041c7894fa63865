'---------------------------------------------------------------------------------------
'--- Command line: "/f" sets ProgramDefaults (shows the factory button, frmMain.LoadAndFileMenu.vb)
'---------------------------------------------------------------------------------------
Namespace My

    Partial Friend Class MyApplication

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            ' The whole argument must equal "/f" exactly, so "/F" or "/fx" leave ProgramDefaults
            ' False.
            ProgramDefaults = e.CommandLine.Contains("/f")
        End Sub

    End Class

End Namespace
