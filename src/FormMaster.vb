' Runs period maintenance on the posting table [АНАЛИЗ проводки] and the balance table [АНАЛИЗ
' сальдо], and opens related dialogs, reports and the balance workbook. Load fills two status
' lists from one configured query, picks default statuses and sets the Date1–Date2 period to last
' calendar year. The update and delete buttons build SQL whose WHERE clause ends with a period
' filter. GetFilterDates and GetFilterСальдо build that filter from Date1 and Date2 at click time,
' so the date pickers are the state shared by every period action.
Imports galdelix.Core
Imports galdelix.Controls
Public Class FormMaster
    Private Sub FormMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' One query feeds both lists, so the source status (first list) and target status (second
        ' list) offer the same keys.
        Dim SQL As String = galdelix.Core.INIT.ViewInfo("Combobox_ALL_idСтатусДокумента").SQL
        Fill.Combobox(idСтатусДокумента, SQL, INIT.CurrentMenu.ConnectionID)
        Fill.Combobox(idСтатусДокумента2, SQL, INIT.CurrentMenu.ConnectionID)

        ' Defaults for ButИзменитьЗаписи, which moves postings from the first status to the
        ' second.
        idСтатусДокумента.SelectedValue = 1
        idСтатусДокумента2.SelectedValue = 3

        ' Reuses the button's period setup; the handler ignores sender and e, so Nothing is
        ' accepted.
        ButPrevYear_Click(Nothing, Nothing)


        Dim ThisYear As Int32 = DateAndTime.Now.Year
        ' Counts down from the current year to ten years back, giving 11 entries, newest first.
        For i As Int32 = ThisYear To Date.Now.Year - 10 Step -1
            MyYear.Items.Add(i)
        Next

        ' Text is set as well because the items are plain integers with no value member, and
        ' OpenBalance reads MyYear.Text.
        MyYear.Text = DateAndTime.Now.Year - 1
        MyYear.SelectedValue = DateAndTime.Now.Year - 1

    End Sub

    Private Sub ButИмпортИзExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButИмпортИзExcel.Click
        Dim frm As New formИмпортИзExcel
        frm.IsCallerFormMaster = True
        frm.ShowDialog()
    End Sub

    Private Sub ButПроверитьОперации_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButПроверитьОперации.Click
        Dim frm As New formАнализПроводки()
        ' Finds one posting with account '0' on either side. Only when one exists is the analysis
        ' form opened, positioned on that posting and in edit mode.
        Dim dr As DataRow = INIT.Dlookup("АНАЛИЗ проводки", "(СчетДебет='0') or (СчетКредит='0')")
        If Not (dr Is Nothing) Then
            Dim idПроводка As Int32 = dr("idПроводка")
            Dim PN As New Controls.PageNavigator
            PN.Parameters.CurrentPosition("idПроводка") = idПроводка
            ' The same {navigator, "edit"} pair is passed through Tag here and through
            ' OpenFormByTag in ButРеквизиты.
            frm.Tag = New Object() {PN, "edit"}
            frm.ShowDialog()
        Else
            MsgBox("Проводок с нулевыми счетами по дебету и кредиту не найдено!", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub ButВыполнитьРасчеты_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButВыполнитьРасчеты.Click
        Dim frm As New FormРасчеты()
        frm.ShowDialog()
    End Sub

    Private Sub ButОткрытьБаланс_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButОткрытьБаланс.Click
        MsExcelBalance.OpenBalance(MyYear.Text)
    End Sub

    Private Sub ButОткрытьОтчеты_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButОткрытьОтчеты.Click
        Dim frm As New formReportsBalance()
        frm.SetFormReport(formReportsBalance.ReportGroup.Catalog)
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' On a conversion error it shows the message and returns an empty string. Any non-empty
    ''' FieldName switches the column; no caller in this file passes one.
    ''' </summary>
    Private Function GetFilterDates(Optional ByVal FieldName As String = "") As String
        Try
            ' The day of [Дата] as the number yyyymmdd lies between those of Date1 and Date2, so
            ' 15 Mar to 10 Apr, or a period over a year end, takes every day between them.
            Dim Filtr = " (year([Дата])*10000+month([Дата])*100+day([Дата]) BETWEEN " & Format(CDate(Date1.Value), "yyyyMMdd") & " AND " & Format(CDate(Date2.Value), "yyyyMMdd") & ") "
            If FieldName <> "" Then
                ' Replace changes every occurrence, so the year, month and day parts all read
                ' дата_докум.
                Filtr = Filtr.Replace("Дата", "дата_докум")
            End If
            Return Filtr
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Return ""
        End Try
    End Function

    Private Sub ButPrevYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButPrevYear.Click
        ' DateSerial gives the first and last day of the previous year.
        Date1.Value = DateSerial(DateAndTime.Now.Year - 1, 1, 1)
        Date2.Value = DateSerial(DateAndTime.Now.Year - 1, 12, 31)
    End Sub

    Private Sub ButШаблон_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim FileName As String = App.FileName(App.FolderType.Шаблоны, "Баланс и результаты.xls")
        ' Opens the template workbook with whatever program the system associates with .xls files.
        Process.Start(FileName)
    End Sub

    Private Sub ButРеквизиты_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButРеквизиты.Click
        Dim idФирма As String
        idФирма = INIT.Dlookup("idФирма", "ФИРМЫ список", "Номер=1")
        ' An empty lookup result is treated as no firm with Номер=1, and nothing is opened.
        If idФирма = "" Then MsgBox("Компания с номером 1 не найдена в базе данных", MsgBoxStyle.Critical) : Exit Sub
        Dim PN As New Controls.PageNavigator
        PN.Parameters.CurrentPosition("idФирма") = idФирма
        MyEvents.OpenFormByTag("formКомпании", New Object() {PN, "edit"})
    End Sub

    Private Sub ButИзменитьЗаписи_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButИзменитьЗаписи.Click
        ' Or evaluates both sides, so an empty selection in either list stops the update.
        If idСтатусДокумента.SelectedValue Is Nothing Or idСтатусДокумента2.SelectedValue Is Nothing Then
            MsgBox("Укажите статусы двух документов!", MsgBoxStyle.Critical) : Exit Sub
        End If
        If MsgBox("Изменить финансовые операции со статусом: " & idСтатусДокумента.Text & " на " & idСтатусДокумента2.Text, MsgBoxStyle.Information + MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            ' Both status keys are concatenated unquoted as numbers. The period filter is
            ' appended, so only rows inside Date1–Date2 that carry the source status change.
            Dim SQL As String = "UPDATE [АНАЛИЗ проводки] SET idСтатусДокумента = " & idСтатусДокумента2.SelectedValue & " WHERE  (idСтатусДокумента = " & idСтатусДокумента.SelectedValue & ")"
            INIT.ExecuteNonQuery(INIT.CurrentMenu.ConnectionID, SQL & " AND " & GetFilterDates())
            MsgBox("Команда выполнена успешно!", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub ButDeleteRecords_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButDeleteRecords.Click
        Try
            If MsgBox("Удалить финансовые операции со статусом: " & idСтатусДокумента.Text, MsgBoxStyle.Information + MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                ' Removes only rows with the first list's status inside the period. Errors from
                ' the call are shown by the Catch block.
                INIT.ExecuteNonQuery(INIT.CurrentMenu.ConnectionID, "DELETE * FROM [АНАЛИЗ проводки] WHERE idСтатусДокумента=" & idСтатусДокумента.SelectedValue & " AND " & GetFilterDates)
                MsgBox("Команда выполнена успешно!", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub ButDeleteRecordsALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButDeleteRecordsALL.Click
        Try
            If MsgBox("Удалить финансовые операции за период!", MsgBoxStyle.Information + MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                ' Postings are cut by day, but balances are cut by whole month. For example, a
                ' period of 15 Mar to 10 Apr removes only those days' postings but all balance
                ' rows for March and April.
                INIT.ExecuteNonQuery(INIT.CurrentMenu.ConnectionID, "DELETE * FROM [АНАЛИЗ проводки] WHERE " & GetFilterDates)
                INIT.ExecuteNonQuery(INIT.CurrentMenu.ConnectionID, "DELETE * FROM [АНАЛИЗ сальдо] WHERE " & GetFilterСальдо)
                MsgBox("Команда выполнена успешно!", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    Private Function GetFilterСальдо() As String
        Try
            ' Сальдо rows carry only Год and Месяц, so days are ignored and the months from Date1's
            ' to Date2's, as the number yyyymm, are matched, also over a year end.
            Return " ([Год]*100+[Месяц] BETWEEN " & Format(CDate(Date1.Value), "yyyyMM") & " AND " & Format(CDate(Date2.Value), "yyyyMM") & ")"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Return ""
        End Try
    End Function


End Class
