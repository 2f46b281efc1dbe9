' Replacement for Microsoft's Jet 4.0 and ACE 12 OLE DB providers (System.Data.OleDb), which Mono
' does not implement. It is compiled as source into galdelix, so its types win over Mono's own.
' - An Access database (Data Source=...mdb) is an SQLite file at that path (Mono.Data.Sqlite); when the
'   file is absent it is made from the script beside it with the same name and .sql.
' - An Excel workbook (Extended Properties "Excel 8.0" or "Excel 12.0 Xml") is read into an in-memory
'   SQLite database sheet by sheet (ExcelWorkbookReader), and the query runs there.
' - Jet SQL that SQLite reads otherwise is turned (see JetSql); year(), month(), day() are registered.
' Only the members that the program calls are here.
Imports System.Data.Common
Imports System.IO
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbSchemaGuid
        Public Shared ReadOnly Tables As New Guid("c8b52229-5cf3-11ce-ade5-00aa0044773d")
    End Class

    Public Enum OleDbType
        [Boolean] = 11
        [Date] = 7
        [Double] = 5
        [Integer] = 3
        LongVarWChar = 203
        VarWChar = 202
    End Enum

    Public NotInheritable Class OleDbConnection
        Inherits DbConnection

        Private _ConnectionString As String = ""
        Friend Inner As SqliteConnection
        Friend ExcelPath As String = ""
        Friend ExcelHeader As Boolean
        Friend ReadOnly LoadedSheets As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        Friend Names As Dictionary(Of String, String)

        Private Shared ReadOnly NamesByFile As New Dictionary(Of String, Dictionary(Of String, String))

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            _ConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return _ConnectionString
            End Get
            Set(ByVal value As String)
                _ConnectionString = value
            End Set
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Return FilePath()
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                ' This is a fixed text, given even while the connection is closed. The real
                ' OleDbConnection reads the provider's version and throws
                ' InvalidOperationException on a closed connection.
                Return "04.00.0000"
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                If Inner Is Nothing Then Return ConnectionState.Closed
                Return Inner.State
            End Get
        End Property

        Friend ReadOnly Property IsExcel As Boolean
            Get
                Return ExcelPath <> ""
            End Get
        End Property

        ''' <summary>
        ''' The file that Data Source names, with |DataDirectory| as the program's folder.
        ''' </summary>
        Private Function FilePath() As String
            Dim builder As New DbConnectionStringBuilder()
            builder.ConnectionString = _ConnectionString
            Dim source As String = ""
            If builder.ContainsKey("Data Source") Then source = CStr(builder("Data Source"))
            Dim folder As String = TryCast(AppDomain.CurrentDomain.GetData("DataDirectory"), String)
            If String.IsNullOrEmpty(folder) Then folder = AppDomain.CurrentDomain.BaseDirectory
            source = source.Replace("|DataDirectory|", folder.TrimEnd("\"c, "/"c) & "\")
            Return source.Replace("\"c, Path.DirectorySeparatorChar)
        End Function

        Public Overrides Sub Open()
            Dim builder As New DbConnectionStringBuilder()
            builder.ConnectionString = _ConnectionString
            Dim properties As String = ""
            If builder.ContainsKey("Extended Properties") Then properties = CStr(builder("Extended Properties"))
            Dim file As String = FilePath()
            JetFunctions.Register()
            If properties.IndexOf("Excel", StringComparison.OrdinalIgnoreCase) >= 0 Then
                If Not IO.File.Exists(file) Then Throw New OleDbException("Файл не найден: " & file)
                ExcelPath = file
                ExcelHeader = Regex.IsMatch(properties, "HDR\s*=\s*Yes", RegexOptions.IgnoreCase)
                ' Queries on a workbook run against this in-memory copy, so an INSERT or UPDATE on
                ' a sheet never reaches the file. The Jet Excel provider writes such changes into
                ' the workbook.
                Inner = New SqliteConnection("Data Source=:memory:")
                Inner.Open()
                Return
            End If
            If Not IO.File.Exists(file) Then CreateFromScript(file)
            Inner = New SqliteConnection("Data Source=" & file)
            Inner.Open()
            SyncLock NamesByFile
                If Not NamesByFile.TryGetValue(file, Names) Then
                    Names = ReadNames(Inner)
                    NamesByFile(file) = Names
                End If
            End SyncLock
        End Sub

        ''' <summary>
        ''' Makes the database file from the script beside it, through a temporary file so that a
        ''' failed script leaves no half-made database behind.
        ''' </summary>
        Private Shared Sub CreateFromScript(ByVal file As String)
            Dim script As String = Path.ChangeExtension(file, ".sql")
            If Not IO.File.Exists(script) Then Throw New OleDbException("Файл базы данных не найден: " & file)
            Dim temp As String = file & ".tmp"
            If IO.File.Exists(temp) Then IO.File.Delete(temp)
            Using connection As New SqliteConnection("Data Source=" & temp)
                connection.Open()
                Using command As SqliteCommand = connection.CreateCommand()
                    command.CommandText = IO.File.ReadAllText(script)
                    command.ExecuteNonQuery()
                End Using
            End Using
            IO.File.Move(temp, file)
        End Sub

        ''' <summary>
        ''' Table, view and column names by their lower case, so that Jet's case-insensitive names
        ''' can be given to SQLite in the schema's spelling.
        ''' </summary>
        Private Shared Function ReadNames(ByVal connection As SqliteConnection) As Dictionary(Of String, String)
            Dim result As New Dictionary(Of String, String)
            Dim tables As New List(Of String)
            Using command As New SqliteCommand("SELECT name FROM sqlite_master WHERE type IN ('table','view')", connection)
                Using reader = command.ExecuteReader()
                    While reader.Read()
                        tables.Add(reader.GetString(0))
                    End While
                End Using
            End Using
            For Each table As String In tables
                result(table.ToLowerInvariant()) = table
                Using command As New SqliteCommand("PRAGMA table_info([" & table & "])", connection)
                    Using reader = command.ExecuteReader()
                        While reader.Read()
                            Dim column As String = reader.GetString(1)
                            If Not result.ContainsKey(column.ToLowerInvariant()) Then result(column.ToLowerInvariant()) = column
                        End While
                    End Using
                End Using
            Next
            Return result
        End Function

        ''' <summary>
        ''' Loads the Excel sheets that a query names into the in-memory database.
        ''' </summary>
        Friend Sub LoadSheetsFor(ByVal sql As String)
            If Not IsExcel Then Return
            For Each name As String In ExcelWorkbookReader.SheetTableNames(ExcelPath)
                If Not LoadedSheets.Contains(name) AndAlso sql.IndexOf("[" & name & "]", StringComparison.OrdinalIgnoreCase) >= 0 Then
                    ExcelWorkbookReader.LoadSheet(Inner, ExcelPath, name, ExcelHeader)
                    LoadedSheets.Add(name)
                End If
            Next
        End Sub

        ''' <summary>
        ''' schema and restrictions are ignored: every sheet, table and view comes back with only
        ''' TABLE_NAME and TABLE_TYPE. The real method filters by the restrictions, such as
        ''' TABLE_TYPE "TABLE", and adds columns such as TABLE_CATALOG, TABLE_SCHEMA and
        ''' DESCRIPTION.
        ''' </summary>
        Public Function GetOleDbSchemaTable(ByVal schema As Guid, ByVal restrictions As Object()) As DataTable
            Dim table As New DataTable("Tables")
            table.Columns.Add("TABLE_NAME", GetType(String))
            table.Columns.Add("TABLE_TYPE", GetType(String))
            If IsExcel Then
                For Each name As String In ExcelWorkbookReader.SheetTableNames(ExcelPath)
                    table.Rows.Add(name, "TABLE")
                Next
            Else
                Using command As New SqliteCommand("SELECT name, type FROM sqlite_master WHERE type IN ('table','view') AND name NOT LIKE 'sqlite%' ORDER BY name", Inner)
                    Using reader = command.ExecuteReader()
                        While reader.Read()
                            table.Rows.Add(reader.GetString(0), If(reader.GetString(1) = "view", "VIEW", "TABLE"))
                        End While
                    End Using
                End Using
            End If
            Return table
        End Function

        Public Overrides Sub Close()
            If Inner IsNot Nothing Then
                Inner.Close()
                Inner.Dispose()
                Inner = Nothing
            End If
            LoadedSheets.Clear()
        End Sub

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Throw New NotSupportedException()
        End Sub

        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            ' The isolation level is not passed on, while the real class hands it to the provider.
            Return Inner.BeginTransaction()
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New OleDbCommand("", Me)
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class OleDbException
        Inherits DbException

        Public Sub New(ByVal message As String, Optional ByVal inner As Exception = Nothing)
            MyBase.New(message, inner)
        End Sub
    End Class

    Public NotInheritable Class OleDbCommand
        Inherits DbCommand

        Private _Connection As OleDbConnection
        Private ReadOnly _Parameters As New OleDbParameterCollection()

        Public Sub New()
        End Sub

        Public Sub New(ByVal commandText As String)
            Me.CommandText = commandText
        End Sub

        Public Sub New(ByVal commandText As String, ByVal connection As OleDbConnection)
            Me.CommandText = commandText
            _Connection = connection
        End Sub

        Public Overrides Property CommandText As String = ""
        Public Overrides Property CommandTimeout As Integer = 30
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean
        Public Overrides Property UpdatedRowSource As UpdateRowSource = UpdateRowSource.None

        Public Shadows Property Connection As OleDbConnection
            Get
                Return _Connection
            End Get
            Set(ByVal value As OleDbConnection)
                _Connection = value
            End Set
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return _Connection
            End Get
            Set(ByVal value As DbConnection)
                _Connection = CType(value, OleDbConnection)
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return _Parameters
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return _Parameters
            End Get
        End Property

        ''' <summary>
        ''' The transaction is kept but never handed to the SQLite command, and it is not checked.
        ''' The real OleDbCommand throws InvalidOperationException if its connection has a pending
        ''' local transaction that this property does not name.
        ''' </summary>
        Protected Overrides Property DbTransaction As DbTransaction

        ''' <summary>
        ''' The SQLite command for this command: the text turned from Jet SQL, a table or saved
        ''' query name read whole, the parameters bound in order as OLE DB binds "?".
        ''' </summary>
        Private Function Build() As SqliteCommand
            If _Connection Is Nothing OrElse _Connection.State <> ConnectionState.Open Then
                Throw New InvalidOperationException("Соединение не открыто")
            End If
            Dim sql As String = CommandText
            If CommandType <> CommandType.Text Then sql = "SELECT * FROM [" & sql.Trim("["c, "]"c) & "]"
            _Connection.LoadSheetsFor(sql)
            Dim command As New SqliteCommand(JetSql.ToSqlite(sql, _Connection.Names), _Connection.Inner)
            ' Only each value is bound, by position. OleDbType, Size, Direction and CommandTimeout
            ' are not passed, so nothing is converted to a declared type and output parameters get
            ' nothing back, unlike with the real provider.
            For Each parameter As OleDbParameter In _Parameters
                command.Parameters.Add(New SqliteParameter() With {.Value = If(parameter.Value, DBNull.Value)})
            Next
            Return command
        End Function

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            Return Build().ExecuteReader(behavior)
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Using command = Build()
                Return command.ExecuteNonQuery()
            End Using
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using command = Build()
                Return command.ExecuteScalar()
            End Using
        End Function

        ''' <summary>
        ''' Cancel does nothing here, and neither does Prepare below. The real OleDbCommand asks the
        ''' provider to stop a running command and to prepare the statement.
        ''' </summary>
        Public Overrides Sub Cancel()
        End Sub

        Public Overrides Sub Prepare()
        End Sub

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OleDbParameter()
        End Function
    End Class

    Public NotInheritable Class OleDbParameter
        Inherits DbParameter

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String, ByVal value As Object)
            ParameterName = name
            Me.Value = value
        End Sub

        Public Sub New(ByVal name As String, ByVal type As OleDbType, ByVal size As Integer, ByVal sourceColumn As String)
            ParameterName = name
            OleDbType = type
            Me.Size = size
            Me.SourceColumn = sourceColumn
        End Sub

        ''' <summary>
        ''' OleDbType and DbType are separate fields here: setting one leaves the other as it was,
        ''' and ResetDbType always gives String. The real OleDbParameter keeps the two in step and
        ''' infers them from Value when they are not set.
        ''' </summary>
        Public Property OleDbType As OleDbType = OleDbType.VarWChar
        Public Overrides Property DbType As DbType = DbType.String
        Public Overrides Property Direction As ParameterDirection = ParameterDirection.Input
        Public Overrides Property IsNullable As Boolean = True
        Public Overrides Property ParameterName As String = ""
        Public Overrides Property Size As Integer
        Public Overrides Property SourceColumn As String = ""
        Public Overrides Property SourceColumnNullMapping As Boolean
        Public Overrides Property SourceVersion As DataRowVersion = DataRowVersion.Current
        Public Overrides Property Value As Object

        Public Overrides Sub ResetDbType()
            DbType = DbType.String
        End Sub
    End Class

    Public NotInheritable Class OleDbParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly Items As New List(Of OleDbParameter)

        Public Overrides ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return Items
            End Get
        End Property

        Public Overloads Function Add(ByVal parameter As OleDbParameter) As OleDbParameter
            Items.Add(parameter)
            Return parameter
        End Function

        Public Function AddWithValue(ByVal name As String, ByVal value As Object) As OleDbParameter
            Return Add(New OleDbParameter(name, value))
        End Function

        Public Overloads Overrides Function Add(ByVal value As Object) As Integer
            Items.Add(CType(value, OleDbParameter))
            Return Items.Count - 1
        End Function

        Public Overrides Sub AddRange(ByVal values As Array)
            For Each value As Object In values
                Add(value)
            Next
        End Sub

        Public Overrides Sub Clear()
            Items.Clear()
        End Sub

        Public Overrides Function Contains(ByVal value As Object) As Boolean
            Return Items.Contains(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function Contains(ByVal value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(ByVal array As Array, ByVal index As Integer)
            CType(Items, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides Function GetEnumerator() As IEnumerator
            Return Items.GetEnumerator()
        End Function

        Public Overrides Function IndexOf(ByVal value As Object) As Integer
            Return Items.IndexOf(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function IndexOf(ByVal parameterName As String) As Integer
            Return Items.FindIndex(Function(p) String.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overrides Sub Insert(ByVal index As Integer, ByVal value As Object)
            Items.Insert(index, CType(value, OleDbParameter))
        End Sub

        Public Overrides Sub Remove(ByVal value As Object)
            Items.Remove(CType(value, OleDbParameter))
        End Sub

        Public Overrides Sub RemoveAt(ByVal index As Integer)
            Items.RemoveAt(index)
        End Sub

        Public Overrides Sub RemoveAt(ByVal parameterName As String)
            ' A name that is not in the collection gives -1 here, so List throws
            ' ArgumentOutOfRangeException; the real collection throws IndexOutOfRangeException
            ' naming the parameter. The same holds for the name lookups below.
            Items.RemoveAt(IndexOf(parameterName))
        End Sub

        Protected Overrides Function GetParameter(ByVal index As Integer) As DbParameter
            Return Items(index)
        End Function

        Protected Overrides Function GetParameter(ByVal parameterName As String) As DbParameter
            Return Items(IndexOf(parameterName))
        End Function

        Protected Overrides Sub SetParameter(ByVal index As Integer, ByVal value As DbParameter)
            Items(index) = CType(value, OleDbParameter)
        End Sub

        Protected Overrides Sub SetParameter(ByVal parameterName As String, ByVal value As DbParameter)
            Items(IndexOf(parameterName)) = CType(value, OleDbParameter)
        End Sub
    End Class

    Public NotInheritable Class OleDbDataAdapter
        Inherits DbDataAdapter

        Public Sub New()
        End Sub

        Public Sub New(ByVal selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            Me.SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub
    End Class

    ''' <summary>
    ''' Builds the insert, update and delete commands of a one-table select, with OLE DB's "?"
    ''' parameters and Jet's [ ] quotes.
    ''' </summary>
    Public NotInheritable Class OleDbCommandBuilder
        Inherits DbCommandBuilder

        Public Sub New(ByVal adapter As OleDbDataAdapter)
            QuotePrefix = "["
            QuoteSuffix = "]"
            DataAdapter = adapter
        End Sub

        ''' <summary>
        ''' This is empty here, so parameters keep their defaults. The real builder copies type,
        ''' size, precision and scale from the schema into each parameter.
        ''' </summary>
        Protected Overrides Sub ApplyParameterInfo(ByVal parameter As DbParameter, ByVal row As DataRow, ByVal statementType As StatementType, ByVal whereClause As Boolean)
        End Sub

        Protected Overrides Function GetParameterName(ByVal parameterOrdinal As Integer) As String
            Return "p" & parameterOrdinal
        End Function

        Protected Overrides Function GetParameterName(ByVal parameterName As String) As String
            Return parameterName
        End Function

        Protected Overrides Function GetParameterPlaceholder(ByVal parameterOrdinal As Integer) As String
            Return "?"
        End Function

        ''' <summary>
        ''' This is empty, so no RowUpdating handler is attached. The real builder hooks the
        ''' adapter's RowUpdating event to build commands during Update.
        ''' </summary>
        Protected Overrides Sub SetRowUpdatingHandler(ByVal adapter As DbDataAdapter)
        End Sub
    End Class

    ''' <summary>
    ''' Turns Jet SQL into SQLite's: DELETE * FROM, SELECT TOP n, &amp; joining strings, "string"
    ''' literals, and names in the schema's spelling (Jet compares names without case).
    ''' </summary>
    Friend Module JetSql
        Private ReadOnly TokenPattern As New Regex("'(?:[^']|'')*'|""(?:[^""]|"""")*""|\[[^\]]*\]|[\w]+|&|.", RegexOptions.Singleline)

        Function ToSqlite(ByVal sql As String, ByVal names As Dictionary(Of String, String)) As String
            Dim limit As String = ""
            ' Only a TOP n at the very start becomes LIMIT n; a TOP inside a subquery, or TOP n
            ' PERCENT, stays as written. LIMIT also drops the ties that Jet's TOP returns beyond n
            ' rows under ORDER BY.
            Dim top As Match = Regex.Match(sql, "^\s*SELECT\s+TOP\s+(\d+)\s", RegexOptions.IgnoreCase)
            If top.Success Then
                limit = " LIMIT " & top.Groups(1).Value
                sql = "SELECT " & sql.Substring(top.Length)
            End If
            sql = Regex.Replace(sql, "^\s*DELETE\s+\*\s+FROM\s", "DELETE FROM ", RegexOptions.IgnoreCase)
            Dim result As New Text.StringBuilder()
            For Each token As Match In TokenPattern.Matches(sql)
                Dim text As String = token.Value
                If text = "&" Then
                    text = "||"
                ElseIf text.StartsWith("""") Then
                    text = "'" & text.Substring(1, text.Length - 2).Replace("""""", """").Replace("'", "''") & "'"
                ElseIf names IsNot Nothing AndAlso Not text.StartsWith("'") Then
                    Dim bare As String = text.Trim("["c, "]"c)
                    Dim spelled As String = Nothing
                    If names.TryGetValue(bare.ToLowerInvariant(), spelled) AndAlso spelled <> bare Then
                        text = If(text.StartsWith("["), "[" & spelled & "]", spelled)
                    End If
                End If
                result.Append(text)
            Next
            Return result.ToString().TrimEnd().TrimEnd(";"c) & limit
        End Function
    End Module

    ''' <summary>
    ''' Jet's Year, Month and Day over SQLite's stored dates.
    ''' </summary>
    Friend Module JetFunctions
        Private Registered As Boolean

        Sub Register()
            If Registered Then Return
            SqliteFunction.RegisterFunction(GetType(YearFunction))
            SqliteFunction.RegisterFunction(GetType(MonthFunction))
            SqliteFunction.RegisterFunction(GetType(DayFunction))
            Registered = True
        End Sub
    End Module

    ''' <summary>
    ''' A Jet date function: the part of a stored date, Null when the value is no date.
    ''' </summary>
    Friend MustInherit Class JetDateFunction
        Inherits SqliteFunction

        Protected MustOverride Function Part(ByVal d As Date) As Integer

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim value As Object = args(0)
            Dim d As Date
            If value Is Nothing OrElse IsDBNull(value) Then Return Nothing
            If TypeOf value Is Date Then Return Part(CDate(value))
            If Date.TryParse(value.ToString(), Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d) Then Return Part(d)
            Return Nothing
        End Function
    End Class

    <SqliteFunction(Name:="year", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class YearFunction
        Inherits JetDateFunction
        Protected Overrides Function Part(ByVal d As Date) As Integer
            Return d.Year
        End Function
    End Class

    <SqliteFunction(Name:="month", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class MonthFunction
        Inherits JetDateFunction
        Protected Overrides Function Part(ByVal d As Date) As Integer
            Return d.Month
        End Function
    End Class

    <SqliteFunction(Name:="day", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class DayFunction
        Inherits JetDateFunction
        Protected Overrides Function Part(ByVal d As Date) As Integer
            Return d.Day
        End Function
    End Class

End Namespace
