Namespace Controls

    ''' <summary>
    ''' The sub-grid of a card: the rows of a table that belong to the card's record, with the
    ''' buttons new and delete. A new row takes ParentKey from the card's control of that name and
    ''' each DefaultValues column from the card's control named there. The rows are saved with the
    ''' card.
    ''' </summary>
    Public Class formDefaultSub
        Inherits PageDataGrid

        Public Property SQL As String = ""
        Public Property ConnectionID As String = "-1"
        Public ReadOnly DefaultValues As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Private TableName As String = ""
        Private KeyField As String = ""
        Private ParentKey As String = ""
        Private OrderBy As String = ""
        ''' <summary>The keys of the rows that SQL selects.</summary>
        Private OwnKeys As HashSet(Of String)

        Public Sub New()
            PageNavigator1.SetDefaultButtons(False, False, False, False, True, True, False, False, False)
        End Sub

        ''' <summary>
        ''' Shows the rows of TableName that belong to the card's record: those that SQL selects,
        ''' with its columns, or when SQL is empty those whose ParentKey is the card's (Core.MyAdapter
        ''' reads a query without parameters, so they are picked here); ordered by OrderBy when
        ''' given, KeyField and ParentKey not shown. The rows are read from the whole table so that
        ''' a new row keeps all its DefaultValues. The fifth argument is not used.
        ''' </summary>
        Public Sub LoadTable(ByVal TableName As String, ByVal KeyField As String, ByVal ParentKey As String, ByVal OrderBy As String, ByVal Unused As String)
            Me.TableName = TableName
            Me.KeyField = KeyField
            Me.ParentKey = ParentKey
            Me.OrderBy = OrderBy
            HiddenColumns.Clear()
            HiddenColumns.AddRange(New String() {KeyField, ParentKey})
            Reload()
        End Sub

        Friend Overrides Sub Reload()
            OwnKeys = Nothing
            ShownColumns = Nothing
            If SQL <> "" Then
                Dim Rows As DataSet = Core.INIT.GetDataset(SQL, CommandType.Text, CInt(ConnectionID))
                If Rows Is Nothing Then
                    MsgBox(Core.INIT.ErrorText, MsgBoxStyle.Critical, Name)
                    Clear()
                    Return
                End If
                OwnKeys = New HashSet(Of String)(Rows.Tables(0).Rows.Cast(Of DataRow)().Select(Function(r) Convert.ToString(r(KeyField), Globalization.CultureInfo.InvariantCulture)))
                ShownColumns = Rows.Tables(0).Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName).ToList()
            End If
            LoadData("SELECT * FROM [" & TableName & "]" & If(OrderBy <> "", " ORDER BY [" & OrderBy & "]", ""), CInt(ConnectionID))
        End Sub

        Protected Overrides Function IsOwnRow(ByVal Row As DataRow) As Boolean
            If OwnKeys IsNot Nothing Then Return OwnKeys.Contains(Convert.ToString(Row(KeyField), Globalization.CultureInfo.InvariantCulture))
            Return Convert.ToString(Row(ParentKey), Globalization.CultureInfo.InvariantCulture) = Convert.ToString(CardValue(ParentKey), Globalization.CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' The card shows another record: rows of the card's own SQL are of the former one and
        ''' are dropped until the card loads them again, at once when the grid's tab is shown (the
        ''' card builds that SQL when its tab is chosen); the others are read again.
        ''' </summary>
        Friend Sub ShowParentRows()
            If TableName = "" Then Return
            If SQL <> "" Then
                TableName = ""
                Clear()
                Dim Page As Control = Parent
                While Page IsNot Nothing AndAlso Not TypeOf Page Is TabPage
                    Page = Page.Parent
                End While
                Dim Tabs As TabControl = If(Page Is Nothing, Nothing, TryCast(Page.Parent, TabControl))
                If Tabs IsNot Nothing AndAlso Tabs.SelectedTab Is Page Then
                    GetType(TabControl).GetMethod("OnSelectedIndexChanged", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Tabs, New Object() {EventArgs.Empty})
                End If
            Else
                Reload()
            End If
        End Sub

        Private Function CardValue(ByVal ControlName As String) As Object
            Dim Found() As Control = FindForm().Controls.Find(ControlName, True)
            If Found.Length = 0 Then Return DBNull.Value
            Return FormDefault.ValueOf(Found(0))
        End Function

        Protected Overrides Sub NewRowDefaults(ByVal Row As DataRow)
            If Row.Table.Columns.Contains(ParentKey) Then Row(ParentKey) = FormDefault.ToColumn(CardValue(ParentKey), Row.Table.Columns(ParentKey))
            For Each Item As KeyValuePair(Of String, String) In DefaultValues
                If Row.Table.Columns.Contains(Item.Key) Then Row(Item.Key) = FormDefault.ToColumn(CardValue(Item.Value), Row.Table.Columns(Item.Key))
            Next
        End Sub

    End Class

End Namespace
