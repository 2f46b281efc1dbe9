' Stand-in for Microsoft Excel's automation object ("Excel.Application"), which cannot be had on
' this machine. CreateObject("Excel.Application") finds this class by its ProgId. It does the work
' of the members that MsExcelBalance and MsExcelClear call, on the workbook itself, through NPOI.
Imports System.Globalization
Imports System.IO
Imports System.Runtime.InteropServices
Imports NPOI.SS.UserModel
Imports NPOI.SS.Util

<ProgId("Excel.Application")>
Public Class Application
    Public Property WindowState As Long
    Private mVisible As Boolean

    ''' <summary>Visible = True shows the workbook: its file, the one saved last, goes to the desktop's opener.</summary>
    Public Property Visible As Boolean
        Get
            Return mVisible
        End Get
        Set(ByVal v As Boolean)
            If v AndAlso Not mVisible AndAlso Book IsNot Nothing Then Process.Start(Book.File)
            mVisible = v
        End Set
    End Property
    Public ReadOnly Property Workbooks As New Workbooks(Me)

    Friend Book As Workbook
    Friend Sheet As ISheet
    Private mSelection As Range
    Private mActiveCell As Range

    Public ReadOnly Property Application As Application
        Get
            Return Me
        End Get
    End Property

    ''' <summary>Sheets(n), n from 1, of the workbook opened last.</summary>
    Public ReadOnly Property Sheets(ByVal Index As Integer) As Worksheet
        Get
            Return New Worksheet(Me, Index - 1)
        End Get
    End Property

    ''' <summary>Cells(row, column), both from 1, of the active sheet.</summary>
    Public ReadOnly Property Cells(ByVal RowIndex As Integer, ByVal ColumnIndex As Integer) As Range
        Get
            Return New Range(Me, RowIndex - 1, RowIndex - 1, ColumnIndex - 1, ColumnIndex - 1)
        End Get
    End Property

    ''' <summary>Range("A1") or Range("A1:C3") of the active sheet.</summary>
    Public ReadOnly Property Range(ByVal Address As String) As Range
        Get
            Dim parts() As String = Address.Split(":"c)
            Dim first As New CellReference(parts(0))
            Dim last As New CellReference(parts(parts.Length - 1))
            Return New Range(Me, first.Row, last.Row, first.Col, last.Col)
        End Get
    End Property

    ''' <summary>Rows("9:10") or Rows("9"): whole rows; Rows alone: all rows of the sheet (Rows.Count).</summary>
    Public ReadOnly Property Rows(Optional ByVal Index As String = Nothing) As Range
        Get
            Dim maxCol As Integer = Book.Version.LastColumnIndex
            If Index Is Nothing Then Return New Range(Me, 0, Book.Version.LastRowIndex, 0, maxCol, "R"c)
            Dim parts() As String = Index.Split(":"c)
            Return New Range(Me, CInt(parts(0)) - 1, CInt(parts(parts.Length - 1)) - 1, 0, maxCol, "R"c)
        End Get
    End Property

    ''' <summary>All columns of the sheet (Columns.Count).</summary>
    Public ReadOnly Property Columns As Range
        Get
            Return New Range(Me, 0, Book.Version.LastRowIndex, 0, Book.Version.LastColumnIndex, "C"c)
        End Get
    End Property

    Public ReadOnly Property Selection As Range
        Get
            Return mSelection
        End Get
    End Property

    Public ReadOnly Property ActiveCell As Range
        Get
            Return mActiveCell
        End Get
    End Property

    Friend Sub SelectRange(ByVal r As Range)
        mSelection = r
        mActiveCell = New Range(Me, r.FirstRow, r.FirstRow, r.FirstCol, r.FirstCol)
    End Sub

    Friend Sub Activate(ByVal b As Workbook, ByVal index As Integer)
        Book = b
        Sheet = b.Book.GetSheetAt(index)
        b.Book.SetActiveSheet(index)
        b.Book.SetSelectedTab(index)
        SelectRange(New Range(Me, 0, 0, 0, 0))
    End Sub

    ''' <summary>Closes the workbooks without saving them.</summary>
    Public Sub Quit()
        If Book IsNot Nothing Then Book.Book.Close()
        Book = Nothing
        Sheet = Nothing
    End Sub
End Class

Public Class Workbooks
    Private ReadOnly App As Application

    Friend Sub New(ByVal app As Application)
        Me.App = app
    End Sub

    ''' <summary>Reads the file into memory; the file itself is never written.</summary>
    Public Function Open(ByVal Filename As String) As Workbook
        Dim b As Workbook
        Using fs As New FileStream(Filename, FileMode.Open, FileAccess.Read)
            b = New Workbook(WorkbookFactory.Create(fs), Filename)
        End Using
        App.Activate(b, b.Book.ActiveSheetIndex)
        Return b
    End Function
End Class

Public Class Workbook
    Friend ReadOnly Book As IWorkbook
    Friend File As String

    Friend Sub New(ByVal book As IWorkbook, ByVal file As String)
        Me.Book = book
        Me.File = file
    End Sub

    Friend ReadOnly Property Version As NPOI.SS.SpreadsheetVersion
        Get
            Return Book.SpreadsheetVersion
        End Get
    End Property

    ''' <summary>
    ''' Computes the workbook's formulas, as Excel does, so that the file holds their values, and
    ''' writes it to a new file, in the format it was opened in (.xls HSSF, .xlsx XSSF).
    ''' </summary>
    Public Sub SaveAs(ByVal Filename As String)
        Book.GetCreationHelper().CreateFormulaEvaluator().EvaluateAll()
        File = Filename
        Using fs As New FileStream(Filename, FileMode.Create, FileAccess.Write)
            Book.Write(fs, True)
        End Using
    End Sub
End Class

Public Class Worksheet
    Private ReadOnly App As Application
    Private ReadOnly Index As Integer

    Friend Sub New(ByVal app As Application, ByVal index As Integer)
        Me.App = app
        Me.Index = index
    End Sub

    Public Sub [Select]()
        App.Activate(App.Book, Index)
    End Sub
End Class

''' <summary>Cells FirstRow..LastRow x FirstCol..LastCol (from 0) of the sheet that was active when it was taken.</summary>
Public Class Range
    Private ReadOnly App As Application
    Private ReadOnly Sheet As ISheet
    Friend ReadOnly FirstRow, LastRow, FirstCol, LastCol As Integer
    Private ReadOnly Kind As Char ' "R" whole rows, "C" whole columns, else cells

    Friend Sub New(ByVal app As Application, ByVal firstRow As Integer, ByVal lastRow As Integer, ByVal firstCol As Integer, ByVal lastCol As Integer, Optional ByVal kind As Char = " "c)
        Me.App = app
        Me.Kind = kind
        Me.Sheet = app.Sheet
        Me.FirstRow = firstRow
        Me.LastRow = lastRow
        Me.FirstCol = firstCol
        Me.LastCol = lastCol
    End Sub

    Public ReadOnly Property Count As Integer
        Get
            If Kind = "R"c Then Return LastRow - FirstRow + 1
            If Kind = "C"c Then Return LastCol - FirstCol + 1
            Return (LastRow - FirstRow + 1) * (LastCol - FirstCol + 1)
        End Get
    End Property

    Private Function GetCell(ByVal create As Boolean) As ICell
        Dim row As IRow = Sheet.GetRow(FirstRow)
        If row Is Nothing Then
            If Not create Then Return Nothing
            row = Sheet.CreateRow(FirstRow)
        End If
        Dim cell As ICell = row.GetCell(FirstCol)
        If cell Is Nothing AndAlso create Then cell = row.CreateCell(FirstCol)
        Return cell
    End Function

    ''' <summary>The first cell's value: numbers stay numbers, dates dates, text text; Nothing when empty.</summary>
    Public Property Value As Object
        Get
            Dim cell As ICell = GetCell(False)
            If cell Is Nothing Then Return Nothing
            Dim t As CellType = cell.CellType
            If t = CellType.Formula Then t = cell.CachedFormulaResultType
            Select Case t
                Case CellType.Numeric
                    If DateUtil.IsCellDateFormatted(cell) Then Return cell.DateCellValue
                    Return cell.NumericCellValue
                Case CellType.String
                    Return cell.StringCellValue
                Case CellType.Boolean
                    Return cell.BooleanCellValue
            End Select
            Return Nothing
        End Get
        Set(ByVal v As Object)
            Dim cell As ICell = GetCell(True)
            If v Is Nothing OrElse TypeOf v Is DBNull Then
                cell.SetBlank()
            ElseIf TypeOf v Is String Then
                cell.SetCellValue(CStr(v))
            ElseIf TypeOf v Is Boolean Then
                cell.SetCellValue(CBool(v))
            ElseIf TypeOf v Is Date Then
                cell.SetCellValue(CDate(v))
            Else
                cell.SetCellValue(Convert.ToDouble(v))
            End If
        End Set
    End Property

    ''' <summary>The first cell's text as Excel's formula bar shows it ("=..." for a formula); set: the cell's text.</summary>
    Public Property FormulaR1C1 As String
        Get
            Dim cell As ICell = GetCell(False)
            If cell Is Nothing Then Return ""
            Select Case cell.CellType
                Case CellType.Formula
                    Return "=" & cell.CellFormula
                Case CellType.Numeric
                    If DateUtil.IsCellDateFormatted(cell) Then Return CDate(cell.DateCellValue).ToString("M/d/yyyy", CultureInfo.InvariantCulture)
                    Return cell.NumericCellValue.ToString(CultureInfo.InvariantCulture)
                Case CellType.String
                    Return cell.StringCellValue
                Case CellType.Boolean
                    Return If(cell.BooleanCellValue, "TRUE", "FALSE")
            End Select
            Return ""
        End Get
        Set(ByVal v As String)
            Dim cell As ICell = GetCell(True)
            If v = "" Then cell.SetBlank() Else cell.SetCellValue(v)
        End Set
    End Property

    Public Sub [Select]()
        App.SelectRange(Me)
    End Sub

    ''' <summary>MergeCells = False unmerges the merged regions that touch the range.</summary>
    Public WriteOnly Property MergeCells As Boolean
        Set(ByVal v As Boolean)
            If v Then Return
            For i As Integer = Sheet.NumMergedRegions - 1 To 0 Step -1
                Dim m As CellRangeAddress = Sheet.GetMergedRegion(i)
                If m.LastRow >= FirstRow AndAlso m.FirstRow <= LastRow AndAlso m.LastColumn >= FirstCol AndAlso m.FirstColumn <= LastCol Then
                    Sheet.RemoveMergedRegion(i)
                End If
            Next
        End Set
    End Property

    ''' <summary>Deletes the range's rows; the rows below, with their merged regions, move up (Shift:=xlUp).</summary>
    Public Sub Delete(Optional ByVal Shift As Object = Nothing)
        Dim lastUsed As Integer = Sheet.LastRowNum
        For i As Integer = Sheet.NumMergedRegions - 1 To 0 Step -1
            Dim m As CellRangeAddress = Sheet.GetMergedRegion(i)
            If m.LastRow >= FirstRow AndAlso m.FirstRow <= LastRow Then Sheet.RemoveMergedRegion(i)
        Next
        For r As Integer = FirstRow To Math.Min(LastRow, lastUsed)
            Dim row As IRow = Sheet.GetRow(r)
            If row IsNot Nothing Then Sheet.RemoveRow(row)
        Next
        If LastRow < lastUsed Then Sheet.ShiftRows(LastRow + 1, lastUsed, FirstRow - LastRow - 1)
    End Sub
End Class
