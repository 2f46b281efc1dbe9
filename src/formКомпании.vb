''' <summary>
''' Company form that loads child grids on demand: choosing the Банки or Контакты tab points that
''' subform at its table, filtered by the idФирма text, and reloads it. Company name text is
''' mirrored into Фирма1, a Номер of -1 is replaced by the id, and Категория gets a country\city
''' entry on first focus.
''' </summary>
Public Class formКомпании

    Private Sub formКомпании_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    End Sub

    Private Sub groupTabs_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles groupTabs.SelectedIndexChanged
        ' Runs on every tab switch, so returning to a tab re-queries with the current id.
        If (groupTabs.SelectedTab.Name = "Банки") Then
            With FormDefaultSub_Банки
                ' Val turns empty or non-numeric id text into 0, so the filter becomes idФирма=0.
                .SQL = "SELECT idБанк,idФирма,БанкИмя,БанкNсчета,БанкБИК,БанкКорСчет,Сотрудник FROM [ФИРМЫ банки] WHERE [idФирма]=" & CLng(Val(idФирма.Text))
                .LoadTable("ФИРМЫ банки", "idБанк", "idФирма", "", "-")
                .DefaultValues.Item("Фирма") = "Фирма"
            End With
        ElseIf (groupTabs.SelectedTab.Name = "Контакты") Then
            With FormDefaultSub_Контакты
                .SQL = "SELECT idКонтЛицо,idФирма,Фирма,ФИО,ТелефонРаб,ТелефонМоб,Email FROM [ФИРМЫ сотрудники] WHERE [idФирма]=" & CLng(Val(idФирма.Text))
                .LoadTable("ФИРМЫ сотрудники", "idКонтЛицо", "idФирма", "", "-")
                .DefaultValues.Item("Фирма") = "Фирма"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Either box changing copies only Фирма's text.
    ''' </summary>
    Private Sub Фирма_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Фирма.TextChanged, КраткоеНазвание.TextChanged
        Фирма1.Text = Фирма.Text
    End Sub

    Private Sub Номер_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Номер.TextChanged
        Dim Val1 = Номер.Text
        ' AndAlso compares with -1 only when the text is numeric.
        If IsNumeric(Val1) AndAlso (Val1 = -1) Then
            Номер.Text = idФирма.Text
        End If
    End Sub

    Private Sub Категория_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Категория.Enter
        ' Static keeps its value between calls, so the entry is added once per form instance.
        Static LoadCat As Integer = 0
        If LoadCat = 0 Then
            Dim LastCatList As String = idФирмаСтрана.Text & "\" & idФирмаГород.Text
            Категория.Items.Add(LastCatList)
            LoadCat = 1
        End If
    End Sub

End Class
