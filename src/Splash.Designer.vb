<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class Splash
#Region "Windows Form Designer generated code "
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
	Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents ProgressBar1 As AxComctlLib.AxProgressBar
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents Shape1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Public WithEvents _Label1_6 As System.Windows.Forms.Label
    Public WithEvents _Label1_5 As System.Windows.Forms.Label
    Public WithEvents _Label1_4 As System.Windows.Forms.Label
    Public WithEvents _Label1_3 As System.Windows.Forms.Label
    Public WithEvents _Label1_2 As System.Windows.Forms.Label
    Public WithEvents _Label1_1 As System.Windows.Forms.Label
    Public WithEvents _Label1_0 As System.Windows.Forms.Label
    Public WithEvents Image1 As System.Windows.Forms.PictureBox
    Public WithEvents Label1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Splash))
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.ProgressBar1 = New AxComctlLib.AxProgressBar
        Me.Timer1 = New System.Windows.Forms.Timer(components)
        Me.Shape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me._Label1_6 = New System.Windows.Forms.Label
        Me._Label1_5 = New System.Windows.Forms.Label
        Me._Label1_4 = New System.Windows.Forms.Label
        Me._Label1_3 = New System.Windows.Forms.Label
        Me._Label1_2 = New System.Windows.Forms.Label
        Me._Label1_1 = New System.Windows.Forms.Label
        Me._Label1_0 = New System.Windows.Forms.Label
        Me.Image1 = New System.Windows.Forms.PictureBox
        Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.Active = True
        CType(Me.ProgressBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BackColor = System.Drawing.Color.White
        Me.Text = "Inizializzazione in corso ..."
        Me.ClientSize = New System.Drawing.Size(830, 424)
        Me.Location = New System.Drawing.Point(4, 30)
        Me.ControlBox = False
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.Enabled = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = True
        Me.HelpButton = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Name = "Splash"
        Me.ProgressBar1.OcxState = CType(resources.GetObject("ProgressBar1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.ProgressBar1.Size = New System.Drawing.Size(299, 11)
        Me.ProgressBar1.Location = New System.Drawing.Point(150, 400)
        Me.ProgressBar1.TabIndex = 7
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.Timer1.Enabled = False
        Me.Timer1.Interval = 1
        Me.Shape1.Size = New System.Drawing.Size(815, 409)
        Me.Shape1.Location = New System.Drawing.Point(6, 6)
        Me.Shape1.BackColor = System.Drawing.SystemColors.Window
        Me.Shape1.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Transparent
        Me.Shape1.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Shape1.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.Shape1.BorderWidth = 1
        Me.Shape1.FillColor = System.Drawing.Color.Black
        Me.Shape1.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Transparent
        Me.Shape1.Visible = True
        Me.Shape1.Name = "Shape1"
        Me._Label1_6.Text = "Collaborazione ASP di:  Luca Bianchi"
        Me._Label1_6.ForeColor = System.Drawing.Color.FromARGB(0, 0, 192)
        Me._Label1_6.Size = New System.Drawing.Size(347, 25)
        Me._Label1_6.Location = New System.Drawing.Point(474, 368)
        Me._Label1_6.TabIndex = 6
        Me._Label1_6.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._Label1_6.BackColor = System.Drawing.Color.Transparent
        Me._Label1_6.Enabled = True
        Me._Label1_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_6.UseMnemonic = True
        Me._Label1_6.Visible = True
        Me._Label1_6.AutoSize = False
        Me._Label1_6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._Label1_6.Name = "_Label1_6"
        Me._Label1_5.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me._Label1_5.Text = "By Marco Rossi"
        Me._Label1_5.ForeColor = System.Drawing.Color.FromARGB(0, 0, 192)
        Me._Label1_5.Size = New System.Drawing.Size(257, 31)
        Me._Label1_5.Location = New System.Drawing.Point(538, 308)
        Me._Label1_5.TabIndex = 5
        Me._Label1_5.BackColor = System.Drawing.Color.Transparent
        Me._Label1_5.Enabled = True
        Me._Label1_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_5.UseMnemonic = True
        Me._Label1_5.Visible = True
        Me._Label1_5.AutoSize = False
        Me._Label1_5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._Label1_5.Name = "_Label1_5"
        Me._Label1_4.Text = "Progetto in ASP"
        Me._Label1_4.ForeColor = System.Drawing.Color.FromARGB(0, 0, 192)
        Me._Label1_4.Size = New System.Drawing.Size(257, 31)
        Me._Label1_4.Location = New System.Drawing.Point(490, 248)
        Me._Label1_4.TabIndex = 4
        Me._Label1_4.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._Label1_4.BackColor = System.Drawing.Color.Transparent
        Me._Label1_4.Enabled = True
        Me._Label1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_4.UseMnemonic = True
        Me._Label1_4.Visible = True
        Me._Label1_4.AutoSize = False
        Me._Label1_4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._Label1_4.Name = "_Label1_4"
        Me._Label1_3.Text = "Formato HTML"
        Me._Label1_3.ForeColor = System.Drawing.Color.FromARGB(0, 0, 192)
        Me._Label1_3.Size = New System.Drawing.Size(257, 31)
        Me._Label1_3.Location = New System.Drawing.Point(490, 210)
        Me._Label1_3.TabIndex = 3
        Me._Label1_3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._Label1_3.BackColor = System.Drawing.Color.Transparent
        Me._Label1_3.Enabled = True
        Me._Label1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_3.UseMnemonic = True
        Me._Label1_3.Visible = True
        Me._Label1_3.AutoSize = False
        Me._Label1_3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._Label1_3.Name = "_Label1_3"
        Me._Label1_2.Text = "Formato Testo"
        Me._Label1_2.ForeColor = System.Drawing.Color.FromARGB(0, 0, 192)
        Me._Label1_2.Size = New System.Drawing.Size(257, 31)
        Me._Label1_2.Location = New System.Drawing.Point(490, 174)
        Me._Label1_2.TabIndex = 2
        Me._Label1_2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._Label1_2.BackColor = System.Drawing.Color.Transparent
        Me._Label1_2.Enabled = True
        Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_2.UseMnemonic = True
        Me._Label1_2.Visible = True
        Me._Label1_2.AutoSize = False
        Me._Label1_2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._Label1_2.Name = "_Label1_2"
        Me._Label1_1.Text = "Esportazione in:"
        Me._Label1_1.ForeColor = System.Drawing.Color.FromARGB(0, 0, 192)
        Me._Label1_1.Size = New System.Drawing.Size(257, 31)
        Me._Label1_1.Location = New System.Drawing.Point(462, 120)
        Me._Label1_1.TabIndex = 1
        Me._Label1_1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._Label1_1.BackColor = System.Drawing.Color.Transparent
        Me._Label1_1.Enabled = True
        Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_1.UseMnemonic = True
        Me._Label1_1.Visible = True
        Me._Label1_1.AutoSize = False
        Me._Label1_1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_0.Text = "Procedura di Documentazione di Database Access"
        Me._Label1_0.ForeColor = System.Drawing.Color.FromARGB(0, 0, 192)
        Me._Label1_0.Size = New System.Drawing.Size(361, 63)
        Me._Label1_0.Location = New System.Drawing.Point(462, 46)
        Me._Label1_0.TabIndex = 0
        Me._Label1_0.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._Label1_0.BackColor = System.Drawing.Color.Transparent
        Me._Label1_0.Enabled = True
        Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_0.UseMnemonic = True
        Me._Label1_0.Visible = True
        Me._Label1_0.AutoSize = False
        Me._Label1_0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._Label1_0.Name = "_Label1_0"
        Me.Image1.Size = New System.Drawing.Size(453, 398)
        Me.Image1.Location = New System.Drawing.Point(10, 10)
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Enabled = True
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.Image1.Visible = True
        Me.Image1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Image1.Name = "Image1"
        Me.Controls.Add(ProgressBar1)
        Me.ShapeContainer1.Shapes.Add(Shape1)
        Me.Controls.Add(_Label1_6)
        Me.Controls.Add(_Label1_5)
        Me.Controls.Add(_Label1_4)
        Me.Controls.Add(_Label1_3)
        Me.Controls.Add(_Label1_2)
        Me.Controls.Add(_Label1_1)
        Me.Controls.Add(_Label1_0)
        Me.Controls.Add(Image1)
        Me.Controls.Add(ShapeContainer1)
        Me.Label1.SetIndex(_Label1_6, CType(6, Short))
        Me.Label1.SetIndex(_Label1_5, CType(5, Short))
        Me.Label1.SetIndex(_Label1_4, CType(4, Short))
        Me.Label1.SetIndex(_Label1_3, CType(3, Short))
        Me.Label1.SetIndex(_Label1_2, CType(2, Short))
        Me.Label1.SetIndex(_Label1_1, CType(1, Short))
        Me.Label1.SetIndex(_Label1_0, CType(0, Short))
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProgressBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region 
End Class
