' Stands in for Notepad.exe and explorer.exe as the program's Shell calls start them: shows the
' text of the file named on the command line (HTML as plain text) in a window.
Public Module Viewer
    Public Sub Main(ByVal args As String())
        Dim f = String.Join(" ", args).Trim().Trim(""""c).Replace("\", "/")
        Dim t As String
        Try
            t = File.ReadAllText(f)
        Catch ex As Exception
            t = ex.Message
        End Try
        Dim box As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .WordWrap = False, .Dock = DockStyle.Fill, .Text = t}
        Dim w As New Form With {.Text = Path.GetFileName(f), .Width = 800, .Height = 600}
        w.Controls.Add(box)
        Application.Run(w)
    End Sub
End Module
