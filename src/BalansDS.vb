Imports System.Data.Common
Imports System.Data.OleDb

''' <summary>
''' The typed data set of the company's database: the tables and saved queries that the program
''' reads through typed rows. Text columns read an empty string for a null value.
''' </summary>
Partial Public Class BalansDS
    Inherits DataSet

    ''' <summary>
    ''' Defines typed tables and rows for the company's OleDb database, and one adapter per table
    ''' that fills it with a parameterised SELECT. Each table is built from name and type pairs, and
    ''' its rows are created by reflection through their DataRowBuilder constructor. Text properties
    ''' read a null column as "". Each adapter owns its own connection and a data adapter that Fill
    ''' and Update share: FillBy sets the select command, and Update builds the insert, update and
    ''' delete commands just before it writes the table back.
    ''' </summary>
    Public MustInherit Class BalansTable(Of TRow As DataRow)
        Inherits TypedTableBase(Of TRow)

        ''' <summary>
        ''' Columns alternate a name and its Type, so ("Год", GetType(Integer), "ДокСумма",
        ''' GetType(Double)) adds two columns. The count must be even, because the loop reads
        ''' Columns(i + 1) for each i.
        ''' </summary>
        Protected Sub New(ByVal Name As String, ByVal ParamArray Columns() As Object)
            TableName = Name
            For i As Integer = 0 To Columns.Length - 1 Step 2
                Me.Columns.Add(CStr(Columns(i)), CType(Columns(i + 1), Type))
            Next
        End Sub

        ''' <summary>
        ''' Tells the typed table base which row class this table holds.
        ''' </summary>
        Protected Overrides Function GetRowType() As Type
            Return GetType(TRow)
        End Function

        ''' <summary>
        ''' The row constructors are Protected Friend, so CreateInstance needs the NonPublic flag to
        ''' reach them. Every TRow must have a constructor that takes a single DataRowBuilder, or
        ''' row creation fails at run time.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return CType(Activator.CreateInstance(GetType(TRow), Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance, Nothing, New Object() {builder}, Nothing), DataRow)
        End Function
    End Class

    Public MustInherit Class BalansRow
        Inherits DataRow

        Protected Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        ''' <summary>
        ''' Maps a DBNull column to "" and converts anything else with CStr. The setters below store
        ''' the value unchanged.
        ''' </summary>
        Protected Function Text(ByVal Column As String) As String
            If IsNull(Column) Then Return ""
            Return CStr(Me(Column))
        End Function
    End Class

    Public Class АНАЛИЗ_примерыDataTable
        Inherits BalansTable(Of АНАЛИЗ_примерыRow)
        Public Sub New()
            ' idПример and idГруппа have no row properties, but the adapter's insert and update
            ' still write idГруппа, and update and delete find the row by idПример.
            MyBase.New("АНАЛИЗ примеры", "idПример", GetType(Integer), "Вкл", GetType(Boolean), "idГруппа", GetType(Integer), "Счет", GetType(String),
                       "СчетДебет", GetType(String), "СчетКредит", GetType(String), "Описание", GetType(String), "КлючевыеФразы", GetType(String))
        End Sub
    End Class

    Public Class АНАЛИЗ_примерыRow
        Inherits BalansRow
        Protected Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub
        Public Property Вкл As Boolean
            Get
                ' Unlike the text properties, this getter expects a non-null value, because CBool
                ' cannot convert DBNull.
                Return CBool(Me("Вкл"))
            End Get
            Set(ByVal value As Boolean)
                Me("Вкл") = value
            End Set
        End Property
        Public Property Счет As String
            Get
                Return Text("Счет")
            End Get
            Set(ByVal value As String)
                Me("Счет") = value
            End Set
        End Property
        Public Property СчетДебет As String
            Get
                Return Text("СчетДебет")
            End Get
            Set(ByVal value As String)
                Me("СчетДебет") = value
            End Set
        End Property
        Public Property СчетКредит As String
            Get
                Return Text("СчетКредит")
            End Get
            Set(ByVal value As String)
                Me("СчетКредит") = value
            End Set
        End Property
        Public Property Описание As String
            Get
                Return Text("Описание")
            End Get
            Set(ByVal value As String)
                Me("Описание") = value
            End Set
        End Property
        Public Property КлючевыеФразы As String
            Get
                Return Text("КлючевыеФразы")
            End Get
            Set(ByVal value As String)
                Me("КлючевыеФразы") = value
            End Set
        End Property
    End Class

    Public Class Отчет_БалансQryDataTable
        Inherits BalansTable(Of Отчет_БалансQryRow)
        Public Sub New()
            ' Год is loaded so that the query can filter on it, but no row property reads it.
            MyBase.New("Отчет_БалансQry", "Год", GetType(Integer), "ДокСтрока", GetType(Integer), "ДокРаздел", GetType(String), "ДокСумма", GetType(Double))
        End Sub
    End Class

    Public Class Отчет_БалансQryRow
        Inherits BalansRow
        Protected Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub
        Public ReadOnly Property ДокСтрока As Integer
            Get
                ' CInt and CDbl here also expect non-null values.
                Return CInt(Me("ДокСтрока"))
            End Get
        End Property
        Public ReadOnly Property ДокРаздел As String
            Get
                Return Text("ДокРаздел")
            End Get
        End Property
        Public ReadOnly Property ДокСумма As Double
            Get
                Return CDbl(Me("ДокСумма"))
            End Get
        End Property
    End Class

    Public Class Отчет_оФинансовыхРезультатахQryDataTable
        Inherits BalansTable(Of Отчет_оФинансовыхРезультатахQryRow)
        Public Sub New()
            MyBase.New("Отчет_оФинансовыхРезультатахQry", "Год", GetType(Integer), "ДокСтрока", GetType(Integer), "ДокСумма", GetType(Double))
        End Sub
    End Class

    Public Class Отчет_оФинансовыхРезультатахQryRow
        Inherits BalansRow
        Protected Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub
        Public ReadOnly Property ДокСтрока As Integer
            Get
                Return CInt(Me("ДокСтрока"))
            End Get
        End Property
        Public ReadOnly Property ДокСумма As Double
            Get
                Return CDbl(Me("ДокСумма"))
            End Get
        End Property
    End Class

    Public Class SET_ImportExcelDataTable
        Inherits BalansTable(Of SET_ImportExcelRow)
        Public Sub New()
            MyBase.New("SET_ImportExcel", "ColumnExcel", GetType(String))
        End Sub
    End Class

    Public Class SET_ImportExcelRow
        Inherits BalansRow
        Protected Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub
        Public ReadOnly Property ColumnExcel As String
            Get
                Return Text("ColumnExcel")
            End Get
        End Property
    End Class

End Class

Namespace BalansDSTableAdapters

    ''' <summary>
    ''' An adapter of one table or saved query of the company's database; the connection string
    ''' is the settings' until the caller sets another.
    ''' </summary>
    Public MustInherit Class BalansTableAdapter
        Inherits ComponentModel.Component

        ''' <summary>
        ''' Each adapter instance opens its own connection from the settings' string. Assigning
        ''' another connection replaces it, and Dispose then disposes whichever connection is
        ''' current.
        ''' </summary>
        Public Property Connection As New OleDbConnection(My.Settings.Баланс_предприятия_Пример_01ConnectionString)
        ''' <summary>
        ''' Shared by FillBy and Update; each call overwrites the commands it needs.
        ''' </summary>
        Protected ReadOnly Adapter As New OleDbDataAdapter()

        ''' <summary>
        ''' OleDb binds "?" placeholders by position, not by name, so Values must follow the
        ''' placeholders' order in SQL. AddWithValue infers each parameter's type from its value.
        ''' The data adapter opens and closes a closed connection by itself. Returns the number of
        ''' rows added to Table.
        ''' </summary>
        Protected Function FillBy(ByVal Table As DataTable, ByVal SQL As String, ByVal ParamArray Values() As Object) As Integer
            Dim command As New OleDbCommand(SQL, Connection)
            For Each value As Object In Values
                command.Parameters.AddWithValue("?", value)
            Next
            Adapter.SelectCommand = command
            Return Adapter.Fill(Table)
        End Function

        ''' <summary>
        ''' Each name becomes a positional VarWChar parameter whose value comes from that source
        ''' column of each row. A leading "~" takes the row's Original version: "~idПример" reads
        ''' idПример as it was loaded, so the WHERE clause still finds the stored row after the key
        ''' is edited.
        ''' </summary>
        Protected Function Command(ByVal SQL As String, ByVal ParamArray Columns() As String) As OleDbCommand
            Dim result As New OleDbCommand(SQL, Connection)
            For Each column As String In Columns
                Dim parameter As New OleDbParameter("?", OleDbType.VarWChar, 0, column.TrimStart("~"c))
                If column.StartsWith("~") Then parameter.SourceVersion = DataRowVersion.Original
                result.Parameters.Add(parameter)
            Next
            Return result
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                ' Disposes the data adapter before the connection it uses.
                Adapter.Dispose()
                Connection.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class АНАЛИЗ_примерыTableAdapter
        Inherits BalansTableAdapter

        Public Function Fill(ByVal Table As BalansDS.АНАЛИЗ_примерыDataTable, ByVal СчетДебет As String, ByVal СчетКредит As String) As Integer
            ' СчетДебет and then СчетКредит, in the order of their placeholders.
            Return FillBy(Table, "SELECT * FROM [АНАЛИЗ примеры] WHERE ([СчетДебет]=?) AND ([СчетКредит]=?) ORDER BY [idПример]", СчетДебет, СчетКредит)
        End Function

        Public Function Update(ByVal Table As BalansDS.АНАЛИЗ_примерыDataTable) As Integer
            ' The commands are rebuilt on each call. Adapter.Update then runs the insert, update
            ' or delete command for each row according to its RowState. The insert leaves out
            ' idПример, so the database assigns it.
            Adapter.InsertCommand = Command("INSERT INTO [АНАЛИЗ примеры] ([Вкл], [idГруппа], [Счет], [СчетДебет], [СчетКредит], [Описание], [КлючевыеФразы]) VALUES (?, ?, ?, ?, ?, ?, ?)",
                                            "Вкл", "idГруппа", "Счет", "СчетДебет", "СчетКредит", "Описание", "КлючевыеФразы")
            ' Eight parameters: the seven values in SET order, then the original key for the WHERE
            ' clause.
            Adapter.UpdateCommand = Command("UPDATE [АНАЛИЗ примеры] SET [Вкл]=?, [idГруппа]=?, [Счет]=?, [СчетДебет]=?, [СчетКредит]=?, [Описание]=?, [КлючевыеФразы]=? WHERE [idПример]=?",
                                            "Вкл", "idГруппа", "Счет", "СчетДебет", "СчетКредит", "Описание", "КлючевыеФразы", "~idПример")
            Adapter.DeleteCommand = Command("DELETE FROM [АНАЛИЗ примеры] WHERE [idПример]=?", "~idПример")
            ' Returns the number of rows the data adapter reports as written.
            Return Adapter.Update(Table)
        End Function
    End Class

    Public Class Отчет_БалансQryTableAdapter
        Inherits BalansTableAdapter

        Public Function Fill(ByVal Table As BalansDS.Отчет_БалансQryDataTable, ByVal Год As Integer) As Integer
            ' The single parameter Год fills the WHERE placeholder. Rows come back in ДокСтрока
            ' order.
            Return FillBy(Table, "SELECT [Год], [ДокСтрока], [ДокРаздел], [ДокСумма] FROM [Отчет_БалансQry] WHERE ([Год]=?) ORDER BY [ДокСтрока]", Год)
        End Function
    End Class

    Public Class Отчет_оФинансовыхРезультатахQryTableAdapter
        Inherits BalansTableAdapter

        Public Function Fill(ByVal Table As BalansDS.Отчет_оФинансовыхРезультатахQryDataTable, ByVal Год As Integer) As Integer
            ' Same shape as the balance query, but without a section column.
            Return FillBy(Table, "SELECT [Год], [ДокСтрока], [ДокСумма] FROM [Отчет_оФинансовыхРезультатахQry] WHERE ([Год]=?) ORDER BY [ДокСтрока]", Год)
        End Function
    End Class

    Public Class SET_ImportExcelTableAdapter
        Inherits BalansTableAdapter

        Public Function Fill(ByVal Table As BalansDS.SET_ImportExcelDataTable) As Integer
            ' No parameters, so the ParamArray is empty and the whole table is read.
            Return FillBy(Table, "SELECT [ColumnExcel] FROM [SET_ImportExcel]")
        End Function
    End Class

End Namespace
