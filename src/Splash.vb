Option Strict Off
Option Explicit On

Partial Friend Class Splash
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Only builds the controls; Timer1 starts disabled, so nothing advances the progress bar here.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
End Class
