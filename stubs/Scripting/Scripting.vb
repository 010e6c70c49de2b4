' Stands in for the Scripting.FileSystemObject COM object: OpenTextFile for reading and the
' TextStream members SnapOK's LeggiDefault calls.
<Runtime.InteropServices.ProgId("Scripting.FileSystemObject")>
Public Class FileSystemObject
    ' The program opens only for reading (IOMode 1) an existing file (Create False); Format -1 is
    ' Unicode, otherwise the system's code page.
    Public Function OpenTextFile(ByVal FileName As String, Optional ByVal IOMode As Integer = 1, Optional ByVal Create As Boolean = False, Optional ByVal Format As Integer = 0) As TextStream
        Return New TextStream(New StreamReader(FileName.Replace("\", "/"), If(Format = -1, Text.Encoding.Unicode, Text.Encoding.Default)))
    End Function
End Class

Public Class TextStream
    Private ReadOnly R As StreamReader
    Friend Sub New(ByVal reader As StreamReader)
        R = reader
    End Sub
    Public ReadOnly Property AtEndOfStream As Boolean
        Get
            Return R.Peek() < 0
        End Get
    End Property
    ' Like the original, reading past the end is an error.
    Public Function ReadLine() As String
        If AtEndOfStream Then Throw New EndOfStreamException("Input past end of file")
        Return R.ReadLine()
    End Function
    Public Sub Close()
        R.Close()
    End Sub
End Class
