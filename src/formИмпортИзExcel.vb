' A Windows Forms wizard for importing bank rows from an Excel workbook. The user picks a folder,
' a file and a sheet, and can run a cleaner on the file first. Only rows whose document date lies
' in a chosen period are imported. The web address, folder, file and sheet are kept in a four-line
' settings file, which is read on load and written after a successful import. Choosing a file
' reloads its sheet list, and the Очистка tab rereads the sheet's column names. ButImport_Click
' checks the columns, cleans the file if they fail, reloads the sheet with the date filter from
' GetFilterDates and hands the table to SyncData.
Imports galdelix.Core
Imports galdelix.Controls
Imports galdelix.Reports
Imports galdelix.BalansDSTableAdapters
Imports System.Math
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.IO


Public Class formИмпортИзExcel
    Dim MySQL As String = "SELECT * FROM [{0}]"
    Dim SelectSQL As String = ""
    Dim ConnectionID1 As Integer = 0
    Dim Sheets As Hashtable
    ''' <summary>
    ''' When True, a successful import closes the form without reopening the current menu form.
    ''' </summary>
    Public IsCallerFormMaster As Boolean = False
    ''' <summary>
    ''' Keys are full paths and values are bare file names. The combo binds Key as its value, so
    ''' MsExcelFileName.SelectedValue is a full path. Entries only accumulate until a folder change
    ''' clears the dictionary.
    ''' </summary>
    Private ListExcelFiles As New Dictionary(Of String, String)()
    ''' <summary>
    ''' Key and value are both the column name. Assigning by key merges database and sheet columns,
    ''' and a name found in both places appears once.
    ''' </summary>
    Private MsExcelColumns As New Dictionary(Of String, String)()
    Private Sub formИмпортИзExcel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' GetMySetting(True) also writes the stored values into the controls itself. Nothing
            ' means there is no settings file or it could not be read, and then the default folder
            ' is used.
            Dim MySetting As Hashtable = GetMySetting(True)
            If (MySetting Is Nothing) Then
                MsExcelFolder.Text = ".\Импорт"
            End If

            ' The application directory is shortened to ".", so a folder under the program folder
            ' is offered and saved in relative form.
            MsExcelFolder.Items.Add(Replace(MsExcelFolder.Text, My.Application.Info.DirectoryPath, "."))
            MsExcelFolder.Items.Add(Environment.GetFolderPath(Environment.SpecialFolder.Personal))
            MsExcelFolder.Items.Add(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "Downloads"))

            ' With no arguments this scans GetFolder, which resolves the folder text that was just
            ' set.
            AddExcelFiles() 'обновляем список файлов
            If MySetting IsNot Nothing Then
                For Each item As String In ListExcelFiles.Keys
                    Dim fname As String = ListExcelFiles(item)
                    ' The stored value is the combo's display text, a bare file name, so it is
                    ' matched as a substring of each file name. The first match in dictionary
                    ' order wins. The sheet is assigned after the file because selecting a file
                    ' refills the sheet list and resets it to the first sheet.
                    If fname.Contains(MySetting("MsExcelFileName")) Then
                        MsExcelFileName.SelectedValue = item
                        MsExcelSheet.Text = MySetting("MsExcelSheet")
                        Exit For
                    End If
                Next
            Else
                For Each item As String In ListExcelFiles.Keys
                    ' With no settings file, the loop does not exit early, so the last file whose
                    ' path contains "_очищен" ends up selected.
                    If (item Like "*_очищен*") Then
                        MsExcelFileName.SelectedValue = item
                    End If
                Next
            End If
            ' Called directly so the Prev/Next buttons and the column list match the tab that is
            ' current at startup.
            GroupTabs_SelectedIndexChanged(Nothing, Nothing)
            ' The wizard runs with three tabs.
            GroupTabs.TabPages.Remove(Настройка)
            'Обновление списка годов
            For y As Integer = Now.Year To Now.Year - 10 Step -1
                ' Years are added in descending order, from the current year back ten years (11
                ' entries). ListBoxГод_SelectedValueChanged relies on this order.
                ListBoxГод.Items.Add(y)
            Next
            ' The default period is the whole previous calendar year: 1 Jan to 31 Dec of Y-1, with
            ' Y-1 selected in the year list filled above.
            ButPrevYear_Click(Nothing, Nothing)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "formИмпортИзExcel_Load")
        End Try

    End Sub

    Private Sub FolderImport_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsExcelFolder.SelectedIndexChanged
        ' AddExcelFiles only adds entries, so the previous folder's files must be removed first.
        ListExcelFiles.Clear()
        AddExcelFiles()

    End Sub
    ''' <summary>
    ''' With MyFile set, only that path is added. Otherwise the folder (GetFolder by default) is
    ''' scanned for .xls and .xlsx files through INIT.GetFilesList. Either way the combo is rebound,
    ''' which can change the selection and fire FileNameExcel_SelectedIndexChanged.
    ''' </summary>
    Private Sub AddExcelFiles(Optional ByVal MyFolder As String = "", Optional ByVal MyFile As String = "")

        Try
            If (MyFile <> "") Then
                If Not ListExcelFiles.ContainsKey(MyFile) Then
                    ListExcelFiles(MyFile) = Path.GetFileName(MyFile)
                End If
            Else
                If (MyFolder = "") Then MyFolder = GetFolder

                Dim files1 = INIT.GetFilesList(MyFolder, "*.xls", "*.xlsx")

                For Each FullPath As String In files1.Keys
                    If (Not ListExcelFiles.ContainsKey(FullPath)) Then
                        ListExcelFiles(FullPath) = Path.GetFileName(FullPath)
                    End If
                Next
            End If
            ' A fresh BindingSource is built each time because a Dictionary raises no change
            ' notifications, so the old binding would not show added entries.
            MsExcelFileName.DataSource = New BindingSource(ListExcelFiles, Nothing)
            MsExcelFileName.DisplayMember = "Value"
            MsExcelFileName.ValueMember = "Key"

            MsExcelFileName.Invalidate()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Adds a file picked in the dialog or produced by the cleaner. With IsActivate, the file is
    ''' also selected. The case-insensitive comparison avoids reselecting the same file, which would
    ''' reload its sheets and reset the chosen sheet.
    ''' </summary>
    Private Sub AddListFilename(ByVal FileName As String, Optional ByVal IsActivate As Boolean = False)
        Try
            AddExcelFiles("", FileName)
            If IsActivate Then
                If Not String.Equals(CStr(MsExcelFileName.SelectedValue), FileName, StringComparison.CurrentCultureIgnoreCase) Then
                    MsExcelFileName.SelectedValue = FileName
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' The folder is rescanned each time the combo gets focus, so files saved since the last scan
    ''' appear; the chosen file and sheet stay chosen.
    ''' </summary>
    Private Sub FileNameExcel_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsExcelFileName.Enter
        ' Both values are saved before AddExcelFiles, because rebinding the combo resets the file
        ' selection and the sheet list.
        Dim SelectedFile As Object = MsExcelFileName.SelectedValue
        Dim SelectedSheet As String = MsExcelSheet.Text
        AddExcelFiles()
        ' In a single-line If, both colon-separated statements belong to Then, so the sheet is
        ' restored only when a file was selected. It is restored after the file, because
        ' reselecting refills the sheet list.
        If SelectedFile IsNot Nothing Then MsExcelFileName.SelectedValue = SelectedFile : MsExcelSheet.Text = SelectedSheet

    End Sub
    ''' <summary>
    ''' Returns the selected full path only if the file exists on disk. A missing file shows a
    ''' message and yields "", and no selection yields "" silently. Callers treat "" as a signal to
    ''' stop.
    ''' </summary>
    ReadOnly Property GetFileName As String
        Get
            With MsExcelFileName
                If (.Items.Count > 0 AndAlso .SelectedItem IsNot Nothing) Then
                    Dim kvp As KeyValuePair(Of String, String) = .SelectedItem
                    If File.Exists(.SelectedValue) Then
                        Return kvp.Key
                    Else
                        MsgBox("Файл не существует: " + kvp.Key, MsgBoxStyle.Exclamation, "Импорт")
                        Return ""
                    End If
                End If
                Return ""
            End With
        End Get
    End Property
    ''' <summary>
    ''' An empty sheet combo shows a message and yields "".
    ''' </summary>
    ReadOnly Property GetSheetName As String
        Get
            With MsExcelSheet
                If .Text <> "" Then
                    Return .Text
                Else
                    MsgBox("Страница не существует: " + .Text, MsgBoxStyle.Exclamation, "Импорт")
                    Return ""
                End If
            End With
        End Get
    End Property
    ReadOnly Property GetFolder As String
        Get
            ' The folder text is passed through App.Folder before the scan, the file dialog and
            ' Explorer use it.
            Return galdelix.Core.App.Folder(MsExcelFolder.Text)
        End Get
    End Property
    ''' <summary>
    ''' The settings file is "Настройки импорта из Excel" in the Setting folder and holds four
    ''' CRLF-separated lines: web address, folder, file name text and sheet. IsGet=True reads the
    ''' file, fills the controls and returns the values. IsGet=False writes the file and returns
    ''' Nothing. A missing file also gives Nothing.
    ''' </summary>
    Private Function GetMySetting(Optional ByVal IsGet As Boolean = True) As Hashtable
        Try
            Dim strSetting As String = Path.Combine(App.Folder("Setting"), "Настройки импорта из Excel")
            If IsGet Then ' Получить
                If File.Exists(strSetting) Then
                    ' A file with fewer than four lines throws at the indexing below. The Catch
                    ' then shows the message and returns Nothing.
                    Dim str1() As String = Split(File.ReadAllText(strSetting), vbCrLf)
                    WebBank.Text = str1(0)
                    MsExcelFolder.Text = str1(1)
                    MsExcelFileName.Text = str1(2)
                    MsExcelSheet.Text = str1(3)

                    Dim MySetting As New Hashtable
                    MySetting("WebBank") = str1(0)
                    MySetting("MsExcelFolder") = str1(1)
                    MySetting("MsExcelFileName") = str1(2)
                    MySetting("MsExcelSheet") = str1(3)
                    GetMySetting = MySetting
                    Exit Function
                End If
            Else 'Задать
                Dim str1 As String = ""
                str1 = str1 + WebBank.Text + vbCrLf
                str1 = str1 + MsExcelFolder.Text & vbCrLf
                str1 = str1 + MsExcelFileName.Text & vbCrLf
                ' Because of the trailing CRLF, Split on read gives a fifth, empty element, which
                ' is ignored.
                str1 = str1 + MsExcelSheet.Text & vbCrLf
                System.IO.File.WriteAllText(strSetting, str1) ' file to write to
            End If
            GetMySetting = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "GetMySetting")
            GetMySetting = Nothing
        End Try
    End Function

    Private Sub ButImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButImport.Click
        ' GetFileName has already reported a missing file, so this simply stops.
        Dim MsExcelFileName1 As String = GetFileName
        If (MsExcelFileName1 = "") Then Return

        Cursor = Cursors.WaitCursor
        ' The form stays disabled during the import. Every exit path must restore Enabled and the
        ' cursor, and the early exit after a failed clean does so itself.
        Enabled = False
        Dim MsExcel As New MsExcelImportSheetBank
        ' This first load is unfiltered and only feeds the column check. A sheet that fails
        ' VerifyColumns is sent through the cleaner.
        Dim table1 As DataTable = MsExcel.LoadExcelTable(MsExcelFileName1, MsExcelImportSheetBank.HDR.Yes, Me.GetSheetName, "")
        If Not MsExcel.VerifyColumns(table1, False) Then
            If Not funClearFile() Then
                Cursor = Cursors.Default
                Enabled = True
                Exit Sub
            End If
            ' On success the cleaner's output file was selected through AddListFilename, so the
            ' path is read again. If the cleaner returned "", the original file stays selected.
            MsExcelFileName1 = GetFileName
        End If
        ' GetFilterDates with a field name filters on дата_докум. For bounds of 1 Jan and 31 Dec
        ' of year Y, the clause reads BETWEEN Y0101 AND Y1231 on that field's yyyymmdd number.
        Dim strWHERE As String = " WHERE " + GetFilterDates("дата_докум")
        table1 = MsExcel.LoadExcelTable(MsExcelFileName1, MsExcelImportSheetBank.HDR.Yes, Me.GetSheetName, strWHERE)
        ' A table of Nothing is reported as the sheet not being found in the file.
        If table1 IsNot Nothing Then
            ' SyncData receives this query together with the loaded table, whose TableName is set
            ' just before the call.
            SelectSQL = String.Format("SELECT * FROM [{0}]", "ФИРМЫ список")
            table1.TableName = "Лист1$"
            Dim strError As String = MsExcel.SyncData(ProgressBar1, SelectSQL, table1)
            ' A non-empty result is shown as the import report. The settings are then saved, the
            ' caller is refreshed and the form closes. An empty result means nothing new was
            ' imported.
            If strError <> "" Then
                MsgBox(strError, MsgBoxStyle.Information, "Обновление")
                GetMySetting(False) 'Запомнить настройки окна
                If Not IsCallerFormMaster Then galdelix.Controls.MyEvents.MenuOpen_Click(INIT.CurrentMenu.MenuID) 'Обновить форму, из которой вызывался импорт
                Close()
            Else
                MsgBox("Нет новых данных для импорта!", MsgBoxStyle.Information, "Обновление")
            End If
        Else
            MsgBox("Страница с именем '" + GetSheetName + "' в файле '" + MsExcelFileName1 + "' не найдена!", MsgBoxStyle.Exclamation, "Импорт из Excel")
        End If
        ' Reached on the "no new data" and "sheet not found" paths, and after Close.
        Cursor = Cursors.Default
        Enabled = True

    End Sub


    ''' <summary>
    ''' Updates the caption with the file name and its last access time. It then refills the sheet
    ''' list from LoadExcelSheets, sorted by name.
    ''' </summary>
    Private Sub FileNameExcel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsExcelFileName.SelectedIndexChanged
        Try
            If MsExcelFileName.Text <> "" Then
                If MsExcelFileName.SelectedItem IsNot Nothing Then
                    Dim doc1 As KeyValuePair(Of String, String) = MsExcelFileName.SelectedItem
                    Dim fStats As System.IO.FileInfo = New System.IO.FileInfo(doc1.Key)
                    LabelCaption.Text = doc1.Value + " от " + CStr(fStats.LastAccessTime)

                    Dim MsExcel As New MsExcelImportSheetBank
                    Dim SheetList As Hashtable = MsExcel.LoadExcelSheets(doc1.Key)
                    MsExcelSheet.Items.Clear()
                    ' The sheets are listed in the order of their names, as the Jet provider lists them.
                    For Each item As String In SheetList.Keys.Cast(Of String)().OrderBy(Function(k) k)
                        MsExcelSheet.Items.Add(item)
                    Next

                    ' This always overwrites any sheet text set earlier. A workbook with no sheets
                    ' throws here, and the Catch reports it.
                    MsExcelSheet.SelectedIndex = 0
                Else
                    LabelCaption.Text = "Импорт из Excel"

                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub
    Private Sub ButOpenExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOpenExcel.Click
        Try
            Dim MsExcelFileName1 As String = GetFileName
            If (MsExcelFileName1 = "") Then Exit Sub

            ' Opens the file in its associated program and blocks the form until that process
            ' exits. Process.Start can return Nothing, for example when an already running
            ' instance takes the file.
            Dim myProcess As Process = Process.Start(MsExcelFileName1)
            If myProcess IsNot Nothing Then myProcess.WaitForExit()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub ButFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButFind.Click
        SelectFile(MsExcelFileName, "Файлы Microsoft Excel (*.xls, *.xlsx)|*.xl*|Все файлы (*.*)|*.*")
    End Sub
    ''' <summary>
    ''' The dialog opens in the current import folder. A file chosen outside that folder is still
    ''' added to the list and selected.
    ''' </summary>
    Private Sub SelectFile(ByVal Combobox1 As ComboBox, ByVal Filter As String)
        Try
            OpenFileDialog1.InitialDirectory = GetFolder
            OpenFileDialog1.Filter = Filter
            OpenFileDialog1.FilterIndex = 1
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.RestoreDirectory = True

            Dim result As DialogResult = OpenFileDialog1.ShowDialog()
            If result = DialogResult.OK Then
                AddListFilename(OpenFileDialog1.FileName, True)
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical)
        End Try

    End Sub

    Private Sub ButWebBank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButWebBank.Click
        If WebBank.Text = "" Then
            MsgBox("Введите ссылку на сайт в интернете", MsgBoxStyle.Information)
        Else
            Process.Start(WebBank.Text)
        End If
    End Sub
    Private Sub WebBank_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WebBank.TextChanged
        ' The open button is usable only while an address is entered.
        ButWebBank.Enabled = (WebBank.Text <> "")
    End Sub

    Private Sub ButOpenFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOpenFolder.Click
        ' Blocks until the Explorer process it started exits, then releases the process handle.
        Dim myProcess As Process = Process.Start("explorer.exe", GetFolder)
        myProcess.WaitForExit()
        myProcess.Dispose()
    End Sub
    Private Sub ButClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButClear.Click
        funClearFile()
    End Sub
    ''' <summary>
    ''' Runs MsExcelClear.ClearFile on the selected file. A non-empty result is a new file path,
    ''' which is added, selected and has its columns reread. The function returns False only when an
    ''' exception occurs, and ButImport_Click then aborts. An empty result still returns True.
    ''' </summary>
    Private Function funClearFile() As Boolean
        Try
            Dim MsExcelFileName1 As String = GetFileName
            Dim strTargetFile As String

            Dim ClassClear As New MsExcelClear
            strTargetFile = ClassClear.ClearFile(MsExcelFileName1, "БанкМосквы", False)

            If strTargetFile <> "" Then
                AddListFilename(strTargetFile, True)
                GroupTabs_SelectedIndexChanged(Nothing, Nothing)
            End If
            Return True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function
    Private Sub GroupTabs_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupTabs.SelectedIndexChanged
        Try
            ' Prev is enabled on any tab but the first, and Next on any tab but the last.
            ButPrev.Enabled = (GroupTabs.SelectedIndex > 0)
            ButNext.Enabled = (GroupTabs.SelectedIndex < GroupTabs.TabCount - 1)

            ' The Очистка tab's column list is reread from the file each time it is shown.
            If (GroupTabs.SelectedTab Is Очистка) Then
                MsExcelLoadColumns()
            ElseIf (GroupTabs.SelectedTab Is Настройка) Then
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try


    End Sub
    ''' <summary>
    ''' Lists the column headers of the selected sheet (HDR.Yes, unfiltered). If the table cannot be
    ''' loaded, the previous list stays.
    ''' </summary>
    Private Sub MsExcelLoadColumns()
        Try
            Dim MsExcel As New MsExcelImportSheetBank
            Dim table1 As DataTable = MsExcel.LoadExcelTable(GetFileName, MsExcelImportSheetBank.HDR.Yes, Me.GetSheetName, "")

            If table1 IsNot Nothing Then
                ColumnsExcel.Items.Clear()
                ColumnsExcel.BeginUpdate()
                For Each item As DataColumn In table1.Columns
                    ColumnsExcel.Items.Add(item.ColumnName)
                Next
                ColumnsExcel.EndUpdate()
                ColumnsExcel.Refresh()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    'Редактор полей в Excel при импорте
    Private Sub InitDatagridview()
        ' Nothing is done until the grid has a navigator.
        If PageDataGrid_Columns.PageNavigator1 Is Nothing Then Exit Sub

        ' A Static local persists across calls on this form instance. The grid is set up only on
        ' the first call, while the lookup list below is rebuilt on every call.
        Static Dim IsLoad As Boolean = False ' Only Once!!!
        Dim formMenu As Core.Menus
        Dim source As String

        Try
            If Not IsLoad Then
                IsLoad = True
                formMenu = Core.INIT.MenuTagInfo("Каталог_ИмпортExcel")
                source = "SELECT * FROM [SET_ImportExcel]"

                PageDataGrid_Columns.DataGridView1.Columns.Clear()
                PageDataGrid_Columns.Setting(formMenu.Tag, source, 0, True, False)
                PageDataGrid_Columns.PageNavigator1.PageDataGrid1 = PageDataGrid_Columns

                PageDataGrid_Columns.PageNavigator1.SetDefaultButtons(False, False, False, False, False, False, False, True, False)

                PageDataGrid_Columns.DataGridView1.AllowUserToAddRows = False
                ' The navigator's refresh button is rewired to save the grid's records.
                PageDataGrid_Columns.PageNavigator1.SetButtonEvent("butRefresh", Sub() RefreshClick())
            End If
            MsExcelColumns.Clear()

            Dim ta As SET_ImportExcelTableAdapter = New SET_ImportExcelTableAdapter
            ta.Connection.ConnectionString = App.ConnectionString(-1)

            Dim data As BalansDS.SET_ImportExcelDataTable = New BalansDS.SET_ImportExcelDataTable
            ta.Fill(data)

            'Fill from DB
            For Each item As BalansDS.SET_ImportExcelRow In data.Rows
                ' Column names already stored in SET_ImportExcel stay as choices even when the
                ' current sheet lacks them, so existing mappings still display in the combo
                ' column.
                MsExcelColumns(item.ColumnExcel) = item.ColumnExcel
            Next

            'Fill from Excel
            If (ColumnsExcel.Items.Count = 0) Then
                ' Reads the sheet's columns if the Очистка tab has not filled the list yet.
                MsExcelLoadColumns()
            End If
            For Each item As Object In ColumnsExcel.Items
                MsExcelColumns(item.ToString) = item.ToString
            Next

            ' The grid's ColumnExcel combo column stores the dictionary Key and displays the
            ' Value, which are the same name here.
            Dim col1 As Windows.Forms.DataGridViewComboBoxColumn = PageDataGrid_Columns.DataGridView1.Columns("ColumnExcel")
            col1.DataSource = New BindingSource(MsExcelColumns, Nothing)
            col1.DisplayMember = "Value"
            col1.ValueMember = "Key"

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Sub RefreshClick()
        ' Saves pending grid edits; the same call runs when focus leaves the grid.
        PageDataGrid_Columns.PageNavigator1.Record_Save(False)
    End Sub
    Private Sub PageDataGrid_Columns_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageDataGrid_Columns.Leave
        PageDataGrid_Columns.PageNavigator1.Record_Save(False)
    End Sub

    Private Sub ButPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButPrev.Click
        If GroupTabs.SelectedIndex > 0 Then GroupTabs.SelectedIndex -= 1
    End Sub

    Private Sub ButNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButNext.Click
        If GroupTabs.SelectedIndex < GroupTabs.TabCount - 1 Then GroupTabs.SelectedIndex += 1

    End Sub

    Private Sub ButClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButClose.Click
        Close()
    End Sub

    Private Sub ButOpenFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOpenFile.Click
        ' Opens the workbook, waits for the program to close and then rereads the columns, so
        ' edits saved in Excel appear.
        ButOpenExcel_Click(Nothing, Nothing)
        GroupTabs_SelectedIndexChanged(Nothing, Nothing)
    End Sub
    Private Sub ButUpdateFields_Click(sender As Object, e As EventArgs) Handles ButUpdateFields.Click
        GroupTabs_SelectedIndexChanged(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Both bounds and the field are compared as yyyymmdd integers, which ignores the time of day.
    ''' For example, 15 March of year Y at any hour gives Y*10000+315, which lies within BETWEEN
    ''' Y0101 AND Y1231. Any error is reported and yields "".
    ''' </summary>
    Private Function GetFilterDates(Optional ByVal FieldName As String = "") As String
        Try
            'Фильтруем строки
            ' The day of [Дата] as the number yyyymmdd lies between those of Date1 and Date2.
            Dim strWHERE As String = " (year([Дата])*10000+month([Дата])*100+day([Дата])" + _
                " BETWEEN " + Format(CDate(Date1.Value), "yyyyMMdd") + _
                " AND " + Format(CDate(Date2.Value), "yyyyMMdd") + ") "

            If FieldName <> "" Then
                ' Any non-empty FieldName gives дата_докум. All three references are spelled
                ' "[Дата]" exactly, because String.Replace is case-sensitive.
                strWHERE = strWHERE.Replace("Дата", "дата_докум")
            End If
            GetFilterDates = strWHERE

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            GetFilterDates = ""
        End Try
    End Function
    Private Sub idСтатусДокумента_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub ButPrevYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButPrevYear.Click
        Date1.Value = DateSerial(Now.Year - 1, 1, 1)
        Date2.Value = DateSerial(Now.Year - 1, 12, 31)
        ListBoxГод.SelectedItems.Clear()
        ' Setting SelectedItem fires ListBoxГод_SelectedValueChanged, which sets the same year's
        ' bounds again. The list is cleared first so only that year stays selected.
        ListBoxГод.SelectedItem = Now.Year - 1
    End Sub
    Private Sub ButYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Sets the period to the whole current calendar year.
        Date1.Value = DateSerial(Now.Year, 1, 1)
        Date2.Value = DateSerial(Now.Year, 12, 31)
    End Sub
    ''' <summary>
    ''' Items are in descending order, so SelectedItems(0) is the latest selected year and the last
    ''' selected item is the earliest. The period covers all years between them. Selecting Y-1 and
    ''' Y-4 gives 1 Jan of Y-4 to 31 Dec of Y-1.
    ''' </summary>
    Private Sub ListBoxГод_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxГод.SelectedValueChanged
        Dim MinYear As Integer = 0
        Dim MaxYear As Integer = 0
        If (ListBoxГод.SelectedItem IsNot Nothing) Then
            MaxYear = ListBoxГод.SelectedItems(0)
            MinYear = ListBoxГод.SelectedItems(ListBoxГод.SelectedItems.Count - 1)
            Date1.Value = DateSerial(MinYear, 1, 1)
            Date2.Value = DateSerial(MaxYear, 12, 31)
        End If
    End Sub
    Private Sub ButDeleteRecords_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
