''' <summary>
''' Navigator type that MyDataGridView stores and adds among its child controls.
''' </summary>
Public Class MyBindingNavigator

End Class
