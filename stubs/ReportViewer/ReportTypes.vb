' Stand-in for Microsoft's Report Viewer (Microsoft.Reporting.WinForms), which no package registry
' here serves: the small types that formReportsBalance passes to and gets from LocalReport.
' Only the members that the program calls are here.
Imports System.Collections.Generic
Imports System.Collections.ObjectModel
Imports System.Data

Namespace Microsoft.Reporting.WinForms

    Public Enum ProcessingMode
        Local = 0
        Remote = 1
    End Enum

    ''' <summary>
    ''' A table handed to the report under the name of one of the rdlc's DataSets.
    ''' </summary>
    Public Class ReportDataSource
        Public Property Name As String
        Public Property Value As Object

        Public Sub New(ByVal name As String, ByVal dataSourceValue As DataTable)
            Me.Name = name
            Me.Value = dataSourceValue
        End Sub
    End Class

    Public Class ReportDataSourceCollection
        Inherits Collection(Of ReportDataSource)

        ''' <summary>
        ''' The table given for a DataSet name, or Nothing.
        ''' </summary>
        Friend Function TableOf(ByVal name As String) As DataTable
            For Each ds As ReportDataSource In Me
                If String.Equals(ds.Name, name, StringComparison.OrdinalIgnoreCase) Then Return TryCast(ds.Value, DataTable)
            Next
            Return Nothing
        End Function
    End Class

    Public Class ReportParameter
        Public Property Name As String
        Public ReadOnly Property Values As New List(Of String)

        Public Sub New(ByVal name As String, ByVal value As String)
            Me.Name = name
            Values.Add(value)
        End Sub
    End Class

    ''' <summary>
    ''' A parameter of a subreport with the values it gets for the current row.
    ''' </summary>
    Public Class ReportParameterInfo
        Public ReadOnly Property Name As String
        Public ReadOnly Property Values As IList(Of String)

        Friend Sub New(ByVal name As String, ByVal values As IList(Of String))
            Me.Name = name
            Me.Values = values
        End Sub
    End Class

    Public Class ReportParameterInfoCollection
        Inherits ReadOnlyCollection(Of ReportParameterInfo)

        Friend Sub New(ByVal list As IList(Of ReportParameterInfo))
            MyBase.New(list)
        End Sub

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As ReportParameterInfo
            Get
                For Each p As ReportParameterInfo In Me
                    If String.Equals(p.Name, name, StringComparison.OrdinalIgnoreCase) Then Return p
                Next
                Return Nothing
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Render reports no warnings; the type is what the caller's ByRef argument needs.
    ''' </summary>
    Public Class Warning
    End Class

    Public Class SubreportProcessingEventArgs
        Inherits EventArgs

        Public ReadOnly Property ReportPath As String
        Public ReadOnly Property DataSourceNames As IList(Of String)
        Public ReadOnly Property Parameters As ReportParameterInfoCollection
        Public ReadOnly Property DataSources As New ReportDataSourceCollection

        Friend Sub New(ByVal reportPath As String, ByVal dataSourceNames As IList(Of String), ByVal parameters As ReportParameterInfoCollection)
            Me.ReportPath = reportPath
            Me.DataSourceNames = dataSourceNames
            Me.Parameters = parameters
        End Sub
    End Class

End Namespace
