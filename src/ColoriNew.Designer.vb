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
	'NOTE: The following procedure is required by the Windows Form Designer
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.ToolTip2 = New System.Windows.Forms.ToolTip(components)
		Me.Tempo = New System.Windows.Forms.Timer(components)
		Me.Timer1 = New System.Windows.Forms.Timer(components)
		Me.Colori = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(components)
		Me.Grigio = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(components)
		Me.ColoriRGB = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(components)
		Me.NumeriRGB = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me.PictureBoxArray1 = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(components)
		Me.LabelArray1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me.Picture2 = New Microsoft.VisualBasic.Compatibility.VB6.PanelArray(components)
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me._Picture2_1 = New System.Windows.Forms.Panel
		Me.Picture1 = New System.Windows.Forms.PictureBox
		Me.ColorePixel = New System.Windows.Forms.PictureBox
		Me.Colore = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.Label9 = New System.Windows.Forms.Label
		Me.TextBox1 = New System.Windows.Forms.TextBox
		Me.TextBox2 = New System.Windows.Forms.TextBox
		Me.TextBox3 = New System.Windows.Forms.TextBox
		Me._ColoriRGB_0 = New System.Windows.Forms.PictureBox
		Me._ColoriRGB_1 = New System.Windows.Forms.PictureBox
		Me._ColoriRGB_2 = New System.Windows.Forms.PictureBox
		Me._NumeriRGB_0 = New System.Windows.Forms.Label
		Me._NumeriRGB_1 = New System.Windows.Forms.Label
		Me._NumeriRGB_2 = New System.Windows.Forms.Label
		Me.Button1 = New System.Windows.Forms.Button
		Me.ButtonUscita = New System.Windows.Forms.Button
		Me.ButtonAnnulla = New System.Windows.Forms.Button
		Me.SuspendLayout()
		'
		'_Colori_0 .. _Colori_239: 24 hues (columns, 15 degrees apart) by 10 shades (rows, from
		'pale to dark); _Grigio_0 .. _Grigio_24: the row below, black to white. Each button is set
		'through its WithEvents property, so its Handles clause is wired.
		'
		Dim b As System.Windows.Forms.Button, n As Integer, k As Integer, r As Integer, h As Double, v As Double, c(2) As Integer
		For n = 0 To 264
			b = New System.Windows.Forms.Button
			If n < 240 Then
				h = (n Mod 24) / 4
				r = n \ 24
				For k = 0 To 2
					v = 1 - Math.Max(0, Math.Min(1, Math.Min((5 - 2 * k + h) Mod 6, 4 - (5 - 2 * k + h) Mod 6)))
					If r < 5 Then v = v + (1 - v) * (5 - r) * 0.16 Else v = v * (1 - (r - 5) * 0.17)
					c(k) = CInt(v * 255)
				Next k
				b.Name = "_Colori_" & n
				b.Location = New System.Drawing.Point(6 + (n Mod 24) * 21, 18 + r * 21)
				b.Size = New System.Drawing.Size(20, 20)
				Me.Colori.SetIndex(b, CType(n, Short))
			Else
				c(0) = (n - 240) * 255 \ 24 : c(1) = c(0) : c(2) = c(0)
				b.Name = "_Grigio_" & (n - 240)
				b.Location = New System.Drawing.Point(6 + (n - 240) * 20, 234)
				b.Size = New System.Drawing.Size(19, 20)
				Me.Grigio.SetIndex(b, CType(n - 240, Short))
			End If
			b.BackColor = System.Drawing.Color.FromArgb(c(0), c(1), c(2))
			b.FlatStyle = System.Windows.Forms.FlatStyle.Flat
			b.FlatAppearance.MouseOverBackColor = b.BackColor
			b.FlatAppearance.MouseDownBackColor = b.BackColor
			b.UseVisualStyleBackColor = False
			b.TabStop = False
			Me.ToolTip2.SetToolTip(b, "RGB(" & c(0) & ", " & c(1) & ", " & c(2) & ")")
			CallByName(Me, b.Name, CallType.Let, b)
			Me.GroupBox1.Controls.Add(b)
		Next n
		'
		'GroupBox1
		'
		Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
		Me.GroupBox1.Size = New System.Drawing.Size(516, 262)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Text = "Clicca un colore"
		'
		'Tempo: samples the pixel under the pointer (Tempo_Tick)
		'
		Me.Tempo.Interval = 100
		Me.Tempo.Enabled = True
		Me.Timer1.Enabled = False
		'
		'Label2, ColorePixel, Colore, Label9: the colour under the pointer
		'
		Me.Label2.Location = New System.Drawing.Point(532, 8)
		Me.Label2.Size = New System.Drawing.Size(190, 16)
		Me.Label2.Name = "Label2"
		Me.Label2.Text = "Colore sotto il puntatore:"
		Me.ColorePixel.Location = New System.Drawing.Point(532, 26)
		Me.ColorePixel.Size = New System.Drawing.Size(40, 40)
		Me.ColorePixel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.ColorePixel.Name = "ColorePixel"
		Me.Colore.Location = New System.Drawing.Point(580, 26)
		Me.Colore.Size = New System.Drawing.Size(80, 18)
		Me.Colore.Name = "Colore"
		Me.Label9.Location = New System.Drawing.Point(532, 70)
		Me.Label9.Size = New System.Drawing.Size(190, 16)
		Me.Label9.Name = "Label9"
		'
		'_Picture2_1: red, green and blue of that colour (ColoriRGB swatch, NumeriRGB hex, TextBox decimal)
		'
		Me._Picture2_1.Location = New System.Drawing.Point(532, 90)
		Me._Picture2_1.Size = New System.Drawing.Size(190, 70)
		Me._Picture2_1.Name = "_Picture2_1"
		Me.Picture2.SetIndex(Me._Picture2_1, CType(1, Short))
		Dim rgb() As System.Windows.Forms.PictureBox = {Me._ColoriRGB_0, Me._ColoriRGB_1, Me._ColoriRGB_2}
		Dim num() As System.Windows.Forms.Label = {Me._NumeriRGB_0, Me._NumeriRGB_1, Me._NumeriRGB_2}
		Dim txt() As System.Windows.Forms.TextBox = {Me.TextBox1, Me.TextBox2, Me.TextBox3}
		Dim base() As System.Drawing.Color = {System.Drawing.Color.Red, System.Drawing.Color.Lime, System.Drawing.Color.Blue}
		For k = 0 To 2
			rgb(k).BackColor = base(k)
			rgb(k).Location = New System.Drawing.Point(4, 4 + k * 22)
			rgb(k).Size = New System.Drawing.Size(14, 14)
			rgb(k).Name = "_ColoriRGB_" & k
			Me.ColoriRGB.SetIndex(rgb(k), CType(k, Short))
			num(k).Location = New System.Drawing.Point(24, 4 + k * 22)
			num(k).Size = New System.Drawing.Size(90, 16)
			num(k).Name = "_NumeriRGB_" & k
			Me.NumeriRGB.SetIndex(num(k), CType(k, Short))
			txt(k).Location = New System.Drawing.Point(120, 2 + k * 22)
			txt(k).Size = New System.Drawing.Size(50, 20)
			txt(k).Name = "TextBox" & (k + 1)
			Me._Picture2_1.Controls.Add(rgb(k))
			Me._Picture2_1.Controls.Add(num(k))
			Me._Picture2_1.Controls.Add(txt(k))
		Next k
		'
		'Label7, Label4, Label6, Label8, Picture1, Label3, Label5: the colour chosen
		'
		Me.Label7.Location = New System.Drawing.Point(532, 168)
		Me.Label7.Size = New System.Drawing.Size(190, 16)
		Me.Label7.Name = "Label7"
		Me.Label7.Text = "Colore scelto:"
		Me.Label4.Location = New System.Drawing.Point(532, 186)
		Me.Label4.Size = New System.Drawing.Size(60, 60)
		Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Label4.Name = "Label4"
		Me.Label6.Location = New System.Drawing.Point(598, 186)
		Me.Label6.Size = New System.Drawing.Size(58, 28)
		Me.Label6.Name = "Label6"
		Me.Label6.Text = "Testo"
		Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Label8.Location = New System.Drawing.Point(598, 218)
		Me.Label8.Size = New System.Drawing.Size(58, 28)
		Me.Label8.ForeColor = System.Drawing.Color.White
		Me.Label8.Name = "Label8"
		Me.Label8.Text = "Testo"
		Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Picture1.Location = New System.Drawing.Point(662, 186)
		Me.Picture1.Size = New System.Drawing.Size(60, 60)
		Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Picture1.Name = "Picture1"
		Me.ToolTip1.SetToolTip(Me.Picture1, "Conferma il colore scelto")
		Me.Label3.Location = New System.Drawing.Point(532, 252)
		Me.Label3.Size = New System.Drawing.Size(90, 18)
		Me.Label3.Name = "Label3"
		Me.Label5.Location = New System.Drawing.Point(626, 252)
		Me.Label5.Size = New System.Drawing.Size(100, 18)
		Me.Label5.Name = "Label5"
		'
		'Button1, ButtonUscita, ButtonAnnulla
		'
		Me.Button1.Location = New System.Drawing.Point(8, 280)
		Me.Button1.Size = New System.Drawing.Size(140, 26)
		Me.Button1.Name = "Button1"
		Me.Button1.Text = "Scrivi Comandi.txt"
		Me.ToolTip1.SetToolTip(Me.Button1, "Scrive in Comandi.txt il codice dei pulsanti grigi")
		Me.ButtonUscita.Location = New System.Drawing.Point(532, 280)
		Me.ButtonUscita.Size = New System.Drawing.Size(90, 26)
		Me.ButtonUscita.Name = "ButtonUscita"
		Me.ButtonUscita.Text = "Conferma"
		Me.ToolTip1.SetToolTip(Me.ButtonUscita, "Passa il colore scelto e chiude")
		Me.ButtonAnnulla.Location = New System.Drawing.Point(632, 280)
		Me.ButtonAnnulla.Size = New System.Drawing.Size(90, 26)
		Me.ButtonAnnulla.Name = "ButtonAnnulla"
		Me.ButtonAnnulla.Text = "Annulla"
		Me.ToolTip1.SetToolTip(Me.ButtonAnnulla, "Chiude senza scegliere un colore")
		'
		'ColoriNew
		'
		Me.ClientSize = New System.Drawing.Size(730, 314)
		Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.GroupBox1, Me.Label2, Me.ColorePixel, Me.Colore, Me.Label9, Me._Picture2_1, Me.Label7, Me.Label4, Me.Label6, Me.Label8, Me.Picture1, Me.Label3, Me.Label5, Me.Button1, Me.ButtonUscita, Me.ButtonAnnulla})
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Name = "ColoriNew"
		Me.Text = "Seleziona un colore"
		Me.ResumeLayout(False)
	End Sub
#End Region 
End Class
