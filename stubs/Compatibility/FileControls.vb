' Stands in for FileListBox, DirListBox and DriveListBox of Microsoft.VisualBasic.Compatibility.VB6:
' list boxes showing the files of a folder that match a pattern, the folders to move through, and the
' machine's one drive, its root "/".
Namespace Global.Microsoft.VisualBasic.Compatibility.VB6

    Public Class FileListBox
        Inherits ListBox
        Private folder As String = Directory.GetCurrentDirectory()
        Private patterns As String = "*.*"

        Public Sub New()
            Fill()
        End Sub

        Public Property Path As String
            Get
                Return folder
            End Get
            Set(value As String)
                folder = value
                Fill()
            End Set
        End Property

        ' Several patterns are separated by ";", e.g. "*.asp;*.htm*"; names match without regard to case.
        Public Property Pattern As String
            Get
                Return patterns
            End Get
            Set(value As String)
                patterns = value
                Fill()
            End Set
        End Property

        Public Overrides Sub Refresh()
            Fill()
            MyBase.Refresh()
        End Sub

        Private Sub Fill()
            Dim names As New List(Of String)
            For Each f In Directory.GetFiles(Support.NativePath(folder))
                Dim name = System.IO.Path.GetFileName(f)
                If (File.GetAttributes(f) And FileAttributes.Hidden) <> 0 Then Continue For
                For Each p In patterns.Split(";"c)
                    p = p.Trim().ToLowerInvariant()
                    If p = "*.*" Then p = "*"
                    If p <> "" AndAlso name.ToLowerInvariant() Like p Then names.Add(name) : Exit For
                Next
            Next
            names.Sort(StringComparer.OrdinalIgnoreCase)
            Items.Clear()
            Items.AddRange(names.ToArray())
        End Sub
    End Class

    ' Lists the folders from the root down to Path, then Path's subfolders; double-clicking one moves there.
    Public Class DirListBox
        Inherits ListBox
        Public Event Change As EventHandler
        Private folder As String = Directory.GetCurrentDirectory()
        Private ReadOnly shown As New List(Of String)

        Public Sub New()
            Fill()
        End Sub

        Public Property Path As String
            Get
                Return folder
            End Get
            Set(value As String)
                Dim p = System.IO.Path.GetFullPath(Support.NativePath(value))
                If Not Directory.Exists(p) Then Throw New DirectoryNotFoundException("Path not found: " & value)
                folder = p
                Fill()
                RaiseEvent Change(Me, EventArgs.Empty)
            End Set
        End Property

        Public Overrides Sub Refresh()
            Fill()
            MyBase.Refresh()
        End Sub

        Protected Overrides Sub OnDoubleClick(e As EventArgs)
            MyBase.OnDoubleClick(e)
            If SelectedIndex >= 0 Then Path = shown(SelectedIndex)
        End Sub

        Private Sub Fill()
            shown.Clear()
            Dim d = New DirectoryInfo(folder)
            Do While d IsNot Nothing
                shown.Insert(0, d.FullName)
                d = d.Parent
            Loop
            Dim depth = shown.Count
            Dim subs = Directory.GetDirectories(folder)
            Array.Sort(subs, StringComparer.OrdinalIgnoreCase)
            shown.AddRange(subs)
            Items.Clear()
            For i = 0 To shown.Count - 1
                Dim name = If(i = 0, shown(0), System.IO.Path.GetFileName(shown(i)))
                Items.Add(Space(2 * Math.Min(i, depth)) & name)
            Next
            SelectedIndex = depth - 1
        End Sub
    End Class

    Public Class DriveListBox
        Inherits ComboBox

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDownList
            ' Only the root "/" is listed, whereas VB6's DriveListBox lists each drive of the
            ' machine.
            Items.Add("/")
            SelectedIndex = 0
        End Sub

        ' Setting a drive this machine lacks is an error, as "Device unavailable".
        Public Property Drive As String
            Get
                Return CStr(SelectedItem)
            End Get
            Set(value As String)
                For i = 0 To Items.Count - 1
                    If String.Equals(CStr(Items(i)), value.Trim().TrimEnd("\"c), StringComparison.OrdinalIgnoreCase) Then SelectedIndex = i : Return
                Next
                Throw New IOException("Device unavailable: " & value)
            End Set
        End Property
    End Class

End Namespace
