Namespace Controls

    ''' <summary>
    ''' The pager of a card (the records of its menu's Source) or of a grid (PageDataGrid1):
    ''' first, previous, "Запись n из N", next, last, and the record buttons. Each button first
    ''' calls the form's ButtonClick(sender, e) where the form has one, and skips its own action
    ''' when that returns True; SetButtonEvent replaces a button's own action.
    ''' Parameters carry the key of the record that a card opens on.
    ''' </summary>
    Public Class PageNavigator
        Inherits UserControl

        ''' <summary>
        ''' Holds the key value a card opens on, per key field name. Field names match
        ''' case-insensitively, and reading a field that was never set gives Nothing because
        ''' TryGetValue leaves Value at its default.
        ''' </summary>
        Public Class PageParameters
            Private ReadOnly Positions As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

            Public Property CurrentPosition(ByVal KeyField As String) As Object
                Get
                    Dim Value As Object = Nothing
                    Positions.TryGetValue(KeyField, Value)
                    Return Value
                End Get
                Set(ByVal value As Object)
                    Positions(KeyField) = value
                End Set
            End Property
        End Class

        ''' <summary>
        ''' Callers fill this with a key before a card opens; the navigator itself never reads it.
        ''' </summary>
        Public ReadOnly Parameters As New PageParameters
        ''' <summary>
        ''' In grid mode this is the grid the buttons move through and count. Setting PageDataGrid1
        ''' also sets it.
        ''' </summary>
        Public Property DataGridView1 As DataGridView

        Private _PageDataGrid1 As PageDataGrid
        ''' <summary>
        ''' Records only what Pager_Exists last set; SetDefaultButtons changes the same buttons
        ''' without updating it.
        ''' </summary>
        Private _Pager_Exists As Boolean = True
        ''' <summary>
        ''' Kept in the order of Names in New, so index 0 to 3 are the pager buttons and 0 to 8
        ''' match the arguments of SetDefaultButtons.
        ''' </summary>
        Private ReadOnly Buttons As New List(Of Button)
        Private ReadOnly Label1 As New Label With {.AutoSize = True, .Anchor = AnchorStyles.Left, .Margin = New Padding(6, 6, 6, 0)}
        Private ReadOnly ButtonEvents As New Dictionary(Of String, Action)(StringComparer.OrdinalIgnoreCase)
        ''' <summary>
        ''' Set only by LoadCard. While it is set, every button works on Data and Position; while it
        ''' is Nothing, the buttons work on DataGridView1 or PageDataGrid1.
        ''' </summary>
        Private Card As FormDefault
        Private KeyField As String = ""
        Private Adapter As Core.MyAdapter
        Private Data As DataSet
        ''' <summary>
        ''' Index into Data.Tables(0).Rows of the record the card shows; kept within range by
        ''' LoadCard and MoveTo.
        ''' </summary>
        Private Position As Integer

        Public Sub New()
            Dim Panel As New FlowLayoutPanel With {.AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink, .Dock = DockStyle.Top, .WrapContents = False}
            ' Names and Texts are parallel arrays. Button_Click dispatches on these names and
            ' SetButtonEvent keys on them, so renaming one breaks both.
            Dim Names() As String = {"butFirst", "butPrev", "butNext", "butLast", "butNew", "butDelete", "butSave", "butRefresh", "butClose"}
            Dim Texts() As String = {"|<", "<", ">", ">|", "Новая", "Удалить", "Сохранить", "Обновить", "Закрыть"}
            For i As Integer = 0 To Names.Length - 1
                Dim Button1 As New Button With {.Name = Names(i), .Text = Texts(i), .AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink, .Margin = New Padding(2), .UseVisualStyleBackColor = True}
                AddHandler Button1.Click, AddressOf Button_Click
                Buttons.Add(Button1)
                Panel.Controls.Add(Button1)
                ' The label is added right after butPrev so the position text sits between the
                ' previous and next buttons.
                If i = 1 Then Panel.Controls.Add(Label1)
            Next
            Controls.Add(Panel)
            ' New and delete start hidden; a caller that wants them shows them through
            ' SetDefaultButtons.
            SetDefaultButtons(True, True, True, True, False, False, True, True, True)
        End Sub

        Public Property PageDataGrid1 As PageDataGrid
            Get
                Return _PageDataGrid1
            End Get
            Set(ByVal value As PageDataGrid)
                _PageDataGrid1 = value
                ' A Nothing value leaves DataGridView1 as it was.
                If value IsNot Nothing Then DataGridView1 = value.DataGridView1
            End Set
        End Property

        ''' <summary>
        ''' Whether the pager part (first, previous, position, next, last) is shown.
        ''' </summary>
        Public Property Pager_Exists As Boolean
            Get
                Return _Pager_Exists
            End Get
            Set(ByVal value As Boolean)
                _Pager_Exists = value
                Label1.Visible = value
                For i As Integer = 0 To 3
                    Buttons(i).Visible = value
                Next
            End Set
        End Property

        ''' <summary>
        ''' Shows or hides the buttons first, previous, next, last, new, delete, save, refresh and
        ''' close, in this order.
        ''' </summary>
        Public Sub SetDefaultButtons(ByVal First As Boolean, ByVal Prev As Boolean, ByVal [Next] As Boolean, ByVal Last As Boolean, ByVal [New] As Boolean, ByVal Delete As Boolean, ByVal Save As Boolean, ByVal Refresh As Boolean, ByVal Close As Boolean)
            Dim Shown() As Boolean = {First, Prev, [Next], Last, [New], Delete, Save, Refresh, Close}
            For i As Integer = 0 To Shown.Length - 1
                Buttons(i).Visible = Shown(i)
            Next
            ' The position label is shown whenever at least one of the four pager buttons is
            ' shown.
            Label1.Visible = First OrElse Prev OrElse [Next] OrElse Last
        End Sub

        ''' <summary>
        ''' Gives a button (by its name, e.g. "butRefresh") an action in place of its own.
        ''' </summary>
        Public Sub SetButtonEvent(ByVal ButtonName As String, ByVal Action As Action)
            ' A later call for the same name replaces the earlier action. The action still runs
            ' after the form's ButtonClick, and only when that does not return True.
            ButtonEvents(ButtonName) = Action
        End Sub

        Private Sub Button_Click(ByVal sender As Object, ByVal e As EventArgs)
            Dim Form1 As Form = FindForm()
            ' Looks up, on the form's runtime type, a method named ButtonClick taking exactly
            ' (Object, EventArgs); a form without one skips this step.
            Dim Method As Reflection.MethodInfo = If(Form1 Is Nothing, Nothing, Form1.GetType().GetMethod("ButtonClick", New Type() {GetType(Object), GetType(EventArgs)}))
            ' A ButtonClick written as a Sub returns Nothing, which nz turns into False, so the
            ' button's own action still runs.
            If Method IsNot Nothing AndAlso CBool(Core.INIT.nz(Method.Invoke(Form1, New Object() {sender, e}), False)) Then Return
            Dim ButtonName As String = CType(sender, Button).Name
            Dim Action As Action = Nothing
            If ButtonEvents.TryGetValue(ButtonName, Action) Then
                Action()
                Return
            End If
            Select Case ButtonName
                Case "butFirst" : MoveTo(0)
                ' On the first record this asks for -1, which MoveTo clamps to 0.
                Case "butPrev" : MoveTo(CurrentIndex() - 1)
                Case "butNext" : MoveTo(CurrentIndex() + 1)
                ' Integer.MaxValue is clamped by MoveTo to the last row, so this needs no row
                ' count.
                Case "butLast" : MoveTo(Integer.MaxValue)
                Case "butNew" : NewRecord()
                Case "butDelete" : DeleteRecord()
                Case "butSave" : Record_Save(True)
                Case "butRefresh" : RefreshRecords()
                Case "butClose" : If Form1 IsNot Nothing Then Form1.Close()
            End Select
        End Sub

        ''' <summary>
        ''' Reads a card's records (the menu's Source) and shows the one whose KeyField is Key, the
        ''' first when there is none.
        ''' </summary>
        Friend Sub LoadCard(ByVal Card As FormDefault, ByVal Menu As Core.Menus, ByVal Key As Object)
            Me.Card = Card
            KeyField = Menu.KeyField
            ' A reload disposes the adapter of the previous load, because Record_Save writes
            ' through whichever adapter is current.
            If Adapter IsNot Nothing Then Adapter.Dispose()
            Adapter = New Core.MyAdapter
            Adapter.GetDbDataAdapter(Menu.Source, CommandType.Text, Menu.ConnectionID, False)
            Data = New DataSet
            Adapter.Fill(Data)
            ' On a failed read Data becomes Nothing and the card is not redrawn, so CurrentRow is
            ' Nothing and Record_Save and MoveTo do nothing until a later load succeeds.
            If Adapter.CurrentError <> "" Then
                MsgBox(Adapter.CurrentError, MsgBoxStyle.Critical, Menu.Caption)
                Data = Nothing
                Return
            End If
            Position = 0
            If Key IsNot Nothing Then
                ' Keys are compared as invariant-culture strings, so an Integer 5 matches a key
                ' "5". Every row is scanned, so when several rows match, the last one wins. With
                ' no match, Position stays 0.
                For i As Integer = 0 To Data.Tables(0).Rows.Count - 1
                    If Convert.ToString(Data.Tables(0).Rows(i)(KeyField), Globalization.CultureInfo.InvariantCulture) = Convert.ToString(Key, Globalization.CultureInfo.InvariantCulture) Then Position = i
                Next
            End If
            ShowCard()
        End Sub

        Private ReadOnly Property CurrentRow As DataRow
            Get
                ' With no data or an empty table there is no current row, and callers must allow
                ' for Nothing.
                If Data Is Nothing OrElse Data.Tables(0).Rows.Count = 0 Then Return Nothing
                Return Data.Tables(0).Rows(Position)
            End Get
        End Property

        Private Sub ShowCard()
            ' Needs Data to be set. LoadCard calls this only after a successful fill, and MoveTo
            ' only after checking Data.
            Card.ShowRecord(Data.Tables(0), CurrentRow)
            ShowLabel()
        End Sub

        Friend Sub ShowLabel()
            Dim Count As Integer = 0
            If Card IsNot Nothing AndAlso Data IsNot Nothing Then Count = Data.Tables(0).Rows.Count
            ' The grid's blank row for new entries is not counted. For example, 11 grid rows with
            ' AllowUserToAddRows give 10.
            If Card Is Nothing AndAlso DataGridView1 IsNot Nothing Then Count = DataGridView1.Rows.Count - If(DataGridView1.AllowUserToAddRows, 1, 0)
            ' Math.Min keeps the shown number within the count. With the current cell on that
            ' blank row (index 10 of the example) the label reads 10 of 10, and an empty set reads
            ' 0 of 0.
            Label1.Text = "Запись " & Math.Min(CurrentIndex() + 1, Count) & " из " & Count
        End Sub

        Private Function CurrentIndex() As Integer
            If Card IsNot Nothing Then Return Position
            If DataGridView1 IsNot Nothing AndAlso DataGridView1.CurrentCell IsNot Nothing Then Return DataGridView1.CurrentCell.RowIndex
            Return 0
        End Function

        ''' <summary>
        ''' Moves to a record: a card saves the current one first and stays when that fails.
        ''' </summary>
        Private Sub MoveTo(ByVal Index As Integer)
            If Card IsNot Nothing Then
                ' The silent save shows no success message, but Record_Save still shows a failure.
                ' In that case Position does not change, so the edited record stays on screen.
                If Data Is Nothing OrElse Data.Tables(0).Rows.Count = 0 OrElse Not Record_Save(False) Then Return
                Position = Math.Max(0, Math.Min(Index, Data.Tables(0).Rows.Count - 1))
                ShowCard()
            ElseIf DataGridView1 IsNot Nothing AndAlso DataGridView1.Rows.Count > 0 Then
                ' The upper bound leaves out the blank new-entry row. For example, 11 rows with
                ' AllowUserToAddRows give a last index of 9.
                Dim Row As Integer = Math.Max(0, Math.Min(Index, DataGridView1.Rows.Count - If(DataGridView1.AllowUserToAddRows, 2, 1)))
                ' The first visible cell is chosen because a hidden cell cannot become the current
                ' cell. If a row has no visible cell, the current cell stays where it was.
                Dim Cell As DataGridViewCell = DataGridView1.Rows(Row).Cells.Cast(Of DataGridViewCell)().FirstOrDefault(Function(c) c.Visible)
                If Cell IsNot Nothing Then DataGridView1.CurrentCell = Cell
                ShowLabel()
            End If
        End Sub

        Private Sub NewRecord()
            If Card IsNot Nothing Then Throw New NotImplementedException("PageNavigator: новая запись карточки")
            If PageDataGrid1 IsNot Nothing Then PageDataGrid1.AddRow()
        End Sub

        Private Sub DeleteRecord()
            If Card IsNot Nothing Then Throw New NotImplementedException("PageNavigator: удаление записи карточки")
            ' The blank new-entry row has no data row behind it, so it is left alone.
            If DataGridView1 Is Nothing OrElse DataGridView1.CurrentRow Is Nothing OrElse DataGridView1.CurrentRow.IsNewRow Then Return
            ' DataRow.Delete removes a row that was added since the last save outright. Any other
            ' row is only marked Deleted and is removed from the database by the next save.
            CType(DataGridView1.CurrentRow.DataBoundItem, DataRowView).Row.Delete()
            ShowLabel()
        End Sub

        Private Sub RefreshRecords()
            If Card IsNot Nothing Then
                ' The current key is kept so that LoadCard can return to the same record after the
                ' reload. With no current row, it falls back to the first record.
                Dim Key As Object = If(CurrentRow Is Nothing, Nothing, CurrentRow(KeyField))
                ' The menu is found again by matching the card form's Name to FormName, ignoring
                ' case.
                Dim Menu As Core.Menus = Core.INIT.AllMenus.Find(Function(m) String.Equals(m.FormName, Card.Name, StringComparison.OrdinalIgnoreCase))
                LoadCard(Card, Menu, Key)
            ElseIf PageDataGrid1 IsNot Nothing Then
                PageDataGrid1.Reload()
            End If
        End Sub

        ''' <summary>
        ''' Writes the edited record of the card and its sub-grids, or the grid's rows, back to the
        ''' database; a failure is shown. Returns whether all was saved.
        ''' </summary>
        Public Function Record_Save(Optional ByVal ShowMessage As Boolean = True) As Boolean
            Dim ErrorText As String = ""
            Try
                If Card IsNot Nothing AndAlso Data IsNot Nothing Then
                    ' The current row goes to the card's CollectRecord before the check for
                    ' changes, so whatever that puts into the row is included in this save.
                    Card.CollectRecord(CurrentRow)
                    ' The adapter is called only when the main table has pending changes. The
                    ' sub-grids are saved only when that write, if any, reported no error.
                    If Data.Tables(0).GetChanges() IsNot Nothing Then
                        Adapter.Update(Data)
                        ErrorText = Adapter.CurrentError
                    End If
                    If ErrorText = "" Then ErrorText = Card.SaveSubGrids()
                ElseIf PageDataGrid1 IsNot Nothing Then
                    ErrorText = PageDataGrid1.Save()
                End If
            Catch ex As Exception
                ' A thrown exception is handled like a reported error, so callers only ever get
                ' True or False.
                ErrorText = ex.Message
            End Try
            If ErrorText <> "" Then
                ' A failure is always shown, whatever ShowMessage says; ShowMessage only controls
                ' the success message.
                MsgBox(ErrorText, MsgBoxStyle.Critical, "Запись не сохранена")
                Return False
            End If
            If ShowMessage Then MsgBox("Запись сохранена", MsgBoxStyle.Information)
            ' Also reached when there is neither card data nor a grid, so a save with nothing to
            ' do returns True.
            Return True
        End Function

    End Class

End Namespace
