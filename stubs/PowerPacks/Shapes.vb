' Stands in for Microsoft.VisualBasic.PowerPacks: a ShapeContainer filling its form and drawing the
' RectangleShapes added to it, with the FillStyle and BackStyle values Splash sets.
Namespace Global.Microsoft.VisualBasic.PowerPacks

    Public Enum BackStyle
        Transparent
    End Enum

    Public Enum FillStyle
        Transparent
    End Enum

    ' Both styles the program sets are Transparent, so only the border is drawn.
    Public Class RectangleShape
        Public Name As String
        Public Location As Point
        Public Size As Size
        Public Visible As Boolean = True
        Public BackColor As Color
        Public BackStyle As BackStyle
        Public FillColor As Color
        Public FillStyle As FillStyle
        Public BorderColor As Color = SystemColors.WindowText
        Public BorderStyle As Drawing2D.DashStyle = Drawing2D.DashStyle.Solid
        Public BorderWidth As Integer = 1
    End Class

    Public Class ShapeContainer
        Inherits Control
        Public ReadOnly Property Shapes As New List(Of RectangleShape)

        Public Sub New()
            Dock = DockStyle.Fill
            SetStyle(ControlStyles.ResizeRedraw, True)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each s In Shapes
                If Not s.Visible Then Continue For
                Using pen As New Pen(s.BorderColor, s.BorderWidth)
                    pen.DashStyle = s.BorderStyle
                    e.Graphics.DrawRectangle(pen, s.Location.X, s.Location.Y, s.Size.Width - 1, s.Size.Height - 1)
                End Using
            Next
        End Sub
    End Class

End Namespace
