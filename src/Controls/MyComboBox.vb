Namespace Controls

    ''' <summary>
    ''' A combo box bound to a column (My_Name) of its card, its list taken from the registry.
    ''' </summary>
    Public Class MyComboBox
        Inherits ComboBox

        Public Enum EnumTypeCombobox
            Standart
            Combobox_ALL
            Combobox_REPORT
            Combobox_ПРОВОДКИ
            DB
            Dictionary
            DropDownList
            FullwithFilter
            FullwithSearchPanel
            Link
            Server
        End Enum

        Public Property My_Caption As String = ""
        Public Property My_CaptionLabel As Label
        Public Property My_ConnectionID As Integer = -1
        Public Property My_DataSource As String = ""
        Public Property My_Fields As String()
        Public Property My_Filter As String = ""
        Public Property My_IsAddBlankRow As Boolean
        Public Property My_IsAutoComplateMode As Boolean
        Public Property My_Name As String = ""
        Public Property My_SQL As String = ""
        Public Property My_TypeCombobox As EnumTypeCombobox = EnumTypeCombobox.Standart

        ''' <summary>
        ''' Mono draws SystemColors.ActiveCaptionText (black on Windows) white, which would hide the
        ''' text on the designers' white boxes; it is drawn as ControlText.
        ''' </summary>
        Public Overrides Property ForeColor As Color
            Get
                Return MyBase.ForeColor
            End Get
            Set(ByVal value As Color)
                MyBase.ForeColor = If(value = SystemColors.ActiveCaptionText, SystemColors.ControlText, value)
            End Set
        End Property

        ''' <summary>
        ''' Fills the list named by My_DataSource: a view of the registry "Combobox_ALL_..." ("*"
        ''' stands for My_Name), any other name a saved query of the company's database.
        ''' </summary>
        Public Sub My_Fill()
            If My_DataSource = "" Then Return
            Dim SQL As String = "SELECT * FROM [" & My_DataSource & "]"
            Dim ConnectionID As Integer = My_ConnectionID
            If My_DataSource.StartsWith("Combobox_ALL_", StringComparison.OrdinalIgnoreCase) Then
                Dim View As Core.Views = Core.INIT.ViewInfo(My_DataSource.Replace("*", My_Name))
                If View Is Nothing Then
                    Core.Log.Debug("MyComboBox " & Name & ": в реестре нет списка " & My_DataSource.Replace("*", My_Name))
                    Return
                End If
                SQL = View.SQL
                ConnectionID = View.ConnectionID
            End If
            Core.Fill.Combobox(Me, SQL, ConnectionID, My_IsAddBlankRow, My_IsAutoComplateMode)
            If My_TypeCombobox = EnumTypeCombobox.Server AndAlso DataSource IsNot Nothing Then
                ' A Server list offers the values of its view as plain entries, which take the
                ' entries that a card adds (formКомпании.Категория_Enter); its text is the value.
                Dim Values() As Object = CType(DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) r(ValueMember)).ToArray()
                DataSource = Nothing
                DisplayMember = ""
                ValueMember = ""
                Items.AddRange(Values)
            End If
        End Sub

        ''' <summary>
        ''' Enter ends a choice: Mono's box would pass it to its text box, which drops the chosen
        ''' entry although its text stays shown.
        ''' </summary>
        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If e.KeyChar = ChrW(Keys.Enter) Then e.Handled = True
        End Sub

        ''' <summary>
        ''' Selects the entry whose value is Value (compared as text, so that the list's and the
        ''' record's number types need not agree); none when there is no such entry.
        ''' </summary>
        Public Sub My_SelectValue(ByVal Value As Object)
            SelectedIndex = -1
            Dim Table As DataTable = TryCast(DataSource, DataTable)
            If Table Is Nothing OrElse Value Is Nothing OrElse IsDBNull(Value) Then Return
            Dim ValueText As String = Convert.ToString(Value, Globalization.CultureInfo.InvariantCulture)
            For i As Integer = 0 To Table.Rows.Count - 1
                If Convert.ToString(Table.Rows(i)(ValueMember), Globalization.CultureInfo.InvariantCulture) = ValueText Then
                    SelectedIndex = i
                    Return
                End If
            Next
        End Sub

    End Class

End Namespace
