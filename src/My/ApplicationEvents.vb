Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' Reads the framework's registry before the main form is created. A card form's name as
        ''' the program's argument (e.g. formАнализПримеры) opens that card over the main form, on
        ''' the first record of its menu's Source, in edit mode with its pager.
        ''' </summary>
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            Core.INIT.Initialize()
            If e.CommandLine.Count > 0 Then
                Dim FormName As String = e.CommandLine(0)
                AddHandler Global.galdelix.FormMaster.Shown, Sub() Global.galdelix.Controls.MyEvents.OpenFormByTag(FormName, New Object() {New Global.galdelix.Controls.PageNavigator, "edit"})
            End If
        End Sub

    End Class
End Namespace
