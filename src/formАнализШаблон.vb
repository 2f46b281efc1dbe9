' Sizes the form to nearly the full screen height, then on load fills the embedded sub-form from a
' table and seeds three default values.
Imports galdelix.tools
Imports galdelix.Reports
Public Class formАнализШаблон


    Public Sub New()

        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        With Me
            ' The height leaves 100 pixels of the primary screen's working area free, so a
            ' 1040-pixel working area gives a 940-pixel form.
            .Size = New System.Drawing.Size(1000, (Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height - 100))

        End With

    End Sub

    Private Sub formАнализШаблон_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        With FormАнализШаблонSub1

            .LoadTable("АНАЛИЗ баланс_формулы", "Код", "RecordID", "Субсчет", "-")

            ' The "Группа" key gets a value that differs from its own name.
            .DefaultValues("Строка") = "Строка"
            .DefaultValues("Группа") = "Раздел"
            .DefaultValues("Документ") = "Документ"
        End With
    End Sub

End Class
