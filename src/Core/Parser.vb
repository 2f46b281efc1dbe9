Imports System.Text.RegularExpressions

Namespace Core

    ''' <summary>
    ''' Puts values into templates such as "ИНН='{ИНН}'": each {name} by the field or control of
    ''' that name, quotes doubled.
    ''' </summary>
    Public NotInheritable Class Parser

        ''' <summary>
        ''' A name with no column in Row's table gives "", and the pattern allows no braces inside a
        ''' name, so in "{a{b}}" only "{b}" is replaced. The value passes through INIT.nz with ""
        ''' before ToString, and then its quotes are doubled, so it's becomes it''s.
        ''' </summary>
        Public Shared Function RowData(ByVal Template As String, ByVal Row As DataRow) As String
            Return Regex.Replace(Template, "\{([^{}]+)\}", Function(m) If(Row.Table.Columns.Contains(m.Groups(1).Value), INIT.nz(Row(m.Groups(1).Value), "").ToString().Replace("'", "''"), ""))
        End Function

        ''' <summary>
        ''' Controls.Find with True also searches nested containers. When several controls share the
        ''' name, the first one found is used; no match gives "".
        ''' </summary>
        Public Shared Function FormData(ByVal Template As String, ByVal frm As Form) As String
            Return Regex.Replace(Template, "\{([^{}]+)\}", Function(m)
                                                               Dim found() As Control = frm.Controls.Find(m.Groups(1).Value, True)
                                                               If found.Length = 0 Then Return ""
                                                               Return found(0).Text.Replace("'", "''")
                                                           End Function)
        End Function

    End Class

    Public NotInheritable Class Log

        ''' <summary>
        ''' Level is only printed into the line; nothing is filtered by it.
        ''' </summary>
        Public Shared Sub Debug(ByVal Text As String, Optional ByVal Level As Integer = 0)
            Trace.WriteLine(Now.ToString("yyyy-MM-dd HH:mm:ss") & " [" & Level & "] " & Text)
        End Sub

    End Class

End Namespace
