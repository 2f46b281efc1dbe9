Namespace Controls

    ''' <summary>
    ''' A date picker bound to a date column of its card.
    ''' </summary>
    Public Class MyDateTimePicker
        Inherits DateTimePicker

        Public Property NullValue As String = ""

    End Class

End Namespace
