Namespace Core

    ''' <summary>
    ''' A menu of the framework's registry: the form it opens, the records it shows and where.
    ''' </summary>
    Public Class Menus
        Public MenuID As Integer
        Public Tag As String = ""
        Public Caption As String = ""
        Public FormName As String = ""
        Public Source As String = ""
        Public KeyField As String = ""
        Public ConnectionID As Integer
    End Class

    ''' <summary>
    ''' A named list of the registry (the Combobox_ALL_... views): its SQL gives value, then text.
    ''' </summary>
    Public Class Views
        Public ViewName As String = ""
        Public SQL As String = ""
        Public ConnectionID As Integer
    End Class

    Public Class Connections
        Public ConnectionID As Integer
        Public ConnectionName As String = ""
        Public ConnectionString As String = ""
    End Class

    Public Class Reports
        Public ReportID As Integer
        Public ReportName As String = ""
        Public ReportTemplate As String = ""
        Public ListQueries As String = ""
        Public IsOn As Boolean
        Public Application As String = ""
        Public FormName As String = ""
    End Class

    ''' <summary>
    ''' One entry of a list bound to a combo box.
    ''' </summary>
    Public Class CboxArray
        Public Sub New(ByVal Value As String, ByVal Display As String)
            Me.Value = Value
            Me.Display = Display
        End Sub
        Public Property Value As String
        Public Property Display As String
    End Class

End Namespace
