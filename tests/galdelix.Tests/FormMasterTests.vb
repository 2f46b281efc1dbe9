Imports galdelix

''' <summary>
''' The start and the service tab, through FormMaster as the program opens it.
''' </summary>
Public Class FormMasterTests
    Implements IDisposable

    ''' <summary>
    ''' The form under test. The constructor builds a new one for each test on freshly made data,
    ''' and Dispose closes it.
    ''' </summary>
    Private ReadOnly frm As FormMaster
    ''' <summary>
    ''' Read from the clock when the object is built. The start test expects the default period to
    ''' run from 1 January to 31 December of this year.
    ''' </summary>
    Private ReadOnly LastYear As Integer = Now.Year - 1

    ''' <summary>
    ''' FreshData runs before FormMaster is constructed, so the form loads from the rebuilt
    ''' database. The form is shown before the tab index is set, and index 1 selects the second tab.
    ''' </summary>
    Public Sub New()
        FreshData()
        frm = New FormMaster()
        frm.Show()
        Find(Of TabControl)(frm, "TabControl1").SelectedIndex = 1
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        frm.Close()
        frm.Dispose()
    End Sub

    ' The service tab's period is narrowed to days that do not start or end a month.
    Private Const inPeriod As String = "(Дата>=? AND Дата<?)"
    ''' <summary>
    ''' These hold the period set by NarrowPeriod. CountOf binds them to the two placeholders of
    ''' inPeriod, so NarrowPeriod must run before any count that uses inPeriod.
    ''' </summary>
    Private First, Last As Date

    ''' <summary>
    ''' Sets both the fields and the form's two pickers, so the test's counts and the form's action
    ''' cover the same days.
    ''' </summary>
    Private Sub NarrowPeriod(ByVal FirstDay As Date, ByVal LastDay As Date)
        First = FirstDay
        Last = LastDay
        Find(Of DateTimePicker)(frm, "Date1").Value = First
        Find(Of DateTimePicker)(frm, "Date2").Value = Last
    End Sub

    ''' <summary>
    ''' When the condition contains a placeholder, it binds First as the start and the day after
    ''' Last as the upper bound. For example, 20 Oct to 5 Dec gives Дата&gt;='…-10-20' AND
    ''' Дата&lt;'…-12-06', so a date on 5 Dec is still counted. A condition without placeholders
    ''' gets no values.
    ''' </summary>
    Private Function CountOf(ByVal Where As String) As Long
        Dim Values() As Object = If(Where.Contains("?"), New Object() {First.ToString("yyyy-MM-dd"), Last.AddDays(1).ToString("yyyy-MM-dd")}, New Object() {})
        Return CLng(Scalar("SELECT count(*) FROM [АНАЛИЗ проводки] WHERE " & Where, Values))
    End Function

    ''' <summary>
    ''' Presses the named button while Answering replies to every message box that opens with the
    ''' given answer.
    ''' </summary>
    Private Sub Click(ByVal Name As String, ByVal Answer As DialogResult)
        Answering(Answer, Sub() Find(Of Button)(frm, Name).PerformClick())
    End Sub

    <Fact>
    Public Sub StartFillsStatusListsYearsAndPreviousYearPeriod()
        Dim status1 = Find(Of ComboBox)(frm, "idСтатусДокумента")
        Dim status2 = Find(Of ComboBox)(frm, "idСтатусДокумента2")
        Assert.Equal(CLng(Scalar("SELECT count(*) FROM [АНАЛИЗ статусы]")), CLng(status1.Items.Count))
        Assert.Equal(status1.Items.Count, status2.Items.Count)
        Assert.Equal(1, CInt(status1.SelectedValue))
        Assert.Equal(3, CInt(status2.SelectedValue))
        Assert.Equal(New Date(LastYear, 1, 1), Find(Of DateTimePicker)(frm, "Date1").Value.Date)
        Assert.Equal(New Date(LastYear, 12, 31), Find(Of DateTimePicker)(frm, "Date2").Value.Date)
        Dim years = Find(Of ComboBox)(frm, "MyYear")
        Assert.Equal(11, years.Items.Count)
        Assert.Equal(CStr(LastYear), years.Text)
    End Sub

    <Fact>
    Public Sub ReplaceStatusChangesOnlyThatStatusInsideThePeriod()
        ' The counts are taken before any click. The assertion requires status-1 rows both inside
        ' and outside the period, so the later equalities cannot hold merely because nothing was
        ' there.
        NarrowPeriod(New Date(LastYear, 10, 20), New Date(LastYear, 12, 5))
        Dim from1 As Long = CountOf("idСтатусДокумента=1 AND " & inPeriod)
        Dim to3 As Long = CountOf("idСтатусДокумента=3 AND " & inPeriod)
        Dim outside1 As Long = CountOf("idСтатусДокумента=1 AND NOT " & inPeriod)
        Assert.True(from1 > 0 AndAlso outside1 > 0)

        Click("ButИзменитьЗаписи", DialogResult.Cancel)
        Assert.Equal(from1, CountOf("idСтатусДокумента=1 AND " & inPeriod))

        ' After OK, every status-1 row in the period must become status 3: the status-3 count
        ' grows by exactly from1, and the status-1 rows outside the period are left unchanged.
        Click("ButИзменитьЗаписи", DialogResult.OK)
        Assert.Equal(0, CountOf("idСтатусДокумента=1 AND " & inPeriod))
        Assert.Equal(from1 + to3, CountOf("idСтатусДокумента=3 AND " & inPeriod))
        Assert.Equal(outside1, CountOf("idСтатусДокумента=1 AND NOT " & inPeriod))
    End Sub

    <Fact>
    Public Sub DeleteByStatusRemovesOnlyThatStatusInsideThePeriod()
        NarrowPeriod(New Date(LastYear, 10, 20), New Date(LastYear, 12, 5))
        ' Counts every row except status-1 rows in the period. After the deletion, the whole table
        ' must hold exactly this many rows.
        Dim others As Long = CountOf("NOT (idСтатусДокумента=1 AND " & inPeriod & ")")
        Click("ButDeleteRecords", DialogResult.OK)
        Assert.Equal(0, CountOf("idСтатусДокумента=1 AND " & inPeriod))
        Assert.Equal(others, CountOf("1=1"))
    End Sub

    <Fact>
    Public Sub DeleteForPeriodOverAYearEndRemovesPostingsAndBalancesOfThePeriodOnly()
        ' The period runs from 20 Nov two years back to 5 Feb of last year, so it spans a year
        ' end.
        NarrowPeriod(New Date(LastYear - 1, 11, 20), New Date(LastYear, 2, 5))
        Dim others As Long = CountOf("NOT " & inPeriod)
        Assert.True(CountOf(inPeriod) > 0)
        ' Adds balance rows for October and November of the earlier year, and for February and
        ' March of the later one. Only the months the period touches, November and February, are
        ' expected to go.
        Query("INSERT INTO [АНАЛИЗ сальдо] (Год, Месяц, Субсчет) VALUES (?, 10, '51.1'), (?, 11, '51.1'), (?, 2, '51.1'), (?, 3, '51.1')", LastYear - 1, LastYear - 1, LastYear, LastYear)
        Click("ButDeleteRecordsALL", DialogResult.OK)
        Assert.Equal(0, CountOf(inPeriod))
        Assert.Equal(others, CountOf("1=1"))
        ' Each remaining balance row becomes "year-month", in order. The assertion requires that
        ' exactly the October and March rows are left in the whole table.
        Dim left = Query("SELECT Год, Месяц FROM [АНАЛИЗ сальдо] ORDER BY Год, Месяц").Rows.Cast(Of DataRow).Select(Function(r) r("Год") & "-" & r("Месяц"))
        Assert.Equal({LastYear - 1 & "-10", LastYear & "-3"}, left)
    End Sub

End Class
