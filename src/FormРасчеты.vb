''' <summary>
''' A dialog that runs up to three calculation steps of a Balans object on a background worker and
''' then reports their combined text. On load it fills Date1 and Date2 from Core.INIT.DMin and DMax
''' over the Дата field of "АНАЛИЗ проводки", and lists the years from the current one down to
''' Date1's year. OK locks the inputs, shows the busy picture and starts the worker. DoWork appends
''' each checked step's result to MsgJOB, and RunWorkerCompleted shows it. MsgJOB is shared between
''' the UI thread and the worker, and OK clears it before each start.
''' </summary>
Public Class FormРасчеты


    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click

        PictureBox1.Visible = True
        ' Refresh paints the busy picture at once, before the rest of the handler runs.
        PictureBox1.Refresh()

        ' The worker reads the dates and check boxes from its own thread, so the inputs stay
        ' locked until the form closes.
        OK.Enabled = False
        Cancel.Enabled = False
        GroupBoxРасчеты.Enabled = False
        GroupBoxДата.Enabled = False
        ListBoxГод.Enabled = False

        Me.Refresh()

        MsgJOB = ""

        BackgroundWorker1.RunWorkerAsync()
        Exit Sub

    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Me.Close()
    End Sub

    Private MsgJOB As String = ""

    Private Sub FormРасчеты_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load


        ' This must run before FirstYear is read, because it sets Date1. The arguments are Nothing
        ' because the handler does not use them.
        ButPrevYear_Click(Nothing, Nothing)

        Dim FirstYear As Integer = CDate(Date1.Value).Year
        Dim CurrentYear As Integer = Now.Year

        ' For example, if Date1 falls in 2019 and it is now 2024, the list reads 2024, 2023, down
        ' to 2019, newest first.
        For I As Integer = CurrentYear To FirstYear Step -1
            ListBoxГод.Items.Add(I)
        Next

    End Sub


    Private Sub ButPrevYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButPrevYear.Click
        Dim D1 As String
        Dim D2 As String
        D1 = Core.INIT.DMin("Дата", "АНАЛИЗ проводки", Core.INIT.LoginConnectionID)
        D2 = Core.INIT.DMax("Дата", "АНАЛИЗ проводки", Core.INIT.LoginConnectionID)
        Date1.Value = D1
        Date2.Value = D2
    End Sub

    Private Sub ButYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButYear.Click
        Date2.Value = DateSerial(Now.Year, 12, 31)
    End Sub

    Private Sub ListBoxГод_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxГод.SelectedValueChanged
        Dim YearFrom As Integer = 0
        Dim YearTo As Integer = 0
        If ListBoxГод.SelectedItem IsNot Nothing Then
            YearFrom = CInt(ListBoxГод.SelectedItems(0))
            YearTo = CInt(ListBoxГод.SelectedItems(ListBoxГод.SelectedItems.Count - 1))
            ' Only the first selected year is used, and Date1 stays as it is. Selecting 2022 sets
            ' Date2 to 31 December 2022.
            Date2.Value = DateSerial(YearFrom, 12, 31)
        End If
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim D1 As Date
        Dim D2 As Date
        Dim Итоги As Balans
        D1 = CDate(Me.Date1.Text)
        D2 = CDate(Me.Date2.Text)
        Итоги = New Balans

        ' The steps run in this fixed order. An exception in one step skips the later steps and
        ' comes back as e.Error in RunWorkerCompleted.
        If CheckBoxДобавлениеГруппПроводок.Checked = True Then
            MsgJOB = MsgJOB + Итоги.СозданиеГруппыПроводок()
        End If
        If CheckBoxЗакрытиеПериода.Checked = True Then
            MsgJOB = MsgJOB + Итоги.РеформацияБаланса()
        End If
        If CheckBoxРасчетСальдо.Checked = True Then
            MsgJOB = MsgJOB + Итоги.СозданиеСальдоПоСчетам()
        End If
    End Sub

    ''' <summary>
    ''' Shows the collected text, with the error that stopped the run if one did, and closes the
    ''' dialog, so it serves one run.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted

        PictureBox1.Visible = False
        If e.Error Is Nothing Then
            MsgBox(MsgJOB, MsgBoxStyle.Information, "Расчет итогов")
        Else
            MsgBox(MsgJOB & "Ошибка: " & e.Error.Message, MsgBoxStyle.Critical, "Расчет итогов")
        End If
        Me.Close()

    End Sub

End Class
