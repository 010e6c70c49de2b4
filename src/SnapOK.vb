' Declares the controls of a Windows Forms window and a few private working fields for it. The
' constructor builds the controls through InitializeComponent, and Dispose releases the component
' container before the base form cleans up. Option Strict Off permits late binding, so the untyped
' fields below hold Object values resolved at run time, while Option Explicit On still requires
' every variable to be declared.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class SnapOK
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Disposing is True only on an explicit Dispose call, the only time managed components may
		' be released; on finalization only the base cleanup runs.
		If Disposing Then
			' components stays Nothing when no container-based components were created, so the
			' check avoids a NullReferenceException.
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base call runs whether Disposing is True or False, so the form's own handle and
		' resources are always released.
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' WithEvents lets event handlers bind to these menu items through Handles clauses.
    ''' </summary>
    Public WithEvents mnuSeleziona As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuRiordina As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnusnap As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuLettura As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHTML As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuutility As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuend As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuHelpHtml As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
    ''' <summary>
    ''' These three controls come from the VB6 compatibility library, not from standard Windows
    ''' Forms.
    ''' </summary>
    Public WithEvents File1Leggi As Microsoft.VisualBasic.Compatibility.VB6.FileListBox
    Public WithEvents Drive1 As Microsoft.VisualBasic.Compatibility.VB6.DriveListBox
    Public WithEvents Dir1 As Microsoft.VisualBasic.Compatibility.VB6.DirListBox
	Public WithEvents File1 As System.Windows.Forms.ListBox
	''' <summary>
	''' ActiveX progress bar wrapped for Windows Forms, so it depends on its COM control being
	''' registered.
	''' </summary>
	Public WithEvents ProgressBar1 As AxComctlLib.AxProgressBar
	Public WithEvents Copia As System.Windows.Forms.Button
	Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
	Public WithEvents Check3 As System.Windows.Forms.CheckBox
	Public WithEvents Text1 As System.Windows.Forms.RichTextBox
	Public WithEvents Command2 As System.Windows.Forms.Button
	Public WithEvents Check2 As System.Windows.Forms.CheckBox
	Public WithEvents Check1 As System.Windows.Forms.CheckBox
	Public WithEvents TogliCommenti As System.Windows.Forms.CheckBox
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Image1 As System.Windows.Forms.PictureBox
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
	Public WithEvents SSTab1 As System.Windows.Forms.TabControl
	Public WithEvents Picture4 As System.Windows.Forms.PictureBox
	Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents Progress As AxComctlLib.AxProgressBar
	Public WithEvents File1OLD As Microsoft.VisualBasic.Compatibility.VB6.FileListBox
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents _Option1_0 As System.Windows.Forms.RadioButton
	Public WithEvents _Option1_4 As System.Windows.Forms.RadioButton
	Public WithEvents _Option1_3 As System.Windows.Forms.RadioButton
	Public WithEvents _Option1_2 As System.Windows.Forms.RadioButton
	Public WithEvents _Option1_1 As System.Windows.Forms.RadioButton
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents Picture2 As System.Windows.Forms.PictureBox
	Public WithEvents Picture3 As System.Windows.Forms.Panel
	Public WithEvents Label4 As System.Windows.Forms.Label
#End Region 
    ''' <summary>
    ''' Fields declared with Dim at class level are Private to this form and keep their values
    ''' between event handlers.
    ''' </summary>
    Dim Destinazione As String
    Dim SRiga As String
    ''' <summary>
    ''' Stringa, L and B have no type, so they are Object and every member access on them is late
    ''' bound.
    ''' </summary>
    Dim Stringa
    Dim MiaDir As String
    Dim L
    ''' <summary>
    ''' Both integer fields start at zero until code assigns them.
    ''' </summary>
    Dim C As Integer
    Dim B
    Dim MiConti As Integer

End Class
