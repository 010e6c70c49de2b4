Partial Class ColoriNew
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents _ColoriRGB_2 As System.Windows.Forms.PictureBox
	Public WithEvents _ColoriRGB_1 As System.Windows.Forms.PictureBox
	Public WithEvents _ColoriRGB_0 As System.Windows.Forms.PictureBox
	Public WithEvents Tempo As System.Windows.Forms.Timer
	Public WithEvents ColorePixel As System.Windows.Forms.PictureBox
	Public WithEvents Colore As System.Windows.Forms.Label
	Public WithEvents _NumeriRGB_2 As System.Windows.Forms.Label
	Public WithEvents _NumeriRGB_1 As System.Windows.Forms.Label
	Public WithEvents _NumeriRGB_0 As System.Windows.Forms.Label
	Public WithEvents ColoriRGB As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
	Public WithEvents NumeriRGB As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
#End Region 
End Class
