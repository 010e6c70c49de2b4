' Designer-generated partial form holding a tooltip, a button and three text boxes, plus fields
' for a colour value, its red, green and blue parts and a string per part, and Win32 imports for
' ReleaseDC and GetSysColor.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class ColoriNew
    Inherits System.Windows.Forms.Form
#Region "Codice generato da Progettazione Windows Form "
    'Necessario per Progettazione Windows Form

    Public ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
#End Region

	Private lngColour As Integer
	Private intRed As Short
	Private intGreen As Short
	Private intBlue As Short
    Private sEsarosso As String
    Private sEsaverde As String
    Private sEsablu As String
	Private TagColore As Integer
 Private I As Long
 Private Declare Function ReleaseDC Lib "USER32" (ByVal hwnd As Integer, ByVal hdc As Integer) As Integer
 Private Declare Function GetSysColor Lib "user32" (ByVal nIndex As Long) As Long
    ''' <summary>
    ''' ScreenDC is an Integer so that it matches the hdc parameter of the ReleaseDC declaration
    ''' above.
    ''' </summary>
    Private ScreenDC As Integer, Coord As POINTAPI
End Class
