' Shows a clicked colour or grey swatch as a preview and asks the user whether to take it. Each
' Click handler copies the swatch's BackColor to Label4, Label6, Label8 and the form itself,
' resolves that colour to plain RGB and writes it to Label3 as a #RRGGBB string. It then stops the
' Tempo timer while a Yes/No box is open. Yes hands control to Button2_Click with the swatch as
' sender, and No restarts Tempo. Option Strict Off is what lets Colore, typed Object, be used with
' And, and lets sender.BackColor be read late bound.
Option Strict Off
Option Explicit On

Partial Friend Class ColoriNew
	Inherits System.Windows.Forms.Form


	Private Sub _Colori_235_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_235.Click

		Dim RGBValue As Long
		Dim Cnt As Long
		Dim Red As Long
		Dim Green As Long
		Dim Colore As Object

		' The preview labels get the swatch's Color object unchanged, so a system colour stays a
		' system colour here and in Me.BackColor. Only Label3 receives the resolved RGB value.
		Label4.BackColor = _Colori_235.BackColor
		Label6.BackColor = _Colori_235.BackColor
        Label8.BackColor = _Colori_235.BackColor

        Cnt = 0
        Red = 0

        Green = 0
        ' For an ordinary colour, ToOle gives 0x00BBGGRR, so blue sits in the high digits. RGB(16,
        ' 32, 48) becomes &H302010, and Label3 shows #102030. For a system colour it gives
        ' &H80000000 Or the system colour index.
        Colore = System.Drawing.ColorTranslator.ToOle(_Colori_235.BackColor)
        'Convert the backcolor to RGB value.
        If (Colore And &HFF000000) <> 0 Then
            ' A system colour has its high byte set and carries an index, not RGB. Masking keeps
            ' only the index: &H8000000F And &HFFFFFF is 15. The value GetSysColor returns for
            ' that index replaces Colore and is what FromOle reads below.
            Colore = GetSysColor(Colore And &HFFFFFF)

        End If
        ' FromOle and ToArgb turn the value to RRGGBB, padded to six digits. Pure red is &HFF and
        ' shows as #FF0000, and pure blue is &HFF0000 and shows as #0000FF.
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Colore).ToArgb() And &HFFFFFF), 6)

        ' The form's background follows the last swatch clicked, whatever the answer to the
        ' question below.
        Me.BackColor = _Colori_235.BackColor
        ' Tempo is stopped before the box opens because a modal MsgBox still pumps messages, so
        ' timer ticks would otherwise keep firing while the question waits.
        Tempo.Enabled = False

        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbYesNo + vbInformation, "Colore selezionato")
        ' With vbYesNo the box returns only Yes or No, so every other path here means No.
        If I = vbYes Then
            ' The clicked swatch, not Button2, is passed on as sender. This handler leaves Tempo
            ' disabled on this path.
            Button2_Click(sender, e)
        Else
            ' Restarting Tempo puts the timer back as it was before the click. The preview colours
            ' set above stay.
            Tempo.Enabled = True
        End If


    End Sub


	Private Sub _Colori_236_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_236.Click

		Dim RGBValue As Long
		Dim Cnt As Long
		Dim Red As Long
		Dim Green As Long
		Dim Colore As Object
        ' Follows the same flow as _Colori_235_Click but reads _Colori_236 by name rather than
        ' through sender. Renaming that control means changing every line here that names it.
        Label4.BackColor = _Colori_236.BackColor
		Label6.BackColor = _Colori_236.BackColor
		Label8.BackColor = _Colori_236.BackColor

		Cnt = 0
		Red = 0

		Green = 0
		' For a colour built from RGB values, ToOle's high byte is zero, so the system-colour
		' branch below is skipped and Colore keeps the 0x00BBGGRR value.
		Colore = System.Drawing.ColorTranslator.ToOle(_Colori_236.BackColor)
		'Convert the backcolor to RGB value.
		If (Colore And &HFF000000) <> 0 Then
			Colore = GetSysColor(Colore And &HFFFFFF)
		End If
        ' ToArgb puts alpha in the top byte, so opaque white gives &HFFFFFFFF, and And &HFFFFFF
        ' cuts that to &HFFFFFF before Hex. Black gives Hex "0"; with the "00000" prefix that is
        ' "000000", and Right keeps those six characters.
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Colore).ToArgb() And &HFFFFFF), 6)


        Me.BackColor = _Colori_236.BackColor
        Tempo.Enabled = False
        ' vbYesNo + vbInformation is 4 + 64, which gives a two-button box with the information
        ' icon.
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbYesNo + vbInformation, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If

    End Sub


	Private Sub _Colori_237_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_237.Click

		Dim RGBValue As Long
		Dim Cnt As Long
		Dim Red As Long
		Dim Green As Long
		Dim Colore As Object
        ' Same steps again, reading _Colori_237 directly instead of through sender.
        Label4.BackColor = _Colori_237.BackColor
		Label6.BackColor = _Colori_237.BackColor
		Label8.BackColor = _Colori_237.BackColor

		Cnt = 0
		Red = 0

		Green = 0
		Colore = System.Drawing.ColorTranslator.ToOle(_Colori_237.BackColor)
		'Convert the backcolor to RGB value.
		If (Colore And &HFF000000) <> 0 Then
			Colore = GetSysColor(Colore And &HFFFFFF)
		End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Colore).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_237.BackColor
        Tempo.Enabled = False
        ' The title and prompt are fixed text. Only Label5.Text varies between calls.
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbYesNo + vbInformation, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If

    End Sub


	''' <summary>
	''' Same steps as _Colori_235_Click, for the _Colori_0, _Colori_238 and _Colori_239 swatches.
	''' </summary>
	Private Sub _Colori_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_0.Click, _Colori_238.Click, _Colori_239.Click
		Dim Colore As Object
		' sender is typed Object, so BackColor is looked up at run time. The lookup succeeds for
		' any control in the Handles list that has a BackColor property, which is what lets one
		' handler serve three swatches.
		Label4.BackColor = sender.BackColor
		Label6.BackColor = sender.BackColor
		Label8.BackColor = sender.BackColor
		' ToOle also receives a late-bound value here, and it is converted to Color when the call
		' is made.
		Colore = System.Drawing.ColorTranslator.ToOle(sender.BackColor)
		If (Colore And &HFF000000) <> 0 Then
			Colore = GetSysColor(Colore And &HFFFFFF)
		End If
		Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Colore).ToArgb() And &HFFFFFF), 6)
		' The form takes the sender's Color itself rather than the resolved Colore, in the same
		' way as the three labels above.
		Me.BackColor = sender.BackColor
		Tempo.Enabled = False
		I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbYesNo + vbInformation, "Colore selezionato")
		If I = vbYes Then
			' Button2_Click receives whichever of _Colori_0, _Colori_238 or _Colori_239 was
			' clicked as its sender.
			Button2_Click(sender, e)
		Else
			Tempo.Enabled = True
		End If
	End Sub

	Private Sub _Grigio_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Grigio_0.Click

		Dim RGBValue As Long
		Dim Cnt As Long
		Dim Red As Long
		Dim Green As Long
		Dim Colore As Object
        ' The grey swatches go through the same steps as the colour ones; only the control that is
        ' read differs.
        Label4.BackColor = _Grigio_0.BackColor
		Label6.BackColor = _Grigio_0.BackColor
		Label8.BackColor = _Grigio_0.BackColor

		Cnt = 0
		Red = 0

		Green = 0
		' For a grey such as RGB(128, 128, 128), ToOle gives &H808080, which has the same digits
		' in either byte order, so Label3 reads #808080.
		Colore = System.Drawing.ColorTranslator.ToOle(_Grigio_0.BackColor)
		'Convert the backcolor to RGB value.
		If (Colore And &HFF000000) <> 0 Then
			Colore = GetSysColor(Colore And &HFFFFFF)
		End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Colore).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Grigio_0.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbYesNo + vbInformation, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If

    End Sub


	Private Sub _Grigio_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Grigio_1.Click

		Dim RGBValue As Long
		Dim Cnt As Long
		Dim Red As Long
		Dim Green As Long
		Dim Colore As Object
        ' Each grey handler names its own control, so the three preview labels show exactly that
        ' swatch's colour.
        Label4.BackColor = _Grigio_1.BackColor
		Label6.BackColor = _Grigio_1.BackColor
		Label8.BackColor = _Grigio_1.BackColor

		Cnt = 0
		Red = 0

		Green = 0
		Colore = System.Drawing.ColorTranslator.ToOle(_Grigio_1.BackColor)
		'Convert the backcolor to RGB value.
		If (Colore And &HFF000000) <> 0 Then
			' GetSysColor is reached only when the swatch's BackColor is a system colour, for
			' example one set from SystemColors rather than from RGB values.
			Colore = GetSysColor(Colore And &HFFFFFF)
		End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Colore).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Grigio_1.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbYesNo + vbInformation, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If

    End Sub


	Private Sub _Grigio_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Grigio_2.Click

		Dim RGBValue As Long
		Dim Cnt As Long
		Dim Red As Long
		Dim Green As Long
		Dim Colore As Object
        ' Label4, Label6 and Label8 are overwritten on every click, so they show only the latest
        ' swatch.
        Label4.BackColor = _Grigio_2.BackColor
		Label6.BackColor = _Grigio_2.BackColor
		Label8.BackColor = _Grigio_2.BackColor

		Cnt = 0
		Red = 0

		Green = 0
		Colore = System.Drawing.ColorTranslator.ToOle(_Grigio_2.BackColor)
		'Convert the backcolor to RGB value.
		If (Colore And &HFF000000) <> 0 Then
			Colore = GetSysColor(Colore And &HFFFFFF)
		End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Colore).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Grigio_2.BackColor
        ' Disabling before the MsgBox call matters. If the order were swapped, a tick could run
        ' while the box is already open.
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbYesNo + vbInformation, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If

    End Sub


	Private Sub _Grigio_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Grigio_3.Click

		Dim RGBValue As Long
		Dim Cnt As Long
		Dim Red As Long
		Dim Green As Long
		Dim Colore As Object
        ' The preview is set before the user answers, so choosing No leaves it on the screen.
        Label4.BackColor = _Grigio_3.BackColor
		Label6.BackColor = _Grigio_3.BackColor
		Label8.BackColor = _Grigio_3.BackColor

		Cnt = 0
		Red = 0

		Green = 0
		Colore = System.Drawing.ColorTranslator.ToOle(_Grigio_3.BackColor)
		'Convert the backcolor to RGB value.
		If (Colore And &HFF000000) <> 0 Then
			Colore = GetSysColor(Colore And &HFFFFFF)
		End If
        ' For RGB(51, 51, 51), ToArgb And &HFFFFFF is &H333333, Hex gives "333333", and Right on
        ' "00000333333" returns "333333".
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Colore).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Grigio_3.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbYesNo + vbInformation, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If

    End Sub


	Private Sub _Grigio_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Grigio_4.Click

		Dim RGBValue As Long
		Dim Cnt As Long
		Dim Red As Long
		Dim Green As Long
		Dim Colore As Object
        ' The preview labels are updated before Label3, but the order of these four assignments
        ' does not change the result.
        Label4.BackColor = _Grigio_4.BackColor
		Label6.BackColor = _Grigio_4.BackColor
		Label8.BackColor = _Grigio_4.BackColor

		Cnt = 0
		Red = 0

		Green = 0
		Colore = System.Drawing.ColorTranslator.ToOle(_Grigio_4.BackColor)
		'Convert the backcolor to RGB value.
		If (Colore And &HFF000000) <> 0 Then
			Colore = GetSysColor(Colore And &HFFFFFF)
		End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Colore).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Grigio_4.BackColor
        Tempo.Enabled = False
        ' MsgBox blocks this handler until the user answers, so Button2_Click or the timer restart
        ' runs only after the box closes.
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbYesNo + vbInformation, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If

    End Sub


	Private Sub _Grigio_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Grigio_5.Click

		Dim RGBValue As Long
		Dim Cnt As Long
		Dim Red As Long
		Dim Green As Long
		Dim Colore As Object
        Label4.BackColor = _Grigio_5.BackColor
		Label6.BackColor = _Grigio_5.BackColor
		Label8.BackColor = _Grigio_5.BackColor

		Cnt = 0
		Red = 0

		Green = 0
		' ToOle keeps the system-colour flag if the swatch uses one, and the test below uses that
		' flag to pick the GetSysColor path.
		Colore = System.Drawing.ColorTranslator.ToOle(_Grigio_5.BackColor)
		'Convert the backcolor to RGB value.
		If (Colore And &HFF000000) <> 0 Then
			Colore = GetSysColor(Colore And &HFFFFFF)
		End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Colore).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Grigio_5.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbYesNo + vbInformation, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If

    End Sub


	Private Sub _Grigio_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Grigio_6.Click

		Dim RGBValue As Long
		Dim Cnt As Long
		Dim Red As Long
		Dim Green As Long
		Dim Colore As Object
        ' Same flow as the other grey swatches, driven by _Grigio_6.
        Label4.BackColor = _Grigio_6.BackColor
		Label6.BackColor = _Grigio_6.BackColor
		Label8.BackColor = _Grigio_6.BackColor

		Cnt = 0
		Red = 0

		Green = 0
		Colore = System.Drawing.ColorTranslator.ToOle(_Grigio_6.BackColor)
		'Convert the backcolor to RGB value.
		If (Colore And &HFF000000) <> 0 Then
			Colore = GetSysColor(Colore And &HFFFFFF)
		End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Colore).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Grigio_6.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbYesNo + vbInformation, "Colore selezionato")
        If I = vbYes Then
            ' Passing the original event arguments means Button2_Click sees the swatch's click
            ' event, not one from its own button.
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If

    End Sub


	Private Sub _Grigio_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Grigio_7.Click

		Dim RGBValue As Long
		Dim Cnt As Long
		Dim Red As Long
		Dim Green As Long
		Dim Colore As Object
        ' Same flow, driven by _Grigio_7.
        Label4.BackColor = _Grigio_7.BackColor
		Label6.BackColor = _Grigio_7.BackColor
		Label8.BackColor = _Grigio_7.BackColor

		Cnt = 0
		Red = 0

		Green = 0
		Colore = System.Drawing.ColorTranslator.ToOle(_Grigio_7.BackColor)
		'Convert the backcolor to RGB value.
		If (Colore And &HFF000000) <> 0 Then
			Colore = GetSysColor(Colore And &HFFFFFF)
		End If
        ' Pure white, RGB(255, 255, 255), ends up as #FFFFFF, and pure black ends up as #000000.
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Colore).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Grigio_7.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbYesNo + vbInformation, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If

    End Sub


	Private Sub _Grigio_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Grigio_8.Click

		Dim RGBValue As Long
		Dim Cnt As Long
		Dim Red As Long
		Dim Green As Long
		Dim Colore As Object
        ' Same flow, driven by _Grigio_8.
        Label4.BackColor = _Grigio_8.BackColor
		Label6.BackColor = _Grigio_8.BackColor
		Label8.BackColor = _Grigio_8.BackColor

		Cnt = 0
		Red = 0

		Green = 0
		Colore = System.Drawing.ColorTranslator.ToOle(_Grigio_8.BackColor)
		'Convert the backcolor to RGB value.
		If (Colore And &HFF000000) <> 0 Then
			Colore = GetSysColor(Colore And &HFFFFFF)
		End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Colore).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Grigio_8.BackColor
        ' Tempo is disabled on every click, even if it was already off.
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbYesNo + vbInformation, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If

    End Sub


	Private Sub _Grigio_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Grigio_9.Click

		Dim RGBValue As Long
		Dim Cnt As Long
		Dim Red As Long
		Dim Green As Long
		Dim Colore As Object
        ' Same flow, driven by _Grigio_9.
        Label4.BackColor = _Grigio_9.BackColor
		Label6.BackColor = _Grigio_9.BackColor
		Label8.BackColor = _Grigio_9.BackColor

		Cnt = 0
		Red = 0

		Green = 0
		Colore = System.Drawing.ColorTranslator.ToOle(_Grigio_9.BackColor)
		'Convert the backcolor to RGB value.
		If (Colore And &HFF000000) <> 0 Then
			Colore = GetSysColor(Colore And &HFFFFFF)
		End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Colore).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Grigio_9.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbYesNo + vbInformation, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            ' Re-enabling runs even if Tempo was off before the click.
            Tempo.Enabled = True
        End If

    End Sub


	Private Sub _Grigio_10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Grigio_10.Click

		Dim RGBValue As Long
		Dim Cnt As Long
		Dim Red As Long
		Dim Green As Long
		Dim Colore As Object
        ' Same flow, driven by _Grigio_10.
        Label4.BackColor = _Grigio_10.BackColor
		Label6.BackColor = _Grigio_10.BackColor
		Label8.BackColor = _Grigio_10.BackColor

		Cnt = 0
		Red = 0

		Green = 0
		Colore = System.Drawing.ColorTranslator.ToOle(_Grigio_10.BackColor)
		'Convert the backcolor to RGB value.
		If (Colore And &HFF000000) <> 0 Then
			Colore = GetSysColor(Colore And &HFFFFFF)
		End If
        ' Hex never writes leading zeros, so RGB(0, 0, 16) gives "10" before padding and #000010
        ' after it.
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Colore).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Grigio_10.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbYesNo + vbInformation, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If

    End Sub


	Private Sub _Grigio_11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Grigio_11.Click

		Dim RGBValue As Long
		Dim Cnt As Long
		Dim Red As Long
		Dim Green As Long
		Dim Colore As Object
        ' Same flow, driven by _Grigio_11.
        Label4.BackColor = _Grigio_11.BackColor
		Label6.BackColor = _Grigio_11.BackColor
		Label8.BackColor = _Grigio_11.BackColor

		Cnt = 0
		Red = 0

		Green = 0
		Colore = System.Drawing.ColorTranslator.ToOle(_Grigio_11.BackColor)
		'Convert the backcolor to RGB value.
		If (Colore And &HFF000000) <> 0 Then
			Colore = GetSysColor(Colore And &HFFFFFF)
		End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Colore).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Grigio_11.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbYesNo + vbInformation, "Colore selezionato")
        If I = vbYes Then
            ' Button2_Click runs inside this Click event, before the handler returns.
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If

    End Sub


	Private Sub _Grigio_12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Grigio_12.Click

		Dim RGBValue As Long
		Dim Cnt As Long
		Dim Red As Long
		Dim Green As Long
		Dim Colore As Object
        ' Same flow, driven by _Grigio_12.
        Label4.BackColor = _Grigio_12.BackColor
		Label6.BackColor = _Grigio_12.BackColor
		Label8.BackColor = _Grigio_12.BackColor

		Cnt = 0
		Red = 0

		Green = 0
		Colore = System.Drawing.ColorTranslator.ToOle(_Grigio_12.BackColor)
		'Convert the backcolor to RGB value.
		If (Colore And &HFF000000) <> 0 Then
			Colore = GetSysColor(Colore And &HFFFFFF)
		End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Colore).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Grigio_12.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbYesNo + vbInformation, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If

    End Sub


	Private Sub _Grigio_13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Grigio_13.Click

		Dim RGBValue As Long
		Dim Cnt As Long
		Dim Red As Long
		Dim Green As Long
		Dim Colore As Object
        ' Same flow, driven by _Grigio_13.
        Label4.BackColor = _Grigio_13.BackColor
		Label6.BackColor = _Grigio_13.BackColor
		Label8.BackColor = _Grigio_13.BackColor

		Cnt = 0
		Red = 0

		Green = 0
		Colore = System.Drawing.ColorTranslator.ToOle(_Grigio_13.BackColor)
		'Convert the backcolor to RGB value.
		If (Colore And &HFF000000) <> 0 Then
			Colore = GetSysColor(Colore And &HFFFFFF)
		End If
        ' The string always has a leading "#" and six hex digits in uppercase, because Hex writes
        ' uppercase letters.
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Colore).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Grigio_13.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbYesNo + vbInformation, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If

    End Sub


	Private Sub _Grigio_14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Grigio_14.Click

		Dim RGBValue As Long
		Dim Cnt As Long
		Dim Red As Long
		Dim Green As Long
		Dim Colore As Object
        ' Same flow, driven by _Grigio_14.
        Label4.BackColor = _Grigio_14.BackColor
		Label6.BackColor = _Grigio_14.BackColor
		Label8.BackColor = _Grigio_14.BackColor

		Cnt = 0
		Red = 0

		Green = 0
		Colore = System.Drawing.ColorTranslator.ToOle(_Grigio_14.BackColor)
		'Convert the backcolor to RGB value.
		If (Colore And &HFF000000) <> 0 Then
			Colore = GetSysColor(Colore And &HFFFFFF)
		End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Colore).ToArgb() And &HFFFFFF), 6)

        ' The whole form is tinted with the swatch's colour, and the controls that take their
        ' colour from the form follow it.
        Me.BackColor = _Grigio_14.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbYesNo + vbInformation, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If

    End Sub


	Private Sub _Grigio_15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Grigio_15.Click

		Dim RGBValue As Long
		Dim Cnt As Long
		Dim Red As Long
		Dim Green As Long
		Dim Colore As Object
        ' Same flow, driven by _Grigio_15, the last grey swatch.
        Label4.BackColor = _Grigio_15.BackColor
		Label6.BackColor = _Grigio_15.BackColor
		Label8.BackColor = _Grigio_15.BackColor

		Cnt = 0
		Red = 0

		Green = 0
		Colore = System.Drawing.ColorTranslator.ToOle(_Grigio_15.BackColor)
		'Convert the backcolor to RGB value.
		If (Colore And &HFF000000) <> 0 Then
			Colore = GetSysColor(Colore And &HFFFFFF)
		End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Colore).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Grigio_15.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbYesNo + vbInformation, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            ' Only the No answer brings the timer back from here. After Yes, whatever follows
            ' depends on Button2_Click.
            Tempo.Enabled = True
        End If

    End Sub
End Class
