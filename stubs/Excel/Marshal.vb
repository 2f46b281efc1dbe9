' Stand-in for System.Runtime.InteropServices.Marshal.ReleaseComObject, compiled as source into
' galdelix (not into Excel.dll), so that it wins over Mono's Marshal there. Excel is not a COM
' server here: CreateObject("Excel.Application") gives the plain stand-in of stubs/Excel, and
' Mono's ReleaseComObject throws "Value must be a Com object." for any object that is not a
' runtime-callable wrapper, while an object that Mono does take for one cannot be late-bound by
' the VB runtime under Mono. The stand-in holds no COM reference, so there is nothing to release.
Namespace Global.System.Runtime.InteropServices
    Friend Module Marshal
        ''' <summary>Returns the reference count left: 0, as after the last release.</summary>
        Public Function ReleaseComObject(ByVal o As Object) As Integer
            Return 0
        End Function
    End Module
End Namespace
