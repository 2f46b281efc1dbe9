' Reviews rows of [АНАЛИЗ проводки] and keeps a keyword list per debit/credit pair in [АНАЛИЗ
' примеры]. On load it counts the rows whose debit or credit account is '0', shows the counts on
' two jump buttons, and fills two suggestion lists from the accounts chosen on the card. The
' StartLoad flag is shared by Load, ListBoxFILL and all SelectedIndexChanged handlers, so values
' the code sets itself do not start another refill. The jump buttons save the card, move the page
' navigator to another zero-account row and run the whole load again.
Partial Public Class formАнализПроводки

    ''' <summary>
    ''' While True, the SelectedIndexChanged handlers do nothing and ListBoxFILL runs only when
    ''' called with no flag; it starts True so that events raised while the form is being built are
    ''' ignored.
    ''' </summary>
    Public StartLoad As Boolean = True

    Private Sub formАнализПроводки_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'что включать в проверку
        Dim intCount = galdelix.Core.INIT.DCount("SELECT Count(idПроводка) FROM [АНАЛИЗ проводки] WHERE (СчетДебет='0')")
        ' With, say, 3 rows whose debit is '0', the button reads "(3)" and the message label is
        ' shown; with none, both are hidden.
        If intCount <> 0 Then
            ButНайтиДебет0.Text = "(" & intCount & ")"
            ButНайтиДебет0.Visible = True
            LabelMsg.Visible = True

        Else
            ButНайтиДебет0.Text = "Нет"
            ButНайтиДебет0.Visible = False
            LabelMsg.Visible = False

        End If

        intCount = galdelix.Core.INIT.DCount("SELECT Count(idПроводка) FROM [АНАЛИЗ проводки] WHERE (СчетКредит='0')")
        If intCount <> 0 Then
            ButНайтиКредит0.Text = "(" & intCount & ")"
            ButНайтиКредит0.Visible = True
            LabelMsg.Visible = True
        Else
            ButНайтиКредит0.Text = "Нет"
            ButНайтиКредит0.Visible = False
            ' LabelMsg keeps whatever visibility the debit check gave it, so one non-empty count
            ' is enough to show it.
            If Not LabelMsg.Visible Then LabelMsg.Visible = False
        End If

        ' ListBoxFILL with no flag fills both lists even while StartLoad is True; lowering the
        ' flag afterwards lets later user changes drive the handlers.
        StartLoad = True
        ListBoxFILL()
        StartLoad = False
    End Sub

    ''' <summary>
    ''' An empty Flag fills both lists, "Дебет" only the debit list and "Кредит" only the credit
    ''' list; with a flag it runs only when StartLoad is False.
    ''' </summary>
    Public Sub ListBoxFILL(Optional ByVal Flag As String = "")
        If Not StartLoad Or Flag = "" Then
            Dim SQL As String = ""
            If Flag = "" Or Flag = "Дебет" Then
                ' The debit list offers the examples whose credit account equals the selected
                ' credit account, shown as "<debit account>. <description>"; & "" turns a missing
                ' selection into an empty string, and single quotes are doubled for the SQL
                ' literal.
                SQL = "SELECT idПример, [СчетДебет] & "". "" & [Описание] AS [Note] " & _
                                   "FROM [АНАЛИЗ примеры] " & _
                                   "WHERE ([СчетКредит]='" & Replace(СчетКредит.SelectedValue & "", "'", "''") & "')"
                galdelix.Core.Fill.Combobox(Me.ListBoxДебет, SQL, galdelix.Core.INIT.LoginConnectionID, True, True)
                ' Once the list is filled, its text is set to this prompt.
                ListBoxДебет.Text = "Рекомендуем счет"
            End If

            If Flag = "" Or Flag = "Кредит" Then
                ' The mirror of the debit query: examples whose debit account equals the selected
                ' debit account, shown by their credit account.
                SQL = "SELECT idПример, [СчетКредит] & "". "" & [Описание] AS [Note] " & _
                                   "FROM [АНАЛИЗ примеры] " & _
                                   "WHERE ([СчетДебет]='" & Replace(СчетДебет.SelectedValue & "", "'", "''") & "')"
                galdelix.Core.Fill.Combobox(Me.ListBoxКредит, SQL, galdelix.Core.INIT.LoginConnectionID, True, True)
                ListBoxКредит.Text = "Рекомендуем счет"
            End If

        End If
    End Sub

    Public Function ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) As Boolean

    End Function

    ''' <summary>
    ''' The phrase is saved only when both accounts are non-zero and the keyword box is not empty;
    ''' otherwise a warning is shown and nothing is written.
    ''' </summary>
    Private Sub ButSaveШаблон_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSaveШаблон.Click
        Try
            If СчетДебет.SelectedValue = 0 Then
                MsgBox("Укажите не нулевой счет по Дебету!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            If СчетКредит.SelectedValue = 0 Then
                MsgBox("Укажите не нулевой счет по Кредиту!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            If Шаблон.Text = "" Then
                MsgBox("Введите ключевые слова!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            Dim ADAPTER As New BalansDSTableAdapters.АНАЛИЗ_примерыTableAdapter
            ADAPTER.Connection.ConnectionString = galdelix.Core.App.ConnectionString
            Dim DT As New BalansDS.АНАЛИЗ_примерыDataTable
            ' The adapter's query takes the selected debit and credit values as its parameters;
            ' when rows come back, only the first one receives the phrase.
            ADAPTER.Fill(DT, СчетДебет.SelectedValue, СчетКредит.SelectedValue)

            Dim _row As BalansDS.АНАЛИЗ_примерыRow
            Dim isExists As Boolean = False
            If DT.Rows.Count = 0 Then
                _row = DT.NewRow()
                _row.Описание = Шаблон.Text
                _row.Вкл = True
                _row.СчетДебет = СчетДебет.SelectedValue
                _row.СчетКредит = СчетКредит.SelectedValue
                DT.Rows.Add(_row)
            Else
                _row = DT.Rows(0)
                ' Contains is a substring test, so "оплата" counts as present when the stored
                ' phrases include "оплата поставщику", and nothing is saved.
                If _row.КлючевыеФразы.Contains(Шаблон.Text) Then
                    MsgBox("Такая фраза уже есть в примерах. Смотри счет: " & vbCrLf & _
                           _row.Счет.ToString() & ". " & _
                           _row.Описание, MsgBoxStyle.Exclamation)
                    isExists = True
                End If
            End If

            If Not isExists Then
                ' A new phrase goes on its own line: "A" plus "B" gives "A", a line break, then
                ' "B"; no break comes before the first phrase.
                If String.Concat(_row.КлючевыеФразы, "") <> "" Then
                    _row.КлючевыеФразы = _row.КлючевыеФразы & vbCrLf
                End If
                _row.КлючевыеФразы = _row.КлючевыеФразы & Шаблон.Text
                ' The same Update writes either the newly added row or the changed existing one.
                ADAPTER.Update(DT)
                MsgBox("Шаблон сохранен!", MsgBoxStyle.Information)
            End If

            DT.Dispose()
            ADAPTER.Dispose()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ButSaveШаблон_Click")
        End Try
    End Sub

    ''' <summary>
    ''' On entering an empty keyword box, the description's opening is copied into it. The copy
    ''' stops before the first digit or punctuation mark past index 0, or before the fifth
    ''' whitespace. For "Оплата по счету 125" the digit at index 16 gives "Оплата по счету ",
    ''' trailing space included. If neither stop occurs, the box stays empty.
    ''' </summary>
    Private Sub Шаблон_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Шаблон.Enter
        Dim strDescription As String = Описание.Text
        If strDescription <> "" And Шаблон.Text = "" Then
            Dim Count As Integer = 0
            For i = 0 To strDescription.Length - 1
                Dim c As Char = strDescription.Substring(i, 1)
                If Char.IsDigit(c) Or Char.IsPunctuation(c) Then
                    ' A digit or punctuation mark at index 0 is only skipped; one at index 1 would
                    ' leave a one-character phrase.
                    If i > 0 Then
                        Шаблон.Text = strDescription.Substring(0, i)
                        Exit For
                    Else

                        Continue For
                    End If

                End If
                If Char.IsWhiteSpace(c) Then
                    Count = Count + 1
                    If Count = 5 Then
                        Шаблон.Text = strDescription.Substring(0, i)
                        Exit For
                    End If

                End If
            Next
        End If
    End Sub

    Private Sub ButНайтиДебет0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButНайтиДебет0.Click
        funНайтиСчет0("(СчетДебет='0')")
    End Sub

    Private Sub ButНайтиКредит0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButНайтиКредит0.Click
        funНайтиСчет0("(СчетКредит='0')")
    End Sub


    Private Sub funНайтиСчет0(ByVal strFilter As String)
        ' The current card is saved before the navigator moves, and Load then runs again, so the
        ' button counts show any account that was just corrected.
        PageNavigator1.Record_Save(False)
        ' The next zero-account entry after the current one is taken, and after the last one the
        ' first again, so repeated clicks go through all of them. When no other is left, the card
        ' stays where it is.
        Dim Row As DataRow = galdelix.Core.INIT.Dlookup("АНАЛИЗ проводки", strFilter & " and idПроводка>" & idПроводка.Text)
        ' The fallback search allows lower ids, which makes the search wrap around to the start.
        If Row Is Nothing Then Row = galdelix.Core.INIT.Dlookup("АНАЛИЗ проводки", strFilter & " and idПроводка<>" & idПроводка.Text)
        Dim intID As Integer
        If Row IsNot Nothing Then intID = Row("idПроводка") Else intID = idПроводка.Text

        ' The navigator kept in Tag(0) is given the new id; FormDefault_Load reloads the card at
        ' that position, and then Load recounts and refills the lists.
        Dim PageNavigator As galdelix.Controls.PageNavigator = Me.Tag(0)
        PageNavigator.Parameters.CurrentPosition("idПроводка") = intID

        MyBase.FormDefault_Load(Me, Nothing)
        formАнализПроводки_Load(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' A new debit account changes which examples apply on the credit side, so only the credit list
    ''' is refilled.
    ''' </summary>
    Private Sub СчетДебет_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles СчетДебет.SelectedIndexChanged
        If Not StartLoad Then
            ListBoxFILL("Кредит")
        End If
    End Sub

    ''' <summary>
    ''' Likewise, a new credit account refills only the debit list.
    ''' </summary>
    Private Sub СчетКредит_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles СчетКредит.SelectedIndexChanged
        If Not StartLoad Then
            ListBoxFILL("Дебет")
        End If
    End Sub

    Private Sub ListBoxДебет_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxДебет.SelectedIndexChanged
        If Not StartLoad Then

            ' StartLoad is raised so that setting СчетДебет does not refill the lists and
            ' resetting SelectedIndex does not re-enter this handler; it is lowered again even
            ' after an error.
            StartLoad = True
            Try
                ' The list value is an idПример; the example's debit account and group are copied
                ' onto the card, and the list goes back to its first item.
                Dim ListValue As Integer = ListBoxДебет.SelectedValue
                Dim DatRow As DataRow = galdelix.Core.INIT.Dlookup("АНАЛИЗ примеры", "idПример=" & ListValue)
                If DatRow IsNot Nothing Then
                    СчетДебет.SelectedValue = DatRow("СчетДебет")
                    ListBoxДебет.SelectedIndex = 0
                    idГруппа.SelectedValue = DatRow("idГруппа")
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ListBoxДебет")
            Finally
                StartLoad = False
            End Try

        End If
    End Sub

    Private Sub ListBoxКредит_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxКредит.SelectedIndexChanged
        If Not StartLoad Then
            StartLoad = True
            Try

                ' The credit-side mirror of the debit list handler: the chosen example's credit
                ' account and group are copied, and the list goes back to its first item.
                Dim ListValue As Integer = ListBoxКредит.SelectedValue
                Dim DatRow As DataRow = galdelix.Core.INIT.Dlookup("АНАЛИЗ примеры", "idПример=" & ListValue)
                If DatRow IsNot Nothing Then
                    СчетКредит.SelectedValue = DatRow("СчетКредит")
                    ListBoxКредит.SelectedIndex = 0

                    idГруппа.SelectedValue = DatRow("idГруппа")
                End If

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ListBoxКредит")
            Finally
                StartLoad = False
            End Try


        End If
    End Sub

    Private Sub groupTabs_SelectedIndexChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles groupTabs.SelectedIndexChanged
        If groupTabs.SelectedTab.Name = "Изменение" Then

        End If
    End Sub

End Class
