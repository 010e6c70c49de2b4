Option Strict Off
Option Explicit On
Partial Friend Class ColoriNew
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Previews the swatch colour on Label4, Label6, Label8 and the form. It fills Label3 from the
	''' swatch's OLE colour value, then asks the user to confirm. Yes hands over to Button2_Click
	''' with the same sender and e. Any other answer resumes Tempo.
	''' </summary>
	Private Sub _Colori_64_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_64.Click
		' Label4, Label6 and Label8 are written before the local variables are even declared, so
		' the preview does not depend on anything computed below.
		Label4.BackColor = _Colori_64.BackColor
		Label6.BackColor = _Colori_64.BackColor
		Label8.BackColor = _Colori_64.BackColor
		
		Dim dwColor As Long
		Dim vColor As Object
		Dim dwRed As Long
		Dim dwGreen As Long
		
		' ToOle sets the high byte only for system colours. In that case the low bits hold a
		' system colour index rather than red, green and blue values.
		vColor = System.Drawing.ColorTranslator.ToOle(_Colori_64.BackColor) 'BackColor
		
		' For a system colour, the high byte is masked off and the index is passed to GetSysColor.
		' For example, SystemColors.Control gives &H8000000F, which masks to 15. A value whose
		' high byte is clear is used as it stands.
		If (vColor And &HFF000000) <> 0 Then vColor = GetSysColor(vColor And &HFFFFFF)
		
		' For a swatch of R=0, G=128, B=0, vColor is &H8000. FromOle turns it back into green 128,
		' ToArgb masks to &H8000, Hex gives "8000", and Right of "000008000" gives "008000".
		Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(vColor).ToArgb() And &HFFFFFF), 6)
		
		' The form colour is set after Label3, so the question appears over a form already tinted
		' with the swatch.
		Me.BackColor = _Colori_64.BackColor
		
		' The timer must stop before MsgBox. Otherwise its Tick handler could keep running while
		' the modal box waits for an answer.
		Tempo.Enabled = False
		' The prompt shows whatever Label5 already holds. Nothing in these handlers updates
		' Label5, so it may not match the swatch just clicked.
		I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
		' On Yes, Tempo is left disabled. Any restart after a confirmed choice is left to
		' Button2_Click or later code.
		If I = MsgBoxResult.Yes Then
			' sender here is _Colori_64, so Button2_Click gets the swatch control as sender and
			' this click's EventArgs as e.
			Button2_Click(sender, e)
		Else
			' Tempo is turned back on, but the labels, Label3 and the form keep the swatch colour.
			' The next swatch click overwrites them.
			Tempo.Enabled = True
		End If
	End Sub
	
	''' <summary>
	''' Same steps as _Colori_64_Click, for swatch _Colori_65.
	''' </summary>
	Private Sub _Colori_65_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_65.Click
		Label4.BackColor = _Colori_65.BackColor
		Label6.BackColor = _Colori_65.BackColor
		Label8.BackColor = _Colori_65.BackColor
		
		Dim dwColor As Long
		Dim vColor As Object
		Dim dwRed As Long
		Dim dwGreen As Long
		
		' With Option Strict Off, vColor holds the Integer from ToOle as an Object, and the And
		' below is resolved at run time.
		vColor = System.Drawing.ColorTranslator.ToOle(_Colori_65.BackColor) 'BackColor
		
		' The single-line If guards only the GetSysColor assignment. Label3 is filled on the next
		' line in both cases.
		If (vColor And &HFF000000) <> 0 Then vColor = GetSysColor(vColor And &HFFFFFF)
		
		' For yellow, R=255, G=255, B=0, ToOle gives &HFFFF and FromOle restores yellow. ToArgb
		' &HFFFFFF00 masks to &HFFFF00, and Label3 reads "#FFFF00".
		Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(vColor).ToArgb() And &HFFFFFF), 6)
		
		Me.BackColor = _Colori_65.BackColor
		
		Tempo.Enabled = False
		I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
		If I = MsgBoxResult.Yes Then
			Button2_Click(sender, e)
		Else
			Tempo.Enabled = True
		End If
	End Sub
	
	''' <summary>
	''' Same steps as _Colori_64_Click, for swatch _Colori_66.
	''' </summary>
	Private Sub _Colori_66_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_66.Click
		Label4.BackColor = _Colori_66.BackColor
		Label6.BackColor = _Colori_66.BackColor
		Label8.BackColor = _Colori_66.BackColor
		
		Dim dwColor As Long
		Dim vColor As Object
		Dim dwRed As Long
		Dim dwGreen As Long
		
		' For R=128, G=0, B=128, ToOle gives &H800080. Red and blue are equal, so this value reads
		' the same in OLE and RGB byte order, and the high byte is zero.
		vColor = System.Drawing.ColorTranslator.ToOle(_Colori_66.BackColor) 'BackColor
		
		If (vColor And &HFF000000) <> 0 Then vColor = GetSysColor(vColor And &HFFFFFF)
		
		' Continuing that example, the masked ARGB value is also &H800080, and Label3 reads
		' "#800080".
		Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(vColor).ToArgb() And &HFFFFFF), 6)
		
		Me.BackColor = _Colori_66.BackColor
		
		Tempo.Enabled = False
		I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
		If I = MsgBoxResult.Yes Then
			' Me.I is left holding the Yes result while Button2_Click runs.
			Button2_Click(sender, e)
		Else
			Tempo.Enabled = True
		End If
	End Sub
	
	''' <summary>
	''' Same steps as _Colori_64_Click, for swatch _Colori_67.
	''' </summary>
	Private Sub _Colori_67_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_67.Click
		Label4.BackColor = _Colori_67.BackColor
		Label6.BackColor = _Colori_67.BackColor
		Label8.BackColor = _Colori_67.BackColor
		
		Dim dwColor As Long
		Dim vColor As Object
		Dim dwRed As Long
		Dim dwGreen As Long
		
		' For SystemColors.GrayText, ToOle gives &H80000011.
		vColor = System.Drawing.ColorTranslator.ToOle(_Colori_67.BackColor) 'BackColor
		
		' &H80000011 And &HFF000000 gives &H80000000, which is not zero. &H80000011 And &HFFFFFF
		' gives 17 (&H11), the value passed to GetSysColor.
		If (vColor And &HFF000000) <> 0 Then vColor = GetSysColor(vColor And &HFFFFFF)
		
		Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(vColor).ToArgb() And &HFFFFFF), 6)
		
		Me.BackColor = _Colori_67.BackColor
		
		' Tempo is shared with every other swatch handler, and this click switches it off whatever
		' its earlier state.
		Tempo.Enabled = False
		I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
		If I = MsgBoxResult.Yes Then
			Button2_Click(sender, e)
		Else
			Tempo.Enabled = True
		End If
	End Sub
	
	''' <summary>
	''' Same steps as _Colori_64_Click, for swatch _Colori_68.
	''' </summary>
	Private Sub _Colori_68_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_68.Click
		' Every later step reads _Colori_68 again rather than Label4, so the preview labels and
		' Label3 always come from the same swatch colour.
		Label4.BackColor = _Colori_68.BackColor
		Label6.BackColor = _Colori_68.BackColor
		Label8.BackColor = _Colori_68.BackColor
		
		Dim dwColor As Long
		Dim vColor As Object
		Dim dwRed As Long
		Dim dwGreen As Long
		
		vColor = System.Drawing.ColorTranslator.ToOle(_Colori_68.BackColor) 'BackColor
		
		If (vColor And &HFF000000) <> 0 Then vColor = GetSysColor(vColor And &HFFFFFF)
		
		' For R=15, G=0, B=0 the masked value is &HF0000 and Hex gives "F0000". Right of
		' "00000F0000" keeps "0F0000".
		Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(vColor).ToArgb() And &HFFFFFF), 6)
		
		Me.BackColor = _Colori_68.BackColor
		
		Tempo.Enabled = False
		' vbCrLf and MsgBoxStyle.Information + MsgBoxStyle.YesNo (64 + 4 = 68) give the same box
		' as the vbNewLine and vbYesNo form used by swatches 45 to 63.
		I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
		If I = MsgBoxResult.Yes Then
			Button2_Click(sender, e)
		Else
			Tempo.Enabled = True
		End If
	End Sub
	
	''' <summary>
	''' Same steps as _Colori_64_Click, for swatch _Colori_69.
	''' </summary>
	Private Sub _Colori_69_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_69.Click
		Label4.BackColor = _Colori_69.BackColor
		Label6.BackColor = _Colori_69.BackColor
		Label8.BackColor = _Colori_69.BackColor
		
		Dim dwColor As Long
		Dim vColor As Object
		Dim dwRed As Long
		Dim dwGreen As Long
		
		' ToOle reads from the swatch, so this handler's Label3 text depends only on _Colori_69's
		' BackColor at click time.
		vColor = System.Drawing.ColorTranslator.ToOle(_Colori_69.BackColor) 'BackColor
		
		If (vColor And &HFF000000) <> 0 Then vColor = GetSysColor(vColor And &HFFFFFF)
		
		' The mask keeps the value from 0 to 16777215 (&HFFFFFF), so Hex gets a non-negative
		' number of at most six digits.
		Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(vColor).ToArgb() And &HFFFFFF), 6)
		
		Me.BackColor = _Colori_69.BackColor
		
		Tempo.Enabled = False
		I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
		If I = MsgBoxResult.Yes Then
			Button2_Click(sender, e)
		Else
			Tempo.Enabled = True
		End If
	End Sub
	
	''' <summary>
	''' Same steps as _Colori_64_Click, for swatch _Colori_70.
	''' </summary>
	Private Sub _Colori_70_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_70.Click
		Label4.BackColor = _Colori_70.BackColor
		Label6.BackColor = _Colori_70.BackColor
		Label8.BackColor = _Colori_70.BackColor
		
		Dim dwColor As Long
		Dim vColor As Object
		Dim dwRed As Long
		Dim dwGreen As Long
		
		vColor = System.Drawing.ColorTranslator.ToOle(_Colori_70.BackColor) 'BackColor
		
		' Option Strict Off is what lets And take the Object vColor here and lets vColor be passed
		' straight to FromOle on the next line.
		If (vColor And &HFF000000) <> 0 Then vColor = GetSysColor(vColor And &HFFFFFF)
		
		' Label3 always ends as seven characters: "#" plus six upper-case hex digits.
		Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(vColor).ToArgb() And &HFFFFFF), 6)
		
		Me.BackColor = _Colori_70.BackColor
		
		Tempo.Enabled = False
		I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
		If I = MsgBoxResult.Yes Then
			Button2_Click(sender, e)
		Else
			Tempo.Enabled = True
		End If
	End Sub
	
	''' <summary>
	''' Same steps as _Colori_64_Click, for swatch _Colori_71.
	''' </summary>
	Private Sub _Colori_71_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_71.Click
		Label4.BackColor = _Colori_71.BackColor
		Label6.BackColor = _Colori_71.BackColor
		Label8.BackColor = _Colori_71.BackColor
		
		Dim dwColor As Long
		Dim vColor As Object
		Dim dwRed As Long
		Dim dwGreen As Long
		
		vColor = System.Drawing.ColorTranslator.ToOle(_Colori_71.BackColor) 'BackColor
		
		' The test looks at the whole top byte, bits 24 to 31, not only the sign bit. Any ToOle
		' value with one of those bits set goes to GetSysColor.
		If (vColor And &HFF000000) <> 0 Then vColor = GetSysColor(vColor And &HFFFFFF)
		
		Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(vColor).ToArgb() And &HFFFFFF), 6)
		
		Me.BackColor = _Colori_71.BackColor
		
		Tempo.Enabled = False
		I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
		If I = MsgBoxResult.Yes Then
			Button2_Click(sender, e)
		Else
			Tempo.Enabled = True
		End If
	End Sub
	
	''' <summary>
	''' Same steps as _Colori_64_Click, for swatch _Colori_72.
	''' </summary>
	Private Sub _Colori_72_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_72.Click
		Label4.BackColor = _Colori_72.BackColor
		Label6.BackColor = _Colori_72.BackColor
		Label8.BackColor = _Colori_72.BackColor
		
		Dim dwColor As Long
		Dim vColor As Object
		Dim dwRed As Long
		Dim dwGreen As Long
		
		' Color.White gives &HFFFFFF here, the largest value that skips the system-colour branch.
		vColor = System.Drawing.ColorTranslator.ToOle(_Colori_72.BackColor) 'BackColor
		
		If (vColor And &HFF000000) <> 0 Then vColor = GetSysColor(vColor And &HFFFFFF)
		
		' For white, FromOle restores R=255, G=255, B=255, the mask leaves &HFFFFFF, and Label3
		' reads "#FFFFFF".
		Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(vColor).ToArgb() And &HFFFFFF), 6)
		
		Me.BackColor = _Colori_72.BackColor
		
		Tempo.Enabled = False
		I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
		If I = MsgBoxResult.Yes Then
			Button2_Click(sender, e)
		Else
			Tempo.Enabled = True
		End If
	End Sub
	
	''' <summary>
	''' Same steps as _Colori_64_Click, for swatch _Colori_73.
	''' </summary>
	Private Sub _Colori_73_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_73.Click
		Label4.BackColor = _Colori_73.BackColor
		Label6.BackColor = _Colori_73.BackColor
		Label8.BackColor = _Colori_73.BackColor
		
		Dim dwColor As Long
		Dim vColor As Object
		Dim dwRed As Long
		Dim dwGreen As Long
		
		' Black gives 0 from ToOle, so the And is 0 and vColor goes to FromOle as it is.
		vColor = System.Drawing.ColorTranslator.ToOle(_Colori_73.BackColor) 'BackColor
		
		If (vColor And &HFF000000) <> 0 Then vColor = GetSysColor(vColor And &HFFFFFF)
		
		' For R=1, G=2, B=3 the masked value is &H10203 and Hex gives "10203". Right of
		' "0000010203" keeps "010203".
		Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(vColor).ToArgb() And &HFFFFFF), 6)
		
		Me.BackColor = _Colori_73.BackColor
		
		Tempo.Enabled = False
		I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
		If I = MsgBoxResult.Yes Then
			Button2_Click(sender, e)
		Else
			Tempo.Enabled = True
		End If
	End Sub
	
	''' <summary>
	''' Same steps as _Colori_64_Click, for swatch _Colori_74.
	''' </summary>
	Private Sub _Colori_74_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_74.Click
		' Every swatch handler writes these same three labels, so they always show the swatch
		' clicked last.
		Label4.BackColor = _Colori_74.BackColor
		Label6.BackColor = _Colori_74.BackColor
		Label8.BackColor = _Colori_74.BackColor
		
		Dim dwColor As Long
		Dim vColor As Object
		Dim dwRed As Long
		Dim dwGreen As Long
		
		vColor = System.Drawing.ColorTranslator.ToOle(_Colori_74.BackColor) 'BackColor
		
		If (vColor And &HFF000000) <> 0 Then vColor = GetSysColor(vColor And &HFFFFFF)
		
		Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(vColor).ToArgb() And &HFFFFFF), 6)
		
		Me.BackColor = _Colori_74.BackColor
		
		Tempo.Enabled = False
		I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
		If I = MsgBoxResult.Yes Then
			Button2_Click(sender, e)
		Else
			Tempo.Enabled = True
		End If
	End Sub
	
	''' <summary>
	''' Same steps as _Colori_64_Click, for swatch _Colori_75.
	''' </summary>
	Private Sub _Colori_75_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_75.Click
		Label4.BackColor = _Colori_75.BackColor
		Label6.BackColor = _Colori_75.BackColor
		Label8.BackColor = _Colori_75.BackColor
		
		Dim dwColor As Long
		Dim vColor As Object
		Dim dwRed As Long
		Dim dwGreen As Long
		
		' For SystemColors.Menu, ToOle gives &H80000004, so GetSysColor receives 4 below.
		vColor = System.Drawing.ColorTranslator.ToOle(_Colori_75.BackColor) 'BackColor
		
		If (vColor And &HFF000000) <> 0 Then vColor = GetSysColor(vColor And &HFFFFFF)
		
		' For R=171, G=205, B=239 the masked value is &HABCDEF. Hex already gives six upper-case
		' digits, and Label3 reads "#ABCDEF".
		Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(vColor).ToArgb() And &HFFFFFF), 6)
		
		Me.BackColor = _Colori_75.BackColor
		
		Tempo.Enabled = False
		I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
		If I = MsgBoxResult.Yes Then
			Button2_Click(sender, e)
		Else
			Tempo.Enabled = True
		End If
	End Sub
	
	''' <summary>
	''' Same steps as _Colori_64_Click, for swatch _Colori_76.
	''' </summary>
	Private Sub _Colori_76_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_76.Click
		Label4.BackColor = _Colori_76.BackColor
		Label6.BackColor = _Colori_76.BackColor
		Label8.BackColor = _Colori_76.BackColor
		
		Dim dwColor As Long
		Dim vColor As Object
		Dim dwRed As Long
		Dim dwGreen As Long
		
		' For any ordinary colour, FromOle(ToOle(c)) returns the same red, green and blue, since
		' both calls use the same byte order.
		vColor = System.Drawing.ColorTranslator.ToOle(_Colori_76.BackColor) 'BackColor
		
		If (vColor And &HFF000000) <> 0 Then vColor = GetSysColor(vColor And &HFFFFFF)
		
		Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(vColor).ToArgb() And &HFFFFFF), 6)
		
		Me.BackColor = _Colori_76.BackColor
		
		Tempo.Enabled = False
		I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
		If I = MsgBoxResult.Yes Then
			Button2_Click(sender, e)
		Else
			Tempo.Enabled = True
		End If
	End Sub
	
	''' <summary>
	''' Same steps as _Colori_64_Click, for swatch _Colori_77.
	''' </summary>
	Private Sub _Colori_77_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_77.Click
		Label4.BackColor = _Colori_77.BackColor
		Label6.BackColor = _Colori_77.BackColor
		Label8.BackColor = _Colori_77.BackColor
		
		Dim dwColor As Long
		Dim vColor As Object
		Dim dwRed As Long
		Dim dwGreen As Long
		
		vColor = System.Drawing.ColorTranslator.ToOle(_Colori_77.BackColor) 'BackColor
		
		If (vColor And &HFF000000) <> 0 Then vColor = GetSysColor(vColor And &HFFFFFF)
		
		' For R=0, G=255, B=255 the masked value is &HFFFF and Hex gives "FFFF". Right of
		' "00000FFFF" keeps "00FFFF".
		Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(vColor).ToArgb() And &HFFFFFF), 6)
		
		Me.BackColor = _Colori_77.BackColor
		
		Tempo.Enabled = False
		I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
		If I = MsgBoxResult.Yes Then
			Button2_Click(sender, e)
		Else
			Tempo.Enabled = True
		End If
	End Sub
	
	''' <summary>
	''' Same steps as _Colori_64_Click, for swatch _Colori_78.
	''' </summary>
	Private Sub _Colori_78_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_78.Click
		Label4.BackColor = _Colori_78.BackColor
		Label6.BackColor = _Colori_78.BackColor
		Label8.BackColor = _Colori_78.BackColor
		
		Dim dwColor As Long
		Dim vColor As Object
		Dim dwRed As Long
		Dim dwGreen As Long
		
		vColor = System.Drawing.ColorTranslator.ToOle(_Colori_78.BackColor) 'BackColor
		
		If (vColor And &HFF000000) <> 0 Then vColor = GetSysColor(vColor And &HFFFFFF)
		
		' For R=64, G=0, B=0 the masked value is &H400000. Hex gives six digits, so Label3 reads
		' "#400000".
		Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(vColor).ToArgb() And &HFFFFFF), 6)
		
		Me.BackColor = _Colori_78.BackColor
		
		Tempo.Enabled = False
		I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
		If I = MsgBoxResult.Yes Then
			Button2_Click(sender, e)
		Else
			Tempo.Enabled = True
		End If
	End Sub
	
	''' <summary>
	''' Same steps as _Colori_64_Click, for swatch _Colori_79.
	''' </summary>
	Private Sub _Colori_79_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_79.Click
		Label4.BackColor = _Colori_79.BackColor
		Label6.BackColor = _Colori_79.BackColor
		Label8.BackColor = _Colori_79.BackColor
		
		Dim dwColor As Long
		Dim vColor As Object
		Dim dwRed As Long
		Dim dwGreen As Long
		
		vColor = System.Drawing.ColorTranslator.ToOle(_Colori_79.BackColor) 'BackColor
		
		If (vColor And &HFF000000) <> 0 Then vColor = GetSysColor(vColor And &HFFFFFF)
		
		' For R=0, G=0, B=160 the masked value is &HA0 and Hex gives "A0". Right of "00000A0"
		' keeps "0000A0".
		Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(vColor).ToArgb() And &HFFFFFF), 6)
		
		Me.BackColor = _Colori_79.BackColor
		
		Tempo.Enabled = False
		I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
		If I = MsgBoxResult.Yes Then
			Button2_Click(sender, e)
		Else
			Tempo.Enabled = True
		End If
	End Sub
	
	''' <summary>
	''' Same steps as _Colori_64_Click, for swatch _Colori_80.
	''' </summary>
	Private Sub _Colori_80_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_80.Click
		Label4.BackColor = _Colori_80.BackColor
		Label6.BackColor = _Colori_80.BackColor
		Label8.BackColor = _Colori_80.BackColor
		
		Dim dwColor As Long
		Dim vColor As Object
		Dim dwRed As Long
		Dim dwGreen As Long
		
		' For SystemColors.ControlText, ToOle gives &H80000012, so the branch below passes 18 to
		' GetSysColor.
		vColor = System.Drawing.ColorTranslator.ToOle(_Colori_80.BackColor) 'BackColor
		
		If (vColor And &HFF000000) <> 0 Then vColor = GetSysColor(vColor And &HFFFFFF)
		
		Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(vColor).ToArgb() And &HFFFFFF), 6)
		
		Me.BackColor = _Colori_80.BackColor
		
		Tempo.Enabled = False
		I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
		If I = MsgBoxResult.Yes Then
			Button2_Click(sender, e)
		Else
			Tempo.Enabled = True
		End If
	End Sub
	
	''' <summary>
	''' Same steps as _Colori_64_Click, for swatch _Colori_81.
	''' </summary>
	Private Sub _Colori_81_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_81.Click
		Label4.BackColor = _Colori_81.BackColor
		Label6.BackColor = _Colori_81.BackColor
		Label8.BackColor = _Colori_81.BackColor
		
		Dim dwColor As Long
		Dim vColor As Object
		Dim dwRed As Long
		Dim dwGreen As Long
		
		vColor = System.Drawing.ColorTranslator.ToOle(_Colori_81.BackColor) 'BackColor
		
		If (vColor And &HFF000000) <> 0 Then vColor = GetSysColor(vColor And &HFFFFFF)
		
		' For R=32, G=32, B=32 the masked value is &H202020, and Label3 reads "#202020".
		Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(vColor).ToArgb() And &HFFFFFF), 6)
		
		Me.BackColor = _Colori_81.BackColor
		
		Tempo.Enabled = False
		I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
		If I = MsgBoxResult.Yes Then
			Button2_Click(sender, e)
		Else
			Tempo.Enabled = True
		End If
	End Sub
	
	''' <summary>
	''' Same steps as _Colori_64_Click, for swatch _Colori_82.
	''' </summary>
	Private Sub _Colori_82_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_82.Click
		Label4.BackColor = _Colori_82.BackColor
		Label6.BackColor = _Colori_82.BackColor
		Label8.BackColor = _Colori_82.BackColor
		
		Dim dwColor As Long
		Dim vColor As Object
		Dim dwRed As Long
		Dim dwGreen As Long
		
		vColor = System.Drawing.ColorTranslator.ToOle(_Colori_82.BackColor) 'BackColor
		
		If (vColor And &HFF000000) <> 0 Then vColor = GetSysColor(vColor And &HFFFFFF)
		
		' Label3 for this swatch uses the same seven-character "#" plus six hex digits form as
		' every other swatch.
		Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(vColor).ToArgb() And &HFFFFFF), 6)
		
		Me.BackColor = _Colori_82.BackColor
		
		Tempo.Enabled = False
		I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
		If I = MsgBoxResult.Yes Then
			' Like every swatch, _Colori_82 reaches Button2_Click only through a Yes answer.
			Button2_Click(sender, e)
		Else
			Tempo.Enabled = True
		End If
	End Sub
End Class
