' Stand-in for Microsoft's Report Viewer (Microsoft.Reporting.WinForms), which no package registry
' here serves: the export of LocalReport.Render in a plain form. PDF: each A4 page is drawn with
' System.Drawing and embedded as a JPEG image, so Cyrillic text needs no PDF fonts. Word: an RTF
' table (Word opens it as .doc). Excel: an .xls workbook written with NPOI.
Imports System.Collections.Generic
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Drawing.Text
Imports System.IO
Imports System.Text
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel

Namespace Microsoft.Reporting.WinForms

    ''' <summary>
    ''' Turns the flat list of lines built by LocalReport into the bytes of each export format,
    ''' taking no page layout from the rdlc: each line becomes one table row, shifted right by its
    ''' Level and bold when it is a header. ToPdf draws the pages and passes the JPEGs to
    ''' PdfOfJpegs, which writes the PDF objects and cross-reference table by hand. Unlike the PDF
    ''' from Report Viewer, this one has no text layer, so its text cannot be selected or searched.
    ''' </summary>
    Friend Module ReportExport

        ' A4 at 150 dpi, in pixels.
        Private Const PageW As Integer = 1240, PageH As Integer = 1754, Margin As Integer = 75, LineH As Integer = 30, Indent As Integer = 60

        Function ToPdf(ByVal lines As List(Of ReportLine)) As Byte()
            Dim pages As New List(Of Byte())
            Dim perPage As Integer = (PageH - 2 * Margin) \ LineH
            Using font As New Font("Arial", 9.0F), bold As New Font("Arial", 9.0F, FontStyle.Bold), fmt As New StringFormat(StringFormatFlags.NoWrap)
                fmt.Trimming = StringTrimming.EllipsisCharacter
                For first As Integer = 0 To Math.Max(lines.Count - 1, 0) Step perPage
                    Using bmp As New Bitmap(PageW, PageH)
                        bmp.SetResolution(150, 150)
                        Using g As Graphics = Graphics.FromImage(bmp)
                            g.Clear(Color.White)
                            g.TextRenderingHint = TextRenderingHint.AntiAlias
                            For i As Integer = first To Math.Min(first + perPage, lines.Count) - 1
                                Dim line As ReportLine = lines(i)
                                Dim x As Integer = Margin + line.Level * Indent
                                Dim y As Integer = Margin + (i - first) * LineH
                                Dim cw As Single = CSng(PageW - Margin - x) / Math.Max(line.Values.Length, 1)
                                If line.Level > 0 Then g.FillRectangle(Brushes.WhiteSmoke, x, y, PageW - Margin - x, LineH)
                                If line.IsHeader Then g.DrawLine(Pens.Black, x, y + LineH - 2, PageW - Margin, y + LineH - 2)
                                Dim texts As String() = line.Texts()
                                For c As Integer = 0 To texts.Length - 1
                                    g.DrawString(texts(c), If(line.IsHeader, bold, font), Brushes.Black, New RectangleF(x + c * cw, y + 4, cw - 8, LineH - 4), fmt)
                                Next
                            Next
                        End Using
                        Using ms As New MemoryStream
                            bmp.Save(ms, ImageFormat.Jpeg)
                            pages.Add(ms.ToArray())
                        End Using
                    End Using
                Next
            End Using
            Return PdfOfJpegs(pages)
        End Function

        ''' <summary>
        ''' A PDF whose pages (A4, 595x842 pt) each show one JPEG image (/DCTDecode).
        ''' </summary>
        Private Function PdfOfJpegs(ByVal pages As List(Of Byte())) As Byte()
            Using ms As New MemoryStream
                Dim count As Integer = 2 + 3 * pages.Count
                Dim offsets(count) As Long
                Dim put = Sub(s As String)
                              Dim b As Byte() = Encoding.ASCII.GetBytes(s)
                              ms.Write(b, 0, b.Length)
                          End Sub
                Dim obj = Sub(n As Integer, body As String)
                              offsets(n) = ms.Position
                              put(n & " 0 obj" & vbLf & body & vbLf & "endobj" & vbLf)
                          End Sub

                put("%PDF-1.4" & vbLf)
                obj(1, "<< /Type /Catalog /Pages 2 0 R >>")
                Dim kids As New StringBuilder
                For k As Integer = 0 To pages.Count - 1
                    kids.Append(3 + 3 * k & " 0 R ")
                Next
                obj(2, "<< /Type /Pages /Kids [" & kids.ToString() & "] /Count " & pages.Count & " >>")
                For k As Integer = 0 To pages.Count - 1
                    Dim n As Integer = 3 + 3 * k
                    obj(n, "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] /Resources << /XObject << /Im0 " & n + 2 & " 0 R >> >> /Contents " & n + 1 & " 0 R >>")
                    Dim content As String = "q 595 0 0 842 0 0 cm /Im0 Do Q"
                    obj(n + 1, "<< /Length " & content.Length & " >>" & vbLf & "stream" & vbLf & content & vbLf & "endstream")
                    offsets(n + 2) = ms.Position
                    put(n + 2 & " 0 obj" & vbLf & "<< /Type /XObject /Subtype /Image /Width " & PageW & " /Height " & PageH &
                        " /ColorSpace /DeviceRGB /BitsPerComponent 8 /Filter /DCTDecode /Length " & pages(k).Length & " >>" & vbLf & "stream" & vbLf)
                    ms.Write(pages(k), 0, pages(k).Length)
                    put(vbLf & "endstream" & vbLf & "endobj" & vbLf)
                Next

                Dim xref As Long = ms.Position
                put("xref" & vbLf & "0 " & count + 1 & vbLf & "0000000000 65535 f " & vbLf)
                For n As Integer = 1 To count
                    put(offsets(n).ToString("D10") & " 00000 n " & vbLf)
                Next
                put("trailer" & vbLf & "<< /Size " & count + 1 & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
                Return ms.ToArray()
            End Using
        End Function

        ''' <summary>
        ''' An RTF table, one table row per line; non-ASCII characters as \uN? escapes.
        ''' </summary>
        Function ToRtf(ByVal lines As List(Of ReportLine)) As Byte()
            ' Report Viewer's Word format writes a binary Word document. This stub writes RTF
            ' text, which Render labels with the doc extension and the msword MIME type.
            Const Width As Integer = 10200, IndentTw As Integer = 400 ' twips
            Dim sb As New StringBuilder("{\rtf1\ansi\deff0{\fonttbl{\f0\fswiss Arial;}}\paperw11906\paperh16838\margl850\margr850\fs18" & vbCrLf)
            For Each line As ReportLine In lines
                Dim left As Integer = line.Level * IndentTw
                Dim cw As Integer = (Width - left) \ Math.Max(line.Values.Length, 1)
                sb.Append("\trowd\trgaph60\trleft" & left)
                For c As Integer = 1 To line.Values.Length
                    sb.Append("\cellx" & left + c * cw)
                Next
                sb.Append("\pard\intbl" & If(line.IsHeader, "\b", ""))
                For Each t As String In line.Texts()
                    sb.Append(" " & RtfText(t) & "\cell")
                Next
                sb.Append(If(line.IsHeader, "\b0", "") & "\row" & vbCrLf)
            Next
            sb.Append("\pard\par}")
            Return Encoding.ASCII.GetBytes(sb.ToString())
        End Function

        Private Function RtfText(ByVal s As String) As String
            Dim sb As New StringBuilder
            For Each ch As Char In s
                Dim code As Integer = AscW(ch)
                If ch = "\"c OrElse ch = "{"c OrElse ch = "}"c Then
                    sb.Append("\" & ch)
                ElseIf ch = vbLf Then
                    sb.Append("\line ")
                ElseIf code > 127 OrElse code < 0 Then
                    sb.Append("\u" & If(code > 32767, code - 65536, code) & "?")
                ElseIf code >= 32 Then
                    sb.Append(ch)
                End If
            Next
            Return sb.ToString()
        End Function

        ''' <summary>
        ''' An .xls sheet, one row per line; a subreport's lines start one column to the right.
        ''' </summary>
        Function ToXls(ByVal lines As List(Of ReportLine)) As Byte()
            ' Report Viewer's Excel export follows the rdlc layout and formatting. This sheet
            ' holds only the raw values, with numbers stored as doubles and headers in bold.
            Dim wb As New HSSFWorkbook()
            Dim sheet As ISheet = wb.CreateSheet("Отчет")
            sheet.DefaultColumnWidth = 18
            Dim bold As ICellStyle = wb.CreateCellStyle()
            Dim boldFont As IFont = wb.CreateFont()
            boldFont.IsBold = True
            bold.SetFont(boldFont)
            For i As Integer = 0 To lines.Count - 1
                Dim row As IRow = sheet.CreateRow(i)
                For c As Integer = 0 To lines(i).Values.Length - 1
                    Dim v As Object = lines(i).Values(c)
                    If v Is Nothing Then Continue For
                    Dim cell As ICell = row.CreateCell(lines(i).Level + c)
                    Dim code As TypeCode = Type.GetTypeCode(v.GetType())
                    If code >= TypeCode.SByte AndAlso code <= TypeCode.Decimal Then
                        cell.SetCellValue(Convert.ToDouble(v))
                    Else
                        cell.SetCellValue(ReportLine.Text(v))
                    End If
                    If lines(i).IsHeader Then cell.CellStyle = bold
                Next
            Next
            Using ms As New MemoryStream
                wb.Write(ms)
                Return ms.ToArray()
            End Using
        End Function

    End Module

End Namespace
