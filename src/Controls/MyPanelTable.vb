Namespace Controls

    ''' <summary>
    ''' A table of a card's fields and their captions.
    ''' </summary>
    Public Class MyPanelTable
        Inherits TableLayoutPanel

        Public Enum ObjectCommand
            None
            Empty
        End Enum

        Public Property My_AutoFormat As Boolean
        Public Property My_Command As ObjectCommand = ObjectCommand.None
        Public Property My_GroupID As String

    End Class

End Namespace
