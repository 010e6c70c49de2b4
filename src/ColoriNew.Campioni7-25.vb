Partial Friend Class ColoriNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Previews this swatch's colour, shows its hex code and asks for confirmation. Yes hands over
    ''' to Button2_Click, and No restarts Tempo. Every other swatch handler repeats these steps with
    ''' only the source button changed.
    ''' </summary>
    Private Sub _Colori_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_7.Click
        ' The three preview labels and the form background are painted before the prompt, so the
        ' user sees the colour while deciding.
        Label4.BackColor = _Colori_7.BackColor
        ' Label6 and Label8 take the same Color value as Label4, and none of the three reads
        ' another, so their order does not matter.
        Label6.BackColor = _Colori_7.BackColor
        Label8.BackColor = _Colori_7.BackColor
        ' Colore is Object, so the And tests and the FromOle call below are resolved at run time
        ' on the boxed Integer that ToOle returns.
        Dim Colore As Object, R As Long, GC As Long, V As Long
        R = 0 : GC = 0 : V = 0
        ' ToOle gives 0x00BBGGRR for an ordinary colour, so red sits in the low byte. For a system
        ' colour it gives &H80000000 Or the system index instead.
        Colore = ColorTranslator.ToOle(_Colori_7.BackColor)
        ' A nonzero high byte marks a system colour. The mask keeps only its index, and
        ' GetSysColor swaps in the real colour so the hex code never shows the index form.
        If (Colore And &HFF000000) <> 0 Then Colore = GetSysColor(Colore And &HFFFFFF)
        ' FromOle and ToArgb put the bytes in red, green, blue order, padded to six digits. For
        ' example, Color.FromArgb(255, 128, 0) gives ToOle &H0080FF, and the label shows "#FF8000".
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Colore).ToArgb() And &HFFFFFF), 6)
        ' The form background takes the swatch's Color itself, not the converted Colore, so a
        ' system-colour swatch keeps following the system setting while Label3 holds the RGB value
        ' read at this moment.
        Me.BackColor = _Colori_7.BackColor
        ' MsgBox is modal but the message loop keeps running, so Tick events would still fire
        ' during the prompt without this.
        Tempo.Enabled = False
        ' Label5 is not set in this handler, so the prompt shows whatever text Label5 already
        ' holds.
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        ' MsgBox returns vbYes (6) only for the Yes button, and any other result, including No,
        ' falls to the Else branch.
        If I = vbYes Then
            ' The swatch's own sender and event args are passed on, and Tempo stays off on this
            ' path.
            Button2_Click(sender, e)
        Else
            ' Declining keeps the preview colours and only restarts the timer.
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_7_Click, reading _Colori_8.BackColor.
    ''' </summary>
    Private Sub _Colori_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_8.Click
        Label4.BackColor = _Colori_8.BackColor
        Label6.BackColor = _Colori_8.BackColor
        Label8.BackColor = _Colori_8.BackColor
        Dim Colore As Object, R As Long, GC As Long, V As Long
        R = 0 : GC = 0 : V = 0
        ' For a plain colour such as Color.FromArgb(0, 0, 255), ToOle gives &HFF0000, whose high
        ' byte is zero, so GetSysColor is skipped.
        Colore = ColorTranslator.ToOle(_Colori_8.BackColor)
        If (Colore And &HFF000000) <> 0 Then Colore = GetSysColor(Colore And &HFFFFFF)
        ' Continuing the blue example, FromOle(&HFF0000) is blue again, ToArgb And &HFFFFFF is
        ' &HFF, Hex gives "FF", and Right of "00000FF" keeps "0000FF".
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Colore).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_8.BackColor
        ' Windows Forms timer ticks arrive through the UI message loop, so none can run during the
        ' painting above; the first chance is inside MsgBox, which is why the timer is stopped
        ' just before it.
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_7_Click, reading _Colori_9.BackColor.
    ''' </summary>
    Private Sub _Colori_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_9.Click
        Label4.BackColor = _Colori_9.BackColor
        Label6.BackColor = _Colori_9.BackColor
        Label8.BackColor = _Colori_9.BackColor
        Dim Colore As Object, R As Long, GC As Long, V As Long
        R = 0 : GC = 0 : V = 0
        ' A system colour such as SystemColors.Control gives &H8000000F here, with the sign bit
        ' set and the index 15 in the low bits.
        Colore = ColorTranslator.ToOle(_Colori_9.BackColor)
        ' &HFF000000 is an Integer literal worth -16777216, so the test is a signed 32-bit And;
        ' any value with bits in its top byte, including the sign bit of a system colour, passes.
        If (Colore And &HFF000000) <> 0 Then Colore = GetSysColor(Colore And &HFFFFFF)
        ' Tracing SystemColors.Control, the mask leaves 15, GetSysColor(15) returns the current
        ' button-face colour as 0x00BBGGRR, and that RGB is what follows the "#".
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Colore).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_9.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_7_Click, reading _Colori_10.BackColor.
    ''' </summary>
    Private Sub _Colori_10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_10.Click
        Label4.BackColor = _Colori_10.BackColor
        Label6.BackColor = _Colori_10.BackColor
        Label8.BackColor = _Colori_10.BackColor
        Dim Colore As Object, R As Long, GC As Long, V As Long
        R = 0 : GC = 0 : V = 0
        ' Black, Color.FromArgb(0, 0, 0), gives 0 here, so the system test fails and Colore stays
        ' 0.
        Colore = ColorTranslator.ToOle(_Colori_10.BackColor)
        If (Colore And &HFF000000) <> 0 Then Colore = GetSysColor(Colore And &HFFFFFF)
        ' For black, Hex(0) is "0", the padded string is "000000", and Right keeps all six
        ' characters, so the label reads "#000000" rather than "#0".
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Colore).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_10.BackColor
        Tempo.Enabled = False
        ' The style is vbInformation (64) plus vbYesNo (4), which gives an information icon with
        ' only Yes and No buttons.
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_7_Click, reading _Colori_11.BackColor.
    ''' </summary>
    Private Sub _Colori_11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_11.Click
        Label4.BackColor = _Colori_11.BackColor
        Label6.BackColor = _Colori_11.BackColor
        Label8.BackColor = _Colori_11.BackColor
        Dim Colore As Object, R As Long, GC As Long, V As Long
        R = 0 : GC = 0 : V = 0
        ' ToOle drops the alpha byte of the swatch colour, so a partly transparent swatch reaches
        ' the mask with the same value as its opaque form.
        Colore = ColorTranslator.ToOle(_Colori_11.BackColor)
        If (Colore And &HFF000000) <> 0 Then Colore = GetSysColor(Colore And &HFFFFFF)
        ' FromOle returns an opaque colour, so ToArgb starts with &HFF; the And &HFFFFFF clears
        ' that byte, which keeps Hex to at most six digits so Right only pads and never cuts
        ' colour digits.
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Colore).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_11.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            ' On Yes, the previews, Label3 and the form background already hold this swatch's
            ' colour when Button2_Click starts.
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_7_Click, reading _Colori_12.BackColor.
    ''' </summary>
    Private Sub _Colori_12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_12.Click
        Label4.BackColor = _Colori_12.BackColor
        Label6.BackColor = _Colori_12.BackColor
        ' Neither branch below resets these three labels, so they keep this swatch's colour after
        ' the prompt closes.
        Label8.BackColor = _Colori_12.BackColor
        Dim Colore As Object, R As Long, GC As Long, V As Long
        R = 0 : GC = 0 : V = 0
        Colore = ColorTranslator.ToOle(_Colori_12.BackColor)
        If (Colore And &HFF000000) <> 0 Then Colore = GetSysColor(Colore And &HFFFFFF)
        ' A small value shows why the padding is needed: Color.FromArgb(0, 0, 16) masks to &H10,
        ' Hex gives "10", and Right("0000010", 6) yields "000010".
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Colore).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_12.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_7_Click, reading _Colori_13.BackColor.
    ''' </summary>
    Private Sub _Colori_13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_13.Click
        Label4.BackColor = _Colori_13.BackColor
        Label6.BackColor = _Colori_13.BackColor
        Label8.BackColor = _Colori_13.BackColor
        Dim Colore As Object, R As Long, GC As Long, V As Long
        R = 0 : GC = 0 : V = 0
        ' Red, Color.FromArgb(255, 0, 0), gives ToOle &HFF, with red in the low byte.
        Colore = ColorTranslator.ToOle(_Colori_13.BackColor)
        If (Colore And &HFF000000) <> 0 Then Colore = GetSysColor(Colore And &HFFFFFF)
        ' For red, FromOle(&HFF) is red again, ToArgb is &HFFFF0000, the mask leaves &HFF0000, and
        ' the label reads "#FF0000", with the bytes back in display order.
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Colore).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_13.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_7_Click, reading _Colori_14.BackColor.
    ''' </summary>
    Private Sub _Colori_14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_14.Click
        Label4.BackColor = _Colori_14.BackColor
        Label6.BackColor = _Colori_14.BackColor
        Label8.BackColor = _Colori_14.BackColor
        Dim Colore As Object, R As Long, GC As Long, V As Long
        R = 0 : GC = 0 : V = 0
        Colore = ColorTranslator.ToOle(_Colori_14.BackColor)
        ' After the swap Colore holds GetSysColor's result, an ordinary 0x00BBGGRR value, so the
        ' FromOle call below handles system and plain colours the same way.
        If (Colore And &HFF000000) <> 0 Then Colore = GetSysColor(Colore And &HFFFFFF)
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Colore).ToArgb() And &HFFFFFF), 6)
        ' Label3 and the form background are both set before MsgBox, and the form can repaint
        ' while the modal prompt processes messages.
        Me.BackColor = _Colori_14.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_7_Click, reading _Colori_15.BackColor.
    ''' </summary>
    Private Sub _Colori_15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_15.Click
        Label4.BackColor = _Colori_15.BackColor
        Label6.BackColor = _Colori_15.BackColor
        Label8.BackColor = _Colori_15.BackColor
        Dim Colore As Object, R As Long, GC As Long, V As Long
        R = 0 : GC = 0 : V = 0
        ' BackColor is an ambient property in Windows Forms, so a swatch without its own colour
        ' reports the form's current BackColor, which each swatch handler changes through
        ' Me.BackColor.
        Colore = ColorTranslator.ToOle(_Colori_15.BackColor)
        If (Colore And &HFF000000) <> 0 Then Colore = GetSysColor(Colore And &HFFFFFF)
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Colore).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_15.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            ' The swatch's colour is not passed as an argument; Button2_Click finds it only
            ' through the controls painted above.
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_7_Click, reading _Colori_16.BackColor.
    ''' </summary>
    Private Sub _Colori_16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_16.Click
        Label4.BackColor = _Colori_16.BackColor
        Label6.BackColor = _Colori_16.BackColor
        Label8.BackColor = _Colori_16.BackColor
        Dim Colore As Object, R As Long, GC As Long, V As Long
        R = 0 : GC = 0 : V = 0
        Colore = ColorTranslator.ToOle(_Colori_16.BackColor)
        If (Colore And &HFF000000) <> 0 Then Colore = GetSysColor(Colore And &HFFFFFF)
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Colore).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_16.BackColor
        ' Setting Enabled to False on a timer that is already off has no effect, so repeated
        ' clicks that reach this step leave Tempo in the same state.
        Tempo.Enabled = False
        ' vbCrLf puts the "RGB" line on its own line below the question.
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_7_Click, reading _Colori_17.BackColor.
    ''' </summary>
    Private Sub _Colori_17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_17.Click
        Label4.BackColor = _Colori_17.BackColor
        Label6.BackColor = _Colori_17.BackColor
        Label8.BackColor = _Colori_17.BackColor
        Dim Colore As Object, R As Long, GC As Long, V As Long
        R = 0 : GC = 0 : V = 0
        Colore = ColorTranslator.ToOle(_Colori_17.BackColor)
        If (Colore And &HFF000000) <> 0 Then Colore = GetSysColor(Colore And &HFFFFFF)
        ' The "#" is added after padding, so the label text is always seven characters long.
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Colore).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_17.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_7_Click, reading _Colori_18.BackColor.
    ''' </summary>
    Private Sub _Colori_18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_18.Click
        Label4.BackColor = _Colori_18.BackColor
        Label6.BackColor = _Colori_18.BackColor
        Label8.BackColor = _Colori_18.BackColor
        Dim Colore As Object, R As Long, GC As Long, V As Long
        R = 0 : GC = 0 : V = 0
        ' A named colour that is not a system colour, such as Color.Red, converts like any plain
        ' colour, because ToOle sets the high byte only for system colours.
        Colore = ColorTranslator.ToOle(_Colori_18.BackColor)
        If (Colore And &HFF000000) <> 0 Then Colore = GetSysColor(Colore And &HFFFFFF)
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Colore).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_18.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_7_Click, reading _Colori_19.BackColor.
    ''' </summary>
    Private Sub _Colori_19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_19.Click
        Label4.BackColor = _Colori_19.BackColor
        Label6.BackColor = _Colori_19.BackColor
        Label8.BackColor = _Colori_19.BackColor
        Dim Colore As Object, R As Long, GC As Long, V As Long
        R = 0 : GC = 0 : V = 0
        Colore = ColorTranslator.ToOle(_Colori_19.BackColor)
        If (Colore And &HFF000000) <> 0 Then Colore = GetSysColor(Colore And &HFFFFFF)
        ' White, Color.FromArgb(255, 255, 255), gives ToOle &HFFFFFF, whose high byte is zero, so
        ' it is not taken for a system colour and the label shows "#FFFFFF".
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Colore).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_19.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_7_Click, reading _Colori_20.BackColor.
    ''' </summary>
    Private Sub _Colori_20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_20.Click
        Label4.BackColor = _Colori_20.BackColor
        Label6.BackColor = _Colori_20.BackColor
        Label8.BackColor = _Colori_20.BackColor
        Dim Colore As Object, R As Long, GC As Long, V As Long
        R = 0 : GC = 0 : V = 0
        ' Colore is a local recomputed on each click, so no value carries over from an earlier
        ' swatch.
        Colore = ColorTranslator.ToOle(_Colori_20.BackColor)
        If (Colore And &HFF000000) <> 0 Then Colore = GetSysColor(Colore And &HFFFFFF)
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Colore).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_20.BackColor
        ' Tempo is disabled after the previews change, so if the user answers No the timer resumes
        ' with the new colours already in place.
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_7_Click, reading _Colori_21.BackColor.
    ''' </summary>
    Private Sub _Colori_21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_21.Click
        Label4.BackColor = _Colori_21.BackColor
        Label6.BackColor = _Colori_21.BackColor
        Label8.BackColor = _Colori_21.BackColor
        Dim Colore As Object, R As Long, GC As Long, V As Long
        R = 0 : GC = 0 : V = 0
        Colore = ColorTranslator.ToOle(_Colori_21.BackColor)
        If (Colore And &HFF000000) <> 0 Then Colore = GetSysColor(Colore And &HFFFFFF)
        ' Green, Color.FromArgb(0, 128, 0), gives ToOle &H8000; the mask leaves &H8000,
        ' Right("000008000", 6) is "008000", and the middle byte stays in place through both
        ' conversions.
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Colore).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_21.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_7_Click, reading _Colori_22.BackColor.
    ''' </summary>
    Private Sub _Colori_22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_22.Click
        Label4.BackColor = _Colori_22.BackColor
        Label6.BackColor = _Colori_22.BackColor
        Label8.BackColor = _Colori_22.BackColor
        Dim Colore As Object, R As Long, GC As Long, V As Long
        R = 0 : GC = 0 : V = 0
        Colore = ColorTranslator.ToOle(_Colori_22.BackColor)
        If (Colore And &HFF000000) <> 0 Then Colore = GetSysColor(Colore And &HFFFFFF)
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Colore).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_22.BackColor
        Tempo.Enabled = False
        ' MsgBox blocks this handler until a button is pressed, so the branch below runs only once
        ' the answer is known.
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_7_Click, reading _Colori_23.BackColor.
    ''' </summary>
    Private Sub _Colori_23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_23.Click
        Label4.BackColor = _Colori_23.BackColor
        Label6.BackColor = _Colori_23.BackColor
        Label8.BackColor = _Colori_23.BackColor
        Dim Colore As Object, R As Long, GC As Long, V As Long
        R = 0 : GC = 0 : V = 0
        Colore = ColorTranslator.ToOle(_Colori_23.BackColor)
        If (Colore And &HFF000000) <> 0 Then Colore = GetSysColor(Colore And &HFFFFFF)
        ' Label3 shows the resolved RGB while the labels and the form keep the swatch's Color, so
        ' for a system colour the two can differ after the Windows colour scheme changes.
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Colore).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_23.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_7_Click, reading _Colori_24.BackColor.
    ''' </summary>
    Private Sub _Colori_24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_24.Click
        Label4.BackColor = _Colori_24.BackColor
        Label6.BackColor = _Colori_24.BackColor
        Label8.BackColor = _Colori_24.BackColor
        Dim Colore As Object, R As Long, GC As Long, V As Long
        R = 0 : GC = 0 : V = 0
        ' Each handler converts its own swatch's BackColor at click time, so a swatch colour
        ' changed at run time is read fresh on the next click.
        Colore = ColorTranslator.ToOle(_Colori_24.BackColor)
        If (Colore And &HFF000000) <> 0 Then Colore = GetSysColor(Colore And &HFFFFFF)
        ' Hex of a value from 0 to &HFFFFFF returns one to six digits, and the five-zero prefix
        ' guarantees at least six characters, so Right never runs short.
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Colore).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_24.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_7_Click, reading _Colori_25.BackColor.
    ''' </summary>
    Private Sub _Colori_25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_25.Click
        Label4.BackColor = _Colori_25.BackColor
        Label6.BackColor = _Colori_25.BackColor
        Label8.BackColor = _Colori_25.BackColor
        Dim Colore As Object, R As Long, GC As Long, V As Long
        R = 0 : GC = 0 : V = 0
        Colore = ColorTranslator.ToOle(_Colori_25.BackColor)
        ' For an ordinary colour this line leaves Colore unchanged, so FromOle below simply
        ' reverses the earlier ToOle.
        If (Colore And &HFF000000) <> 0 Then Colore = GetSysColor(Colore And &HFFFFFF)
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Colore).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_25.BackColor
        Tempo.Enabled = False
        ' The question and the title "Colore selezionato" are the same in every swatch handler;
        ' only the previews and Label3 differ between them.
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub
End Class
