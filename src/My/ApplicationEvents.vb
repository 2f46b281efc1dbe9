Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' Reads the framework's registry before the main form is created.
        ''' </summary>
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            Core.INIT.Initialize()
        End Sub

    End Class
End Namespace
