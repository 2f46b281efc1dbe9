''' <summary>
''' Opens a workbook in Excel by late-bound COM automation and, only when cell A1 contains "Время
''' банка:", rewrites it into a flat table: it merges the two header rows 9 and 10 into one row of
''' lower-case names, drops every row from the first blank column-A cell after row 11, deletes rows
''' 1 to 9 and saves the result as a sibling copy. ClearFile sets the AppExcel and xlWorkBook
''' fields, which fcExcelRangeFormulaR1C1 needs to be set first. Debug_Print sends progress text to
''' funReturnResult when it is assigned, and to the log otherwise.
''' </summary>
Public Class MsExcelClear

    Const xlUp As Integer = -4162

    Private AppExcel As Object
    Dim xlWorkBook As Object
    Dim xlWorkSheet As Object
    Dim xlMaximized As Long = -4137
    Dim range1, range2 As Object

    Private funReturnResult As Func(Of String(), String)
    Private funFormatExcel As Func(Of Object(), String)

    Sub fcExcelRangeFormulaR1C1(strRange As String, strText As String)
        On Error GoTo L0
        With AppExcel
            .Range(strRange).Select
            .ActiveCell.FormulaR1C1 = strText
        End With
        Exit Sub
L0:
999:
        MsgBox(Err.Description())
        Err.Clear()
    End Sub

    Public Function ClearFile(fileXLS As String, _
                               Optional TypeFile As String = "БанкМосквы", _
                               Optional IsVisible As Boolean = True) As String
        Dim File As String = ""
        Try
            Call Debug_Print("ReportMsExcel. OpenReport.", "НАЧАЛО")

            ' "<name>_очищен<extension>" beside the file, whatever the extension and its case.
            Dim newFile = IO.Path.Combine(IO.Path.GetDirectoryName(fileXLS), IO.Path.GetFileNameWithoutExtension(fileXLS) & "_очищен" & IO.Path.GetExtension(fileXLS))

            If Not System.IO.File.Exists(fileXLS) Then
                MsgBox("Проверьте: " & Chr(13) & Chr(10) & fileXLS, MsgBoxStyle.Critical, "Очистка файла Excel")
                Return ""
            Else
                ' Removing an older copy first means SaveAs later finds no existing file at that
                ' path.
                If System.IO.File.Exists(newFile) Then ' Если файл существует
                    System.IO.File.Delete(newFile) ' Пробуем удалить его
                End If
            End If

            AppExcel = CreateObject("Excel.Application", "")

            xlWorkBook = AppExcel.Workbooks.Open(fileXLS)
            AppExcel.WindowState = xlMaximized
            AppExcel.Visible = IsVisible
            range1 = AppExcel.Cells(1, 1)
            ' Comparison ignores case, and 0 means the marker was not found. In that case the
            ' workbook is left unsaved and the original path is returned.
            If InStr(range1.FormulaR1C1, "Время банка:", CompareMethod.Text) = 0 Then
                newFile = fileXLS
            Else
                ' Unmerging rows 9 and 10 lets each column's cell be read on its own.
                AppExcel.Rows("9:" & 10).Select
                AppExcel.Selection.MergeCells = False
                Dim range1Text As String = "", range2Text As String = ""
                For columnIndex As Integer = 1 To AppExcel.Columns.Count
                    range1 = AppExcel.Cells(9, columnIndex)
                    range2 = AppExcel.Cells(10, columnIndex)
                    ' A blank row 9 cell keeps the previous column's group text, so a group title
                    ' carries across its sub-columns.
                    If range1.FormulaR1C1 <> "" Then
                        range1Text = range1.FormulaR1C1
                    End If
                    ' The first column with both header cells blank ends the header.
                    If range1.FormulaR1C1 = "" And range2.FormulaR1C1 = "" Then
                        Exit For
                    End If
                    ' For example, "Сумма опл." over "Дата" becomes "сумма_опл_дата". When row 10
                    ' is blank, the name is the row 9 text alone.
                    range2Text = range1Text & _
                                 IIf(range2.FormulaR1C1 <> "", "_" & range2.FormulaR1C1, "")
                    range2.FormulaR1C1 = Replace(range2Text, ".", "").Replace(" ", "_").ToLower()
                Next

                ' Starting at row 11, the first row with an empty column A and every row below it
                ' are deleted.
                For rowIndex As Integer = 11 To AppExcel.Rows.Count
                    range1 = AppExcel.Cells(rowIndex, 1)
                    If range1.FormulaR1C1 = "" Then
                        AppExcel.Rows(rowIndex & ":" & AppExcel.Rows.Count).Select
                        AppExcel.Selection.Delete(Shift:=xlUp)
                        Exit For
                    End If
                Next

                ' After rows 1 to 9 are removed, the rebuilt names in row 10 become row 1.
                AppExcel.Rows("1:9").Select
                AppExcel.Selection.Delete(Shift:=xlUp)
                xlWorkBook.SaveAs(Filename:=newFile)
            End If

            AppExcel.Application.Quit()
            System.Runtime.InteropServices.Marshal.ReleaseComObject(AppExcel)
            System.Runtime.InteropServices.Marshal.ReleaseComObject(xlWorkBook)
            ' Collecting, waiting for finalizers and collecting again lets runtime wrappers that
            ' still hold Excel objects be finalized.
            System.GC.Collect()
            System.GC.WaitForPendingFinalizers()
            System.GC.Collect()
            Return newFile
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical, "Очистка файла Excel")
            If AppExcel IsNot Nothing Then AppExcel.Quit()
        End Try

        ' This is reached only after an exception, and it returns an empty string.
        Return File
    End Function

    Private Sub CloseOpenExcel()
        Dim processCount As Long = 0
        Try
            ' Every running process whose name is "excel" is killed, not just the instance this
            ' class started.
            For Each processName As String In New String() {"excel"}
                Dim processesByName() As Process = Process.GetProcessesByName(processName)
                processCount += processesByName.Length
                Array.ForEach(processesByName, Sub(p) p.Kill())
            Next processName
        Catch e As Exception
            MsgBox(e.Message)
        End Try
    End Sub

    Sub Debug_Print(caption As String, text As String)
        If funReturnResult Is Nothing Then
            ' The trailing 1 is passed as given.
            Call galdelix.Core.Log.Debug(caption & " " & text, 1)
        Else
            Call funReturnResult(New String() {caption, text})
        End If
    End Sub

End Class
