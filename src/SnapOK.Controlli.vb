' Declares the controls of a Windows form as event-bound fields: a panel, a group box and labels,
' plus VB6 compatibility arrays that group labels and radio buttons under one indexed name.
Partial Friend Class SnapOK
	Inherits System.Windows.Forms.Form
	Public WithEvents Picture1 As System.Windows.Forms.Panel
	Public WithEvents _Label1_1 As System.Windows.Forms.Label
	Public WithEvents _Label1_0 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Option1 As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
End Class
