Partial Friend Class SnapOK
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SnapOK))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.Copia = New System.Windows.Forms.Button
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuSeleziona = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuutility = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRiordina = New System.Windows.Forms.ToolStripMenuItem
        Me.mnusnap = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuLettura = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHTML = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuend = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuHelpHtml = New System.Windows.Forms.ToolStripMenuItem
        Me.SSTab1 = New System.Windows.Forms.TabControl
        Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.File1Leggi = New Microsoft.VisualBasic.Compatibility.VB6.FileListBox
        Me.Drive1 = New Microsoft.VisualBasic.Compatibility.VB6.DriveListBox
        Me.Dir1 = New Microsoft.VisualBasic.Compatibility.VB6.DirListBox
        Me.File1 = New System.Windows.Forms.ListBox
        Me.ProgressBar1 = New AxComctlLib.AxProgressBar
        Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage
        Me.Check3 = New System.Windows.Forms.CheckBox
        Me.Text1 = New System.Windows.Forms.RichTextBox
        Me.Command2 = New System.Windows.Forms.Button
        Me.Check2 = New System.Windows.Forms.CheckBox
        Me.Check1 = New System.Windows.Forms.CheckBox
        Me.TogliCommenti = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Image1 = New System.Windows.Forms.PictureBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Picture4 = New System.Windows.Forms.PictureBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Progress = New AxComctlLib.AxProgressBar
        Me.File1OLD = New Microsoft.VisualBasic.Compatibility.VB6.FileListBox
        Me.Command1 = New System.Windows.Forms.Button
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me._Option1_0 = New System.Windows.Forms.RadioButton
        Me._Option1_4 = New System.Windows.Forms.RadioButton
        Me._Option1_3 = New System.Windows.Forms.RadioButton
        Me._Option1_2 = New System.Windows.Forms.RadioButton
        Me._Option1_1 = New System.Windows.Forms.RadioButton
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.Picture1 = New System.Windows.Forms.Panel
        Me.Picture3 = New System.Windows.Forms.Panel
        Me.Picture2 = New System.Windows.Forms.PictureBox
        Me.Label4 = New System.Windows.Forms.Label
        Me._Label1_1 = New System.Windows.Forms.Label
        Me._Label1_0 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Option1 = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.MainMenu1.SuspendLayout()
        Me.SSTab1.SuspendLayout()
        Me._SSTab1_TabPage0.SuspendLayout()
        CType(Me.ProgressBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._SSTab1_TabPage1.SuspendLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Progress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Picture1.SuspendLayout()
        Me.Picture3.SuspendLayout()
        CType(Me.Picture2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Option1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Copia
        '
        Me.Copia.BackColor = System.Drawing.SystemColors.Control
        Me.Copia.Cursor = System.Windows.Forms.Cursors.Default
        Me.Copia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Copia.Location = New System.Drawing.Point(294, 352)
        Me.Copia.Name = "Copia"
        Me.Copia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Copia.Size = New System.Drawing.Size(219, 33)
        Me.Copia.TabIndex = 34
        Me.Copia.Text = "Importazione e copia del nuovo Progetto "
        Me.ToolTip1.SetToolTip(Me.Copia, "Copia i nuovi files generati nella directory dove si trovono gli originali e li s" & _
                "ovrappone agli stessi")
        Me.Copia.UseVisualStyleBackColor = False
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSeleziona, Me.mnuutility, Me.MnuHelp, Me.mnuend, Me.MnuHelpHtml})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(751, 27)
        Me.MainMenu1.TabIndex = 19
        '
        'mnuSeleziona
        '
        Me.mnuSeleziona.Name = "mnuSeleziona"
        Me.mnuSeleziona.Size = New System.Drawing.Size(129, 23)
        Me.mnuSeleziona.Text = "Seleziona tutto"
        '
        'mnuutility
        '
        Me.mnuutility.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRiordina, Me.mnusnap, Me.mnuLettura, Me.mnuHTML})
        Me.mnuutility.Name = "mnuutility"
        Me.mnuutility.Size = New System.Drawing.Size(62, 23)
        Me.mnuutility.Text = "Utility"
        '
        'mnuRiordina
        '
        Me.mnuRiordina.Name = "mnuRiordina"
        Me.mnuRiordina.Size = New System.Drawing.Size(420, 24)
        Me.mnuRiordina.Text = "Riscrivi e Riordina il codice dei Form Selezionati"
        '
        'mnusnap
        '
        Me.mnusnap.Name = "mnusnap"
        Me.mnusnap.Size = New System.Drawing.Size(420, 24)
        Me.mnusnap.Text = "Scrivi la struttura SNAP del codice dei form"
        Me.mnusnap.Visible = False
        '
        'mnuLettura
        '
        Me.mnuLettura.Name = "mnuLettura"
        Me.mnuLettura.Size = New System.Drawing.Size(420, 24)
        Me.mnuLettura.Text = "Lettura Identazione SNAP"
        '
        'mnuHTML
        '
        Me.mnuHTML.Name = "mnuHTML"
        Me.mnuHTML.Size = New System.Drawing.Size(420, 24)
        Me.mnuHTML.Text = "Scrivi Pagine HTML di documentazione"
        '
        'MnuHelp
        '
        Me.MnuHelp.Name = "MnuHelp"
        Me.MnuHelp.Size = New System.Drawing.Size(55, 23)
        Me.MnuHelp.Text = "Help"
        '
        'mnuend
        '
        Me.mnuend.Name = "mnuend"
        Me.mnuend.Size = New System.Drawing.Size(65, 23)
        Me.mnuend.Text = "Uscita"
        '
        'MnuHelpHtml
        '
        Me.MnuHelpHtml.Name = "MnuHelpHtml"
        Me.MnuHelpHtml.Size = New System.Drawing.Size(28, 23)
        Me.MnuHelpHtml.Text = "?"
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
        Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab1.Location = New System.Drawing.Point(118, 34)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.Size = New System.Drawing.Size(583, 423)
        Me.SSTab1.TabIndex = 18
        '
        '_SSTab1_TabPage0
        '
        Me._SSTab1_TabPage0.Controls.Add(Me.Label2)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label6)
        Me._SSTab1_TabPage0.Controls.Add(Me.File1Leggi)
        Me._SSTab1_TabPage0.Controls.Add(Me.Drive1)
        Me._SSTab1_TabPage0.Controls.Add(Me.Dir1)
        Me._SSTab1_TabPage0.Controls.Add(Me.File1)
        Me._SSTab1_TabPage0.Controls.Add(Me.ProgressBar1)
        Me._SSTab1_TabPage0.Controls.Add(Me.Copia)
        Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
        Me._SSTab1_TabPage0.Size = New System.Drawing.Size(575, 397)
        Me._SSTab1_TabPage0.TabIndex = 0
        Me._SSTab1_TabPage0.Text = "Identazione Progetto"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(10, 396)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(10, 13)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = " "
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(296, 26)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(215, 17)
        Me.Label6.TabIndex = 31
        Me.Label6.Text = "Seleziona il progetto da IDENTARE"
        '
        'File1Leggi
        '
        Me.File1Leggi.BackColor = System.Drawing.SystemColors.Window
        Me.File1Leggi.Cursor = System.Windows.Forms.Cursors.Default
        Me.File1Leggi.ForeColor = System.Drawing.SystemColors.WindowText
        Me.File1Leggi.FormattingEnabled = True
        Me.File1Leggi.Location = New System.Drawing.Point(442, 62)
        Me.File1Leggi.Name = "File1Leggi"
        Me.File1Leggi.Pattern = " *.asp;*.html;*.htm"
        Me.File1Leggi.Size = New System.Drawing.Size(117, 82)
        Me.File1Leggi.TabIndex = 22
        Me.File1Leggi.Visible = False
        '
        'Drive1
        '
        Me.Drive1.BackColor = System.Drawing.SystemColors.Window
        Me.Drive1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Drive1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Drive1.FormattingEnabled = True
        Me.Drive1.Location = New System.Drawing.Point(66, 34)
        Me.Drive1.Name = "Drive1"
        Me.Drive1.Size = New System.Drawing.Size(216, 21)
        Me.Drive1.TabIndex = 19
        '
        'Dir1
        '
        Me.Dir1.BackColor = System.Drawing.SystemColors.Window
        Me.Dir1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Dir1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Dir1.FormattingEnabled = True
        Me.Dir1.IntegralHeight = False
        Me.Dir1.Location = New System.Drawing.Point(64, 58)
        Me.Dir1.Name = "Dir1"
        Me.Dir1.Size = New System.Drawing.Size(216, 321)
        Me.Dir1.TabIndex = 20
        '
        'File1
        '
        Me.File1.BackColor = System.Drawing.SystemColors.Window
        Me.File1.Cursor = System.Windows.Forms.Cursors.Default
        Me.File1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.File1.Location = New System.Drawing.Point(294, 56)
        Me.File1.Name = "File1"
        Me.File1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.File1.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.File1.Size = New System.Drawing.Size(219, 290)
        Me.File1.Sorted = True
        Me.File1.TabIndex = 21
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(296, 42)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.OcxState = CType(resources.GetObject("ProgressBar1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.ProgressBar1.Size = New System.Drawing.Size(217, 13)
        Me.ProgressBar1.TabIndex = 28
        Me.ProgressBar1.Visible = False
        '
        '_SSTab1_TabPage1
        '
        Me._SSTab1_TabPage1.Controls.Add(Me.Check3)
        Me._SSTab1_TabPage1.Controls.Add(Me.Text1)
        Me._SSTab1_TabPage1.Controls.Add(Me.Command2)
        Me._SSTab1_TabPage1.Controls.Add(Me.Check2)
        Me._SSTab1_TabPage1.Controls.Add(Me.Check1)
        Me._SSTab1_TabPage1.Controls.Add(Me.TogliCommenti)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label7)
        Me._SSTab1_TabPage1.Controls.Add(Me.Image1)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label5)
        Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me._SSTab1_TabPage1.Size = New System.Drawing.Size(575, 397)
        Me._SSTab1_TabPage1.TabIndex = 1
        Me._SSTab1_TabPage1.Text = "Default"
        '
        'Check3
        '
        Me.Check3.BackColor = System.Drawing.SystemColors.Control
        Me.Check3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check3.Location = New System.Drawing.Point(22, 332)
        Me.Check3.Name = "Check3"
        Me.Check3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check3.Size = New System.Drawing.Size(347, 29)
        Me.Check3.TabIndex = 33
        Me.Check3.Text = "Dopo aver eseguito l'identazione del codice, sovrapponi automaticamente il nuovo c" & _
            "odice al codice originale"
        Me.Check3.UseVisualStyleBackColor = False
        '
        'Text1
        '
        Me.Text1.Location = New System.Drawing.Point(18, 110)
        Me.Text1.Name = "Text1"
        Me.Text1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.Text1.Size = New System.Drawing.Size(541, 191)
        Me.Text1.TabIndex = 29
        Me.Text1.Text = ""
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.SystemColors.Control
        Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Location = New System.Drawing.Point(20, 378)
        Me.Command2.Name = "Command2"
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command2.Size = New System.Drawing.Size(121, 27)
        Me.Command2.TabIndex = 26
        Me.Command2.Text = "Ripristina Default"
        Me.Command2.UseVisualStyleBackColor = False
        '
        'Check2
        '
        Me.Check2.BackColor = System.Drawing.SystemColors.Control
        Me.Check2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check2.Location = New System.Drawing.Point(22, 308)
        Me.Check2.Name = "Check2"
        Me.Check2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check2.Size = New System.Drawing.Size(357, 27)
        Me.Check2.TabIndex = 25
        Me.Check2.Text = "Seleziona progetto e compila senza richiedere conferma"
        Me.Check2.UseVisualStyleBackColor = False
        '
        'Check1
        '
        Me.Check1.BackColor = System.Drawing.SystemColors.Control
        Me.Check1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check1.Location = New System.Drawing.Point(20, 82)
        Me.Check1.Name = "Check1"
        Me.Check1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check1.Size = New System.Drawing.Size(155, 21)
        Me.Check1.TabIndex = 24
        Me.Check1.Text = "Intestazione Procedure"
        Me.Check1.UseVisualStyleBackColor = False
        '
        'TogliCommenti
        '
        Me.TogliCommenti.BackColor = System.Drawing.SystemColors.Control
        Me.TogliCommenti.Cursor = System.Windows.Forms.Cursors.Default
        Me.TogliCommenti.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TogliCommenti.Location = New System.Drawing.Point(20, 42)
        Me.TogliCommenti.Name = "TogliCommenti"
        Me.TogliCommenti.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TogliCommenti.Size = New System.Drawing.Size(145, 21)
        Me.TogliCommenti.TabIndex = 23
        Me.TogliCommenti.Text = "Togli tutti i commenti. "
        Me.TogliCommenti.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(474, 354)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(85, 21)
        Me.Label7.TabIndex = 32
        Me.Label7.Text = "By Lorrovia Valvirex"
        '
        'Image1
        '
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Location = New System.Drawing.Point(386, 308)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(78, 103)
        Me.Image1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Image1.TabIndex = 34
        Me.Image1.TabStop = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(184, 86)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(373, 17)
        Me.Label5.TabIndex = 30
        Me.Label5.Text = "Ogni riga di intestazionedeve cominciare con l' APOSTROFO"
        '
        'Picture4
        '
        Me.Picture4.BackColor = System.Drawing.SystemColors.Window
        Me.Picture4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Picture4.Image = CType(resources.GetObject("Picture4.Image"), System.Drawing.Image)
        Me.Picture4.Location = New System.Drawing.Point(2, 32)
        Me.Picture4.Name = "Picture4"
        Me.Picture4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture4.Size = New System.Drawing.Size(109, 323)
        Me.Picture4.TabIndex = 9
        Me.Picture4.TabStop = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 50
        '
        'Progress
        '
        Me.Progress.Location = New System.Drawing.Point(18, 504)
        Me.Progress.Name = "Progress"
        Me.Progress.OcxState = CType(resources.GetObject("Progress.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Progress.Size = New System.Drawing.Size(717, 11)
        Me.Progress.TabIndex = 1
        Me.Progress.Visible = False
        '
        'File1OLD
        '
        Me.File1OLD.BackColor = System.Drawing.SystemColors.Window
        Me.File1OLD.Cursor = System.Windows.Forms.Cursors.Default
        Me.File1OLD.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.File1OLD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.File1OLD.FormattingEnabled = True
        Me.File1OLD.Location = New System.Drawing.Point(122, 250)
        Me.File1OLD.Name = "File1OLD"
        Me.File1OLD.Pattern = "*.frm"
        Me.File1OLD.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.File1OLD.Size = New System.Drawing.Size(213, 61)
        Me.File1OLD.TabIndex = 0
        Me.File1OLD.Visible = False
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(420, 202)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(95, 35)
        Me.Command1.TabIndex = 15
        Me.Command1.Text = "Riordina e Riscrivi il Testo"
        Me.Command1.UseVisualStyleBackColor = False
        Me.Command1.Visible = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Frame2.Controls.Add(Me._Option1_0)
        Me.Frame2.Controls.Add(Me._Option1_4)
        Me.Frame2.Controls.Add(Me._Option1_3)
        Me.Frame2.Controls.Add(Me._Option1_2)
        Me.Frame2.Controls.Add(Me._Option1_1)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(136, 290)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(195, 39)
        Me.Frame2.TabIndex = 10
        Me.Frame2.TabStop = False
        Me.Frame2.Visible = False
        '
        '_Option1_0
        '
        Me._Option1_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Option1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option1_0.ForeColor = System.Drawing.Color.Yellow
        Me.Option1.SetIndex(Me._Option1_0, CType(0, Short))
        Me._Option1_0.Location = New System.Drawing.Point(236, 12)
        Me._Option1_0.Name = "_Option1_0"
        Me._Option1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option1_0.Size = New System.Drawing.Size(61, 21)
        Me._Option1_0.TabIndex = 16
        Me._Option1_0.TabStop = True
        Me._Option1_0.Text = "*.Bas"
        Me._Option1_0.UseVisualStyleBackColor = False
        '
        '_Option1_4
        '
        Me._Option1_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Option1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option1_4.ForeColor = System.Drawing.Color.Yellow
        Me.Option1.SetIndex(Me._Option1_4, CType(4, Short))
        Me._Option1_4.Location = New System.Drawing.Point(178, 12)
        Me._Option1_4.Name = "_Option1_4"
        Me._Option1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option1_4.Size = New System.Drawing.Size(51, 21)
        Me._Option1_4.TabIndex = 14
        Me._Option1_4.TabStop = True
        Me._Option1_4.Text = "*.Dsr"
        Me._Option1_4.UseVisualStyleBackColor = False
        '
        '_Option1_3
        '
        Me._Option1_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Option1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option1_3.ForeColor = System.Drawing.Color.Yellow
        Me.Option1.SetIndex(Me._Option1_3, CType(3, Short))
        Me._Option1_3.Location = New System.Drawing.Point(120, 12)
        Me._Option1_3.Name = "_Option1_3"
        Me._Option1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option1_3.Size = New System.Drawing.Size(55, 21)
        Me._Option1_3.TabIndex = 13
        Me._Option1_3.TabStop = True
        Me._Option1_3.Text = "*.Dob"
        Me._Option1_3.UseVisualStyleBackColor = False
        '
        '_Option1_2
        '
        Me._Option1_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Option1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option1_2.ForeColor = System.Drawing.Color.Yellow
        Me.Option1.SetIndex(Me._Option1_2, CType(2, Short))
        Me._Option1_2.Location = New System.Drawing.Point(66, 12)
        Me._Option1_2.Name = "_Option1_2"
        Me._Option1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option1_2.Size = New System.Drawing.Size(55, 21)
        Me._Option1_2.TabIndex = 12
        Me._Option1_2.TabStop = True
        Me._Option1_2.Text = "*.Cls"
        Me._Option1_2.UseVisualStyleBackColor = False
        '
        '_Option1_1
        '
        Me._Option1_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Option1_1.Checked = True
        Me._Option1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option1_1.ForeColor = System.Drawing.Color.Yellow
        Me.Option1.SetIndex(Me._Option1_1, CType(1, Short))
        Me._Option1_1.Location = New System.Drawing.Point(8, 12)
        Me._Option1_1.Name = "_Option1_1"
        Me._Option1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option1_1.Size = New System.Drawing.Size(55, 21)
        Me._Option1_1.TabIndex = 11
        Me._Option1_1.TabStop = True
        Me._Option1_1.Text = "*.Frm"
        Me._Option1_1.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Frame1.Controls.Add(Me.Picture1)
        Me.Frame1.Controls.Add(Me._Label1_1)
        Me.Frame1.Controls.Add(Me._Label1_0)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(2, 24)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(775, 501)
        Me.Frame1.TabIndex = 2
        Me.Frame1.TabStop = False
        Me.Frame1.Visible = False
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Control
        Me.Picture1.BackgroundImage = CType(resources.GetObject("Picture1.BackgroundImage"), System.Drawing.Image)
        Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture1.Controls.Add(Me.Picture3)
        Me.Picture1.Controls.Add(Me.Label4)
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(52, 98)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(645, 326)
        Me.Picture1.TabIndex = 3
        Me.Picture1.TabStop = True
        '
        'Picture3
        '
        Me.Picture3.BackColor = System.Drawing.SystemColors.Control
        Me.Picture3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture3.Controls.Add(Me.Picture2)
        Me.Picture3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture3.Location = New System.Drawing.Point(124, 38)
        Me.Picture3.Name = "Picture3"
        Me.Picture3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture3.Size = New System.Drawing.Size(403, 217)
        Me.Picture3.TabIndex = 4
        Me.Picture3.TabStop = True
        '
        'Picture2
        '
        Me.Picture2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Picture2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture2.ForeColor = System.Drawing.Color.White
        Me.Picture2.Image = CType(resources.GetObject("Picture2.Image"), System.Drawing.Image)
        Me.Picture2.Location = New System.Drawing.Point(17, 6)
        Me.Picture2.Name = "Picture2"
        Me.Picture2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture2.Size = New System.Drawing.Size(379, 617)
        Me.Picture2.TabIndex = 5
        Me.Picture2.TabStop = False
        Me.Picture2.Visible = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(63, 322)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(89, 2)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Label2"
        '
        '_Label1_1
        '
        Me._Label1_1.BackColor = System.Drawing.Color.Transparent
        Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_1.Font = New System.Drawing.Font("Comic Sans MS", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_1.ForeColor = System.Drawing.Color.Yellow
        Me.Label1.SetIndex(Me._Label1_1, CType(1, Short))
        Me._Label1_1.Location = New System.Drawing.Point(176, 12)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_1.Size = New System.Drawing.Size(403, 57)
        Me._Label1_1.TabIndex = 8
        Me._Label1_1.Text = "Ixterio Software"
        Me._Label1_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_0
        '
        Me._Label1_0.BackColor = System.Drawing.Color.Transparent
        Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_0.Font = New System.Drawing.Font("Comic Sans MS", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_0.ForeColor = System.Drawing.Color.Blue
        Me.Label1.SetIndex(Me._Label1_0, CType(0, Short))
        Me._Label1_0.Location = New System.Drawing.Point(182, 16)
        Me._Label1_0.Name = "_Label1_0"
        Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_0.Size = New System.Drawing.Size(403, 57)
        Me._Label1_0.TabIndex = 7
        Me._Label1_0.Text = "Ixterio Software"
        Me._Label1_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.Color.Yellow
        Me.Label3.Location = New System.Drawing.Point(16, 460)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(697, 47)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = resources.GetString("Label3.Text")
        '
        'SnapOK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(751, 524)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.Picture4)
        Me.Controls.Add(Me.Progress)
        Me.Controls.Add(Me.File1OLD)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(61, 70)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SnapOK"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Snap!  Identa il codice di Visual Basic  - solvaria@hotmail.com"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.SSTab1.ResumeLayout(False)
        Me._SSTab1_TabPage0.ResumeLayout(False)
        Me._SSTab1_TabPage0.PerformLayout()
        CType(Me.ProgressBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me._SSTab1_TabPage1.ResumeLayout(False)
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Progress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Picture1.ResumeLayout(False)
        Me.Picture3.ResumeLayout(False)
        CType(Me.Picture2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Option1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
