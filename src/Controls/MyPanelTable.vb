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

        ''' <summary>
        ''' Puts each field's My_Caption into a label in the cell to the left of the field, when
        ''' that cell is free; the label is shown while the field is.
        ''' </summary>
        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            For Each Item As Control In Controls.Cast(Of Control)().ToList()
                Dim Caption As String = ""
                If TypeOf Item Is MyTextbox Then Caption = CType(Item, MyTextbox).My_Caption
                If TypeOf Item Is MyComboBox Then Caption = CType(Item, MyComboBox).My_Caption
                Dim Column As Integer = GetColumn(Item)
                If Caption = "" OrElse Column < 1 OrElse GetControlFromPosition(Column - 1, GetRow(Item)) IsNot Nothing Then Continue For
                Dim Label1 As New Label With {.Text = Caption, .AutoSize = True, .Anchor = AnchorStyles.Left}
                Controls.Add(Label1, Column - 1, GetRow(Item))
                Label1.Visible = Item.Visible
                AddHandler Item.VisibleChanged, Sub() Label1.Visible = Item.Visible
                If TypeOf Item Is MyTextbox Then CType(Item, MyTextbox).My_CaptionLabel = Label1
                If TypeOf Item Is MyComboBox Then CType(Item, MyComboBox).My_CaptionLabel = Label1
            Next
        End Sub

    End Class

End Namespace
