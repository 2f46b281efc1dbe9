' Placeholder until the Excel part of the OLE DB replacement lands (being written now).
Namespace Global.System.Data.OleDb
    Friend Module ExcelWorkbookReader
        Function SheetTableNames(ByVal path As String) As List(Of String)
            Throw New NotImplementedException()
        End Function
        Sub LoadSheet(ByVal conn As Mono.Data.Sqlite.SqliteConnection, ByVal path As String, ByVal tableName As String, ByVal hdr As Boolean)
            Throw New NotImplementedException()
        End Sub
    End Module
End Namespace
