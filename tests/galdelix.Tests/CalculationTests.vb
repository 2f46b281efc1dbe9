Imports galdelix

''' <summary>
''' The checked steps of FormРасчеты, run as the program runs them, and the rules they rest on.
''' </summary>
Public Class CalculationTests

    ''' <summary>
    ''' xUnit makes a new instance for each test, so each test gets freshly reset data.
    ''' </summary>
    Public Sub New()
        FreshData()
    End Sub

    ''' <summary>
    ''' Opens FormРасчеты, presses OK and waits for the summary that closes it.
    ''' </summary>
    Private Function RunCalculations() As String
        ' This shows the form, clicks OK, and pumps messages until the form is disposed or hidden,
        ' or until 60 seconds pass. It then returns every text collected in Messages, joined by
        ' vbLf. If the form never closes, the loop still ends at the limit and the asserts judge
        ' whatever was collected.
        Dim frm As New FormРасчеты()
        frm.Show()
        Answering(DialogResult.OK, Sub()
                                       Find(Of Button)(frm, "OK").PerformClick()
                                       Dim until As Date = Now.AddSeconds(60)
                                       While Not frm.IsDisposed AndAlso frm.Visible AndAlso Now < until
                                           Application.DoEvents()
                                           Threading.Thread.Sleep(20)
                                       End While
                                   End Sub)
        Return String.Join(vbLf, Messages)
    End Function

    Private Function Rows(ByVal SQL As String) As String
        ' Fields are joined by "|" and rows by ";", so two states of a table can be compared as
        ' one string.
        Return String.Join(";", Query(SQL).Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)))
    End Function

    ''' <summary>
    ''' The fixed order makes the string independent of the order in which rows were written.
    ''' </summary>
    Private Const BalancesSQL As String = "SELECT Год, Месяц, Субсчет, вхДебет, вхКредит, _Дебет, _Кредит, исхДебет, исхКредит FROM [АНАЛИЗ сальдо] ORDER BY Субсчет, Год, Месяц"

    <Fact>
    Public Sub StepsAddGroupPostingsClosingEntriesAndBalancesOnceOnly()
        Dim summary As String = RunCalculations()
        Assert.Contains("Создание группы проводок: OK, создано: ", summary)
        Assert.Contains("Реформация баланса: OK, создано: ", summary)
        Assert.Contains("Создание сальдо по счетам: OK, создано: ", summary)
        ' The counts taken after the first run must appear in the summary as "создано: N" for the
        ' group step and for the closing step.
        Dim groups As Long = CLng(Scalar("SELECT count(*) FROM [АНАЛИЗ проводки] WHERE idПроводкаParent>0 AND idСтатусДокумента=4"))
        Dim closing As Long = CLng(Scalar("SELECT count(*) FROM [АНАЛИЗ проводки] WHERE idПроводкаParent=-2 AND idСтатусДокумента=4"))
        Dim balances As String = Rows(BalancesSQL)
        Assert.True(groups > 0 AndAlso closing > 0)
        Assert.Contains("создано: " & groups, summary)
        Assert.Contains("создано: " & closing, summary)
        ' Closing entries stay inside their month.
        Assert.Equal(0L, CLng(Scalar("SELECT count(*) FROM [АНАЛИЗ проводки] WHERE idПроводкаParent=-2 AND strftime('%d', Дата) <> strftime('%d', date(Дата, 'start of month', '+1 month', '-1 day'))")))
        ' One row per subaccount and month; each opening balance is the previous month's closing one.
        Assert.Equal(0L, CLng(Scalar("SELECT count(*) FROM (SELECT Субсчет, Год, Месяц FROM [АНАЛИЗ сальдо] GROUP BY 1, 2, 3 HAVING count(*) > 1)")))
        ' Each opening balance, debit minus credit, must equal the closing balance of the latest
        ' earlier month for the same subaccount, or 0 when there is none, within 0.001.
        ' Year*12+month orders months across years: December of year Y is 12Y+12 and the next
        ' January is 12Y+13.
        Assert.Equal(0L, CLng(Scalar("SELECT count(*) FROM [АНАЛИЗ сальдо] a WHERE abs(a.вхДебет - a.вхКредит - coalesce((SELECT b.исхДебет - b.исхКредит FROM [АНАЛИЗ сальдо] b WHERE b.Субсчет = a.Субсчет AND b.Год * 12 + b.Месяц < a.Год * 12 + a.Месяц ORDER BY b.Год DESC, b.Месяц DESC LIMIT 1), 0)) > 0.001")))

        ' A second run must add nothing. Counts are taken here without the status filter, and the
        ' balance table must match the earlier string exactly.
        RunCalculations()
        Assert.Equal(groups, CLng(Scalar("SELECT count(*) FROM [АНАЛИЗ проводки] WHERE idПроводкаParent>0")))
        Assert.Equal(closing, CLng(Scalar("SELECT count(*) FROM [АНАЛИЗ проводки] WHERE idПроводкаParent=-2")))
        Assert.Equal(balances, Rows(BalancesSQL))
    End Sub

    <Fact>
    Public Sub NegativeClosingAmountSwapsDebitAndCredit()
        Dim steps As New Balans()
        Answering(DialogResult.OK, Sub() steps.РеформацияБаланса())
        ' Each negative row of the closing view must appear exactly once among the closing
        ' postings of its year and month, with the accounts swapped and the amount negated. A
        ' debit of A, credit of B and −500 becomes debit B, credit A, 500.
        Dim negative = Query("SELECT Год, Месяц, СчетДебет, СчетКредит, Сумма FROM [ПРОВОДКИ_ЗАКРЫТИЕ_ПЕРИОДА_90_qry] WHERE Сумма < 0")
        Assert.NotEmpty(negative.Rows)
        For Each r As DataRow In negative.Rows
            Assert.Equal(1L, CLng(Scalar("SELECT count(*) FROM [АНАЛИЗ проводки] WHERE idПроводкаParent=-2 AND СчетДебет=? AND СчетКредит=? AND abs(Сумма - ?) < 0.001 AND strftime('%Y-%m', Дата)=?",
                                         r("СчетКредит"), r("СчетДебет"), -CDbl(r("Сумма")), String.Format("{0}-{1:00}", r("Год"), r("Месяц")))))
        Next
        ' No closing posting may keep a negative amount.
        Assert.Equal(0L, CLng(Scalar("SELECT count(*) FROM [АНАЛИЗ проводки] WHERE idПроводкаParent=-2 AND Сумма < 0")))
    End Sub

    <Fact>
    Public Sub MissingSavedQueryGivesTheStepsErrorText()
        ' With the views dropped, each step must return its error prefix and the view's name
        ' instead of "OK".
        Query("DROP VIEW [ПРОВОДКИ_ЗАКРЫТИЕ_ПЕРИОДА_91_qry]")
        Query("DROP VIEW [Обороты_ЗаМесяц_qry]")
        Dim steps As New Balans()
        Dim closing As String = "", balances As String = ""
        Answering(DialogResult.OK, Sub() closing = steps.РеформацияБаланса())
        Assert.StartsWith("Реформация баланса. Ошибка: ", closing)
        Assert.Contains("ПРОВОДКИ_ЗАКРЫТИЕ_ПЕРИОДА_91_qry", closing)
        Answering(DialogResult.OK, Sub() balances = steps.СозданиеСальдоПоСчетам())
        Assert.Contains("Обороты_ЗаМесяц_qry", balances)
        Assert.DoesNotContain("OK", balances)
    End Sub

    <Fact>
    Public Sub BalancesThatCannotBeSavedGiveTheErrorText()
        ' The trigger aborts every insert into the balances, so the step cannot save and must
        ' return its error prefix followed by the trigger's text.
        Query("CREATE TRIGGER [нет записи] BEFORE INSERT ON [АНАЛИЗ сальдо] BEGIN SELECT RAISE(ABORT, 'сальдо не записано'); END")
        Dim balances As String = ""
        Answering(DialogResult.OK, Sub() balances = New Balans().СозданиеСальдоПоСчетам())
        Assert.StartsWith("Создание сальдо по счетам. Ошибка: ", balances)
        Assert.Contains("сальдо не записано", balances)
    End Sub

End Class
