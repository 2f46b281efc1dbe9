' Shows a list of RDLC reports taken from the global report catalog and displays the chosen one in
' ReportViewer1. SetFormReport fills ReportsList (report ID to ReportData) and binds it to the
' combo box. Picking an entry, or the single auto-selected entry, calls OpenReport, which loads
' the main table through LoadReportData and GetDataset. Subreport data comes through the
' SubreportProcessing event: LoadSubReportData runs its query once into Dataset_Subreport, then
' filters rows by the subreport's parameters, and OpenReport clears that cache before each report.
' The export buttons render the open report to a temp file and open it.
Imports System.Data
Imports System.Data.Common
Imports System.Data.OleDb
Imports System.IO
Imports Microsoft.Reporting.WinForms.ReportParameter
Imports Microsoft.Reporting.WinForms

Public Class formReportsBalance


    ''' <summary>
    ''' Selects which catalog entries SetFormReport keeps: Catalog keeps reports whose FormName is
    ''' "Catalog", and FormName keeps reports tied to the form passed in.
    ''' </summary>
    Public Enum ReportGroup
        FormName = 1
        Catalog = 2
    End Enum

    ''' <summary>
    ''' One ReportsList entry: the caption shown in the combo box, the embedded template name and
    ''' the query feeding the main dataset; the shown code sets ParamColumn to "-" in every case.
    ''' </summary>
    Class ReportData
        Public ParamCaption As String
        Public ParamColumn As String
        Public ReportFile As String
        Public ReportQuery As String
        Public Sub New(ByVal ParamCaption1 As String, ByVal ParamColumn1 As String, ByVal ReportFile1 As String, ByVal ReportQuery1 As String)
            ParamCaption = ParamCaption1
            ParamColumn = ParamColumn1
            ReportFile = ReportFile1
            ReportQuery = ReportQuery1
        End Sub
    End Class

    ''' <summary>
    ''' Keyed by the Integer report ID; rebuilt by SetFormReport and read by OpenReport and
    ''' LoadReportData.
    ''' </summary>
    Public ReportsList As New Hashtable
    ''' <summary>
    ''' Holds the adapter's error text from the last GetDataset call; callers treat any non-empty
    ''' value as a failed load.
    ''' </summary>
    Public CurrentError1 As String = ""
    ''' <summary>
    ''' Two cache slots, indexes 0 and 1. LoadSubReportData fills them on first use and OpenReport
    ''' disposes them.
    ''' </summary>
    Public Dataset_Subreport(1) As DataSet


    ''' <summary>
    ''' For FormName, frm must be supplied because its Name and data are read. A thrown exception is
    ''' shown in a message box and leaves the combo box as it was at that point.
    ''' </summary>
    Sub SetFormReport(Optional ByVal GroupID As ReportGroup = ReportGroup.Catalog, Optional ByVal frm As Form = Nothing)

        Try

            ReportsList.Clear()

            Dim ReportID As Integer = -1
            Dim Report_Text As String = "[Выберите отчет]"

            For Each Report As Core.Reports In Core.INIT.AllReports
                ' Only enabled reports whose Application is "Ms Rdlc" are kept.
                If Report.IsOn = False Or Report.Application <> "Ms Rdlc" Then Continue For
                Select Case GroupID
                    Case ReportGroup.Catalog
                        If Report.FormName = "Catalog" Then
                            ' Hashtable.Add throws on a repeated ReportID, so a duplicate ends the
                            ' method through the Catch.
                            ReportsList.Add(Report.ReportID, New ReportData(Report.ReportName, "-", Report.ReportTemplate, Report.ListQueries))
                        End If
                    Case ReportGroup.FormName
                        If Report.FormName = frm.Name Then
                            ' The stored query is the catalog query after Core.Parser.FormData has
                            ' processed it with the form, so it is fixed when the list is built,
                            ' not when the report opens.
                            Dim ReportQuery As String = Core.Parser.FormData(Report.ListQueries, frm)
                            ReportsList.Add(Report.ReportID, New ReportData(Report.ReportName, "-", Report.ReportTemplate, ReportQuery))
                            ' If several reports match the form, the last one in catalog order
                            ' becomes the automatic choice.
                            ReportID = Report.ReportID 'Автоматический выбор
                            Report_Text = Report.ReportName
                        End If
                    Case Else
                        ' Any other group value leaves at once, with ReportsList partly filled and
                        ' the combo box untouched.
                        Exit Sub
                End Select
            Next

            ComboBoxChooseReport.Items.Clear()

            Dim cbox_reports As New List(Of Core.CboxArray)
            For Each ReportKey As Integer In ReportsList.Keys
                Dim mr As ReportData = CType(ReportsList.Item(ReportKey), ReportData)
                cbox_reports.Add(New Core.CboxArray(CStr(ReportKey), mr.ParamCaption))
            Next

            ' Sorted by caption so the list order does not depend on Hashtable key order.
            cbox_reports.Sort(Function(x As Core.CboxArray, y As Core.CboxArray) x.Display.CompareTo(y.Display))

            With ComboBoxChooseReport
                .DisplayMember = "Display"
                .ValueMember = "Value"
                .DataSource = cbox_reports
                ' Stays -1 for the Catalog group, so nothing is selected and the placeholder text
                ' is shown.
                .SelectedValue = ReportID
                .Text = Report_Text
            End With

            ' Only the FormName group can open a report here without the user picking one.
            If ReportID <> -1 Then OpenReport(ReportID)

        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
    End Sub

    Private Sub formReportsBalance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddHandler ComboBoxChooseReport.SelectedIndexChanged, AddressOf Me.ComboBoxChooseReport_SelectedIndexChanged
    End Sub

    Private Sub ComboBox_Records_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' Selection changes are ignored while the form is hidden, for example while the combo box
        ' is being rebound.
        If Me.Visible = False Then Exit Sub
        Me.ComboBoxChooseReport_SelectedIndexChanged(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Returns an empty DataSet with no tables when the adapter could not be created, and Nothing
    ''' on an exception. In both cases CurrentError1 may carry the reason.
    ''' </summary>
    Function GetDataset(ByVal SQL As String, Optional ByVal CommandType1 As System.Data.CommandType = System.Data.CommandType.Text, Optional ByVal ConnectionID As Integer = 0) As DataSet
        Try
            Dim ds As New DataSet
            Dim mAdapter As New Core.MyAdapter
            Dim da As DbDataAdapter = mAdapter.GetDbDataAdapter(SQL, CommandType1, ConnectionID, True)
            'если ошибка, то сохраняем ее в глоб. переменную
            CurrentError1 = mAdapter.CurrentError
            If da IsNot Nothing Then
                da.Fill(ds)
                da.Dispose()
            End If
            Return ds
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the first table of the report's query, or Nothing after showing the problem;
    ''' OpenReport binds the result as "DataSet1".
    ''' </summary>
    Private Function LoadReportData(ByVal SubReportID As Integer) As DataTable

        Dim ds As DataSet = Nothing

        Dim ReportQuery As String = ""

        Try
            Dim mr As ReportData = CType(ReportsList.Item(SubReportID), ReportData)

            ReportQuery = mr.ReportQuery
            Dim CommandType1 As System.Data.CommandType = System.Data.CommandType.TableDirect
            ' A query containing " FROM" runs as SQL text, e.g. "SELECT * FROM T" runs as Text.
            ' Otherwise the whole string is handed over as a table name with TableDirect.
            If InStr(ReportQuery, " FROM", CompareMethod.Text) > 0 Then CommandType1 = System.Data.CommandType.Text

            ' The connection is the one configured for the "Каталог_компании" menu entry; the
            ' subreport loader uses the same one.
            Dim mi As Core.Menus = Core.INIT.MenuTagInfo("Каталог_компании")
            ds = GetDataset(ReportQuery, CommandType1, mi.ConnectionID)

            ' GetDataset reports adapter errors only through CurrentError1, so that value is
            ' checked along with Nothing.
            If ds Is Nothing Or CurrentError1 <> "" Then Return Nothing

            If ds.Tables.Count = 0 Then
                MsgBox("Нет данных. Проверьте соединение и запрос: " & ReportQuery & "." & Core.INIT.ErrorText, MsgBoxStyle.Critical, "Form_OpenReports.LoadForumData")
                Return Nothing
            End If

            Return ds.Tables.Item(0)

        Catch ex As Exception
            MsgBox(ex.ToString(), MsgBoxStyle.Critical, "Form_OpenReports.LoadForumData")
            Return Nothing
        Finally
            If ds IsNot Nothing Then ds.Dispose()
        End Try

    End Function

    Private Sub ComboBoxChooseReport_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxChooseReport.SelectedIndexChanged
        If Me.Visible = False Then Exit Sub
        ' SelectedValue is the report ID string from CboxArray; CInt turns it back into the
        ' ReportsList key.
        Dim ReportID As Integer = CInt(ComboBoxChooseReport.SelectedValue)
        OpenReport(ReportID)
    End Sub

    Private Sub ComboBox_month_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        If Me.Visible = False Then Exit Sub
        Me.ComboBoxChooseReport_SelectedIndexChanged(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Resets the viewer and, for a known ID, loads the template, its main data and its subreport
    ''' hook, then refreshes. An unknown ID only restores the placeholder text.
    ''' </summary>
    Public Sub OpenReport(ByVal ReportID As Integer)
        ReportViewer1.Reset()
        ReportViewer1.LocalReport.DataSources.Clear()
        ReportViewer1.ProcessingMode = ProcessingMode.Local
        ReportViewer1.LocalReport.EnableHyperlinks = True

        If ReportsList.ContainsKey(ReportID) Then

            Dim mr As ReportData = CType(ReportsList.Item(ReportID), ReportData)

            ReportViewer1.LocalReport.ReportEmbeddedResource = mr.ReportFile

            ReportViewer1.LocalReport.EnableExternalImages = True

            ReportViewer1.LocalReport.ShowDetailedSubreportMessages = True

            ' Only this one template gets parameters: a file URI to the Images folder under the
            ' application directory, which needs EnableExternalImages above, and a document ID of
            ' "0".
            If mr.ReportFile = "galdelix.MyReport_Invoice.rdlc" Then
                Dim ImagePath As String = "file://" & My.Application.Info.DirectoryPath & "\Images\"
                Dim parampath As New ReportParameter("Param_ImagePath", ImagePath)
                Dim paramID As New ReportParameter("Param_idDocum", "0")
                ReportViewer1.LocalReport.SetParameters(New ReportParameter() {parampath, paramID})
            End If

            ReportViewer1.LocalReport.DataSources.Clear()
            ' "DataSet1" must match the dataset name inside the RDLC template.
            ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("DataSet1", LoadReportData(ReportID)))

            AddHandler ReportViewer1.LocalReport.SubreportProcessing, AddressOf LocalReport_SubreportProcessing

            ' The subreports' cached tables are dropped, so this report's subreports query anew.
            If Dataset_Subreport(0) IsNot Nothing Then Dataset_Subreport(0).Dispose() : Dataset_Subreport(0) = Nothing
            If Dataset_Subreport(1) IsNot Nothing Then Dataset_Subreport(1).Dispose() : Dataset_Subreport(1) = Nothing
        Else
            ComboBoxChooseReport.Text = "[Выберите отчет]"
            Exit Sub
        End If

        ReportViewer1.RefreshReport()
    End Sub

    ''' <summary>
    ''' Binds the subreport's first declared data source to the table LoadSubReportData returns.
    ''' </summary>
    Private Sub LocalReport_SubreportProcessing(ByVal sender As Object, ByVal e As SubreportProcessingEventArgs)
        e.DataSources.Add(New ReportDataSource(e.DataSourceNames(0), LoadSubReportData(e)))
    End Sub

    ''' <summary>
    ''' Returns the subreport's rows, or Nothing for an unhandled subreport or a failed load.
    ''' </summary>
    Private Function LoadSubReportData(ByVal e As SubreportProcessingEventArgs) As DataTable

        Dim ds As DataSet = Nothing

        Dim ReportQuery As String = ""
        Dim ItemDataset As Integer = 0
        Dim ParamFilter As String = ""

        Try

            ' This is the only subreport path handled; any other subreport gets Nothing.
            If e.ReportPath = "БАЛАНС_справка" Then 'отчет БАЛАНС подотчет по датам
                ReportQuery = "SELECT * FROM [Отчет_БалансQry]"
                ItemDataset = 0
                If e.Parameters.Item("Param_Год").Values(0) IsNot Nothing Then ParamFilter = "[Год]=" & e.Parameters.Item("Param_Год").Values(0) & " AND [ДокРаздел]='" & e.Parameters.Item("Param_Раздел").Values(0) & "' AND [ДокСтрока]=" & e.Parameters.Item("Param_Строка").Values(0)
            Else
                Return Nothing
            End If

            ' The query runs once per slot until OpenReport clears it, so repeated subreport
            ' instances share one load.
            If Dataset_Subreport(ItemDataset) Is Nothing Then
                Dim mi As Core.Menus = Core.INIT.MenuTagInfo("Каталог_компании")
                Dataset_Subreport(ItemDataset) = GetDataset(ReportQuery, , mi.ConnectionID)
                If Dataset_Subreport(ItemDataset) Is Nothing Or CurrentError1 <> "" Then Return Nothing
            End If

            Dim mydt As DataTable = Dataset_Subreport(ItemDataset).Tables.Item(0)

            ' With no filter the whole cached table is returned.
            If ParamFilter = "" Then Return mydt

            ' DataTable.Select uses the filter-expression syntax, so the section value is quoted
            ' and the year and line are compared as numbers.
            Dim foundRows() As DataRow = mydt.Select(ParamFilter)

            ' CopyToDataTable throws on an empty row set, so when nothing matches an empty table of
            ' the same columns is returned instead.
            If foundRows.Length = 0 Then Return mydt.Clone()

            Return foundRows.CopyToDataTable()

        Catch ex As Exception
            MsgBox(ex.ToString(), MsgBoxStyle.Critical, "Form_OpenReports.LoadForumData")
            Return Nothing
        Finally
            If ds IsNot Nothing Then ds.Dispose()
        End Try

    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ExportReport("pdf", "Report.pdf")
    End Sub

    Private Sub ButWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButWord.Click
        ExportReport("Word", "Report.Doc")
    End Sub

    Private Sub ButExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButExcel.Click
        ExportReport("Excel", "Report.xls")
    End Sub


    ''' <summary>
    ''' Renders the open report in the given format and returns the written file's path, or "" after
    ''' showing the error.
    ''' </summary>
    Private Function ExportReport(Optional ByVal TypeDoc As String = "pdf", Optional ByVal ReportName As String = "Report.pdf") As String
        Try
            Dim mWarning() As Warning = Nothing
            Dim mStreams() As String = Nothing

            Dim mimeType As String = Nothing, encoding As String = Nothing, extension As String = Nothing
            Dim bytes As Byte()

            ' The format names are Report Viewer render extension names.
            bytes = ReportViewer1.LocalReport.Render(TypeDoc, Nothing, mimeType, encoding, extension, mStreams, mWarning)

            ' A fixed name in the temp folder, overwritten by FileMode.Create on each export of
            ' the same type.
            Dim FilePath As String = Path.Combine(Path.GetTempPath(), ReportName)
            Using fs = New FileStream(FilePath, FileMode.Create)
                fs.Write(bytes, 0, bytes.Length)
            End Using
            ' Opens the file with whatever program the shell associates with its extension.
            System.Diagnostics.Process.Start(FilePath)
            Return FilePath

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Форма отчета")
            Return ""
        End Try
    End Function

    Public Sub ButExcelALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButExcelALL.Click
        ' Passes the year before the current one.
        MsExcelBalance.OpenBalance(Now.Year - 1)
    End Sub

End Class
