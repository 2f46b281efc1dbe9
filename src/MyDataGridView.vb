' Grid that holds a binding source, a navigator reference and grouping text, and puts its own
' navigator in as a child control while painting.
Imports System.Windows.Forms.BindingNavigator

Public Class MyDataGridView

    Public Property Binding_Source As BindingSource
    Private _MyBindingNavigator As galdelix.MyBindingNavigator
    Public Property MyBindingNavigator As galdelix.MyBindingNavigator
        Get
            Return _MyBindingNavigator
        End Get
        Set(ByVal value As galdelix.MyBindingNavigator)
            _MyBindingNavigator = value
        End Set
    End Property
    Public Property GroupColumns As String
    ''' <summary>
    ''' This instance is what gets added to Controls, not the value of the MyBindingNavigator
    ''' property.
    ''' </summary>
    Dim pn As New galdelix.MyBindingNavigator

    Private Sub MyDataGridView_ControlAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs) Handles Me.ControlAdded
    End Sub

    Private Sub MyDataGridView_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' Runs on every paint, so the Contains check keeps pn from being added more than once.
        If Not Controls.Contains(pn) Then Controls.Add(pn)
    End Sub
End Class
