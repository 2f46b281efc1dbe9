Imports System.Data.OleDb

Namespace Core

    ''' <summary>
    ''' The framework's state read from its registry, and the data functions the forms call.
    ''' </summary>
    Partial Public NotInheritable Class INIT

        ''' <summary>
        ''' Shared by all callers and overwritten by every GetDataset and ExecuteNonQuery call, so
        ''' it is meaningful only right after the call that failed.
        ''' </summary>
        Public Shared ErrorText As String = ""
        Public Shared CurrentMenu As Menus
        ''' <summary>
        ''' Used in place of any connection id of 0 or less, and for a registry row whose
        ''' ConnectionID is null.
        ''' </summary>
        Public Shared LoginConnectionID As Integer = 1
        Public Shared AllMenus As New List(Of Menus)
        Public Shared AllReports As New List(Of Reports)
        Private Shared ReadOnly AllViews As New Dictionary(Of String, Views)(StringComparer.OrdinalIgnoreCase)
        Private Shared ReadOnly AllConnections As New Dictionary(Of Integer, Connections)

        ''' <summary>
        ''' Reads connections, menus, views and reports from the registry database; the current
        ''' menu is the main form's.
        ''' </summary>
        Public Shared Sub Initialize()
            ' Every list is cleared first, so calling Initialize again replaces the registry
            ' contents instead of adding to them.
            AllMenus.Clear()
            AllReports.Clear()
            AllViews.Clear()
            AllConnections.Clear()
            Using connection As New OleDbConnection(My.Settings.Баланс_предприятия_Interface_01ConnectionString)
                connection.Open()
                For Each r As DataRow In Read(connection, "SELECT * FROM [Connections]").Rows
                    ' Rows are keyed by ConnectionID, so a repeated id keeps the last row read.
                    AllConnections(CInt(r("ConnectionID"))) = New Connections With {.ConnectionID = CInt(r("ConnectionID")), .ConnectionName = nz(r("ConnectionName"), ""), .ConnectionString = nz(r("ConnectionString"), "")}
                Next
                For Each r As DataRow In Read(connection, "SELECT * FROM [Menus] ORDER BY MenuID").Rows
                    AllMenus.Add(New Menus With {.MenuID = CInt(r("MenuID")), .Tag = nz(r("Tag"), ""), .Caption = nz(r("Caption"), ""), .FormName = nz(r("FormName"), ""), .Source = nz(r("Source"), ""), .KeyField = nz(r("KeyField"), ""), .ConnectionID = CInt(nz(r("ConnectionID"), LoginConnectionID))})
                Next
                For Each r As DataRow In Read(connection, "SELECT * FROM [Views]").Rows
                    ' Views are keyed by name ignoring case; a repeated name keeps the last row
                    ' read.
                    AllViews(CStr(r("ViewName"))) = New Views With {.ViewName = CStr(r("ViewName")), .SQL = nz(r("SQL"), ""), .ConnectionID = CInt(nz(r("ConnectionID"), LoginConnectionID))}
                Next
                For Each r As DataRow In Read(connection, "SELECT * FROM [Reports] ORDER BY ReportID").Rows
                    AllReports.Add(New Reports With {.ReportID = CInt(r("ReportID")), .ReportName = nz(r("ReportName"), ""), .ReportTemplate = nz(r("ReportTemplate"), ""), .ListQueries = nz(r("ListQueries"), ""), .IsOn = CBool(nz(r("IsOn"), False)), .Application = nz(r("Application"), ""), .FormName = nz(r("FormName"), "")})
                Next
            End Using
            ' CurrentMenu is Nothing when no menu has the FormName "FormMaster".
            CurrentMenu = AllMenus.Find(Function(m) m.FormName = "FormMaster")
        End Sub

        Private Shared Function Read(ByVal connection As OleDbConnection, ByVal SQL As String) As DataTable
            Dim table As New DataTable
            ' The registry connection is already open, so the adapter reads through it without
            ' closing it, and all four reads share one connection.
            Using adapter As New OleDbDataAdapter(SQL, connection)
                adapter.Fill(table)
            End Using
            Return table
        End Function

        Public Shared Function MenuTagInfo(ByVal Tag As String) As Menus
            ' Returns the first menu whose Tag matches, ignoring case, or Nothing.
            Return AllMenus.Find(Function(m) String.Equals(m.Tag, Tag, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Shared Function ViewInfo(ByVal ViewName As String) As Views
            Dim view As Views = Nothing
            AllViews.TryGetValue(ViewName, view)
            Return view
        End Function

        ''' <summary>
        ''' The connection of the given id; an id of 0 or less means the company's database.
        ''' </summary>
        Public Shared Function ConnectionString(ByVal ConnectionID As Integer) As Connections
            If ConnectionID <= 0 Then ConnectionID = LoginConnectionID
            ' For example, an id of 0 resolves to LoginConnectionID, 1 by default. An id absent
            ' from the Connections table makes the dictionary throw KeyNotFoundException.
            Return AllConnections(ConnectionID)
        End Function

        Public Shared Function GetConnection(ByVal ConnectionID As Integer) As OleDbConnection
            ' Returns a new, unopened connection that the caller must open and dispose.
            Return New OleDbConnection(ConnectionString(ConnectionID).ConnectionString)
        End Function

        ''' <summary>
        ''' Runs a query; on failure returns Nothing with the reason in ErrorText.
        ''' </summary>
        Public Shared Function GetDataset(ByVal SQL As String, Optional ByVal CommandType1 As CommandType = CommandType.Text, Optional ByVal ConnectionID As Integer = 0) As DataSet
            Using adapter As New MyAdapter
                ' A query that cannot be prepared leaves the adapter with no inner adapter. Fill
                ' then reads nothing, and the reason comes back through CurrentError below.
                adapter.GetDbDataAdapter(SQL, CommandType1, ConnectionID, True)
                Dim ds As New DataSet
                adapter.Fill(ds)
                ErrorText = adapter.CurrentError
                If ErrorText <> "" Then Return Nothing
                Return ds
            End Using
        End Function

        Public Shared Function ExecuteNonQuery(ByVal ConnectionID As Integer, ByVal SQL As String, Optional ByVal CommandType1 As CommandType = CommandType.Text) As Integer
            Try
                ' Cleared first so a successful call leaves no earlier reason behind.
                ErrorText = ""
                Using connection As OleDbConnection = GetConnection(ConnectionID)
                    connection.Open()
                    Using command As New OleDbCommand(SQL, connection)
                        command.CommandType = CommandType1
                        Return command.ExecuteNonQuery()
                    End Using
                End Using
            Catch ex As Exception
                ErrorText = ex.Message
                Log.Debug("ExecuteNonQuery: " & SQL & ": " & ex.Message, 1)
                MsgBox(ex.Message, MsgBoxStyle.Critical, "ExecuteNonQuery")
                ' -1 is the failure value, returned after the error is logged and shown to the
                ' user.
                Return -1
            End Try
        End Function

        Private Shared Function Scalar(ByVal SQL As String, ByVal ConnectionID As Integer) As Object
            Dim ds As DataSet = GetDataset(SQL, CommandType.Text, ConnectionID)
            ' Returns Nothing both when the query fails and when it returns no rows. A null first
            ' field comes back as DBNull, not Nothing.
            If ds Is Nothing OrElse ds.Tables(0).Rows.Count = 0 Then Return Nothing
            Return ds.Tables(0).Rows(0)(0)
        End Function

        ''' <summary>
        ''' The first row of a query as a table, or Nothing on failure.
        ''' </summary>
        Public Shared Function Dlookup(ByVal SQL As String, ByVal ConnectionID As Integer) As DataTable
            Dim ds As DataSet = GetDataset(SQL, CommandType.Text, ConnectionID)
            If ds Is Nothing Then Return Nothing
            ' Holds every row the query returns. The overloads below add TOP 1 themselves.
            Return ds.Tables(0)
        End Function

        ''' <summary>
        ''' The first row of a table of the company's database that meets the condition, or Nothing.
        ''' </summary>
        Public Shared Function Dlookup(ByVal Table As String, ByVal Where As String) As DataRow
            Dim tbl As DataTable = Dlookup("SELECT TOP 1 * FROM [" & Table & "] WHERE " & Where, LoginConnectionID)
            If tbl Is Nothing OrElse tbl.Rows.Count = 0 Then Return Nothing
            Return tbl.Rows(0)
        End Function

        ''' <summary>
        ''' One field of the first row that meets the condition as text; "" when there is none.
        ''' </summary>
        Public Shared Function Dlookup(ByVal Field As String, ByVal Table As String, ByVal Where As String) As String
            ' A failed query, a missing row and a null field all give "".
            Return nz(Scalar("SELECT TOP 1 [" & Field & "] FROM [" & Table & "] WHERE " & Where, LoginConnectionID), "").ToString()
        End Function

        Public Shared Function DCount(ByVal SQL As String) As Integer
            ' SQL is a whole query; the first column of its first row is the count, and no row or
            ' a null gives 0.
            Return CInt(nz(Scalar(SQL, LoginConnectionID), 0))
        End Function

        Public Shared Function DMin(ByVal Field As String, ByVal Table As String, Optional ByVal ConnectionID As Integer = 0) As Object
            ' An empty table gives a single row with a null aggregate, so this returns DBNull
            ' rather than Nothing.
            Return Scalar("SELECT Min([" & Field & "]) FROM [" & Table & "]", ConnectionID)
        End Function

        Public Shared Function DMax(ByVal Field As String, ByVal Table As String, Optional ByVal ConnectionID As Integer = 0) As Object
            Return Scalar("SELECT Max([" & Field & "]) FROM [" & Table & "]", ConnectionID)
        End Function

        Public Shared Function nz(ByVal Value As Object, ByVal DefaultValue As Object) As Object
            ' Treats Nothing and DBNull alike, so callers can read database fields and missing
            ' values with one call.
            If Value Is Nothing OrElse IsDBNull(Value) Then Return DefaultValue
            Return Value
        End Function

        ''' <summary>
        ''' The files of a folder that fit any of the patterns: full path to file name.
        ''' </summary>
        Public Shared Function GetFilesList(ByVal Folder As String, ByVal ParamArray Patterns() As String) As Dictionary(Of String, String)
            Dim files As New Dictionary(Of String, String)
            ' A missing folder gives an empty list rather than an error.
            If Not IO.Directory.Exists(Folder) Then Return files
            For Each pattern As String In Patterns
                For Each file As String In IO.Directory.GetFiles(Folder, pattern)
                    ' Keyed by full path, so a file that fits several patterns appears only once.
                    files(file) = IO.Path.GetFileName(file)
                Next
            Next
            Return files
        End Function

    End Class

End Namespace
