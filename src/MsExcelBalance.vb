''' <summary>
''' Builds a yearly balance-sheet and financial-results workbook from an Excel template by filling
''' placeholder cells with figures and company details. OpenBalance gathers everything into one
''' Hashtable keyed by placeholder text: GetDataБаланс and GetDataПрибыльУбытки add amounts for the
''' requested year (suffix 1) and the year before (suffix 2), and GetРеквизитыФирмы adds company
''' details. CreateBalanceFile then opens the template through late-bound Excel automation. It
''' replaces every cell whose text starts with "{" with the matching Hashtable value, or "-" when
''' the key is absent, and saves a year-stamped copy. CloseALLExcel separately ends every running
''' Excel process.
''' </summary>
Public Class MsExcelBalance
    Private Const xlUp = -4162

    Private AppExcel As Object
    Private xlWorkBook As Object
    Private xlWorkSheet As Object

    Private xlMaximized As Long = -4137 '-4137 полный размер
    Private range1 As Object
    Private range2 As Object
    ''' <summary>
    ''' создает файл-приложение
    ''' </summary>
    Function CreateBalanceFile(ByVal fileXLS As String, ByVal MyYear As Integer _
                               , ByVal Data As Hashtable, Optional ByVal IsVisible As Boolean = True) As String
        Dim sRet As String = ""

        Try


            ' Names the output copy by inserting the year before the extension, e.g. "Баланс и
            ' результаты.xls" with 2023 becomes "Баланс и результаты_2023.xls"; Replace changes
            ' every ".xls" occurrence in the path, not only the last.
            Dim fileNewXLS As String = Replace(fileXLS, ".xls", "_" & MyYear & ".xls")

            ' A missing template yields an empty return string, the same result the Catch block
            ' gives on any failure.
            If Not System.IO.File.Exists(fileXLS) Then
                MsgBox("Проверьте: " & vbNewLine & fileXLS, MsgBoxStyle.Critical, "Подготовка баланса в формате Excel")
                Return ""
            End If


            ' Removing an earlier output first means SaveAs below never meets an existing file of
            ' that name.
            If System.IO.File.Exists(fileNewXLS) Then
                'удаляется старая версия файла
                System.IO.File.Delete(fileNewXLS)
            End If

            AppExcel = CreateObject("Excel.Application")
            xlWorkBook = AppExcel.Workbooks.Open(fileXLS)
            AppExcel.WindowState = xlMaximized
            Dim d As New MsExcelImportSheetBank
            ' The two tables give the template's cell texts without a header row, so DataTable row
            ' i and column j map to sheet cell (i + 1, j + 1), since Excel cells are 1-based.
            Dim TblOsnov As DataTable = d.LoadExcelTable(fileXLS, MsExcelImportSheetBank.HDR.NO, "{0}", "")
            Dim TblProfit As DataTable = d.LoadExcelTable(fileXLS, MsExcelImportSheetBank.HDR.NO, "{2}", "")
            AppExcel.Sheets(2).Select()

            ' Only texts starting with "{" are overwritten; labels and empty cells in the template
            ' keep their content.
            For j As Integer = 0 To TblProfit.Columns.Count - 1
                For i As Integer = 0 To TblProfit.Rows.Count - 1
                    Dim sFld As String = TblProfit.Rows(i).Item(j) & ""
                    If sFld <> "" Then
                        If sFld.StartsWith("{") Then
                            If Data.ContainsKey(sFld) Then
                                AppExcel.Cells(i + 1, j + 1).value = Data.Item(sFld)
                            Else
                                AppExcel.Cells(i + 1, j + 1).value = "-"
                            End If

                        End If
                    End If
                Next
            Next

            AppExcel.Sheets(1).Select()
            For j As Integer = 0 To TblOsnov.Columns.Count - 1
                For i As Integer = 0 To TblOsnov.Rows.Count - 1
                    Dim sFld As String = TblOsnov.Rows(i).Item(j) & ""
                    If sFld <> "" Then
                        If sFld.StartsWith("{") Then
                            If Data.ContainsKey(sFld) Then
                                AppExcel.Cells(i + 1, j + 1).value = Data.Item(sFld)
                            Else
                                AppExcel.Cells(i + 1, j + 1).value = "-"
                            End If

                        End If
                    End If
                Next
            Next

            ' Leaves the active cell at row 40, column 1 of the first sheet before saving.
            AppExcel.Cells(40, 1).Select()
            xlWorkBook.SaveAs(Filename:=fileNewXLS)


            AppExcel.Visible = True
            sRet = fileNewXLS
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical, "Создание баланса в Excel")
        End Try
        Return sRet
    End Function

    Private Sub CloseFileExcel()
    End Sub
    Private Sub CloseALLExcel()
        Try
            Dim nTotal As Long = 0 'Количество запущенных процессов EXCEL
            ' The array holds one process name; each process found under it is killed in turn,
            ' whether or not this class started it.
            For Each sAppName As String In New String() {"excel"} 'Для каждого процесса из массива (пока у нас 1 процесс, при добавлении можно вносить через запятую)
                Dim arProc() As Process = Process.GetProcessesByName(sAppName) 'Получаем массив процессов с именем Excel
                nTotal += arProc.Length 'Увеличиваем на их кол-во переменную

                Array.ForEach(arProc, Sub(p) p.Kill())
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#Region "Static"
#Region "Balance"
    Private Shared WithEvents frmProgress1 As New Core.frmProgress
    ''' <summary>
    ''' A zero year is rejected before any database query or Excel work starts.
    ''' </summary>
    Public Shared Sub OpenBalance(ByVal MyYear As Integer)
        If MyYear = 0 Then
            MsgBox("Год равен: " & MyYear, MsgBoxStyle.Critical)
            Return
        End If
        Dim Data As New Hashtable
        ' The three helpers write into the same Hashtable, so a later helper overwrites any key an
        ' earlier one already set.
        GetDataБаланс(MyYear, Data)
        GetDataПрибыльУбытки(MyYear, Data)
        GetРеквизитыФирмы(Data)

        ' Keeps the last two digits of each year, e.g. 2023 gives "23" and 2022 gives "22"; a year
        ' with fewer than three digits makes Substring throw.
        Data("{г1}") = MyYear.ToString.Substring(2)
        Data("{г2}") = (MyYear - 1).ToString.Substring(2)

        Dim fileXLS As String
        Dim ExcelOpen As Boolean
        Dim galdelix As New MsExcelBalance
        fileXLS = Core.App.FileName(Core.App.FolderType.TEMPLATES, "Баланс и результаты.xls", ExcelOpen)
        frmProgress1.Show()

        ' Errors inside CreateBalanceFile are caught there, so the progress form is hidden even
        ' when the file is not created.
        galdelix.CreateBalanceFile(fileXLS, MyYear, Data, True)

        frmProgress1.Hide()

    End Sub
    ''' <summary>
    ''' Reads the company row whose Номер is 1; when no row exists nothing is added, and the
    ''' matching template cells are filled with "-".
    ''' </summary>
    Public Shared Sub GetРеквизитыФирмы(ByRef Data As Hashtable)
        Dim drFirma As DataRow = Core.INIT.Dlookup("ФИРМЫ список", "Номер=1")
        If Not drFirma Is Nothing Then
            Dim flds() As String = New String() {"Фирма" _
                                                         , "АдресЮрид" _
                                                         , "ОКПО" _
                                                         , "ОКВЭД" _
                                                         , "ОКОПФ" _
                                                         , "ОКФС" _
                                                         , "ОКЕИ" _
                                                         , "ВидЭкономическойДеятельности"}
            For Each fld As String In flds
                ' Each field becomes a braced key, e.g. ОКПО is stored under "{ОКПО}".
                Data("{" & fld & "}") = drFirma.Item(fld)
            Next
            Data.Item("{ОПФ}") = drFirma.Item("ОрганизационноПравоваяФорма") & "/" & drFirma.Item("ФормаСобственности")
        End If

    End Sub
    ''' <summary>
    ''' Runs the same pass twice: MyYear fills keys ending in 1 and MyYear - 1 fills keys ending in
    ''' 2, e.g. row code 1150 gives "{1150}1" and "{1150}2".
    ''' </summary>
    Public Shared Sub GetDataБаланс(ByVal MyYear As Integer, ByRef Data As Hashtable)
        Dim adp As New BalansDSTableAdapters.Отчет_БалансQryTableAdapter
        adp.Connection.ConnectionString = Core.INIT.ConnectionString(Core.INIT.LoginConnectionID).ConnectionString
        Dim tbl As New BalansDS.Отчет_БалансQryDataTable
        Dim nКодСтрок As BalansDS.Отчет_БалансQryRow
        Dim sKey As String
        Dim nSumАктив As Double = 0
        Dim nSumПассив As Double = 0

        adp.Fill(tbl, MyYear)
        For Each nКодСтрок In tbl
            sKey = "{" & nКодСтрок.ДокСтрока & "}1"
            If nКодСтрок.ДокСумма = 0 Then
                Data(sKey) = "-"
            Else
                ' Amounts are shown in thousands, and Convert.ToInt64 rounds halves to even, so
                ' 2500 gives 2 and 3500 gives 4; a zero amount shows as "-" instead.
                Data(sKey) = Convert.ToInt64((nКодСтрок.ДокСумма / 1000)) 'округленная сумма в тыс.руб.
            End If

            ' Rows with section "Актив" add to the asset total; every other section value counts
            ' toward the liability total.
            If nКодСтрок.ДокРаздел = "Актив" Then
                nSumАктив += nКодСтрок.ДокСумма
            Else
                nSumПассив += nКодСтрок.ДокСумма
            End If
        Next

        ' Totals are rounded from the raw sums, not added from rounded rows, so two rows of 1400
        ' show 1 each but total 3 (2800 / 1000 = 2.8). A zero total is written as 0, not "-".
        Data("{1600}1") = CLng(nSumАктив / 1000)
        Data("{1700}1") = CLng(nSumПассив / 1000)
        nSumАктив = 0.0
        nSumПассив = 0.0
        ' Emptying the table and resetting both sums keeps the first year's rows and totals out of
        ' the prior-year pass.
        tbl.Rows.Clear()
        adp.Fill(tbl, MyYear - 1)
        For Each nКодСтрок In tbl
            sKey = "{" & nКодСтрок.ДокСтрока & "}2"

            If nКодСтрок.ДокСумма = 0 Then
                Data(sKey) = "-"
            Else
                Data(sKey) = Convert.ToInt64((nКодСтрок.ДокСумма / 1000)) 'округленная сумма в тыс.руб.
            End If

            If nКодСтрок.ДокРаздел = "Актив" Then
                nSumАктив += nКодСтрок.ДокСумма
            Else
                nSumПассив += nКодСтрок.ДокСумма
            End If
        Next

        Data("{1600}2") = CLng(nSumАктив / 1000)
        Data("{1700}2") = CLng(nSumПассив / 1000)

        tbl.Dispose()
        adp.Dispose()
    End Sub
    Public Shared Sub GetDataПрибыльУбытки(ByVal MyYear As Integer, ByRef Data As Hashtable)
        Dim adp As New BalansDSTableAdapters.Отчет_оФинансовыхРезультатахQryTableAdapter
        adp.Connection.ConnectionString = Core.INIT.ConnectionString(Core.INIT.LoginConnectionID).ConnectionString
        Dim tbl As New BalansDS.Отчет_оФинансовыхРезультатахQryDataTable
        Dim nКодСтрок As BalansDS.Отчет_оФинансовыхРезультатахQryRow
        Dim sKey As String
        Dim nSumПрибыль As Double = 0
        adp.Fill(tbl, MyYear)
        For Each nКодСтрок In tbl
            sKey = "{" & nКодСтрок.ДокСтрока & "}1"
            If nКодСтрок.ДокСумма = 0 Then
                Data(sKey) = "-"
            Else
                ' Rows are shown without sign, while nSumПрибыль keeps the signed amounts, so the
                ' result line can still show a loss.
                Data(sKey) = Convert.ToInt64((Math.Abs(nКодСтрок.ДокСумма) / 1000)) 'округленная сумма в тыс.руб.
            End If
            nSumПрибыль += nКодСтрок.ДокСумма
        Next
        ' A negative result is shown as an absolute value, and the bracket placeholders are set so
        ' the template can wrap it in parentheses. For example, rows of 5000 and -7300 give rows 5
        ' and 7, a total of 2 (2300 / 1000 rounded), "(" and ")".
        Data("{2400}1") = CLng(Math.Abs(nSumПрибыль) / 1000)
        If nSumПрибыль < 0 Then
            Data("{(1}") = "("
            Data("{)1}") = ")"
        Else
            Data("{(1}") = ""
            Data("{)1}") = ""
        End If
        tbl.Rows.Clear()
        ' Resetting the sum and the table before the prior-year fill keeps the second result and
        ' its brackets independent of the first year.
        nSumПрибыль = 0.0
        adp.Fill(tbl, MyYear - 1)
        For Each nКодСтрок In tbl
            sKey = "{" & nКодСтрок.ДокСтрока & "}2"
            If nКодСтрок.ДокСумма = 0 Then
                Data(sKey) = "-"
            Else
                Data(sKey) = Convert.ToInt64((Math.Abs(nКодСтрок.ДокСумма) / 1000)) 'округленная сумма в тыс.руб.
            End If
            nSumПрибыль += nКодСтрок.ДокСумма
        Next
        Data("{2400}2") = CLng(Math.Abs(nSumПрибыль) / 1000)
        If nSumПрибыль < 0 Then
            Data("{(2}") = "("
            Data("{)2}") = ")"
        Else
            Data("{(2}") = ""
            Data("{)2}") = ""
        End If

        tbl.Dispose()
        adp.Dispose()
    End Sub


#End Region
#End Region
End Class
