Namespace Controls

    ''' <summary>
    ''' A grid of a query's rows with its PageNavigator1, saved back through Core.MyAdapter. A
    ''' column whose name has a list in the registry (Combobox_ALL_column) is a combo box column
    ''' of that list.
    ''' </summary>
    Public Class PageDataGrid
        Inherits UserControl

        Public ReadOnly DataGridView1 As New DataGridView With {.Dock = DockStyle.Fill, .AutoGenerateColumns = False, .AllowUserToAddRows = False}
        Public ReadOnly PageNavigator1 As New PageNavigator With {.Dock = DockStyle.Bottom, .AutoSize = True}
        Protected ReadOnly HiddenColumns As New List(Of String)
        ''' <summary>The columns shown, Nothing for all but the hidden ones.</summary>
        Protected ShownColumns As List(Of String)
        Private Adapter As Core.MyAdapter
        Private Data As DataSet
        Private LastSQL As String = ""
        Private LastConnectionID As Integer

        Public Sub New()
            Controls.Add(DataGridView1)
            Controls.Add(PageNavigator1)
            PageNavigator1.PageDataGrid1 = Me
            PageNavigator1.SetDefaultButtons(True, True, True, True, True, True, True, True, False)
            AddHandler DataGridView1.DataError, Sub(sender As Object, e As DataGridViewDataErrorEventArgs)
                                                    Core.Log.Debug(Name & ": " & e.Exception.Message)
                                                    e.ThrowException = False
                                                End Sub
        End Sub

        ''' <summary>
        ''' Shows the rows of SQL, over ConnectionID or else the connection of the menu with the
        ''' tag MenuTag; IsEdit lets the rows be edited. The fifth argument is not used.
        ''' </summary>
        Public Sub Setting(ByVal MenuTag As String, ByVal SQL As String, ByVal ConnectionID As Integer, ByVal IsEdit As Boolean, ByVal Unused As Boolean)
            Dim Menu As Core.Menus = Core.INIT.MenuTagInfo(MenuTag)
            If ConnectionID <= 0 AndAlso Menu IsNot Nothing Then ConnectionID = Menu.ConnectionID
            DataGridView1.ReadOnly = Not IsEdit
            LoadData(SQL, ConnectionID)
        End Sub

        ''' <summary>
        ''' Reads the rows of SQL and shows those that IsOwnRow keeps.
        ''' </summary>
        Protected Sub LoadData(ByVal SQL As String, ByVal ConnectionID As Integer)
            LastSQL = SQL
            LastConnectionID = ConnectionID
            If Adapter IsNot Nothing Then Adapter.Dispose()
            Adapter = New Core.MyAdapter
            Adapter.GetDbDataAdapter(SQL, CommandType.Text, ConnectionID, False)
            Data = New DataSet
            Adapter.Fill(Data)
            If Adapter.CurrentError <> "" OrElse Data.Tables.Count = 0 Then
                MsgBox(Adapter.CurrentError, MsgBoxStyle.Critical, Name)
                Clear()
                Return
            End If
            Dim Table As DataTable = Data.Tables(0)
            For Each Row As DataRow In Table.Rows.Cast(Of DataRow)().Where(Function(r) Not IsOwnRow(r)).ToList()
                Table.Rows.Remove(Row)
            Next
            AddHandler Table.TableNewRow, Sub(sender As Object, e As DataTableNewRowEventArgs) NewRowDefaults(e.Row)
            DataGridView1.DataSource = Nothing
            DataGridView1.Columns.Clear()
            For Each Column As DataColumn In Table.Columns
                Dim GridColumn As DataGridViewColumn = New DataGridViewTextBoxColumn
                Dim View As Core.Views = Core.INIT.ViewInfo("Combobox_ALL_" & Column.ColumnName)
                If Column.DataType Is GetType(Boolean) Then
                    GridColumn = New DataGridViewCheckBoxColumn
                ElseIf View IsNot Nothing Then
                    Dim List As DataSet = Core.INIT.GetDataset(View.SQL, CommandType.Text, View.ConnectionID)
                    Dim Combo As New DataGridViewComboBoxColumn
                    If List IsNot Nothing Then
                        Combo.DataSource = List.Tables(0)
                        Combo.ValueMember = List.Tables(0).Columns(0).ColumnName
                        Combo.DisplayMember = List.Tables(0).Columns(Math.Min(1, List.Tables(0).Columns.Count - 1)).ColumnName
                    End If
                    GridColumn = Combo
                End If
                GridColumn.Name = Column.ColumnName
                GridColumn.DataPropertyName = Column.ColumnName
                GridColumn.HeaderText = Column.ColumnName
                GridColumn.Visible = Not HiddenColumns.Contains(Column.ColumnName, StringComparer.OrdinalIgnoreCase) AndAlso (ShownColumns Is Nothing OrElse ShownColumns.Contains(Column.ColumnName, StringComparer.OrdinalIgnoreCase))
                DataGridView1.Columns.Add(GridColumn)
            Next
            DataGridView1.DataSource = Table
            PageNavigator1.ShowLabel()
        End Sub

        ''' <summary>
        ''' Adds a row (the grid's own new row is not used: Mono's grid loses it) and moves to it.
        ''' </summary>
        Friend Sub AddRow()
            If Data Is Nothing Then Return
            Data.Tables(0).Rows.Add(Data.Tables(0).NewRow())
            Dim Cell As DataGridViewCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells.Cast(Of DataGridViewCell)().FirstOrDefault(Function(c) c.Visible)
            If Cell IsNot Nothing Then DataGridView1.CurrentCell = Cell
            DataGridView1.Focus()
            PageNavigator1.ShowLabel()
        End Sub

        ''' <summary>
        ''' Whether a row read by the query is shown (and saved); all here.
        ''' </summary>
        Protected Overridable Function IsOwnRow(ByVal Row As DataRow) As Boolean
            Return True
        End Function

        ''' <summary>
        ''' Values of a row that the user adds; none here.
        ''' </summary>
        Protected Overridable Sub NewRowDefaults(ByVal Row As DataRow)
        End Sub

        Protected Sub Clear()
            Data = Nothing
            DataGridView1.DataSource = Nothing
        End Sub

        Friend Overridable Sub Reload()
            If LastSQL <> "" Then LoadData(LastSQL, LastConnectionID)
        End Sub

        ''' <summary>
        ''' Writes the added, edited and deleted rows back and reads them again (to show the new
        ''' rows' keys); returns the failure's text or "".
        ''' </summary>
        Friend Function Save() As String
            If Data Is Nothing Then Return ""
            DataGridView1.EndEdit()
            Dim Manager As BindingManagerBase = DataGridView1.BindingContext(DataGridView1.DataSource, DataGridView1.DataMember)
            If Manager IsNot Nothing Then Manager.EndCurrentEdit()
            If Data.Tables(0).GetChanges() Is Nothing Then Return ""
            Adapter.Update(Data)
            If Adapter.CurrentError <> "" Then Return Adapter.CurrentError
            Reload()
            Return ""
        End Function

    End Class

End Namespace
