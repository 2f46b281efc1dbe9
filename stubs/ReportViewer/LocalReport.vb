' Stand-in for Microsoft's Report Viewer (Microsoft.Reporting.WinForms), which no package registry
' here serves: LocalReport in its plainest reading of an .rdlc. It reads the embedded .rdlc named by
' ReportEmbeddedResource (from any loaded assembly), shows the fields of its first DataSet for each
' row of the data source of that name, and below each row the rows of every <Subreport> of the rdlc:
' SubreportProcessing is raised with the row's parameter values and the subreport rdlc's DataSet
' names. Render writes those lines as PDF, Word (RTF) or Excel (.xls). Layout, expressions other
' than =Fields!X.Value and =Parameters!X.Value, grouping and formatting are not read.
Imports System.Collections.Generic
Imports System.Data
Imports System.Globalization
Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports System.Text.RegularExpressions
Imports System.Xml.Linq

Namespace Microsoft.Reporting.WinForms

    ''' <summary>
    ''' One line of the processed report: the field names (IsHeader) or a row's values. Level 1 is a
    ''' subreport's line under a main row.
    ''' </summary>
    Friend Class ReportLine
        Public Level As Integer
        Public IsHeader As Boolean
        Public Values As Object()

        Public Sub New(ByVal level As Integer, ByVal isHeader As Boolean, ByVal values As Object())
            Me.Level = level
            Me.IsHeader = isHeader
            Me.Values = values
        End Sub

        Public Function Texts() As String()
            Return Values.Select(Function(v) Text(v)).ToArray()
        End Function

        Public Shared Function Text(ByVal v As Object) As String
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return ""
            If TypeOf v Is Date AndAlso CDate(v).TimeOfDay = TimeSpan.Zero Then Return CDate(v).ToShortDateString()
            Return Convert.ToString(v)
        End Function
    End Class

    Public Class LocalReport

        Private ReadOnly _parameters As New Dictionary(Of String, ReportParameter)(StringComparer.OrdinalIgnoreCase)

        Public ReadOnly Property DataSources As New ReportDataSourceCollection
        Public Property ReportEmbeddedResource As String
        Public Property EnableHyperlinks As Boolean
        Public Property EnableExternalImages As Boolean
        Public Property ShowDetailedSubreportMessages As Boolean

        Public Event SubreportProcessing As EventHandler(Of SubreportProcessingEventArgs)

        Public Sub SetParameters(ByVal parameters As IEnumerable(Of ReportParameter))
            For Each p As ReportParameter In parameters
                _parameters(p.Name) = p
            Next
        End Sub

        ''' <summary>
        ''' Writes the report in the format "PDF", "Word" (RTF, which Word opens as .doc) or "Excel" (.xls).
        ''' </summary>
        Public Function Render(ByVal format As String, ByVal deviceInfo As String, ByRef mimeType As String, ByRef encoding As String,
                               ByRef fileNameExtension As String, ByRef streams As String(), ByRef warnings As Warning()) As Byte()
            Dim lines As List(Of ReportLine) = BuildLines()
            encoding = Nothing
            streams = New String() {}
            warnings = New Warning() {}
            Select Case UCase(format)
                Case "PDF"
                    mimeType = "application/pdf"
                    fileNameExtension = "pdf"
                    Return ReportExport.ToPdf(lines)
                Case "WORD"
                    mimeType = "application/msword"
                    fileNameExtension = "doc"
                    Return ReportExport.ToRtf(lines)
                Case "EXCEL"
                    mimeType = "application/vnd.ms-excel"
                    fileNameExtension = "xls"
                    Return ReportExport.ToXls(lines)
                Case Else
                    Throw New ArgumentException("Формат отчета не поддерживается: " & format)
            End Select
        End Function

        ''' <summary>
        ''' The main DataSet's header and rows, each row followed by its subreports' lines. A missing or
        ''' null data source gives the header only.
        ''' </summary>
        Friend Function BuildLines() As List(Of ReportLine)
            Dim rdl As XElement = LoadDefinition(ReportEmbeddedResource)
            If rdl Is Nothing Then Throw New InvalidOperationException("Не найдено определение отчета: " & ReportEmbeddedResource)

            Dim lines As New List(Of ReportLine)
            Dim mainSet As XElement = Els(rdl, "DataSet").FirstOrDefault()
            Dim fields As List(Of KeyValuePair(Of String, String)) = FieldsOf(mainSet)
            lines.Add(New ReportLine(0, True, fields.Select(Function(f) CObj(f.Key)).ToArray()))

            If mainSet Is Nothing Then Return lines
            Dim table As DataTable = DataSources.TableOf(mainSet.Attribute("Name").Value)
            If table Is Nothing Then Return lines

            Dim subreports As List(Of XElement) = Els(rdl, "Subreport").ToList()
            For Each row As DataRow In table.Rows
                lines.Add(New ReportLine(0, False, fields.Select(Function(f) FieldValue(row, f.Value)).ToArray()))
                For Each sr As XElement In subreports
                    AddSubreportLines(lines, sr, row, fields)
                Next
            Next
            Return lines
        End Function

        Private Sub AddSubreportLines(ByVal lines As List(Of ReportLine), ByVal sr As XElement, ByVal row As DataRow, ByVal fields As List(Of KeyValuePair(Of String, String)))
            Dim name As String = Els(sr, "ReportName").First().Value
            Dim subRdl As XElement = LoadDefinition(SubreportResource(name))
            If subRdl Is Nothing Then Return

            Dim params As New List(Of ReportParameterInfo)
            For Each p As XElement In Els(sr, "Parameter")
                Dim v As String = ParamText(Evaluate(Els(p, "Value").First().Value, row, fields))
                params.Add(New ReportParameterInfo(p.Attribute("Name").Value, New List(Of String) From {v}))
            Next
            Dim setNames As List(Of String) = Els(subRdl, "DataSet").Select(Function(d) d.Attribute("Name").Value).ToList()
            Dim e As New SubreportProcessingEventArgs(name, setNames.AsReadOnly(), New ReportParameterInfoCollection(params))
            RaiseEvent SubreportProcessing(Me, e)

            Dim subSet As XElement = Els(subRdl, "DataSet").FirstOrDefault()
            If subSet Is Nothing Then Return
            Dim table As DataTable = e.DataSources.TableOf(subSet.Attribute("Name").Value)
            If table Is Nothing OrElse table.Rows.Count = 0 Then Return
            Dim subFields As List(Of KeyValuePair(Of String, String)) = FieldsOf(subSet)
            lines.Add(New ReportLine(1, True, subFields.Select(Function(f) CObj(f.Key)).ToArray()))
            For Each r As DataRow In table.Rows
                lines.Add(New ReportLine(1, False, subFields.Select(Function(f) FieldValue(r, f.Value)).ToArray()))
            Next
        End Sub

        ''' <summary>
        ''' A subreport is embedded beside the main report: "galdelix.Баланс.rdlc" names "galdelix.X.rdlc".
        ''' </summary>
        Private Function SubreportResource(ByVal name As String) As String
            Dim baseName As String = Regex.Replace(ReportEmbeddedResource, "\.rdlc$", "", RegexOptions.IgnoreCase)
            Return baseName.Substring(0, baseName.LastIndexOf("."c) + 1) & name & ".rdlc"
        End Function

        ''' <summary>
        ''' A literal, =Fields!X.Value of the row, or =Parameters!X.Value set by SetParameters.
        ''' </summary>
        Private Function Evaluate(ByVal expr As String, ByVal row As DataRow, ByVal fields As List(Of KeyValuePair(Of String, String))) As Object
            If Not expr.StartsWith("=") Then Return expr
            Dim m As Match = Regex.Match(expr, "^=\s*(Fields|Parameters)!(\w+)\.Value\s*$", RegexOptions.IgnoreCase)
            If Not m.Success Then Return Nothing
            Dim name As String = m.Groups(2).Value
            If m.Groups(1).Value.Equals("Parameters", StringComparison.OrdinalIgnoreCase) Then
                Return If(_parameters.ContainsKey(name), _parameters(name).Values(0), Nothing)
            End If
            For Each f As KeyValuePair(Of String, String) In fields
                If f.Key = name Then Return FieldValue(row, f.Value)
            Next
            Return Nothing
        End Function

        Private Shared Function ParamText(ByVal v As Object) As String
            If v Is Nothing Then Return Nothing
            If TypeOf v Is IFormattable Then Return CType(v, IFormattable).ToString(Nothing, CultureInfo.InvariantCulture)
            Return v.ToString()
        End Function

        Private Shared Function FieldValue(ByVal row As DataRow, ByVal column As String) As Object
            If Not row.Table.Columns.Contains(column) OrElse row.IsNull(column) Then Return Nothing
            Return row(column)
        End Function

        ''' <summary>
        ''' The DataSet's fields: name and the column it reads (DataField).
        ''' </summary>
        Private Shared Function FieldsOf(ByVal dataSet As XElement) As List(Of KeyValuePair(Of String, String))
            If dataSet Is Nothing Then Return New List(Of KeyValuePair(Of String, String))
            Return Els(dataSet, "Field").Select(Function(f) New KeyValuePair(Of String, String)(f.Attribute("Name").Value,
                If(Els(f, "DataField").Select(Function(d) d.Value).FirstOrDefault(), f.Attribute("Name").Value))).ToList()
        End Function

        Private Shared Function Els(ByVal parent As XElement, ByVal localName As String) As IEnumerable(Of XElement)
            Return parent.Descendants().Where(Function(x) x.Name.LocalName = localName)
        End Function

        Private Shared Function LoadDefinition(ByVal resourceName As String) As XElement
            If String.IsNullOrEmpty(resourceName) Then Return Nothing
            For Each asm As Assembly In AppDomain.CurrentDomain.GetAssemblies()
                If asm.IsDynamic OrElse Not asm.GetManifestResourceNames().Contains(resourceName) Then Continue For
                Using s As Stream = asm.GetManifestResourceStream(resourceName)
                    Return XDocument.Load(s).Root
                End Using
            Next
            Return Nothing
        End Function

    End Class

End Namespace
