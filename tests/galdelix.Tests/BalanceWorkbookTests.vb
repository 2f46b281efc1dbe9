Imports galdelix
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel

''' <summary>
''' MsExcelBalance.OpenBalance fills the template with the year's balance and results.
''' </summary>
Public Class BalanceWorkbookTests

    ''' <summary>
    ''' The template is found by its path under Folder; the missing-template test moves this very
    ''' file aside and back, so every test reads the same path.
    ''' </summary>
    Private ReadOnly Template As String = IO.Path.Combine(Folder, "Шаблоны", "Баланс и результаты.xls")
    ''' <summary>
    ''' Every year used by the tests derives from the clock: LastYear is the year before the current
    ''' one, and the output file name and the SQL filters both take it.
    ''' </summary>
    Private ReadOnly LastYear As Integer = Now.Year - 1

    ''' <summary>
    ''' Every test starts from data on which the three Balans steps have run in this order:
    ''' СозданиеГруппыПроводок, then РеформацияБаланса, then СозданиеСальдоПоСчетам. Only the first
    ''' one is run under Answering.
    ''' </summary>
    Public Sub New()
        FreshData()
        Answering(DialogResult.OK, Sub() Call New Balans().СозданиеГруппыПроводок())
        Call New Balans().РеформацияБаланса()
        Call New Balans().СозданиеСальдоПоСчетам()
    End Sub

    ''' <summary>
    ''' The rows of a workbook's sheet, each with its cell texts (a formula's value) joined by "|".
    ''' </summary>
    Private Function Sheet(ByVal File As String, ByVal Index As Integer) As List(Of String)
        ' The file is opened read-only and the whole workbook is read in the HSSFWorkbook
        ' constructor, so the stream can be closed by Using as soon as the rows are collected.
        Using stream As New IO.FileStream(File, IO.FileMode.Open, IO.FileAccess.Read)
            Dim sh As ISheet = New HSSFWorkbook(stream).GetSheetAt(Index)
            Dim result As New List(Of String)
            ' LastRowNum is the zero-based index of the last row, so the bound is inclusive. Rows
            ' that were never created come back as Nothing and are skipped, so list positions are
            ' not sheet row numbers, and rows are therefore found by code.
            For r As Integer = 0 To sh.LastRowNum
                Dim row As IRow = sh.GetRow(r)
                If row Is Nothing Then Continue For
                ' Numeric and formula cells give their number as text, a formula giving its cached
                ' result, so 1234.0 becomes "1234". Other cells give ToString. Cells holds only
                ' the cells a row has, so a missing cell leaves no field between the bars.
                result.Add(String.Join("|", row.Cells.Select(Function(c) If(c.CellType = CellType.Numeric OrElse c.CellType = CellType.Formula, c.NumericCellValue.ToString(), c.ToString()))))
            Next
            Return result
        End Using
    End Function

    ''' <summary>
    ''' The row of a sheet whose code column (the third) holds the code.
    ''' </summary>
    Private Function Line(ByVal Rows As List(Of String), ByVal Code As Integer) As String()
        ' This finds the first row whose third field is the code's text. A row "…|…|1600|5"
        ' matches code 1600, with field 3 being "5". First throws when no row matches, which fails
        ' the test.
        Return Rows.Select(Function(r) r.Split("|"c)).First(Function(c) c.Length > 2 AndAlso c(2) = CStr(Code))
    End Function

    <Fact>
    Public Sub BalanceWritesTheYearsLinesTotalsResultsAndDetails()
        ' The template's bytes are kept so the test can show that OpenBalance writes a separate
        ' file and leaves the template unchanged.
        Dim before As Byte() = IO.File.ReadAllBytes(Template)
        MsExcelBalance.OpenBalance(LastYear)
        Assert.Equal(before, IO.File.ReadAllBytes(Template))
        ' The output name is the template's name with "_" and the year appended before ".xls".
        Dim made As String = IO.Path.Combine(Folder, "Шаблоны", "Баланс и результаты_" & LastYear & ".xls")
        Dim balance = Sheet(made, 0)
        Dim results = Sheet(made, 1)
        ' A zero sum must show "-". Any other sum is shown in thousands, rounded by
        ' Convert.ToInt64, which rounds halves to even, so 1500 gives "2" and 2500 gives "2".
        For Each r As DataRow In Query("SELECT ДокСтрока, ДокСумма FROM [Отчет_БалансQry] WHERE Год=?", LastYear).Rows
            Assert.Equal(If(CDbl(r(1)) = 0, "-", CStr(Convert.ToInt64(CDbl(r(1)) / 1000))), Line(balance, CInt(r(0)))(3))
        Next
        Dim assets As Double = CDbl(Scalar("SELECT total(ДокСумма) FROM [Отчет_БалансQry] WHERE Год=? AND ДокРаздел='Актив'", LastYear))
        Assert.Equal(CStr(CLng(assets / 1000)), Line(balance, 1600)(3))
        Assert.Equal("-", Line(balance, 1110)(3))
        Dim profit As Double = CDbl(Scalar("SELECT total(ДокСумма) FROM [Отчет_оФинансовыхРезультатахQry] WHERE Год=?", LastYear))
        Dim loss As Double = CDbl(Scalar("SELECT total(ДокСумма) FROM [Отчет_оФинансовыхРезультатахQry] WHERE Год=?", LastYear - 1))
        Assert.True(profit > 0 AndAlso loss < 0)
        Assert.Equal({"", CStr(CLng(profit / 1000)), "", "(", CStr(CLng(-loss / 1000)), ")"}, Line(results, 2400).Skip(3).Take(6).ToArray())
        ' Fields 3 and 6 are the two year columns. Val reads "-" and "(" as 0, so dashes count as
        ' zero in the sums below.
        For Each c As Integer In {3, 6}
            Dim Shown = Function(Rows As List(Of String), Code As Integer) Val(Line(Rows, Code)(c))
            For Each t As Integer In {1100, 1200, 1300, 1400, 1500}
                Assert.Equal(balance.Select(Function(r) r.Split("|"c)).Where(Function(r) r.Length > 6 AndAlso Val(r(2)) > t AndAlso Val(r(2)) < t + 100).Sum(Function(r) Val(r(c))), Shown(balance, t))
            Next
            Assert.Equal(Shown(balance, 1600), Shown(balance, 1100) + Shown(balance, 1200))
            Assert.Equal(Shown(balance, 1700), Shown(balance, 1300) + Shown(balance, 1400) + Shown(balance, 1500))
            ' The result lines must form a chain: 2100 = 2110 − 2120, then 2200 = 2100 − 2210 −
            ' 2220, then 2300 adds 2310, 2320 and 2340 and subtracts 2330 and 2350.
            Assert.Equal(Shown(results, 2110) - Shown(results, 2120), Shown(results, 2100))
            Assert.Equal(Shown(results, 2100) - Shown(results, 2210) - Shown(results, 2220), Shown(results, 2200))
            Assert.Equal(Shown(results, 2200) + {2310, 2320, 2340}.Sum(Function(k) Shown(results, k)) - Shown(results, 2330) - Shown(results, 2350), Shown(results, 2300))
            Assert.Equal(Shown(results, 2300) - Shown(results, 2410), If(Line(results, 2400)(c) = "(", -1, 1) * Val(Line(results, 2400)(c + 1)))
        Next
        Assert.Contains(CStr(Scalar("SELECT Фирма FROM [ФИРМЫ список] WHERE Номер=1")), String.Join("|", balance))
        ' The rows are joined with vbLf, so the whole heading must sit in one row. The year is
        ' split into "20" and its last two digits, as LastYear Mod 100 gives them.
        Assert.Contains("На 31 декабря 20|" & (LastYear Mod 100) & "|г.|На 31 декабря 20|" & ((LastYear - 1) Mod 100) & "|г.", String.Join(vbLf, balance))
    End Sub

    <Fact>
    Public Sub LinesRoundToThousandsHalfToEvenAndTotalsComeFromUnroundedSums()
        ' All balances are deleted, so year 2030 has exactly the three closing debits inserted
        ' below.
        Query("DELETE FROM [АНАЛИЗ сальдо]")
        Query("INSERT INTO [АНАЛИЗ сальдо] (Год, Месяц, Субсчет, исхДебет, исхКредит) VALUES (2030, 12, '01', 1400, 0), (2030, 12, '10', 1400, 0), (2030, 12, '50', 2500, 0)")
        Dim Data As New Hashtable
        MsExcelBalance.GetDataБаланс(2030, Data)
        Assert.Equal({1L, 1L, 2L, 5L, 0L}, {Data("{1150}1"), Data("{1210}1"), Data("{1250}1"), Data("{1600}1"), Data("{1600}2")}.Select(Function(v) CLng(v)).ToArray())
    End Sub

    <Fact>
    Public Sub YearWithoutDataGivesDashesAndMissingTemplateGivesMessage()
        ' Five years ahead has no rows. Every line must show "-" in both columns, while total 1600
        ' shows "0".
        MsExcelBalance.OpenBalance(LastYear + 5)
        Dim balance = Sheet(IO.Path.Combine(Folder, "Шаблоны", "Баланс и результаты_" & LastYear + 5 & ".xls"), 0)
        Assert.Equal({"-", "-"}, {Line(balance, 1150)(3), Line(balance, 1150)(6)})
        Assert.Equal("0", Line(balance, 1600)(3))
        ' The template is moved aside and always restored in Finally, so a failing call cannot
        ' leave later tests without it.
        Dim kept As String = Template & ".kept"
        IO.File.Move(Template, kept)
        Try
            Answering(DialogResult.OK, Sub() MsExcelBalance.OpenBalance(LastYear))
        Finally
            IO.File.Move(kept, Template)
        End Try
        ' Exactly one message is expected, and it must start with "Проверьте: ".
        Assert.StartsWith("Проверьте: ", Messages.Single())
    End Sub

End Class
