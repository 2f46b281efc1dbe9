' Part of the replacement for the Jet 4.0 / ACE 12 OLE DB providers (which cannot be had here):
' reads an Excel workbook (.xls HSSF, .xlsx XSSF) with NPOI, lists its sheets as the Jet Excel
' provider names them, and loads a sheet into a table of an SQLite connection, where the
' provider's SELECT runs.
Imports System.Collections.Generic
Imports System.Globalization
Imports System.IO
Imports NPOI.SS.UserModel

Namespace Global.System.Data.OleDb
    Friend Module ExcelWorkbookReader

        Private Function OpenWorkbook(ByVal path As String) As IWorkbook
            Using fs As New FileStream(path, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                Return WorkbookFactory.Create(fs)
            End Using
        End Function

        ''' <summary>
        ''' TABLE_NAME values as the Jet Excel provider lists a workbook's sheets, in workbook order:
        ''' "Name$", or "'Name with space$'" when the name has a space.
        ''' </summary>
        Function SheetTableNames(ByVal path As String) As List(Of String)
            Dim names As New List(Of String)
            Using book As IWorkbook = OpenWorkbook(path)
                For i As Integer = 0 To book.NumberOfSheets - 1
                    Dim name As String = book.GetSheetName(i) & "$"
                    If name.Contains(" ") Then name = "'" & name & "'"
                    names.Add(name)
                Next
            End Using
            Return names
        End Function

        Private Enum Kind
            None
            Number
            DateTime
            Text
        End Enum

        ' The kind of a cell's value (a formula by its cached result); dates are numbers with a date format.
        Private Function CellKind(ByVal cell As ICell) As Kind
            If cell Is Nothing Then Return Kind.None
            Dim t As CellType = cell.CellType
            If t = CellType.Formula Then t = cell.CachedFormulaResultType
            Select Case t
                Case CellType.Numeric
                    If DateUtil.IsCellDateFormatted(cell) Then Return Kind.DateTime
                    Return Kind.Number
                Case CellType.String
                    If cell.StringCellValue = "" Then Return Kind.None
                    Return Kind.Text
                Case CellType.Boolean
                    Return Kind.Text
            End Select
            Return Kind.None
        End Function

        ' A cell's text: a formula by its cached result, other cells as the workbook shows them.
        Private Function CellText(ByVal cell As ICell, ByVal formatter As DataFormatter) As String
            If cell.CellType = CellType.Formula Then
                Select Case cell.CachedFormulaResultType
                    Case CellType.String
                        Return cell.StringCellValue
                    Case CellType.Boolean
                        Return If(cell.BooleanCellValue, "TRUE", "FALSE")
                    Case Else
                        Return cell.NumericCellValue.ToString(CultureInfo.InvariantCulture)
                End Select
            End If
            Return formatter.FormatCellValue(cell)
        End Function

        ''' <summary>
        ''' Creates table [tableName] (as SheetTableNames gives it) in conn and fills it from that sheet's
        ''' used range. hdr True: the first row names the columns; False: columns F1, F2, ... A column is
        ''' DATETIME, DOUBLE or TEXT by its non-empty cells (mixed: TEXT). Empty cells are NULL.
        ''' </summary>
        Sub LoadSheet(ByVal conn As Mono.Data.Sqlite.SqliteConnection, ByVal path As String, ByVal tableName As String, ByVal hdr As Boolean)
            Dim sheetName As String = tableName.Trim("'"c)
            sheetName = sheetName.Substring(0, sheetName.Length - 1)
            Using book As IWorkbook = OpenWorkbook(path)
                Dim sheet As ISheet = book.GetSheet(sheetName)
                Dim formatter As New DataFormatter()

                ' The used range: from the first to the last row and column that hold a value.
                Dim firstRow As Integer = -1, lastRow As Integer = -1, firstCol As Integer = Integer.MaxValue, lastCol As Integer = -1
                For r As Integer = sheet.FirstRowNum To sheet.LastRowNum
                    Dim row As IRow = sheet.GetRow(r)
                    If row Is Nothing Then Continue For
                    For c As Integer = Math.Max(row.FirstCellNum, 0) To row.LastCellNum - 1
                        If CellKind(row.GetCell(c)) <> Kind.None Then
                            If firstRow < 0 Then firstRow = r
                            lastRow = r
                            firstCol = Math.Min(firstCol, c)
                            lastCol = Math.Max(lastCol, c)
                        End If
                    Next
                Next
                If firstRow < 0 Then
                    firstRow = 0 : lastRow = -1 : firstCol = 0 : lastCol = 0
                End If

                Dim dataFirst As Integer = If(hdr, firstRow + 1, firstRow)
                Dim nCols As Integer = lastCol - firstCol + 1
                Dim names(nCols - 1) As String
                Dim kinds(nCols - 1) As Kind
                For j As Integer = 0 To nCols - 1
                    Dim name As String = ""
                    If hdr AndAlso sheet.GetRow(firstRow) IsNot Nothing Then
                        Dim h As ICell = sheet.GetRow(firstRow).GetCell(firstCol + j)
                        If CellKind(h) <> Kind.None Then name = CellText(h, formatter).Replace(".", "#")
                    End If
                    If name = "" OrElse Array.FindIndex(names, 0, j, Function(n) String.Equals(n, name, StringComparison.OrdinalIgnoreCase)) >= 0 Then
                        name = "F" & (j + 1)
                    End If
                    names(j) = name
                    For r As Integer = dataFirst To lastRow
                        Dim row As IRow = sheet.GetRow(r)
                        If row Is Nothing Then Continue For
                        Dim k As Kind = CellKind(row.GetCell(firstCol + j))
                        If k = Kind.None Then Continue For
                        If kinds(j) = Kind.None Then
                            kinds(j) = k
                        ElseIf kinds(j) <> k Then
                            kinds(j) = Kind.Text
                        End If
                    Next
                Next

                Dim cols As New List(Of String)
                Dim marks As New List(Of String)
                For j As Integer = 0 To nCols - 1
                    Dim sqlType As String = "TEXT"
                    If kinds(j) = Kind.Number Then sqlType = "DOUBLE"
                    If kinds(j) = Kind.DateTime Then sqlType = "DATETIME"
                    cols.Add("[" & names(j) & "] " & sqlType)
                    marks.Add("@p" & j)
                Next
                Using cmd As New Mono.Data.Sqlite.SqliteCommand("CREATE TABLE [" & tableName & "] (" & String.Join(", ", cols) & ")", conn)
                    cmd.ExecuteNonQuery()
                End Using

                Using tran As Mono.Data.Sqlite.SqliteTransaction = conn.BeginTransaction()
                    Using cmd As New Mono.Data.Sqlite.SqliteCommand("INSERT INTO [" & tableName & "] VALUES (" & String.Join(", ", marks) & ")", conn, tran)
                        For j As Integer = 0 To nCols - 1
                            cmd.Parameters.Add(New Mono.Data.Sqlite.SqliteParameter("@p" & j))
                        Next
                        For r As Integer = dataFirst To lastRow
                            Dim row As IRow = sheet.GetRow(r)
                            For j As Integer = 0 To nCols - 1
                                Dim cell As ICell = If(row Is Nothing, Nothing, row.GetCell(firstCol + j))
                                Dim p As Mono.Data.Sqlite.SqliteParameter = cmd.Parameters(j)
                                Dim k As Kind = CellKind(cell)
                                If k = Kind.None Then
                                    p.DbType = DbType.String
                                    p.Value = DBNull.Value
                                ElseIf kinds(j) = Kind.DateTime Then
                                    p.DbType = DbType.DateTime
                                    p.Value = cell.DateCellValue
                                ElseIf kinds(j) = Kind.Number Then
                                    p.DbType = DbType.Double
                                    p.Value = cell.NumericCellValue
                                Else
                                    p.DbType = DbType.String
                                    p.Value = CellText(cell, formatter)
                                End If
                            Next
                            cmd.ExecuteNonQuery()
                        Next
                    End Using
                    tran.Commit()
                End Using
            End Using
        End Sub

    End Module
End Namespace
