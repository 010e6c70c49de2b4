' Stands in for kernel32.dll: lstrcat as FrmExportHtml calls it. Strings live in Memory under
' Integer handles, standing for the pointers the real call returns; Shell32 and Ole32 use it too.
<Assembly: Runtime.CompilerServices.InternalsVisibleTo("Shell32")>
<Assembly: Runtime.CompilerServices.InternalsVisibleTo("Ole32")>
Public Module Kernel32
    Friend Memory As New Dictionary(Of Integer, String)
    Private LastHandle As Integer

    Friend Function Store(ByVal s As String) As Integer
        LastHandle += 1
        Memory(LastHandle) = s
        Return LastHandle
    End Function

    ' Joins the two strings and returns the handle of the result.
    Public Function lstrcat(ByVal lpString1 As String, ByVal lpString2 As String) As Integer
        Return Store(lpString1 & lpString2)
    End Function
End Module
