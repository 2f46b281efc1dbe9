' Stand-in for Microsoft's Report Viewer control (Microsoft.Reporting.WinForms.ReportViewer), which no
' package registry here serves. It shows the lines of its LocalReport in a plain grid: the main
' DataSet's fields as columns, each row followed by its subreports' lines (shifted one column to the
' right, shaded). A report that cannot be processed shows its error message instead.
Imports System.Collections.Generic
Imports System.Drawing
Imports System.Linq
Imports System.Windows.Forms

Namespace Microsoft.Reporting.WinForms

    Public Class ReportViewer
        Inherits UserControl

        Private ReadOnly grid As New DataGridView
        Private _localReport As New LocalReport

        Public Property ProcessingMode As ProcessingMode = ProcessingMode.Local

        Public ReadOnly Property LocalReport As LocalReport
            Get
                Return _localReport
            End Get
        End Property

        Public Sub New()
            grid.Dock = DockStyle.Fill
            grid.ReadOnly = True
            grid.AllowUserToAddRows = False
            grid.RowHeadersVisible = False
            Controls.Add(grid)
        End Sub

        ''' <summary>
        ''' Drops the report: a new LocalReport with no definition, data sources or handlers.
        ''' </summary>
        Public Sub Reset()
            _localReport = New LocalReport
            grid.Rows.Clear()
            grid.Columns.Clear()
        End Sub

        Public Sub RefreshReport()
            grid.Rows.Clear()
            grid.Columns.Clear()
            Dim lines As List(Of ReportLine)
            Try
                lines = _localReport.BuildLines()
            Catch ex As Exception
                grid.Columns.Add("Error", "Ошибка отчета")
                grid.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                grid.Rows.Add(ex.Message)
                Return
            End Try

            Dim n As Integer = lines.Max(Function(l) l.Level + l.Values.Length)
            If n = 0 Then Return
            For c As Integer = 0 To n - 1
                grid.Columns.Add("C" & c, "")
            Next
            For Each line As ReportLine In lines
                Dim texts As String() = line.Texts()
                If line.Level = 0 AndAlso line.IsHeader Then
                    For c As Integer = 0 To texts.Length - 1
                        grid.Columns(c).HeaderText = texts(c)
                    Next
                    Continue For
                End If
                Dim cells(n - 1) As Object
                Array.Copy(texts, 0, cells, line.Level, texts.Length)
                Dim row As DataGridViewRow = grid.Rows(grid.Rows.Add(cells))
                If line.Level > 0 Then row.DefaultCellStyle.BackColor = Color.WhiteSmoke
                If line.IsHeader Then row.DefaultCellStyle.Font = New Font(grid.Font, FontStyle.Bold)
            Next
        End Sub

    End Class

End Namespace
