' Stand-in for the Windows shell behind Process.Start, compiled as source into galdelix and into the
' Excel stand-in: declared as System.Diagnostics.Process in their own source, it is what their
' Process means.
' The program opens a file or a web address with Process.Start(path or URL) and shows a folder with
' Process.Start("explorer.exe", folder). Mono 6.8 here does neither: its shell execute does not fall
' back to xdg-open ("Cannot find the specified file" for a URL, "Access denied" for a document), and
' a managed explorer.exe on PATH is run by its bare name with the backslashes of its argument lost.
' So the file, web address or folder is handed to the desktop's opener, xdg-open (Debian's
' xdg-utils), as Windows' shell hands it to the program that opens it. The runtime's own Process
' class, which this one hides, does the work.
Namespace Global.System.Diagnostics

    Friend NotInheritable Class Process
        Implements IDisposable

        Private Shared ReadOnly Runtime As Type = GetType(ProcessStartInfo).Assembly.GetType("System.Diagnostics.Process")
        Private ReadOnly Inner As Object

        Private Sub New(ByVal Inner As Object)
            Me.Inner = Inner
        End Sub

        ''' <summary>
        ''' Opens a file or web address; "explorer.exe" shows the folder given (".\Импорт" from the
        ''' current folder, as Explorer takes it). The process is the opener's.
        ''' </summary>
        Public Shared Function Start(ByVal FileName As String, Optional ByVal Arguments As String = "") As Process
            Dim target As String = FileName
            If String.Equals(FileName, "explorer.exe", StringComparison.OrdinalIgnoreCase) Then
                target = IO.Path.GetFullPath(Arguments.Replace("\"c, IO.Path.DirectorySeparatorChar))
            End If
            Dim info As New ProcessStartInfo("xdg-open", """" & target & """") With {.UseShellExecute = False}
            Return New Process(Runtime.GetMethod("Start", New Type() {GetType(ProcessStartInfo)}).Invoke(Nothing, New Object() {info}))
        End Function

        Public Shared Function GetProcessesByName(ByVal Name As String) As Process()
            Dim found As Array = CType(Runtime.GetMethod("GetProcessesByName", New Type() {GetType(String)}).Invoke(Nothing, New Object() {Name}), Array)
            Return found.Cast(Of Object).Select(Function(p) New Process(p)).ToArray()
        End Function

        Public Sub WaitForExit()
            Inner.WaitForExit()
        End Sub

        Public Sub Kill()
            Inner.Kill()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub

    End Class

End Namespace
