' Stands in for shell32.dll (SHBrowseForFolder, SHGetPathFromIDList as FrmExportHtml calls them)
' and for the Shell.Application object that fnShellBrowseForFolderVB walks.
Public Module Shell32
    ' Shows a folder dialog titled with the string whose Kernel32 handle is in lpbi.lpszTitle, owned
    ' by lpbi.hWndOwner. Returns a handle to the chosen folder's path, freed by CoTaskMemFree; 0 on
    ' Cancel or when no file-system folder was picked.
    Public Function SHBrowseForFolder(ByRef lpbi As Object) As Integer
        Dim title As String = Nothing
        Kernel32.Memory.TryGetValue(lpbi.lpszTitle, title)
        Using d As New FolderBrowserDialog With {.Description = title}
            If d.ShowDialog(Control.FromHandle(New IntPtr(CInt(lpbi.hWndOwner)))) <> DialogResult.OK OrElse d.SelectedPath = "" Then Return 0
            Return Kernel32.Store(d.SelectedPath)
        End Using
    End Function

    ' Puts the path behind pidList into lpBuffer; returns 0 if pidList holds none.
    Public Function SHGetPathFromIDList(ByVal pidList As Integer, ByRef lpBuffer As String) As Integer
        If Not Kernel32.Memory.ContainsKey(pidList) Then Return 0
        lpBuffer = Kernel32.Memory(pidList)
        Return 1
    End Function
End Module

<Runtime.InteropServices.ProgId("Shell.Application")>
Public Class ShellApplication
    ' Returns the chosen folder, or Nothing on Cancel or when no file-system folder was picked.
    ' The program passes 0 for options and root.
    Public Function BrowseForFolder(ByVal hwnd As Object, ByVal title As Object, ByVal options As Object, Optional ByVal root As Object = Nothing) As ShellFolder
        Using d As New FolderBrowserDialog With {.Description = title}
            If d.ShowDialog(Control.FromHandle(New IntPtr(CInt(hwnd)))) <> DialogResult.OK OrElse d.SelectedPath = "" Then Return Nothing
            Return New ShellFolder(d.SelectedPath)
        End Using
    End Function
End Class

' A folder as Shell.Application hands it out: its Title (name), ParentFolder and ParseName.
Public Class ShellFolder
    Private ReadOnly FolderPath As String
    Public Sub New(ByVal p As String)
        FolderPath = p
    End Sub
    ' The folder's name; the root's is its whole path.
    Public ReadOnly Property Title As String
        Get
            Dim n = Path.GetFileName(FolderPath)
            Return If(n = "", FolderPath, n)
        End Get
    End Property
    ' The containing folder; the root is its own parent.
    Public ReadOnly Property ParentFolder As ShellFolder
        Get
            Return New ShellFolder(If(Path.GetDirectoryName(FolderPath), FolderPath))
        End Get
    End Property
    Public Function ParseName(ByVal name As String) As ShellFolderItem
        Return New ShellFolderItem(Path.Combine(FolderPath, name))
    End Function
End Class

Public Class ShellFolderItem
    Public ReadOnly Path As String
    Public Sub New(ByVal p As String)
        Path = p
    End Sub
End Class
