' Stands in for gdi32.dll: GetPixel on the screen's device context, as ColoriNew calls it.
Public Module Gdi32
    ' Colour of the screen pixel at x, y as a COLORREF &H00BBGGRR; -1 (CLR_INVALID) off the screen.
    Public Function GetPixel(ByVal hdc As Integer, ByVal x As Integer, ByVal y As Integer) As Integer
        If hdc <> 1 OrElse Not SystemInformation.VirtualScreen.Contains(x, y) Then Return -1
        Using b As New Bitmap(1, 1), g = Graphics.FromImage(b)
            g.CopyFromScreen(x, y, 0, 0, New Size(1, 1))
            Return ColorTranslator.ToWin32(b.GetPixel(0, 0))
        End Using
    End Function
End Module
