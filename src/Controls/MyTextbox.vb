Namespace Controls

    ''' <summary>
    ''' A text box bound to a column (My_Name) of its card; a Numeric one shows its number with
    ''' My_Format.
    ''' </summary>
    Public Class MyTextbox
        Inherits TextBox

        Public Enum FormatType
            None
            Text
            Numeric
            Email
            Hyperlink
            RegularExpression
        End Enum

        Public Property My_Caption As String = ""
        Public Property My_CaptionLabel As Label
        Public Property My_ConnectionID As Integer = -1
        Public Property My_Fields As String()
        Public Property My_Format As String
        Public Property My_FormatType As FormatType = FormatType.None
        Public Property My_IsMultiselect As Boolean
        Public Property My_Name As String = ""
        Public Property My_RegularExpression As String = ""
        Public Property My_SQL As String = ""
        Public Property My_WaterMarkColor As Color = Color.Gray
        Public Property My_WaterMarkText As String = ""

    End Class

End Namespace
