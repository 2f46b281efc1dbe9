Namespace Controls

    ''' <summary>
    ''' The sub-grid of a card: the rows of a table that belong to the card's record. A row the
    ''' user adds takes ParentKey from the card's control of that name and each DefaultValues
    ''' column from the card's control named there. The rows are saved with the card.
    ''' </summary>
    Public Class formDefaultSub
        Inherits PageDataGrid

        Public Property SQL As String = ""
        Public Property ConnectionID As String = "-1"
        Public ReadOnly DefaultValues As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Private TableName As String = ""
        Private ParentKey As String = ""
        Private OrderBy As String = ""

        Public Sub New()
            PageNavigator1.Visible = False
        End Sub

        ''' <summary>
        ''' Shows the rows of SQL or, when SQL is empty, the rows of TableName whose ParentKey is
        ''' the card's, ordered by OrderBy when given; KeyField and ParentKey are not shown. The
        ''' fifth argument is not used.
        ''' </summary>
        Public Sub LoadTable(ByVal TableName As String, ByVal KeyField As String, ByVal ParentKey As String, ByVal OrderBy As String, ByVal Unused As String)
            Me.TableName = TableName
            Me.ParentKey = ParentKey
            Me.OrderBy = OrderBy
            HiddenColumns.Clear()
            HiddenColumns.AddRange(New String() {KeyField, ParentKey})
            If SQL <> "" Then
                LoadData(SQL, CInt(ConnectionID))
            Else
                LoadOwnRows()
            End If
        End Sub

        Private Sub LoadOwnRows()
            LoadData("SELECT * FROM [" & TableName & "] WHERE [" & ParentKey & "]=?" & If(OrderBy <> "", " ORDER BY [" & OrderBy & "]", ""), CInt(ConnectionID), CardValue(ParentKey))
        End Sub

        ''' <summary>
        ''' The card shows another record: rows read by the card's own SQL are of the former one
        ''' and are dropped until the card loads them again.
        ''' </summary>
        Friend Sub ShowParentRows()
            If TableName = "" Then Return
            If SQL <> "" Then
                TableName = ""
                Clear()
            Else
                LoadOwnRows()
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
