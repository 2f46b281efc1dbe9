Imports galdelix

''' <summary>
''' The catalogue's reports in formReportsBalance, shown and exported.
''' </summary>
Public Class ReportTests
    Implements IDisposable

    Private ReadOnly frm As New formReportsBalance()

    Public Sub New()
        FreshData()
        Call New Balans().СозданиеСальдоПоСчетам()
        frm.SetFormReport(formReportsBalance.ReportGroup.Catalog)
        frm.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        frm.Close()
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' The viewer's lines: a report row has its first cell, a subreport row starts one cell later.
    ''' </summary>
    Private Function Shown() As List(Of String())
        Dim grid As DataGridView = Find(Of Control)(frm, "ReportViewer1").Controls.OfType(Of DataGridView).Single()
        Return grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)).ToArray()).ToList()
    End Function

    ''' <summary>
    ''' Shows the balance report and checks its rows against the data now: each row's subreport (its
    ''' header, then its rows) gets the rows of its own year, section and line, here that one row.
    ''' </summary>
    Private Sub ShowsTheBalanceWithItsSubreports()
        frm.OpenReport(1)
        Dim lines = Shown()
        Dim count As Integer = CInt(Scalar("SELECT count(*) FROM [Отчет_БалансQry]"))
        Assert.Equal(count, lines.Where(Function(l) l(0) <> "").Count())
        Assert.Equal(3 * count, lines.Count)
        For i As Integer = 0 To lines.Count - 3 Step 3
            Assert.Equal(lines(i).Take(4), lines(i + 2).Skip(1).Take(4))
        Next
    End Sub

    <Fact>
    Public Sub CatalogReportShowsRowsWithTheirSubreportAndExports()
        Dim list = Find(Of ComboBox)(frm, "ComboBoxChooseReport")
        Assert.Equal("Бухгалтерский баланс", list.GetItemText(list.Items.Cast(Of Object).Single()))
        ShowsTheBalanceWithItsSubreports()
        ' Opened again after the balances changed and a year was added, the subreports follow.
        Query("UPDATE [АНАЛИЗ сальдо] SET исхДебет = исхДебет + 1000 WHERE Субсчет = '51.1'")
        Query("INSERT INTO [АНАЛИЗ сальдо] (Год, Месяц, Субсчет, вхДебет, вхКредит, _Дебет, _Кредит, исхДебет, исхКредит) VALUES (?, 1, '51.1', 0, 0, 0, 0, 1000, 0)", Now.Year + 1)
        ShowsTheBalanceWithItsSubreports()
        For Each button In {"Button1", "ButWord", "ButExcel"}
            Answering(DialogResult.OK, Sub() Find(Of Button)(frm, button).PerformClick())
        Next
        Dim temp As String = IO.Path.GetTempPath()
        Assert.Equal("%PDF", Text.Encoding.ASCII.GetString(IO.File.ReadAllBytes(IO.Path.Combine(temp, "Report.pdf")), 0, 4))
        Assert.Equal("{\rtf", Text.Encoding.ASCII.GetString(IO.File.ReadAllBytes(IO.Path.Combine(temp, "Report.Doc")), 0, 5))
        Assert.Equal({&HD0, &HCF, &H11, &HE0}, IO.File.ReadAllBytes(IO.Path.Combine(temp, "Report.xls")).Take(4).Select(Function(b) CInt(b)).ToArray())
    End Sub

    <Fact>
    Public Sub QueryByTableNameShowsItsRowsAndAFailingQueryShowsNone()
        Dim report As formReportsBalance.ReportData = frm.ReportsList(1)
        report.ReportQuery = "Отчет_БалансQry"
        frm.OpenReport(1)
        Assert.Equal(CLng(Scalar("SELECT count(*) FROM [Отчет_БалансQry]")), CLng(Shown().Where(Function(l) l(0) <> "").Count()))
        report.ReportQuery = "SELECT * FROM [Нет такого запроса]"
        frm.OpenReport(1)
        Assert.Empty(Shown())
    End Sub

End Class
