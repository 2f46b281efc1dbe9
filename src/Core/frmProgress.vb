Namespace Core

    ''' <summary>
    ''' A small window shown while a long job runs.
    ''' </summary>
    Public Class frmProgress
        Inherits Form

        ''' <summary>
        ''' ControlBox False leaves no close button, so only code can close the window. The Marquee
        ''' bar animates without any progress values being set.
        ''' </summary>
        Public Sub New()
            Text = "Подождите"
            FormBorderStyle = FormBorderStyle.FixedDialog
            StartPosition = FormStartPosition.CenterScreen
            ControlBox = False
            ShowInTaskbar = False
            ClientSize = New Size(360, 80)
            Dim Label1 As New Label With {.Text = "Идет подготовка файла, подождите...", .Dock = DockStyle.Top, .Height = 36, .TextAlign = ContentAlignment.MiddleCenter}
            Dim ProgressBar1 As New ProgressBar With {.Style = ProgressBarStyle.Marquee, .Dock = DockStyle.Bottom}
            Controls.Add(ProgressBar1)
            Controls.Add(Label1)
        End Sub

        ''' <summary>
        ''' Refresh paints the window at once, so it shows even if the caller then blocks the UI
        ''' thread. Called through a Form reference, Form.Show runs instead and this step is
        ''' skipped.
        ''' </summary>
        Public Shadows Sub Show()
            MyBase.Show()
            Refresh()
        End Sub

    End Class

End Namespace
