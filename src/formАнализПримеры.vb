' Form whose load step hides the tab page keyed "ГруппаПроводок" by removing it from the tab
' control.
Option Explicit On
Public Class formАнализПримеры
    Inherits Controls.FormDefault


    Public Function ButtonClick(sender As Object, e As System.EventArgs) As Boolean
        Dim b As Boolean = False

        If sender.name = "ButOK" Then


        End If

        Return b
    End Function

  
    Private Sub formАнализПримеры_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' If no page has this key, RemoveByKey does nothing, so loading does not fail.
        groupTabs.TabPages.RemoveByKey("ГруппаПроводок")
    End Sub

End Class
