' Imports a bank statement from an Excel sheet into three database tables: firms, their bank
' records and postings. LoadExcelTable reads a sheet through the Jet or ACE OLE DB provider.
' SyncData then checks its columns and runs the firm, bank and posting steps in order. Each step
' projects the sheet into a new DataTable, names it after its target table and calls SyncData
' again, which matches each row to database rows by a filter template, merges it in Save_DataTable
' and saves. The shared fields TableКонтрагенты and ПримерыПроводок must be loaded before the bank
' and posting rows are built, because the helper functions read them row by row, and most errors
' become message boxes and empty results rather than exceptions.
Imports System.Data.OleDb
Imports System.Windows.Forms

Public Class MsExcelImportSheetBank
    ''' <summary>
    ''' Set as a side effect of every GetConnectionString call for an existing file, so it holds the
    ''' path of the last workbook a connection string was built for.
    ''' </summary>
    Public FileNameExcel As String
    ''' <summary>
    ''' Bar shown by Save_DataTable; SyncData stores its argument here so the nested firm, bank and
    ''' posting steps reuse the same bar.
    ''' </summary>
    Public MyProgressBar As ProgressBar = Nothing
    ''' <summary>
    ''' Firms with idФирма, Фирма, ИНН and ИмпортБанкСчет, loaded by GetTableКонтрагенты and scanned
    ''' by GetКонтрагентID, which reports an error and returns 0 if it is Nothing.
    ''' </summary>
    Public TableКонтрагенты As DataTable = Nothing
    ''' <summary>
    ''' Keys are keyword phrases or "Д&lt;debit&gt;К&lt;credit&gt;" account pairs, each mapped to a
    ''' row of [АНАЛИЗ примеры]; filled by GetПримеры and read by GetБухСчет and Save_Проводки.
    ''' </summary>
    Public ПримерыПроводок As Hashtable = Nothing

    ''' <summary>
    ''' The member's ToString, "NO" or "Yes", is written into the HDR setting of the connection
    ''' string, which tells the provider whether the first sheet row holds column names.
    ''' </summary>
    Public Enum HDR
        NO = 0
        Yes = 1
    End Enum

    ''' <summary>
    ''' Index 0 is the Jet string and index 1 the ACE string used for .xlsx; {0} takes the file path
    ''' and {1} the HDR value. Only the Jet string sets IMEX=1, which makes it read mixed-type
    ''' columns as text.
    ''' </summary>
    Private ConnectionStrings() As String = New String() {"Provider=Microsoft.Jet.OLEDB.4.0;Data Source={0};Extended Properties=""Excel 8.0;HDR={1};IMEX=1""", _
                                                          "Provider=Microsoft.ACE.OLEDB.12.0; Data Source={0}; Extended Properties=""Excel 12.0 Xml; HDR={1}"""}


    ''' <summary>
    ''' Returns True only when every listed column exists by name; otherwise the missing names,
    ''' joined by a comma and a line break, go into one error box unless IsShowError is False.
    ''' </summary>
    Public Function VerifyColumns(TableExcel As DataTable, Optional IsShowError As Boolean = True) As Boolean
        Dim items() As String = New String() {"контрагент_наименование",
                                              "контрагент_инн",
                                              "контрагент_счет",
                                              "контрагент_банк",
                                              "контрагент_бик",
                                              "контрагент_коррсчет",
                                              "контрагент_счет",
                                              "id_опер",
                                              "номер_докум",
                                              "дата_докум",
                                              "клиент_счет",
                                              "дебет",
                                              "кредит",
                                              "назначение_платежа"}
        Dim strError As String = ""
        For Each item In items
            If TableExcel.Columns.Contains(item) = False Then
                If strError <> "" Then strError &= "," & vbCrLf
                strError &= item
            End If
        Next
        If strError <> "" Then
            VerifyColumns = False
            If IsShowError Then MsgBox("В таблице Excel не были найдены следующие поля: " & strError & vbCrLf & ". Исправьте файл и повторите импорт." & vbCrLf & "P.S. Все строки для id_опер и контрагент_счет должны быть заполнены", vbCritical)
        Else
            VerifyColumns = True
        End If
    End Function


    ''' <summary>
    ''' Builds the connection string for a workbook and records its path in FileNameExcel.
    ''' </summary>
    Public Function GetConnectionString(FilePath As String, Optional IsHeader As HDR = HDR.Yes) As String
        ' An empty string makes the later OleDbConnection.Open throw, which the callers catch and
        ' report.
        If Not System.IO.File.Exists(FilePath) Then Return ""
        Dim fileExtension As String = IO.Path.GetExtension(FilePath)
        Dim i As Integer = 0
        ' Only an exact lowercase ".xlsx" selects the ACE string; any other extension, ".xls"
        ' included, gets Jet.
        If fileExtension = ".xlsx" Then i = 1
        FileNameExcel = FilePath

        GetConnectionString = String.Format(ConnectionStrings(i), FilePath, IsHeader.ToString)

    End Function

    ''' <summary>
    ''' Opens the workbook with headers on and returns a Hashtable whose keys and values are both
    ''' the sheet names from the provider's Tables schema, such as "Sheet1$" or "'My sheet$'"; on
    ''' any error it shows the message and returns Nothing.
    ''' </summary>
    Public Function LoadExcelSheets(FilePath As String) As Hashtable
        Try
            Dim connectionString As String = GetConnectionString(FilePath, HDR.Yes)
            Dim connection As OleDbConnection = New OleDbConnection(connectionString)
            Dim hash As New Hashtable
            connection.Open()
            Dim schemaTable As DataTable = connection.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, Nothing)
            For i As Integer = 0 To schemaTable.Rows.Count - 1
                Dim sheetName As String = schemaTable.Rows(i)("TABLE_NAME").ToString()
                ' Add throws on a repeated name, which sends control to the handler and returns
                ' Nothing.
                hash.Add(sheetName, sheetName)
            Next

            connection.Close()
            Return hash

        Catch ex As Exception
            MsgBox(ex.Message)
            LoadExcelSheets = Nothing
        End Try
    End Function

    ''' <summary>
    ''' SheetName may be "{n}" for the n-th sheet by sorted name, empty for the first, or a plain
    ''' name; strFilter is appended straight after the closing bracket, so it needs its own leading
    ''' space, as in " WHERE ...". Returns Nothing when the sheet is absent or anything fails.
    ''' </summary>
    Public Function LoadExcelTable(FilePath As String, Optional IsHeader As HDR = HDR.Yes, Optional SheetName As String = "", Optional strFilter As String = "") As DataTable
        Try
            ' If the sheet list failed, hash is Nothing and its next use throws, so the handler
            ' below reports the error and Nothing is returned.
            Dim hash As Hashtable = LoadExcelSheets(FilePath)
            If SheetName.StartsWith("{") Then
                ' For "{2}" the text between the braces is "2", which selects the third name,
                ' since ElementAt counts from zero; an index past the end throws into the handler.
                Dim i As Integer = CInt(SheetName.Substring(1, SheetName.Length - 2))

                ' Sheets are counted in the order of their names, as the Jet provider lists them.
                SheetName = hash.Keys.Cast(Of String)().OrderBy(Function(k) k).ElementAt(i)
            Else

                If SheetName = "" Then
                    ' The value stored under each key is the key itself, so this is the first
                    ' sheet name in sorted order.
                    SheetName = hash(hash.Keys.Cast(Of String)().OrderBy(Function(k) k).ElementAt(0))
                Else
                    ' Brings a plain name to the form the provider lists: "Выписка банк" becomes
                    ' "Выписка банк$" and then "'Выписка банк$'", which is then checked against
                    ' the list.
                    If InStr(SheetName, "$") = 0 Then SheetName = SheetName & "$"
                    If InStr(SheetName, " ") <> 0 Then SheetName = "'" & SheetName & "'"
                End If
            End If


            ' The name must match a listed sheet exactly; otherwise Nothing is returned without a
            ' message.
            If hash.ContainsKey(SheetName) = False Then Return Nothing

            Dim connectionString As String = GetConnectionString(FilePath, IsHeader)
            ' The workbook's connection is closed also when the fill fails.
            Using connection As OleDbConnection = New OleDbConnection(connectionString)
                Dim command As OleDbCommand = New OleDbCommand
                Dim Adapter As OleDbDataAdapter = New OleDbDataAdapter
                Dim Tables As DataTable = New DataTable

                command.Connection = connection
                connection.Open()
                command.CommandText = "SELECT * From [" & SheetName & "]" & strFilter
                Adapter.SelectCommand = command
                Adapter.Fill(Tables)
                ' The table is named after the sheet, for example "Sheet1$", which is none of the
                ' three target names SyncData switches on, so a sheet passed to SyncData takes its
                ' full import branch.
                Tables.TableName = SheetName
                connection.Close()
                Return Tables
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "LoadExcelTable")
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Fills a new DataSet through Core.MyAdapter with the given SQL and connection; if the adapter
    ''' reports a CurrentError, that text is shown and Nothing is returned. The caller keeps the
    ''' adapter so it can write the same DataSet back later.
    ''' </summary>
    Public Function LoadTable(SQL As String, ConnectionID As Integer, ByRef MyAdapter As Core.MyAdapter) As DataSet
        Dim MyDataSet As New DataSet()
        MyAdapter.GetDbDataAdapter(SQL, CommandType.Text, ConnectionID, False)
        MyAdapter.Fill(MyDataSet)
        If MyAdapter.CurrentError <> "" Then
            MsgBox(MyAdapter.CurrentError)
            Return Nothing
        End If
        Return MyDataSet
    End Function


    ''' <summary>
    ''' Builds one column per public instance property of T, in the order reflection returns them,
    ''' and one row per item; with the anonymous types of the Save_ queries, the Select names become
    ''' column names. An empty list gives a table with columns and no rows, and the callers replace
    ''' the table name.
    ''' </summary>
    Private Function ToDataTable(Of T)(items As List(Of T)) As DataTable
        Dim dataTable As New DataTable(GetType(T).Name)
        Dim Props = GetType(T).GetProperties(System.Reflection.BindingFlags.[Public] Or System.Reflection.BindingFlags.Instance)
        Try
            For Each prop As Object In Props
                dataTable.Columns.Add(prop.Name, prop.PropertyType)
            Next
            For Each item As Object In items
                Dim values As Object() = New Object(Props.Length - 1) {}
                For i As Integer = 0 To Props.Length - 1
                    values(i) = Props(i).GetValue(item, Nothing)
                Next
                dataTable.Rows.Add(values)
            Next
            Return dataTable
        Catch ex As Exception
            MsgBox(ex.Message)
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Handles two kinds of call: a sheet table runs the full import, and a table named after one
    ''' of the three targets is merged into the rows SelectSQL loads, then saved. The result is "0"
    ''' when the table is Nothing, has no rows or the load fails, "" when the column check fails or
    ''' an error occurs, and otherwise the step reports or the Update result as text.
    ''' </summary>
    Public Function SyncData(ProgressBar1 As ProgressBar, SelectSQL As String, TableExcel As DataTable) As String
        SyncData = 0
        Try
            If TableExcel Is Nothing Then
                MsgBox("Таблица не определана!")
                Exit Function
            ElseIf TableExcel.Rows.Count <= 0 Then
                Exit Function
            End If
            MyProgressBar = ProgressBar1
            Dim CallMyAdapter As New Core.MyAdapter()
            ' Target tables are read through the connection of Core.INIT.CurrentMenu, while the
            ' firm and example lookups use the "Каталог_Компании" menu's connection.
            Dim MyDataSet As DataSet = LoadTable(SelectSQL, Core.INIT.CurrentMenu.ConnectionID, CallMyAdapter)
            If MyDataSet Is Nothing Then Return 0
            Dim TableDb As DataTable = MyDataSet.Tables(0)
            Dim TableName = TableExcel.TableName
            Dim strFilterShablon As String = ""
            ' Each template picks the database rows an incoming row updates: a firm by ИНН or
            ' imported account, a bank record by account number or firm, a posting by the Excel
            ' operation id in ИмпортID.
            Select Case TableName
                Case "ФИРМЫ список"
                    strFilterShablon = "ИНН='{ИНН}' or ИмпортБанкСчет='{ИмпортБанкСчет}'"
                Case "ФИРМЫ банки"
                    strFilterShablon = "БанкNСчета='{ИмпортБанкСчет}' or idФирма={idФирма}"
                Case "АНАЛИЗ проводки"
                    strFilterShablon = "ИмпортID={ИмпортID}"
                Case Else
                    ' The order matters: firms are saved first, then the firm table is reloaded so
                    ' that bank and posting rows can resolve idФирма for firms just added, and the
                    ' examples must be loaded before Save_Проводки, because GetБухСчет reads them
                    ' while that query runs.
                    If VerifyColumns(TableExcel) = False Then Return ""
                    Dim strK As String = Save_Контрагенты(TableExcel)

                    GetTableКонтрагенты()

                    Dim strБ As String = Save_Банки(TableExcel)

                    ПримерыПроводок = GetПримеры()

                    Dim strП As String = Save_Проводки(TableExcel)

                    Return strK & strБ & strП
            End Select
            ' Save_DataTable changes TableDb in place; the adapter that loaded it then writes the
            ' inserts and updates back, and after a failed merge the rejected table leaves nothing
            ' to write.
            Save_DataTable(ProgressBar1, TableDb, TableExcel, strFilterShablon)

            Return CallMyAdapter.Update(MyDataSet)

        Catch ex As Exception
            ' An error inside a merge can leave the bar visible, so it is hidden here.
            If ProgressBar1 IsNot Nothing Then ProgressBar1.Visible = False
            MsgBox(ex.Message, vbCritical, "Ошибка импорта")
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Projects each Excel row into a firm record with audit fields for the Windows user, the
    ''' machine and the current time, saves it through the "ФИРМЫ список" branch of SyncData and
    ''' returns a report line with that call's result.
    ''' </summary>
    Private Function Save_Контрагенты(TableExcel As DataTable) As String

        Dim Query = From r As DataRow In TableExcel _
                     Select Фирма = r("контрагент_наименование"), _
                            ИНН = r("контрагент_инн"), _
                            ИмпортБанкСчет = r("контрагент_счет"), _
                            ИмпортID = r("id_опер"), _
                            ИмпортПользователь = Environment.UserName, _
                            ИмпортКомпьютер = Environment.MachineName, _
                            ИмпортДатаОбновления = Now

        Dim TableNewКонтрагент As DataTable = ToDataTable(Query.ToList)
        TableNewКонтрагент.TableName = "ФИРМЫ список"
        Dim strОператор_Контрагент As String = SyncData(Me.MyProgressBar, "SELECT * FROM [ФИРМЫ список]", TableNewКонтрагент)

        Return "Всего прочитано записей по контрагентам: " & strОператор_Контрагент & vbCrLf

    End Function

    ''' <summary>
    ''' Builds one bank record per Excel row. idФирма comes from GetКонтрагентID with no side flag,
    ''' so it is found by the counterparty's ИНН or account and is "0" when no firm matches.
    ''' TableКонтрагенты must already be loaded.
    ''' </summary>
    Private Function Save_Банки(TableExcel As DataTable) As String

        Dim Query = From r As DataRow In TableExcel _
                                Select idФирма = GetКонтрагентID(r), _
                                Фирма = r("контрагент_наименование"), _
                                БанкNСчета = r("контрагент_счет"), _
                                БанкИмя = r("контрагент_банк"), _
                                БанкКорсчет = r("контрагент_коррсчет"), _
                                БанкБик = r("контрагент_бик"), _
                                ИмпортID = r("id_опер"), _
                                ИмпортПользователь = Environment.UserName, _
                                ИмпортКомпьютер = Environment.MachineName, _
                                ИмпортДатаОбновления = Now

        Dim TableNewКонтрагент As DataTable = ToDataTable(Query.ToList)
        TableNewКонтрагент.TableName = "ФИРМЫ банки"
        Dim strОператор_Контрагент As String = SyncData(Me.MyProgressBar, "SELECT * FROM [ФИРМЫ банки]", TableNewКонтрагент)

        Return "Всего прочитано записей по банкам: " & strОператор_Контрагент & vbCrLf

    End Function

    ''' <summary>
    ''' Builds one posting per Excel row with status 1, group 0 and Вкл True. The debit and credit
    ''' sides each get a firm id, a name and an account from the Get helpers, chosen by which amount
    ''' column is filled. The query runs when ToList is called, so the helpers' errors appear there.
    ''' </summary>
    Private Function Save_Проводки(TableExcel As DataTable) As String
        Try

            Dim Query = From r As DataRow In TableExcel _
                        Select Nдок = r("номер_докум"), _
                                Дата = r("дата_докум"), _
                                idСтатусДокумента = 1, _
                                idГруппа = 0, _
                                Вкл = True, _
                                ДебиторID = GetКонтрагентID(r, "дебет"), _
                                КредиторID = GetКонтрагентID(r, "кредит"), _
                                Дебитор = GetКонтрагент(r, "дебет"), _
                                Кредитор = GetКонтрагент(r, "кредит"), _
                                СчетДебет = GetБухСчет(r, "дебет"), _
                                СчетКредит = GetБухСчет(r, "кредит"), _
                                Сумма = GetСумма(r), _
                                Описание = r("назначение_платежа"), _
                                ИмпортID = r("id_опер"), _
                                ИмпортБанкСчет = r("контрагент_счет"), _
                                ИмпортПользователь = Environment.UserName, _
                                ИмпортКомпьютер = Environment.MachineName, _
                                ИмпортДатаОбновления = Now
            Dim TableNewПроводки As DataTable = ToDataTable(Query.ToList)
            TableNewПроводки.TableName = "АНАЛИЗ проводки"
            For Each r As DataRow In TableNewПроводки.Rows


                ' Key example: СчетДебет "60.1" and СчетКредит "51.1" give "Д60.1К51.1", and a
                ' matching example from the second pass of GetПримеры supplies the group.
                Dim strTemp As String = "Д" & r("СчетДебет") & "К" & r("СчетКредит")
                ' If ПримерыПроводок is Nothing, this throws into the handler below and no
                ' postings are saved.
                If ПримерыПроводок.ContainsKey(strTemp) Then
                    Dim rПример As DataRow = ПримерыПроводок(strTemp)
                    r("idГруппа") = rПример("idГруппа")
                End If

            Next

            Dim strОператор_Проводки As String = SyncData(Me.MyProgressBar, "SELECT * FROM [АНАЛИЗ проводки]", TableNewПроводки)

            Return "Всего прочитано записей по операциям: " & strОператор_Проводки & vbCrLf
        Catch ex As Exception
            MsgBox(ex.ToString, vbCritical, "Save_Проводки")
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Loads the firm lookup table; on failure the field is Nothing, and each later GetКонтрагентID
    ''' call reports an error and returns 0.
    ''' </summary>
    Public Sub GetTableКонтрагенты()
        Dim menuКонтрагенты As Core.Menus = Core.INIT.MenuTagInfo("Каталог_Компании")
        TableКонтрагенты = Core.INIT.Dlookup("SELECT idФирма,Фирма,ИНН,ИмпортБанкСчет FROM [ФИРМЫ список]", menuКонтрагенты.ConnectionID)
        If TableКонтрагенты Is Nothing Then MsgBox("Определите таблицу [ФИРМЫ список]", MsgBoxStyle.Critical, "GetTableКонтрагенты")
    End Sub

    ''' <summary>
    ''' Builds one Hashtable from two queries on [АНАЛИЗ примеры]: first each non-empty line of
    ''' КлючевыеФразы maps to its row, then each row with a group maps under its
    ''' "Д&lt;debit&gt;К&lt;credit&gt;" key. Both kinds of key share one table, so a repeated phrase
    ''' or pair keeps the last row read, and the second pass overwrites any phrase equal to a pair
    ''' key. Returns Nothing with a message on failure.
    ''' </summary>
    Public Function GetПримеры() As Hashtable
        Try

            Dim hshПримеры As New Hashtable
            Dim menuПримеры As Core.Menus = Core.INIT.MenuTagInfo("Каталог_Компании")
            Dim TableПримеры = Core.INIT.Dlookup("SELECT * FROM [АНАЛИЗ примеры] WHERE [КлючевыеФразы]<>''", menuПримеры.ConnectionID)
            If TableПримеры Is Nothing Then MsgBox("Определите таблицу [АНАЛИЗ примеры]", MsgBoxStyle.Critical, "GetПримеры") : Return Nothing
            For Each r As DataRow In TableПримеры.Rows
                ' Phrases are separated by CRLF; the empty pieces left by blank lines are skipped
                ' below.
                Dim КлючевыеФразы() As String = Split(r("КлючевыеФразы"), vbCrLf)
                For Each строка As String In КлючевыеФразы
                    If строка <> "" Then hshПримеры(строка) = r
                Next
            Next

            TableПримеры.Dispose()

            TableПримеры = Core.INIT.Dlookup("SELECT * FROM [АНАЛИЗ примеры] WHERE [idГруппа]<>0", menuПримеры.ConnectionID)
            If TableПримеры Is Nothing Then MsgBox("Определите таблицу [АНАЛИЗ примеры]", MsgBoxStyle.Critical, "GetПримеры") : Return Nothing
            For Each r As DataRow In TableПримеры.Rows
                Dim strTemp As String = "Д" & r("СчетДебет") & "К" & r("СчетКредит")
                hshПримеры(strTemp) = r
            Next

            GetПримеры = hshПримеры
        Catch ex As Exception
            MsgBox(ex.ToString, vbCritical, "Save_Проводки")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the idФирма of the firm for one side of a row as a string, or "0". With no flag, or
    ''' when the flag's amount column is non-zero, the counterparty's fields are used, otherwise the
    ''' client's: for дебет 1500 and кредит empty, flag "дебет" uses контрагент_инн and flag
    ''' "кредит" uses клиент_инн.
    ''' </summary>
    Public Function GetКонтрагентID(r As Object, Optional flag As String = "") As String
        Try
            Dim strТело As String = ""
            Dim strСчет As String = ""
            If flag = "" Then
                strТело = r("контрагент_инн") & ""
                strСчет = r("контрагент_счет") & ""
            ElseIf Core.INIT.nz(r(flag), 0) <> 0 Then
                strТело = r("контрагент_инн") & ""
                strСчет = r("контрагент_счет") & ""
            Else
                strТело = r("клиент_инн") & ""
                strСчет = r("клиент_счет") & ""
            End If
            ' Matching by ИНН comes first: a firm matches when its non-empty ИНН occurs anywhere
            ' in the row's text, and the first such firm in table order wins.
            If strТело <> "" Then
                For Each rF As DataRow In TableКонтрагенты.Rows
                    Dim strTemp As String = rF("ИНН") & ""
                    If strTemp <> "" Then
                        If strТело.Contains(strTemp) Then
                            Return rF("idФирма")
                        End If
                    End If
                Next
            End If

            If strСчет <> "" Then
                For Each rF As DataRow In TableКонтрагенты.Rows
                    Dim strTemp As String = rF("ИмпортБанкСчет") & ""
                    If strTemp <> "" Then
                        ' The stored account is the pattern of Like, so "*", "?", "#" and brackets
                        ' in ИмпортБанкСчет act as wildcards, and a plain number must match the
                        ' whole account.
                        If strСчет Like strTemp Then
                            Return rF("idФирма")
                        End If
                    End If
                Next
            End If

            Return 0
        Catch ex As Exception
            MsgBox(ex.ToString, vbCritical, "GetКонтрагентID")
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Returns the counterparty's name when the flag's amount is non-zero and the client's
    ''' otherwise, by the same rule as GetКонтрагентID, and "-" on error.
    ''' </summary>
    Public Function GetКонтрагент(r As Object, flag As String) As String
        Try

            If Core.INIT.nz(r(flag), 0) <> 0 Then
                Return r("контрагент_наименование") & ""
            Else
                Return r("клиент_наименование") & ""
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, vbCritical, "GetКонтрагент")
            Return "-"
        End Try
    End Function

    ''' <summary>
    ''' Chooses the account for one side of a posting. The first example key found in the payment
    ''' text wins, but only if that example has "51.1" on the other side. With no such match, a side
    ''' whose amount is empty or zero gets "51.1", and a filled side gets "0".
    ''' </summary>
    Public Function GetБухСчет(r As Object, flag As String) As String
        Try
            Dim strТело As String = ""

            strТело = r("назначение_платежа") & ""
            ' Hashtable order is not defined, so when several keys occur in the text, which one is
            ' used is not fixed; keys from both passes of GetПримеры are tried.
            For Each strKey As String In ПримерыПроводок.Keys
                If strТело <> "" Then
                    If strТело.Contains(strKey) Then
                        Dim rПример As DataRow = ПримерыПроводок(strKey)
                        If flag = "дебет" Then
                            If rПример("СчетКредит") = "51.1" Then
                                Return rПример("СчетДебет")
                            End If
                        Else
                            If rПример("СчетДебет") = "51.1" Then
                                Return rПример("СчетКредит")
                            End If
                        End If
                    End If
                End If

            Next
            ' Example: кредит 2000, дебет empty, and a text matching only an example with
            ' СчетДебет "51.1" and СчетКредит "62.1". The credit side returns "62.1"; the debit
            ' side finds no example with СчетКредит "51.1" and, its amount being empty, falls back
            ' to "51.1".
            If Core.INIT.nz(r(flag), 0) = 0 Then
                Return "51.1"
            Else
                Return "0"
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, vbCritical, "GetБухСчет")
            Return "0"
        End Try
    End Function

    ''' <summary>
    ''' Adds the two amount columns, so a row with дебет 1500 and кредит empty gives 1500; on error
    ''' the message is shown and 0 is returned.
    ''' </summary>
    Public Function GetСумма(r As Object) As Double
        GetСумма = 0
        Try
            ' An empty debit or credit cell counts as 0.
            Return Core.INIT.nz(r("дебет"), 0) + Core.INIT.nz(r("кредит"), 0)
        Catch ex As Exception
            MsgBox(ex.ToString, vbCritical, "GetСумма")
        End Try
    End Function


    ''' <summary>
    ''' Merges each non-empty Excel row into TableDb without saving. The filled template finds the
    ''' first matching database row, or a new row is added, and every column present in both tables
    ''' is copied by the rules below. Rows added earlier in the same run can be matched again, so
    ''' Excel rows with the same key end up in one database row, and the later values win.
    ''' </summary>
    Private Sub Save_DataTable(ProgressBar1 As ProgressBar, TableDb As DataTable, TableExcel As DataTable, strFilterShablon As String)
        Try

            If strFilterShablon = "" Then Exit Sub
            If ProgressBar1 IsNot Nothing Then
                With ProgressBar1
                    .Visible = True
                    .Value = 1
                    .Minimum = 1
                    .Maximum = TableExcel.Rows.Count
                End With
            End If

            Dim rDb As DataRow
            For Each r As DataRow In TableExcel.Rows
                If ProgressBar1 IsNot Nothing Then ProgressBar1.PerformStep()
                ' A row is skipped when every column it shares with TableDb is null.
                Dim isEmpty As Boolean = True
                For Each cDb As DataColumn In TableDb.Columns
                    If TableExcel.Columns.Contains(cDb.ColumnName) Then
                        If DBNull.Value.Equals(r(cDb.ColumnName)) = False Then
                            isEmpty = False
                            Exit For
                        End If
                    End If
                Next
                If isEmpty = False Then
                    ' The status check applies only to tables with idСтатусДокумента, and only to
                    ' rows that already existed; a new row takes every shared column.
                    Dim funcСтатус As Boolean = TableDb.Columns.Contains("idСтатусДокумента")
                    Dim strTemp As String = Core.Parser.RowData(strFilterShablon, r)

                    Dim DbRows As DataRow() = TableDb.Select(strTemp)
                    If DbRows.Count = 0 Then
                        rDb = TableDb.NewRow
                        TableDb.Rows.Add(rDb)
                        funcСтатус = False
                    Else
                        rDb = DbRows(0)
                    End If
                    For Each cDb As DataColumn In TableDb.Columns
                        If TableExcel.Columns.Contains(cDb.ColumnName) Then
                            Dim strName As String = cDb.ColumnName
                            Dim funcList As Boolean = False
                            If funcСтатус Then 'при импорте таблица АНАЛИЗ проводки , 1 статус документа в таблице [проводки] равно Нет
                                ' An existing row is updated only when its status is exactly 1; a
                                ' null or any other status leaves all its columns as they are.
                                If DBNull.Value.Equals(rDb("idСтатусДокумента")) Then
                                    funcList = False
                                Else
                                    funcList = rDb("idСтатусДокумента") = 1
                                End If
                            Else
                                'в остальных таблицах список проверяется
                                funcList = True
                            End If

                            If funcList Then

                                Dim funcExcel As Boolean = DBNull.Value.Equals(r(strName))
                                Dim funcDB As Boolean = DBNull.Value.Equals(rDb(strName))
                                ' Values are written when they differ or when only one side is
                                ' null, so a null in Excel clears a stored value, while two nulls
                                ' leave the column alone.
                                If funcExcel = False And funcDB = False Then
                                    If rDb(strName) <> r(strName) Then
                                        rDb(strName) = r(strName)
                                    End If
                                ElseIf funcExcel And funcDB Then

                                Else
                                    rDb(strName) = r(strName)
                                End If
                            End If
                        End If


                    Next
                End If
            Next
            If ProgressBar1 IsNot Nothing Then ProgressBar1.Visible = False

        Catch ex As Exception
            MsgBox(ex.ToString, vbCritical, "Save_DataTable")
            ' The rows changed before the error are not saved.
            TableDb.RejectChanges()
        End Try
    End Sub

End Class
