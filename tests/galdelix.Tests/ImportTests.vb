Imports galdelix
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.Util

''' <summary>
''' A raw bank statement imported through formИмпортИзExcel, and the matching rules of
''' MsExcelImportSheetBank.
''' </summary>
Public Class ImportTests

    ''' <summary>
    ''' Read from the clock when the object is built. The statement dates and the periods below are
    ''' set relative to it.
    ''' </summary>
    Private ReadOnly LastYear As Integer = Now.Year - 1
    ''' <summary>
    ''' The folder the wizard lists files from. The constructor empties it, so each test sees only
    ''' the files it writes there.
    ''' </summary>
    Private ReadOnly ImportFolder As String = galdelix.Core.App.Folder(".\Импорт")
    Private ReadOnly Statement As String = IO.Path.Combine(ImportFolder, "Выписка.xls")

    ''' <summary>
    ''' Along with fresh data and an empty import folder, the saved import settings are deleted.
    ''' This way a test does not start from a file or sheet remembered by an earlier one.
    ''' </summary>
    Public Sub New()
        FreshData()
        For Each file As String In IO.Directory.GetFiles(ImportFolder)
            IO.File.Delete(file)
        Next
        IO.File.Delete(IO.Path.Combine(galdelix.Core.App.Folder("Setting"), "Настройки импорта из Excel"))
    End Sub

    ''' <summary>
    ''' A statement as the bank gives it: "Время банка:" in A1, merged two-row headers in rows 9-10,
    ''' the operations from row 11, a totals line after an empty row. Rows: date, number, id, the
    ''' counterparty's name, ИНН, account, bank, БИК, corr. account, debit, credit, purpose; Nothing
    ''' leaves the cell empty.
    ''' </summary>
    Private Sub MakeStatement(ByVal ParamArray Rows()() As Object)
        ' The rows are written to an .xls workbook. Column A gets a dd.mm.yyyy date style, so the
        ' operation date is stored as a date cell rather than a number.
        Dim book As New HSSFWorkbook()
        Dim sheet = book.CreateSheet("Выписка")
        Dim dates = book.CreateCellStyle()
        dates.DataFormat = book.CreateDataFormat().GetFormat("dd.mm.yyyy")
        sheet.CreateRow(0).CreateCell(0).SetCellValue("Время банка: 01.12." & Now.Year)
        sheet.CreateRow(2).CreateCell(0).SetCellValue("Выписка по счету 40702810900000012345 ООО ""Вектор""")
        Dim top() As String = {"Дата докум.", "Номер докум.", "ID опер.", "Контрагент", "", "", "", "", "", "Клиент", "", "", "Дебет", "Кредит", "Назначение платежа"}
        Dim bottom() As String = {"", "", "", "Наименование", "ИНН", "Счет", "Банк", "БИК", "Корр.счет", "Наименование", "ИНН", "Счет", "", "", ""}
        Dim r9 = sheet.CreateRow(8), r10 = sheet.CreateRow(9)
        For c As Integer = 0 To top.Length - 1
            r9.CreateCell(c).SetCellValue(top(c))
            r10.CreateCell(c).SetCellValue(bottom(c))
            If bottom(c) = "" Then sheet.AddMergedRegion(New CellRangeAddress(8, 9, c, c))
        Next
        sheet.AddMergedRegion(New CellRangeAddress(8, 8, 3, 8))
        sheet.AddMergedRegion(New CellRangeAddress(8, 8, 9, 11))
        ' Each operation goes to row 11 onwards: the date in A, v(1)–v(8) in B–I, then the fixed
        ' client name, ИНН and account in J–L, and v(9)–v(11) (debit, credit, purpose) in M–O.
        For i As Integer = 0 To Rows.Length - 1
            Dim v() As Object = Rows(i)
            Dim row = sheet.CreateRow(10 + i)
            row.CreateCell(0).SetCellValue(CDate(v(0)))
            row.GetCell(0).CellStyle = dates
            Dim values() As Object = {v(1), v(2), v(3), v(4), v(5), v(6), v(7), v(8), "ООО ""Вектор""", "7701234567", "40702810900000012345", v(9), v(10), v(11)}
            For c As Integer = 0 To values.Length - 1
                ' Nothing leaves the cell absent. Strings become text cells, and every other value
                ' becomes a number through CDbl.
                If values(c) Is Nothing Then Continue For
                If TypeOf values(c) Is String Then row.CreateCell(c + 1).SetCellValue(CStr(values(c))) Else row.CreateCell(c + 1).SetCellValue(CDbl(values(c)))
            Next
        Next
        ' The totals row is written two rows below the last operation, leaving one empty row. With
        ' four operations, rows 11–14 hold them, row 15 is empty and the totals are in row 16.
        sheet.CreateRow(11 + Rows.Length).CreateCell(0).SetCellValue("Итого обороты")
        Using fs As New IO.FileStream(Statement, IO.FileMode.Create)
            book.Write(fs)
        End Using
    End Sub

    ''' <summary>
    ''' Four operations, whose ID values 9001–9003 and 8001 fall in the 8000–9999 range the queries
    ''' use to find the imported postings. 101 is a debit to ТоргСнаб, 102 a credit from Ромашка,
    ''' whose ИНН the first test finds only once imported, and 103 a debit to Ромашка. 90 is dated
    ''' November two years back, outside last year.
    ''' </summary>
    Private Function KnownAndNew() As Object()()
        Return {
            New Object() {New Date(LastYear, 2, 10), 101, 9001, "ООО ""ТоргСнаб""", "7702345678", "40702810100000099999", "ПАО ""Банк Пример""", "044525999", "30101810400000000999", 120000, Nothing, "Оплата по счету № 31 за товары"},
            New Object() {New Date(LastYear, 3, 15), 102, 9002, "ООО ""Ромашка""", "7705555555", "40702810500000055555", "АО ""Банк Новый""", "044525111", "30101810000000000111", Nothing, 80000, "Поступление оплаты за товары по договору № 5"},
            New Object() {New Date(LastYear, 4, 20), 103, 9003, "ООО ""Ромашка""", "7705555555", "40702810500000055555", "АО ""Банк Новый""", "044525111", "30101810000000000111", 5000, 0, "Возмещение расходов"},
            New Object() {New Date(LastYear - 1, 11, 10), 90, 8001, "ООО ""ТоргСнаб""", "7702345678", "40702810100000099999", "ПАО ""Банк Пример""", "044525999", "30101810400000000999", 1000, 0, "Оплата по счету № 5 за товары"}}
    End Function

    ''' <summary>
    ''' Opens the wizard as FormMaster does, sets the period when one is given, presses Импорт and
    ''' answers the boxes; returns their texts.
    ''' </summary>
    Private Function Import(Optional ByVal First As Date = Nothing, Optional ByVal Last As Date = Nothing) As String
        ' Without a First argument, First stays at the Date default and the pickers keep what the
        ' wizard set. Every box is answered OK, and the result is the texts of those boxes, joined
        ' by line feeds.
        Dim frm As New formИмпортИзExcel With {.IsCallerFormMaster = True}
        frm.Show()
        If First <> Nothing Then
            Find(Of DateTimePicker)(frm, "Date1").Value = First
            Find(Of DateTimePicker)(frm, "Date2").Value = Last
        End If
        Answering(DialogResult.OK, Sub() Find(Of Button)(frm, "ButImport").PerformClick())
        frm.Dispose()
        Return String.Join(vbLf, Messages)
    End Function

    ''' <summary>
    ''' Each imported posting becomes its fields joined by "|". Postings are joined by ";" in
    ''' ИмпортID order, so a whole import can be compared as one string.
    ''' </summary>
    Private Function Postings() As String
        Return String.Join(";", Query("SELECT Nдок, СчетДебет, СчетКредит, Сумма, idГруппа, idСтатусДокумента, Дебитор, ДебиторID, КредиторID FROM [АНАЛИЗ проводки] WHERE ИмпортID>=8000 AND ИмпортID<10000 ORDER BY ИмпортID").Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)))
    End Function

    <Fact>
    Public Sub ImportCleansTheStatementAndAddsThePeriodsRowsOnce()
        MakeStatement(KnownAndNew())
        ' Taken before importing. The firm list is expected to grow by one, since only Ромашка's
        ' ИНН 7705555555 is expected to be added as a new firm.
        Dim firms As Long = CLng(Scalar("SELECT count(*) FROM [ФИРМЫ список]"))
        Dim report As String = Import()
        Assert.Contains("контрагентам: 2", report)
        Assert.Contains("банкам: 2", report)
        Assert.Contains("операциям: 3", report)
        Assert.True(IO.File.Exists(IO.Path.Combine(ImportFolder, "Выписка_очищен.xls")))
        Assert.Equal(firms + 1, CLng(Scalar("SELECT count(*) FROM [ФИРМЫ список]")))
        Dim newId As Long = CLng(Scalar("SELECT idФирма FROM [ФИРМЫ список] WHERE ИНН='7705555555'"))
        Assert.Equal("АО ""Банк Новый""|044525111", String.Join("|", Query("SELECT БанкИмя, БанкБИК FROM [ФИРМЫ банки] WHERE idФирма=?", newId).Rows(0).ItemArray))
        ' In the expected postings, 101 goes debit 60 / credit 51.1, 102 goes debit 51.1 / credit
        ' 62, and 103 gets debit account 0 and group 0. Its Дебитор and ДебиторID are Ромашка and
        ' the new firm's id.
        Dim imported As String = "101|60|51.1|120000|1|1|ООО ""ТоргСнаб""|2|1;" &
                                 "102|51.1|62|80000|2|1|ООО ""Вектор""|1|" & newId & ";" &
                                 "103|0|51.1|5000|0|1|ООО ""Ромашка""|" & newId & "|1"
        Assert.Equal(imported, Postings())

        ' The settings reselect the cleaned copy, which is imported again without a new row.
        Query("UPDATE [АНАЛИЗ проводки] SET Сумма=1 WHERE ИмпортID=9003")
        report = Import()
        Assert.Contains("операциям: 3", report)
        Assert.Equal(imported, Postings())
    End Sub

    <Fact>
    Public Sub PeriodOverAYearEndTakesEveryDayBetweenItsDates()
        MakeStatement(KnownAndNew())
        ' From 1 Nov two years back to 15 Mar of last year, the import takes 90 (10 Nov), 101 (10
        ' Feb) and 102 (15 Mar, the last day included). It leaves 103 (20 Apr). Ordering by
        ' ИмпортID puts 8001, and so 90, first.
        Dim report As String = Import(New Date(LastYear - 1, 11, 1), New Date(LastYear, 3, 15))
        Assert.Contains("операциям: 3", report)
        Assert.Equal({"90", "101", "102"}, Query("SELECT Nдок FROM [АНАЛИЗ проводки] WHERE ИмпортID>=8000 AND ИмпортID<10000 ORDER BY ИмпортID").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
    End Sub

    ''' <summary>
    ''' The cleaned copy is named after the file whatever its extension, and never replaces it.
    ''' </summary>
    <Fact>
    Public Sub CleaningAnUpperCaseXlsKeepsTheOriginal()
        MakeStatement(KnownAndNew())
        ' The statement is renamed to an upper-case .XLS before cleaning. The cleaned name must
        ' keep that extension, and the renamed file must still exist afterwards.
        Dim upper As String = IO.Path.ChangeExtension(Statement, ".XLS")
        IO.File.Move(Statement, upper)
        Dim cleaned As String = ""
        Answering(DialogResult.OK, Sub() cleaned = New MsExcelClear().ClearFile(upper, "БанкМосквы", False))
        Assert.Equal(IO.Path.Combine(ImportFolder, "Выписка_очищен.XLS"), cleaned)
        Assert.True(IO.File.Exists(upper))
        ' The cleaned sheet, read with its first row as headers, must pass VerifyColumns.
        Assert.True(New MsExcelImportSheetBank().VerifyColumns(New MsExcelImportSheetBank().LoadExcelTable(cleaned, MsExcelImportSheetBank.HDR.Yes, "Выписка"), False))
    End Sub

    <Fact>
    Public Sub ComingBackToTheFileListKeepsTheChosenFileAndSheet()
        ' Two identical workbooks, each with two sheets. The wizard lists both files, and each
        ' offers a second sheet to choose.
        Dim book As New HSSFWorkbook()
        book.CreateSheet("Выписка").CreateRow(0).CreateCell(0).SetCellValue("дата_докум")
        book.CreateSheet("Остатки").CreateRow(0).CreateCell(0).SetCellValue("счет")
        For Each name As String In {"Январь.xls", "Февраль.xls"}
            Using fs As New IO.FileStream(IO.Path.Combine(ImportFolder, name), IO.FileMode.Create)
                book.Write(fs)
            End Using
        Next
        Dim frm As New formИмпортИзExcel With {.IsCallerFormMaster = True}
        Answering(DialogResult.OK, Sub()
                                       frm.Show()
                                       Dim files As ComboBox = Find(Of ComboBox)(frm, "MsExcelFileName")
                                       Dim sheets As ComboBox = Find(Of ComboBox)(frm, "MsExcelSheet")
                                       files.SelectedIndex = 1
                                       Dim chosen As Object = files.SelectedValue
                                       sheets.SelectedIndex = 1
                                       Dim sheet As String = sheets.Text
                                       ' Focus moves to WebBank and back to the file list.
                                       ' DoEvents lets the queued focus events run before the
                                       ' checks that neither selection was reset.
                                       frm.ActiveControl = Find(Of Control)(frm, "WebBank")
                                       frm.ActiveControl = files
                                       Application.DoEvents()
                                       Assert.Equal(chosen, files.SelectedValue)
                                       Assert.Equal(sheet, sheets.Text)
                                   End Sub)
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' The period filter needs дата_докум (without it the query itself fails, as under Jet).
    ''' </summary>
    <Fact>
    Public Sub FileWithoutTheColumnsStopsWithVerifyColumnsMessage()
        ' This sheet has only the дата_докум and сумма columns, with one dated row, so the period
        ' query can run but the other expected columns are missing.
        Dim book As New HSSFWorkbook()
        Dim sheet = book.CreateSheet("Лист1")
        sheet.CreateRow(0).CreateCell(0).SetCellValue("дата_докум")
        sheet.GetRow(0).CreateCell(1).SetCellValue("сумма")
        sheet.CreateRow(1).CreateCell(0).SetCellValue(New Date(LastYear, 5, 5))
        sheet.GetRow(1).GetCell(0).CellStyle = book.CreateCellStyle()
        sheet.GetRow(1).GetCell(0).CellStyle.DataFormat = 14
        sheet.GetRow(1).CreateCell(1).SetCellValue(100)
        Using fs As New IO.FileStream(Statement, IO.FileMode.Create)
            book.Write(fs)
        End Using
        Dim report As String = Import()
        Assert.StartsWith("В таблице Excel не были найдены следующие поля: контрагент_наименование", report)
        Assert.EndsWith("Нет новых данных для импорта!", report)
        ' The failed import must leave no posting in the import id range.
        Assert.Equal(0L, CLng(Scalar("SELECT count(*) FROM [АНАЛИЗ проводки] WHERE ИмпортID>=8000 AND ИмпортID<10000")))
    End Sub

    <Fact>
    Public Sub CounterpartyIsFoundByInnThenByAccount()
        Dim bank As New MsExcelImportSheetBank()
        ' The counterparty table is loaded before any lookup. The expected ids are strings.
        bank.GetTableКонтрагенты()
        Dim row = Function(inn As String, account As String) New Dictionary(Of String, Object) From {{"контрагент_инн", inn}, {"контрагент_счет", account}}
        ' The first lookup matches by ИНН. The second, with an empty ИНН, falls back to the
        ' account. The third matches neither and gives "0".
        Assert.Equal("3", bank.GetКонтрагентID(row("7803456789", "40702810900000012345")))
        Assert.Equal("4", bank.GetКонтрагентID(row("", "40802810300000045678")))
        Assert.Equal("0", bank.GetКонтрагентID(row("7700000000", "40702810000000000000")))
    End Sub

    <Fact>
    Public Sub ExamplePhraseGivesTheAccountOfItsSide()
        Dim bank As New MsExcelImportSheetBank()
        ' GetБухСчет reads ПримерыПроводок, so it is filled from GetПримеры first.
        bank.ПримерыПроводок = bank.GetПримеры()
        Dim row = Function(purpose As String, debit As Double, credit As Double) New Dictionary(Of String, Object) From {{"назначение_платежа", purpose}, {"дебет", debit}, {"кредит", credit}}
        ' The salary phrase with a debit amount gives 70 for its debit side and 51.1 for its
        ' credit side. The interest phrase gives 91.1 on the credit side when the credit amount is
        ' set, but "0" on the debit side when the debit amount is set instead.
        Assert.Equal("70", bank.GetБухСчет(row("Перечисление заработной платы", 100, 0), "дебет"))
        Assert.Equal("51.1", bank.GetБухСчет(row("Перечисление заработной платы", 100, 0), "кредит"))
        Assert.Equal("91.1", bank.GetБухСчет(row("Проценты на остаток за май", 0, 10), "кредит"))
        Assert.Equal("0", bank.GetБухСчет(row("Проценты на остаток за май", 100, 0), "дебет"))
    End Sub

    <Fact>
    Public Sub PostingNoLongerInStatusOneIsNotOverwritten()
        MakeStatement(KnownAndNew())
        Import()
        ' 9003 leaves status 1 and gets debit account 76. 9001 keeps status 1 with the same
        ' change.
        Query("UPDATE [АНАЛИЗ проводки] SET idСтатусДокумента=3, СчетДебет='76' WHERE ИмпортID=9003")
        Query("UPDATE [АНАЛИЗ проводки] SET СчетДебет='76' WHERE ИмпортID=9001")
        Import()
        ' Ordered descending, 9003 comes first. It keeps 76 and status 3, while 9001 is rewritten
        ' back to 60 by the second import.
        Assert.Equal("76|3;60|1", String.Join(";", Query("SELECT СчетДебет, idСтатусДокумента FROM [АНАЛИЗ проводки] WHERE ИмпортID IN (9003, 9001) ORDER BY ИмпортID DESC").Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray))))
    End Sub

    ''' <summary>
    ''' The texts of each tab leave its buttons their full height inside the tab (the .resx texts
    ''' once pressed Очистка's last button to a pixel).
    ''' </summary>
    <Fact>
    Public Sub EveryTabShowsItsButtonsInFull()
        MakeStatement(KnownAndNew())
        Dim frm As New formИмпортИзExcel With {.IsCallerFormMaster = True}
        Dim tabs = Find(Of TabControl)(frm, "GroupTabs")
        Dim seen As New List(Of String), cut As New List(Of String)
        Answering(DialogResult.OK, Sub()
                                       frm.Show()
                                       ' Each tab is selected and DoEvents lets it lay out before
                                       ' its buttons are measured. A button counts as cut if it is
                                       ' shorter than its preferred height, or if its bounds,
                                       ' mapped through screen coordinates into the page's own,
                                       ' are not inside the page's client area.
                                       For Each page As TabPage In tabs.TabPages
                                           tabs.SelectedTab = page
                                           Application.DoEvents()
                                           For Each b As Button In Buttons(page)
                                               seen.Add(b.Name)
                                               Dim shown = page.RectangleToClient(b.Parent.RectangleToScreen(b.Bounds))
                                               If b.Height < b.PreferredSize.Height OrElse Not page.ClientRectangle.Contains(shown) Then cut.Add(b.Name)
                                           Next
                                       Next
                                   End Sub)
        frm.Dispose()
        ' Requiring ButUpdateFields among the buttons seen shows the walk reached that button's
        ' tab, so an empty cut list is not the result of finding no buttons.
        Assert.Contains("ButUpdateFields", seen)
        Assert.Empty(cut)
    End Sub

    ''' <summary>
    ''' Collects the visible buttons directly in Parent, then recurses into every child. Visible is
    ''' false for any control on a hidden tab, so only the selected tab's buttons are returned.
    ''' </summary>
    Private Function Buttons(ByVal Parent As Control) As IEnumerable(Of Button)
        Return Parent.Controls.OfType(Of Button)().Where(Function(b) b.Visible).Concat(Parent.Controls.Cast(Of Control)().SelectMany(Function(c) Buttons(c)))
    End Function

End Class
