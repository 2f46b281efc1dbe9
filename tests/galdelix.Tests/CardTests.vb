Imports galdelix
Imports galdelix.Controls

''' <summary>
''' Company details, the posting check and the other cards, opened as the program opens
''' them, and the binding and saving rules they rest on.
''' </summary>
Public Class CardTests
    Implements IDisposable

    ''' <summary>
    ''' One main form per test: the constructor shows it and Dispose, which xUnit calls after each
    ''' test, closes and disposes it.
    ''' </summary>
    Private ReadOnly master As New FormMaster()

    Public Sub New()
        FreshData()
        master.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        master.Close()
        master.Dispose()
    End Sub

    Private Sub Press(ByVal Parent As Control, ByVal Name As String)
        Find(Of Button)(Parent, Name).PerformClick()
    End Sub

    ''' <summary>
    ''' A test fails at once if Record_Save(False) reports that the record was not saved.
    ''' </summary>
    Private Sub Save(ByVal Card As Form)
        Assert.True(Find(Of PageNavigator)(Card, "PageNavigator1").Record_Save(False))
    End Sub

    <Fact>
    Public Sub CompanyDetailsOpenOnCompanyOneAndSaveFieldsBanksAndContacts()
        ' Company one's id is read first. ButРеквизиты must open the details card on this record.
        Dim id As Long = CLng(Scalar("SELECT idФирма FROM [ФИРМЫ список] WHERE Номер=1"))
        WithForm(Of formКомпании)(Sub() Press(master, "ButРеквизиты"),
            Sub(card)
                Assert.Equal(CStr(id), Find(Of Control)(card, "idФирма").Text)
                Find(Of Control)(card, "ИНН").Text = "7701234567"
                Save(card)
                Assert.Equal("7701234567", CStr(Scalar("SELECT ИНН FROM [ФИРМЫ список] WHERE idФирма=?", id)))
                ' On each tab the grid must list just this company's rows. A new last row with a
                ' name is then saved, and the saved row must carry the company's Фирма name as
                ' well as its id.
                For Each page As String In {"Банки", "Контакты"}
                    Find(Of TabControl)(card, "groupTabs").SelectedTab = Find(Of TabPage)(card, page)
                    Dim grid As formDefaultSub = Find(Of formDefaultSub)(card, "FormDefaultSub_" & page)
                    Dim table As String = If(page = "Банки", "ФИРМЫ банки", "ФИРМЫ сотрудники")
                    Assert.Equal(CLng(Scalar("SELECT count(*) FROM [" & table & "] WHERE idФирма=?", id)), CLng(grid.DataGridView1.Rows.Count))
                    Press(grid, "butNew")
                    grid.DataGridView1.Rows(grid.DataGridView1.Rows.Count - 1).Cells(If(page = "Банки", "БанкИмя", "ФИО")).Value = "Новая запись"
                    Save(card)
                    Assert.Equal(CStr(Scalar("SELECT Фирма FROM [ФИРМЫ список] WHERE idФирма=?", id)), CStr(Scalar("SELECT Фирма FROM [" & table & "] WHERE idФирма=? AND " & If(page = "Банки", "БанкИмя", "ФИО") & "='Новая запись'", id)))
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub ShownTabFollowsThePagerAndCategoryTakesTheAddedEntry()
        WithForm(Of formКомпании)(Sub() Press(master, "ButРеквизиты"),
            Sub(card)
                Dim pager As PageNavigator = Find(Of PageNavigator)(card, "PageNavigator1")
                Dim category As ComboBox = Find(Of ComboBox)(card, "Категория")
                ' Focus and DoEvents let the combo's focus handlers run. Its last item must then
                ' be the card's country and city joined by "\".
                category.Focus()
                Application.DoEvents()
                Assert.Equal(Find(Of Control)(card, "idФирмаСтрана").Text & "\" & Find(Of Control)(card, "idФирмаГород").Text, CStr(category.Items(category.Items.Count - 1)))
                category.SelectedIndex = category.Items.IndexOf("Россия\Санкт-Петербург")
                Save(card)
                Assert.Equal("Россия\Санкт-Петербург", CStr(Scalar("SELECT Категория FROM [ФИРМЫ список] WHERE Номер=1")))
                Find(Of TabControl)(card, "groupTabs").SelectedTab = Find(Of TabPage)(card, "Банки")
                Dim grid As formDefaultSub = Find(Of formDefaultSub)(card, "FormDefaultSub_Банки")
                ' After each move of the pager, next, back and next again, the bank grid must hold
                ' the bank count of the record now shown, so the grid follows the pager.
                For Each move As String In {"butNext", "butPrev", "butNext"}
                    Press(pager, move)
                    Dim id As String = Find(Of Control)(card, "idФирма").Text
                    Assert.Equal(CLng(Scalar("SELECT count(*) FROM [ФИРМЫ банки] WHERE idФирма=?", id)), CLng(grid.DataGridView1.Rows.Count))
                Next
                ' A bank added after the moves must take the id of the record shown at that
                ' moment.
                Press(grid, "butNew")
                grid.DataGridView1.Rows(grid.DataGridView1.Rows.Count - 1).Cells("БанкИмя").Value = "Новый банк"
                Save(card)
                Assert.Equal(Find(Of Control)(card, "idФирма").Text, CStr(Scalar("SELECT idФирма FROM [ФИРМЫ банки] WHERE БанкИмя='Новый банк'")))
            End Sub)
    End Sub

    <Fact>
    Public Sub ChartOfAccountsSavesAnEntryEndedWithEnter()
        ' The chart of accounts opens by tag, with a new PageNavigator and "edit", as the program
        ' opens it.
        WithForm(Of formАнализПланСчетов)(Sub() MyEvents.OpenFormByTag("formАнализПланСчетов", New Object() {New PageNavigator, "edit"}),
            Sub(card)
                Dim kind As ComboBox = Find(Of ComboBox)(card, "idАктивПассив")
                Dim shown As Integer = kind.SelectedIndex
                ' The keys as the window receives them: Up pressed, then Enter typed.
                Dim receive As Reflection.MethodInfo = GetType(ComboBox).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                receive.Invoke(kind, New Object() {Message.Create(kind.Handle, &H100, New IntPtr(Keys.Up), IntPtr.Zero)})
                receive.Invoke(kind, New Object() {Message.Create(kind.Handle, &H102, New IntPtr(Keys.Enter), IntPtr.Zero)})
                ' Up must move the selection one item back, and the saved row must hold the value
                ' chosen with Enter.
                Assert.Equal(shown - 1, kind.SelectedIndex)
                Save(card)
                Assert.Equal(CStr(kind.SelectedValue), CStr(Scalar("SELECT idАктивПассив FROM [АНАЛИЗ план_счетов] WHERE idСчет=?", Find(Of Control)(card, "idСчет").Text)))
            End Sub)
    End Sub

    <Fact>
    Public Sub DetailsWithoutCompanyOneShowTheMessage()
        ' Once company one is renumbered no company has Номер 1, so the button must give exactly
        ' this one message.
        Query("UPDATE [ФИРМЫ список] SET Номер=2 WHERE Номер=1")
        Answering(DialogResult.OK, Sub() Press(master, "ButРеквизиты"))
        Assert.Equal({"Компания с номером 1 не найдена в базе данных"}, Messages)
    End Sub

    <Fact>
    Public Sub PostingCheckOpensOnAccountZeroCountsFindsNextAndSaves()
        ' The zero-debit postings are collected in id order. The card must open on the smallest id
        ' with a zero account on either side.
        Dim zeroDebit = Query("SELECT idПроводка FROM [АНАЛИЗ проводки] WHERE СчетДебет='0' ORDER BY idПроводка").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToList()
        Dim first As String = CStr(Scalar("SELECT min(idПроводка) FROM [АНАЛИЗ проводки] WHERE СчетДебет='0' OR СчетКредит='0'"))
        WithForm(Of formАнализПроводки)(Sub() Press(master, "ButПроверитьОперации"),
            Sub(card)
                Assert.Equal(first, Find(Of Control)(card, "idПроводка").Text)
                ' Each search button's caption must show its count in parentheses.
                Assert.Equal("(" & zeroDebit.Count & ")", Find(Of Button)(card, "ButНайтиДебет0").Text)
                Assert.Equal("(" & CStr(Scalar("SELECT count(*) FROM [АНАЛИЗ проводки] WHERE СчетКредит='0'")) & ")", Find(Of Button)(card, "ButНайтиКредит0").Text)
                ' Finding the next zero debit must move to another posting from the list.
                Press(card, "ButНайтиДебет0")
                Dim current As String = Find(Of Control)(card, "idПроводка").Text
                Assert.Contains(current, zeroDebit)
                Assert.NotEqual(first, current)
                ' A recommended debit account sets the account and the group of its example.
                Dim list As ComboBox = Find(Of ComboBox)(card, "ListBoxДебет")
                Assert.True(list.Items.Count > 1)
                ' Item 1 of the list is a DataRowView whose first field is an idПример. That
                ' example's debit account and group are what choosing the item must put on the
                ' card.
                Dim example As DataRow = Query("SELECT СчетДебет, idГруппа FROM [АНАЛИЗ примеры] WHERE idПример=?", CType(list.Items(1), DataRowView)(0)).Rows(0)
                list.SelectedIndex = 1
                Assert.Equal(CStr(example(0)), CStr(Find(Of ComboBox)(card, "СчетДебет").SelectedValue))
                ' The import fields are plain text boxes named after their columns.
                Assert.Equal(CStr(Scalar("SELECT ИмпортКомпьютер FROM [АНАЛИЗ проводки] WHERE idПроводка=?", current)), Find(Of Control)(card, "ИмпортКомпьютер").Text)
                Find(Of Control)(card, "ИмпортПользователь").Text = "Иванов"
                Save(card)
                ' After saving, the posting must hold the example's debit account and group, along
                ' with the edited import field.
                Assert.Equal(example.ItemArray.Select(Function(v) CStr(v)), Query("SELECT СчетДебет, idГруппа FROM [АНАЛИЗ проводки] WHERE idПроводка=?", current).Rows(0).ItemArray.Select(Function(v) CStr(v)))
                Assert.Equal("Иванов", CStr(Scalar("SELECT ИмпортПользователь FROM [АНАЛИЗ проводки] WHERE idПроводка=?", current)))
            End Sub)
    End Sub

    <Fact>
    Public Sub KeywordTemplateIsAddedToItsAccountPairOnceAndRefusedWhenEmptyOrZero()
        ' The count of examples is kept so the test can show that only one example row is added.
        Dim examples As Long = CLng(Scalar("SELECT count(*) FROM [АНАЛИЗ примеры]"))
        WithForm(Of formАнализПроводки)(Sub() Press(master, "ButПроверитьОперации"),
            Sub(card)
                Dim template As Control = Find(Of Control)(card, "Шаблон")
                Dim debit As ComboBox = Find(Of ComboBox)(card, "СчетДебет")
                Dim credit As ComboBox = Find(Of ComboBox)(card, "СчетКредит")
                ' The card still shows debit account zero, so the first press must be refused for
                ' the account.
                template.Text = "аренда склада"
                Answering(DialogResult.OK, Sub() Press(card, "ButSaveШаблон"))
                Assert.Equal("Укажите не нулевой счет по Дебету!", Messages.Single())
                ' With the account pair set, an empty text must be refused for the missing
                ' keywords.
                debit.SelectedValue = "76"
                credit.SelectedValue = "51.1"
                template.Text = ""
                Answering(DialogResult.OK, Sub() Press(card, "ButSaveШаблон"))
                Assert.Equal("Введите ключевые слова!", Messages.Single())
                template.Text = "аренда склада"
                ' The first press adds the phrase to the existing 76/51.1 example. The second
                ' press must give the duplicate message.
                Answering(DialogResult.OK, Sub() Press(card, "ButSaveШаблон"))
                Answering(DialogResult.OK, Sub() Press(card, "ButSaveШаблон"))
                Assert.StartsWith("Такая фраза уже есть в примерах", Messages.Single())
                ' A new debit account makes a pair with no example, so this press creates one new
                ' row holding only the phrase.
                debit.SelectedValue = "26"
                Answering(DialogResult.OK, Sub() Press(card, "ButSaveШаблон"))
            End Sub)
        ' The phrase is appended after the two phrases already kept for 76/51.1, one phrase per
        ' line, with lines joined by vbCrLf.
        Assert.Equal("Арендная плата" & vbCrLf & "Оплата аренды" & vbCrLf & "аренда склада", CStr(Scalar("SELECT КлючевыеФразы FROM [АНАЛИЗ примеры] WHERE СчетДебет='76' AND СчетКредит='51.1'")))
        Assert.Equal("аренда склада", CStr(Scalar("SELECT КлючевыеФразы FROM [АНАЛИЗ примеры] WHERE СчетДебет='26' AND СчетКредит='51.1'")))
        Assert.Equal(examples + 1, CLng(Scalar("SELECT count(*) FROM [АНАЛИЗ примеры]")))
    End Sub

    <Fact>
    Public Sub CardFromTheStartPagesAndSavesTheEditedRecordWhenMoving()
        ' The card must open on the smallest idПример and, after butNext, show the next one.
        Dim ids = Query("SELECT idПример FROM [АНАЛИЗ примеры] ORDER BY idПример").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToList()
        WithForm(Of formАнализПримеры)(Sub() MyEvents.OpenFormByTag("formАнализПримеры", New Object() {New PageNavigator, "edit"}),
            Sub(card)
                Assert.Equal(ids(0), Find(Of Control)(card, "idПример").Text)
                Find(Of Control)(card, "Описание").Text = "Изменено"
                ' Moving with an unsaved edit must save the edited record. This is checked after
                ' the form has closed.
                Press(Find(Of PageNavigator)(card, "PageNavigator1"), "butNext")
                Assert.Equal(ids(1), Find(Of Control)(card, "idПример").Text)
            End Sub)
        Assert.Equal("Изменено", CStr(Scalar("SELECT Описание FROM [АНАЛИЗ примеры] WHERE idПример=?", ids(0))))
    End Sub

    <Fact>
    Public Sub FormulaRowTakesLineGroupAndDocumentFromTheCard()
        ' The formula grid must list the rows of the card's RecordID. A new row given only Субсчет
        ' 43 must get Строка, Раздел (as Группа) and Документ from the card's balance row when the
        ' card is saved.
        WithForm(Of formАнализШаблон)(Sub() MyEvents.OpenFormByTag("formАнализШаблон", New Object() {New PageNavigator, "edit"}),
            Sub(card)
                Dim grid As formDefaultSub = Find(Of formDefaultSub)(card, "FormАнализШаблонSub1")
                Dim record As String = Find(Of Control)(card, "RecordID").Text
                Assert.Equal(CLng(Scalar("SELECT count(*) FROM [АНАЛИЗ баланс_формулы] WHERE RecordID=?", record)), CLng(grid.DataGridView1.Rows.Count))
                Press(grid, "butNew")
                grid.DataGridView1.Rows(grid.DataGridView1.Rows.Count - 1).Cells("Субсчет").Value = "43"
                Save(card)
                Assert.Equal(Query("SELECT Строка, Раздел, Документ FROM [АНАЛИЗ баланс] WHERE RecordID=?", record).Rows(0).ItemArray.Select(Function(v) CStr(v)),
                             Query("SELECT Строка, Группа, Документ FROM [АНАЛИЗ баланс_формулы] WHERE Субсчет='43'").Rows(0).ItemArray.Select(Function(v) CStr(v)))
            End Sub)
    End Sub

End Class
