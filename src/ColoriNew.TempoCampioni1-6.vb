' Samples the screen pixel under the mouse pointer on every Tempo tick and shows it as RGB
' numbers, a hex code and preview colours. It also lets a clicked swatch button be previewed and
' then confirmed. Form1_Load gets a screen device context into ScreenDC, which Tempo_Tick then
' reads through GetCursorPos and GetPixel. The six swatch Click handlers write the same preview
' labels from the button's BackColor and stop Tempo so the preview stays put. They then ask for
' confirmation: Yes goes on to Button2_Click, and No restarts sampling.
Option Strict Off
Option Explicit On
Partial Friend Class ColoriNew
    Inherits System.Windows.Forms.Form

#Region "Codice generato da Progettazione Windows Form "
    ''' <summary>
    ''' Declared WithEvents so that event handlers can attach to these controls through Handles
    ''' clauses.
    ''' </summary>
    Public WithEvents _Colori_218 As System.Windows.Forms.Button
    Public WithEvents _Colori_219 As System.Windows.Forms.Button
    Public WithEvents _Grigio_21 As System.Windows.Forms.Button
    Public WithEvents _Colori_220 As System.Windows.Forms.Button
    Public WithEvents _Colori_221 As System.Windows.Forms.Button
    Public WithEvents _Colori_222 As System.Windows.Forms.Button
    Public WithEvents _Colori_223 As System.Windows.Forms.Button
    Public WithEvents _Colori_224 As System.Windows.Forms.Button
    Public WithEvents _Colori_225 As System.Windows.Forms.Button
    Public WithEvents _Colori_226 As System.Windows.Forms.Button
    Public WithEvents _Colori_227 As System.Windows.Forms.Button
    Public WithEvents _Colori_228 As System.Windows.Forms.Button
    Public WithEvents _Colori_229 As System.Windows.Forms.Button
    Public WithEvents _Grigio_22 As System.Windows.Forms.Button
    Public WithEvents _Colori_230 As System.Windows.Forms.Button
    Public WithEvents _Colori_231 As System.Windows.Forms.Button
    Public WithEvents _Colori_232 As System.Windows.Forms.Button
    Public WithEvents _Colori_233 As System.Windows.Forms.Button
    Public WithEvents _Colori_234 As System.Windows.Forms.Button
    Public WithEvents _Colori_235 As System.Windows.Forms.Button
    Public WithEvents _Colori_236 As System.Windows.Forms.Button
    Public WithEvents _Colori_237 As System.Windows.Forms.Button
    Public WithEvents _Colori_238 As System.Windows.Forms.Button
    Public WithEvents _Colori_239 As System.Windows.Forms.Button
    Public WithEvents _Grigio_23 As System.Windows.Forms.Button
    Public WithEvents _Grigio_24 As System.Windows.Forms.Button
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents ToolTip2 As System.Windows.Forms.ToolTip
#End Region 

	''' <summary>
	''' GetDC(0) returns a device context for the whole screen, and Tempo_Tick reads pixels through
	''' ScreenDC, so this has to run before the timer's first tick.
	''' </summary>
	Private Sub Form1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		ScreenDC = GetDC(0)
	End Sub
	
	Private Sub Form1_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		
	End Sub


    ''' <summary>
    ''' Runs on each Tempo tick. While a swatch click has Tempo disabled, every display keeps what
    ''' the click left in it.
    ''' </summary>
    Private Sub Tempo_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tempo.Tick
        ' With On Error Resume Next a failing statement is skipped and the following ones still
        ' run, so one bad conversion does not stop the later labels from updating.
        On Error Resume Next
        Dim F As Integer
		' GetCursorPos fills Coord with the pointer's screen position, which is the coordinate
		' space of the screen DC obtained in Form1_Load.
		GetCursorPos(Coord)
		' GetPixel returns a COLORREF laid out as &H00BBGGRR, with red in the low byte. F feeds
		' the colour and hex outputs, and lngColour feeds the channel split.
		F = GetPixel(ScreenDC, Coord.x, Coord.y)
		lngColour = GetPixel(ScreenDC, Coord.x, Coord.y)
		' Each channel is masked out and shifted down by division, and the mask leaves only
		' multiples of the divisor, so the result is whole. Example: &H0080FF gives red &HFF =
		' 255, green &H8000 / &H100 = 128 and blue 0.
		intRed = lngColour And &HFF
		intGreen = (lngColour And &HFF00) / &H100
        intBlue = (lngColour And &HFF0000) / &H10000
        TextBox1.Text = intRed
        TextBox2.Text = intGreen
        TextBox3.Text = intBlue
        ' Label9 gets the RGB text here, and the hex part is appended further down once Label3 has
        ' been built.
        Label9.text = "RGB(" & intRed & ", " & intGreen & ", " & intBlue & ")"
        Label9.Refresh()
		Label5.Text = "RGB(" & intRed & ", " & intGreen & ", " & intBlue & ")"
		Label5.Refresh()
        ' FromOle reads the same &H00BBGGRR layout that GetPixel returns, so F converts to a Color
        ' with no reordering.
        ColorePixel.BackColor = System.Drawing.ColorTranslator.FromOle(F)
        ' Hex drops leading zeros, so the value is padded and cut to six digits, still in BBGGRR
        ' order: a pixel with only red at 255 gives "0000FF".
        Colore.Text = Microsoft.VisualBasic.Right("000000" & Hex(F), 6)
		' Label3 shows the code red first, as MyLogin and the pages take it: "0080FF" gives "#FF8000".
		Label3.Text = "#" & Mid(Colore.Text, 5, 2) & Mid(Colore.Text, 3, 2) & Mid(Colore.Text, 1, 2)
		Label9.Text = Label9.Text & " - Hex " & Label3.Text
        Label4.BackColor = System.Drawing.ColorTranslator.FromOle(F)
        Label6.BackColor = System.Drawing.ColorTranslator.FromOle(F)
        Label8.BackColor = System.Drawing.ColorTranslator.FromOle(F)
		' NumeriRGB picks each channel out of the BBGGRR string, so red comes from positions 5-6
		' and blue from positions 1-2.
		NumeriRGB(0).text = "Rosso: " & Mid(Colore.Text, 5, 2)
		NumeriRGB(1).Text = "Verde: " & Mid(Colore.Text, 3, 2)
		NumeriRGB(2).Text = "Blu: " & Mid(Colore.Text, 1, 2)


    End Sub

	''' <summary>
	''' Previews this swatch in Label4, Label6, Label8 and on the form, then asks whether to keep
	''' it.
	''' </summary>
	Private Sub _Colori_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_1.Click
        'Vuoi selezionare questo colore?
		Label4.BackColor = _Colori_1.BackColor
		Label6.BackColor = _Colori_1.BackColor
		Label8.BackColor = _Colori_1.BackColor
		Dim ContatoreCicli As Long
		Dim ColoreDecimale As Object
		Dim ContatoreVoci As Long
		Dim Contatore As Long
        Contatore = 0
		ContatoreVoci = 0
		ContatoreCicli = 0
		' ToOle turns the swatch colour into an OLE value. For a system colour it sets the high
		' byte and keeps the system colour index in the low bits instead of RGB.
		ColoreDecimale = System.Drawing.ColorTranslator.ToOle(_Colori_1.BackColor)
		' A set high byte marks a system colour, so GetSysColor looks up that index to get the
		' colour's current COLORREF.
		If ColoreDecimale And &HFF000000 Then
			ColoreDecimale = GetSysColor(ColoreDecimale And &HFFFFFF)
		End If
        ' Unlike Tempo_Tick, this path goes through ToArgb, which is already in RRGGBB order.
        ' Example: RGB(255,128,0) gives ToArgb &HFFFF8000, masked to &HFF8000, so Label3 shows
        ' "#FF8000".
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)
        ' Me.BackColor takes the swatch colour as it is, so a system colour stays a system colour
        ' here, while Label3 holds its resolved RGB.
        Me.BackColor = _Colori_1.BackColor
		' Stopping Tempo keeps the next tick from overwriting the preview labels and Label3 while
		' the message box is open.
		Tempo.Enabled = False
        ' Label5 is not set in this handler, so the message shows the RGB text from the most
        ' recent Tempo tick.
        I = MsgBox("Vuoi selezionare questo colore" & vbNewLine & "RGB " & Label5.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Colore selezionato")
        If I = vbYes Then
            ' On Yes the same sender and event args go to Button2_Click, and Tempo stays disabled
            ' in this handler.
            Button2_Click(sender, e)
        Else
            ' On No the timer restarts and the displays follow the pointer again.
            Tempo.Enabled = True
        End If
	End Sub
	
	''' <summary>
	''' Same steps as _Colori_1_Click, applied to _Colori_2. A change to one of these six handlers
	''' needs the same change in the others.
	''' </summary>
	Private Sub _Colori_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_2.Click
        'Vuoi selezionare questo colore?
		Label4.BackColor = _Colori_2.BackColor
		Label6.BackColor = _Colori_2.BackColor
		Label8.BackColor = _Colori_2.BackColor
		Dim ContatoreCicli As Long
		Dim ColoreDecimale As Object
		Dim ContatoreVoci As Long
		Dim Contatore As Long
        Contatore = 0
		ContatoreVoci = 0
		ContatoreCicli = 0
		ColoreDecimale = System.Drawing.ColorTranslator.ToOle(_Colori_2.BackColor)
		If ColoreDecimale And &HFF000000 Then
			ColoreDecimale = GetSysColor(ColoreDecimale And &HFFFFFF)
		End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_2.BackColor
		Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbNewLine & "RGB " & Label5.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
	End Sub
	
	''' <summary>
	''' Same preview, system colour lookup and confirmation steps as _Colori_1_Click, for _Colori_3.
	''' </summary>
	Private Sub _Colori_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_3.Click
        'Vuoi selezionare questo colore?
		Label4.BackColor = _Colori_3.BackColor
		Label6.BackColor = _Colori_3.BackColor
		Label8.BackColor = _Colori_3.BackColor
		Dim ContatoreCicli As Long
		Dim ColoreDecimale As Object
		Dim ContatoreVoci As Long
		Dim Contatore As Long
        Contatore = 0
		ContatoreVoci = 0
		ContatoreCicli = 0
		ColoreDecimale = System.Drawing.ColorTranslator.ToOle(_Colori_3.BackColor)
		If ColoreDecimale And &HFF000000 Then
			ColoreDecimale = GetSysColor(ColoreDecimale And &HFFFFFF)
		End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_3.BackColor
		Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbNewLine & "RGB " & Label5.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
	End Sub
	
	''' <summary>
	''' Same steps as _Colori_1_Click, for _Colori_4.
	''' </summary>
	Private Sub _Colori_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_4.Click
        'Vuoi selezionare questo colore?
		Label4.BackColor = _Colori_4.BackColor
		Label6.BackColor = _Colori_4.BackColor
		Label8.BackColor = _Colori_4.BackColor
		Dim ContatoreCicli As Long
		Dim ColoreDecimale As Object
		Dim ContatoreVoci As Long
		Dim Contatore As Long
        Contatore = 0
		ContatoreVoci = 0
		ContatoreCicli = 0
		ColoreDecimale = System.Drawing.ColorTranslator.ToOle(_Colori_4.BackColor)
		If ColoreDecimale And &HFF000000 Then
			ColoreDecimale = GetSysColor(ColoreDecimale And &HFFFFFF)
		End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_4.BackColor
		Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbNewLine & "RGB " & Label5.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
	End Sub
	
	''' <summary>
	''' Same steps as _Colori_1_Click, for _Colori_5.
	''' </summary>
	Private Sub _Colori_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_5.Click
        'Vuoi selezionare questo colore?
		Label4.BackColor = _Colori_5.BackColor
		Label6.BackColor = _Colori_5.BackColor
		Label8.BackColor = _Colori_5.BackColor
		Dim ContatoreCicli As Long
		Dim ColoreDecimale As Object
		Dim ContatoreVoci As Long
		Dim Contatore As Long
        Contatore = 0
		ContatoreVoci = 0
		ContatoreCicli = 0
		ColoreDecimale = System.Drawing.ColorTranslator.ToOle(_Colori_5.BackColor)
		If ColoreDecimale And &HFF000000 Then
			ColoreDecimale = GetSysColor(ColoreDecimale And &HFFFFFF)
		End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_5.BackColor
		Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbNewLine & "RGB " & Label5.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
	End Sub
	
	''' <summary>
	''' Same steps as _Colori_1_Click, for _Colori_6, the last swatch handled here.
	''' </summary>
	Private Sub _Colori_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_6.Click
        'Vuoi selezionare questo colore?
		Label4.BackColor = _Colori_6.BackColor
		Label6.BackColor = _Colori_6.BackColor
		Label8.BackColor = _Colori_6.BackColor
		Dim ContatoreCicli As Long
		Dim ColoreDecimale As Object
		Dim ContatoreVoci As Long
		Dim Contatore As Long
        Contatore = 0
		ContatoreVoci = 0
		ContatoreCicli = 0
		ColoreDecimale = System.Drawing.ColorTranslator.ToOle(_Colori_6.BackColor)
		If ColoreDecimale And &HFF000000 Then
			ColoreDecimale = GetSysColor(ColoreDecimale And &HFFFFFF)
		End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_6.BackColor
		Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbNewLine & "RGB " & Label5.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Colore selezionato")
        If I = vbYes Then
            ' As in the other swatch handlers, Yes passes this click's sender and args on to
            ' Button2_Click.
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
	End Sub
	
End Class
