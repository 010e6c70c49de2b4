' Stands in for the Support module of Microsoft.VisualBasic.Compatibility.VB6: the list item and
' pixel-to-twip helpers the program calls.
Namespace Global.Microsoft.VisualBasic.Compatibility.VB6

    Public Module Support

        ' The text of item Index of a ListBox, CheckedListBox or ComboBox.
        Public Function GetItemString(list As ListControl, index As Integer) As String
            Return list.GetItemText(ItemsOf(list)(index))
        End Function

        Public Sub SetItemString(list As ListControl, index As Integer, value As String)
            ItemsOf(list)(index) = value
        End Sub

        Private Function ItemsOf(list As Object) As System.Collections.IList
            Return list.Items
        End Function

        Public Function PixelsToTwipsX(x As Double) As Double
            Using g = Graphics.FromHwnd(IntPtr.Zero)
                Return x * 1440 / g.DpiX
            End Using
        End Function

        Public Function PixelsToTwipsY(y As Double) As Double
            Using g = Graphics.FromHwnd(IntPtr.Zero)
                Return y * 1440 / g.DpiY
            End Using
        End Function

        ' The program builds paths with "\"; the folder controls turn them into this system's separator.
        Friend Function NativePath(p As String) As String
            Return p.Replace("\"c, System.IO.Path.DirectorySeparatorChar)
        End Function

    End Module

End Namespace
