' Stands in for user32.dll: GetCursorPos and GetDC as ColoriNew calls them.
Public Module User32
    ' Writes the pointer's screen position into the x and y fields of the caller's POINTAPI. The
    ' box is held As ValueType so that VB does not copy it before the fields are set.
    Public Function GetCursorPos(ByRef lpPoint As Object) As Integer
        Dim box As ValueType = lpPoint, p = Cursor.Position
        box.GetType().GetField("x").SetValue(box, p.X)
        box.GetType().GetField("y").SetValue(box, p.Y)
        lpPoint = box
        Return 1
    End Function

    ' hwnd 0 asks for the whole screen; its device context is handle 1, which GetPixel (Gdi32) reads.
    Public Function GetDC(ByVal hwnd As Integer) As Integer
        Return If(hwnd = 0, 1, 0)
    End Function
End Module
