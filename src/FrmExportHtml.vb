' Declares the controls and the shared state of a Windows Forms form. The constructor builds the
' controls through InitializeComponent, and Dispose releases the designer's component container
' before the base form cleans up. The fields after the designer region are shared by the form's
' methods. They hold an ADO connection, an ADOX catalog, a recordset, counters, Object arrays and
' paths, plus folder-browse flags and a SendMessage import. With Option Strict Off, the many
' Object-typed fields can be late-bound and converted implicitly without casts.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports ADOX

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class FrmExportHtml
	Inherits System.Windows.Forms.Form
#Region "Codice generato da Progettazione Windows Form "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		' The base Form is constructed first so that InitializeComponent can create controls and
		' add them to an existing form.
		MyBase.New()
		InitializeComponent()
	End Sub

	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Managed components are released only on an explicit Dispose. During finalization
		' Disposing is False, and only the base cleanup runs.
		If Disposing Then
			' The container can be Nothing when no designer component needed one, so it is checked
			' before use.
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base call runs in both cases, so the window handle and the base resources are
		' released whichever path was taken.
		MyBase.Dispose(Disposing)
	End Sub

	'Richiesto da Progettazione Windows Form
	Private components As System.ComponentModel.IContainer

	''' <summary>
	''' ToolTip1 is declared without WithEvents, so Handles clauses cannot bind to its events; the
	''' same holds for the two dialog fields below.
	''' </summary>
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents mnuLoad As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuScriviUnici As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnu1 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents ScriviTutto As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MnuMyLogin As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mm As System.Windows.Forms.ToolStripSeparator
	Public WithEvents MnuIdenta As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mmm As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuTabInAsp As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MnuScriviProgetto As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuEsci As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public WithEvents List3 As System.Windows.Forms.ListBox
	Public WithEvents List2 As System.Windows.Forms.CheckedListBox
	Public WithEvents Text1 As System.Windows.Forms.TextBox
	Public WithEvents Command20 As System.Windows.Forms.Button
	Public WithEvents Combo1 As System.Windows.Forms.ComboBox
	Public WithEvents List1 As System.Windows.Forms.CheckedListBox
	''' <summary>
	''' This is the VB6 compatibility FileListBox, which lists the files of a directory set through
	''' its Path property.
	''' </summary>
	Public WithEvents File1 As Microsoft.VisualBasic.Compatibility.VB6.FileListBox
	Public WithEvents _Label1_2 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents Command4 As System.Windows.Forms.Button
	Public WithEvents Text3 As System.Windows.Forms.TextBox
	Public WithEvents Text2 As System.Windows.Forms.TextBox
	Public WithEvents ScriviCombo As System.Windows.Forms.Button
	Public CommonDialog1Open As System.Windows.Forms.OpenFileDialog
	Public CommonDialog1Save As System.Windows.Forms.SaveFileDialog
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents _Label3_1 As System.Windows.Forms.Label
	Public WithEvents _Label3_0 As System.Windows.Forms.Label
	''' <summary>
	''' These are VB6 compatibility control arrays. Their members are addressed by an index and
	''' share one set of event handlers that receive that index.
	''' </summary>
	Public WithEvents Command7 As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	Public WithEvents Label1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Label3 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Friend WithEvents ListView1 As System.Windows.Forms.ListView
	Friend WithEvents Campo As System.Windows.Forms.ColumnHeader
	Friend WithEvents Tipo As System.Windows.Forms.ColumnHeader
	Friend WithEvents Lunghezza As System.Windows.Forms.ColumnHeader
	Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
	Friend WithEvents Button1 As System.Windows.Forms.Button
	Friend WithEvents Campo1 As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents Tipo1 As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents Lungo1 As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents Ricerca As System.Windows.Forms.DataGridViewCheckBoxColumn
	Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents DocumentaDatabaseInFormatoTestoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents DocumentaDatabaseInFormatoHTMLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents Button2 As System.Windows.Forms.Button
	Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents Visualizza As System.Windows.Forms.DataGridViewCheckBoxColumn
	Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
	Friend WithEvents ProgressBar2 As System.Windows.Forms.ProgressBar
#End Region

	''' <summary>
	''' These are form-level fields rather than handler parameters, so every method of the form sees
	''' the same values.
	''' </summary>
	Dim eventSender As System.Object
	Dim eventArgs As System.EventArgs

	Dim SStop As Object
	Dim Arresta As Boolean
	Dim MTipo As Object
	Dim MLungo As String
	Dim PathDataAziendale As String
	Dim DataAziendale As String
	Dim PercorsoAziendale As String
	Dim PercorsoProgetto As String
	Dim J As Integer
	Dim Stringa As String
	Private Const Unici As Short = 11
	Dim ScriviTutt As Boolean

	Dim dbConnect As ADODB.Connection ' Dichiara l'oggetto Connect
	''' <summary>
	''' With As New, the Catalog exists as soon as the form is constructed. dbConnect and rstTable
	''' stay Nothing until they are assigned.
	''' </summary>
	Dim catDB As New ADOX.Catalog ' Dichiara l'oggetto Catalog
	Dim strDBLocation As String ' Dichiara variabili stringa
	Dim NewArray() As Object
	Dim strXMLLocation As Object
	Dim strDTDLocation As String
	Dim intTableCount As Short
	Dim C As Integer ' Deve essere integer
	Dim intFieldCount As Short ' Al massimo ci sono 255 campi
	Dim intCounter1 As Short
	Dim intCounter2 As Short
	Dim rstTable As ADODB.Recordset
	Dim esci As Boolean
	Dim TabFields() As Object
	Dim XMLTabFields() As Object
	Dim StrutturaTabelle() As Object
	Dim I As Integer
	Dim XMLNomeDataBase As String
	Dim NomeMDb As String
	Dim NomeNodo As String
	Dim ApriList As Boolean
	Dim FileName As String
	
	''' <summary>
	''' The BIF_ values are single bits, so they can be combined with Or into one flags value for a
	''' folder-browse dialog.
	''' </summary>
	Const BIF_BROWSEFORCOMPUTER As Integer = &H1000 ' Only returns computers. If the user selects anything other than a computer, the OK button is grayed.
	Const BIF_STATUSTEXT As Integer = &H4 ' Includes a status area in the dialog box. The callback function can set the status text by sending messages to the dialog box.
	Const BIF_RETURNONLYFSDIRS As Short = &H1 ' For finding a folder to start document searching
	Const BIF_DONTGOBELOWDOMAIN As Short = &H2 ' For starting the Find Computer
	''' <summary>
	''' 260 is the Windows MAX_PATH limit, which is the size of a buffer that can hold a full path.
	''' </summary>
	Const MAX_PATH As Short = 260
	''' <summary>
	''' Private window messages are numbered upward from WM_USER. BFFM_INITIALIZED and
	''' BFFM_SELCHANGED are notification codes that a folder-browse dialog sends to its callback.
	''' </summary>
	Const WM_USER As Integer = &H400
	Const BFFM_INITIALIZED As Short = 1
	Const BFFM_SELCHANGED As Short = 2
	Const BIF_BROWSEFORPRINTER As Integer = &H2000 ' Only returns printers. If the user selects anything other than a printer, the OK button is grayed.
	Const BIF_BROWSEINCLUDEFILES As Integer = &H4000 ' Version 4.71. The browse dialog box displays files as well as folders.
	Const BIF_RETURNFSANCESTORS As Integer = &H8
	
	''' <summary>
	''' This binds to the ANSI SendMessageA export. The String lParam is marshalled as a
	''' null-terminated buffer in the system code page, so the text can travel as a message
	''' parameter.
	''' </summary>
	Private Declare Function SendMessage Lib "user32"  Alias "SendMessageA"(ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As String) As Integer
	
	
	
	Dim ElencoStrutture As String
	
	''' <summary>
	''' The leading m_ marks this as the form's private backing field. It is visible to every method
	''' of the class but not outside it.
	''' </summary>
	Private m_CurrentDirectory As String
	
End Class
