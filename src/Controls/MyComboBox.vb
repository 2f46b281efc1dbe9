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

    End Class

End Namespace
