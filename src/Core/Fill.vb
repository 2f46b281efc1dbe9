Namespace Core

    Public NotInheritable Class Fill

        ''' <summary>
        ''' Fills a list from a query whose first column is the value and second the text; a blank
        ''' first entry when asked for.
        ''' </summary>
        Public Shared Sub Combobox(ByVal Cbox As ListControl, ByVal SQL As String, ByVal ConnectionID As Integer, Optional ByVal IsAddBlankRow As Boolean = False, Optional ByVal IsAutoComplete As Boolean = False)
            ' On failure GetDataset returns Nothing and leaves the reason in INIT.ErrorText, which
            ' is shown here with the list's name.
            Dim ds As DataSet = INIT.GetDataset(SQL, CommandType.Text, ConnectionID)
            If ds Is Nothing Then
                MsgBox(INIT.ErrorText, MsgBoxStyle.Critical, "Fill.Combobox: " & Cbox.Name)
                Return
            End If
            Dim table As DataTable = ds.Tables(0)
            If IsAddBlankRow Then
                Dim blank As DataRow = table.NewRow()
                ' A value column that is not text gets 0 in the blank row. A text column keeps
                ' DBNull there.
                If table.Columns(0).DataType IsNot GetType(String) Then blank(0) = 0
                table.Rows.InsertAt(blank, 0)
            End If
            ' The source is detached first, so the member names below are not applied to the old
            ' table.
            Cbox.DataSource = Nothing
            ' For a one-column query, Math.Min(1, 0) picks column 0, so the same column serves as
            ' both text and value.
            Cbox.DisplayMember = table.Columns(Math.Min(1, table.Columns.Count - 1)).ColumnName
            Cbox.ValueMember = table.Columns(0).ColumnName
            Cbox.DataSource = table
            If IsAutoComplete AndAlso TypeOf Cbox Is ComboBox Then
                CType(Cbox, ComboBox).AutoCompleteSource = AutoCompleteSource.ListItems
                CType(Cbox, ComboBox).AutoCompleteMode = AutoCompleteMode.SuggestAppend
            End If
        End Sub

    End Class

End Namespace
