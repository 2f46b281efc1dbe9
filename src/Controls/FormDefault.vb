Namespace Controls

    ''' <summary>
    ''' The base of the card forms. Tag holds {PageNavigator, mode}: the navigator's
    ''' Parameters.CurrentPosition(key) names the record to open. On Load the card finds its menu
    ''' in the registry (the menu whose FormName is the form's Name), reads the menu's Source and
    ''' shows that record in its own PageNavigator, each control bound to the column of its
    ''' My_Name (or Name). FormDefault_Load may be called again to reload.
    ''' </summary>
    Public Class FormDefault
        Inherits Form

        Public Property My_Tabs As String()

        Private ListsFilled As Boolean
        ''' <summary>The value each bound control showed, so that only edited fields are written.</summary>
        Private ReadOnly ShownValues As New Dictionary(Of Control, Object)

        Public Sub FormDefault_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
            If Tag Is Nothing Then Tag = New Object() {New PageNavigator, "edit"}
            Dim Args() As Object = CType(Tag, Object())
            If CStr(Args(1)) <> "edit" Then Throw New NotImplementedException("FormDefault: режим " & CStr(Args(1)))
            Dim Menu As Core.Menus = Core.INIT.AllMenus.Find(Function(m) String.Equals(m.FormName, Name, StringComparison.OrdinalIgnoreCase))
            If Menu Is Nothing Then
                MsgBox("В реестре нет меню формы " & Name, MsgBoxStyle.Critical)
                Return
            End If
            If Not ListsFilled Then
                For Each Combo As MyComboBox In AllControls(Me).OfType(Of MyComboBox)()
                    Combo.My_Fill()
                Next
                ListsFilled = True
                ' Mono sizes an auto-sized box from the bounds of a child docked to fill it, so the
                ' two keep whatever size they once had or grow each other without end: each such
                ' box (innermost first) gets the height its child needs, and the form keeps the size
                ' its designer gave it.
                AutoSize = False
                For Each Box As Control In AllControls(Me).Reverse()
                    Dim Child As Control = Box.Controls.Cast(Of Control)().FirstOrDefault(Function(c) c.Dock = DockStyle.Fill)
                    If Box.AutoSize AndAlso Child IsNot Nothing AndAlso Not TypeOf Box Is TableLayoutPanel Then
                        Box.AutoSize = False
                        Box.Height = Child.Top + If(Child.AutoSize, Child.GetPreferredSize(New Size(Child.Width, 0)).Height, Child.Height) + Box.Padding.Bottom
                    End If
                Next
                PerformLayout()
            End If
            Dim Pager As PageNavigator = AllControls(Me).OfType(Of PageNavigator)().First()
            Pager.LoadCard(Me, Menu, CType(Args(0), PageNavigator).Parameters.CurrentPosition(Menu.KeyField))
        End Sub

        ''' <summary>
        ''' The controls of a container and of its children, without the insides of navigators and
        ''' grids.
        ''' </summary>
        Friend Shared Iterator Function AllControls(ByVal Parent As Control) As IEnumerable(Of Control)
            For Each Child As Control In Parent.Controls
                Yield Child
                If Not (TypeOf Child Is PageNavigator OrElse TypeOf Child Is PageDataGrid) Then
                    For Each Inner As Control In AllControls(Child)
                        Yield Inner
                    Next
                End If
            Next
        End Function

        Friend Shared Function ColumnOf(ByVal Item As Control) As String
            Dim Column As String = ""
            If TypeOf Item Is MyTextbox Then Column = CType(Item, MyTextbox).My_Name
            If TypeOf Item Is MyComboBox Then Column = CType(Item, MyComboBox).My_Name
            If Column = "" Then Column = Item.Name
            Return Column
        End Function

        Private Function BoundControls(ByVal Table As DataTable) As List(Of Control)
            Return AllControls(Me).Where(Function(c) (TypeOf c Is TextBox OrElse TypeOf c Is MyComboBox OrElse TypeOf c Is MyDateTimePicker OrElse TypeOf c Is CheckBox) AndAlso Table.Columns.Contains(ColumnOf(c))).ToList()
        End Function

        ''' <summary>
        ''' The value a control holds: a combo box with a list its SelectedValue, a check box
        ''' Checked, a date picker Value, otherwise Text.
        ''' </summary>
        Friend Shared Function ValueOf(ByVal Item As Control) As Object
            If TypeOf Item Is ComboBox AndAlso CType(Item, ComboBox).DataSource IsNot Nothing Then Return CType(Item, ComboBox).SelectedValue
            If TypeOf Item Is CheckBox Then Return CType(Item, CheckBox).Checked
            If TypeOf Item Is DateTimePicker Then Return CType(Item, DateTimePicker).Value
            Return Item.Text
        End Function

        ''' <summary>
        ''' A control's value in the type of a column; empty text is Null.
        ''' </summary>
        Friend Shared Function ToColumn(ByVal Value As Object, ByVal Column As DataColumn) As Object
            If Value Is Nothing OrElse IsDBNull(Value) OrElse (TypeOf Value Is String AndAlso CStr(Value) = "") Then Return DBNull.Value
            If Column.DataType Is GetType(String) Then Return Value.ToString()
            Return Convert.ChangeType(Value, Column.DataType, Globalization.CultureInfo.CurrentCulture)
        End Function

        ''' <summary>
        ''' Shows a record (Nothing: none) in the bound controls, then the sub-grids of the new
        ''' record.
        ''' </summary>
        Friend Sub ShowRecord(ByVal Table As DataTable, ByVal Row As DataRow)
            ShownValues.Clear()
            For Each Item As Control In BoundControls(Table)
                Dim Value As Object = If(Row Is Nothing, DBNull.Value, Row(ColumnOf(Item)))
                If TypeOf Item Is MyComboBox AndAlso CType(Item, MyComboBox).DataSource IsNot Nothing Then
                    CType(Item, MyComboBox).My_SelectValue(Value)
                ElseIf TypeOf Item Is CheckBox Then
                    CType(Item, CheckBox).Checked = CBool(Core.INIT.nz(Value, False))
                ElseIf TypeOf Item Is DateTimePicker Then
                    If TypeOf Value Is Date Then CType(Item, DateTimePicker).Value = CDate(Value)
                ElseIf TypeOf Item Is MyTextbox AndAlso CType(Item, MyTextbox).My_FormatType = MyTextbox.FormatType.Numeric AndAlso Not String.IsNullOrEmpty(CType(Item, MyTextbox).My_Format) AndAlso IsNumeric(Value) Then
                    Item.Text = Format(Value, CType(Item, MyTextbox).My_Format)
                Else
                    Item.Text = Core.INIT.nz(Value, "").ToString()
                End If
                ShownValues(Item) = ValueOf(Item)
            Next
            For Each SubGrid As formDefaultSub In AllControls(Me).OfType(Of formDefaultSub)()
                SubGrid.ShowParentRows()
            Next
        End Sub

        ''' <summary>
        ''' Writes the fields edited since ShowRecord into the record.
        ''' </summary>
        Friend Sub CollectRecord(ByVal Row As DataRow)
            If Row Is Nothing Then Return
            For Each Item As Control In BoundControls(Row.Table)
                Dim Value As Object = ValueOf(Item)
                If Not Object.Equals(Value, ShownValues(Item)) Then
                    Row(ColumnOf(Item)) = ToColumn(Value, Row.Table.Columns(ColumnOf(Item)))
                    ShownValues(Item) = Value
                End If
            Next
        End Sub

        ''' <summary>
        ''' Saves the sub-grids of the card; returns the first failure's text or "".
        ''' </summary>
        Friend Function SaveSubGrids() As String
            For Each SubGrid As formDefaultSub In AllControls(Me).OfType(Of formDefaultSub)()
                Dim ErrorText As String = SubGrid.Save()
                If ErrorText <> "" Then Return ErrorText
            Next
            Return ""
        End Function

    End Class

End Namespace
