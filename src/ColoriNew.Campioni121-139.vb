Partial Class ColoriNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The 19 swatch handlers run the same steps and differ only in which button they read. A
    ''' change to one must be copied to all of them.
    ''' </summary>
    Private Sub _Colori_121_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_121.Click
        ' The labels and the form take the swatch color before the prompt, so the user sees it
        ' while deciding. Answering No does not restore the earlier colors.
        Label4.BackColor = _Colori_121.BackColor
        ' Label6 and Label8 take exactly the same Color as Label4, system colours included, so all
        ' three previews always match after a swatch click.
        Label6.BackColor = _Colori_121.BackColor
        Label8.BackColor = _Colori_121.BackColor
        '***90 Hex
        Dim R As Long
        ' V first holds the boxed Integer from ToOle and may then be overwritten by GetSysColor's
        ' result; as an Object it makes the And below late-bound, which requires Option Strict
        ' Off.
        Dim V As Object
        Dim L As Long
        Dim VB As Long
        VB = 0
        L = 0
        R = 0
        ' ToOle packs red into the lowest byte. For example, RGB(255,128,0) becomes &H0080FF. A
        ' known system color comes back with the high byte set and an index in the low bits.
        V = ColorTranslator.ToOle(_Colori_121.BackColor)
        ' With the high byte set, the low bits are an index rather than an RGB value. GetSysColor
        ' swaps in the current value for that index, so the code shown is never the raw index.
        If (V And &HFF000000) <> 0 Then V = GetSysColor(V And &HFFFFFF)
        ' Hex$ is the String-returning spelling of Hex, so this line builds the code exactly as
        ' the 102-120 handlers do. For RGB(255, 255, 0) the masked ARGB value is &HFFFF00 and
        ' Label3 shows "#FFFF00".
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex$(ColorTranslator.FromOle(V).ToArgb() And &HFFFFFF), 6)
        ' The form gets the swatch's Color itself, not the number in V, so for a system colour the
        ' background keeps the system Color while Label3 shows the value resolved on this click.
        Me.BackColor = _Colori_121.BackColor
        ' A modal MsgBox still pumps messages, so Tempo would keep ticking behind the prompt
        ' unless it is stopped first.
        Tempo.Enabled = False
        ' Chr(13) & Chr(10) breaks the line before the RGB text. Label5 is not written in this
        ' handler, so the prompt shows whatever it already holds.
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            ' The swatch is passed on as sender, not Button2. Any code in Button2_Click that looks
            ' at sender sees the swatch.
            Button2_Click(sender, e)
        Else
            ' Only the No branch restarts the timer. After Yes, the timer stays off unless
            ' Button2_Click turns it on.
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_121_Click, for the _Colori_122 swatch.
    ''' </summary>
    Private Sub _Colori_122_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_122.Click
        ' The swatch is read by field name rather than through sender, so this handler always
        ' previews _Colori_122 whichever control raised the event.
        Label4.BackColor = _Colori_122.BackColor
        Label6.BackColor = _Colori_122.BackColor
        Label8.BackColor = _Colori_122.BackColor
        '***90 Hex
        Dim R As Long
        Dim V As Object
        Dim L As Long
        Dim VB As Long
        VB = 0
        L = 0
        R = 0
        ' For RGB(255, 255, 0), ToOle returns &H00FFFF: red and green fill the two low bytes, and
        ' blue, which is zero, sits above them.
        V = ColorTranslator.ToOle(_Colori_122.BackColor)
        ' This is a single-line If, so only the V assignment is conditional; a statement added on
        ' the following line would run for every colour.
        If (V And &HFF000000) <> 0 Then V = GetSysColor(V And &HFFFFFF)
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex$(ColorTranslator.FromOle(V).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_122.BackColor
        Tempo.Enabled = False
        ' vbInformation + vbYesNo adds two separate flags, 64 and 4, giving 68, the same style
        ' value as MsgBoxStyle.Information + MsgBoxStyle.YesNo.
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_121_Click, for the _Colori_123 swatch.
    ''' </summary>
    Private Sub _Colori_123_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_123.Click
        Label4.BackColor = _Colori_123.BackColor
        Label6.BackColor = _Colori_123.BackColor
        Label8.BackColor = _Colori_123.BackColor
        '***90 Hex
        Dim R As Long
        Dim V As Object
        Dim L As Long
        Dim VB As Long
        VB = 0
        L = 0
        R = 0
        ' Cyan, RGB(0, 255, 255), gives &HFFFF00 here; the top byte is zero, so there is no
        ' GetSysColor call.
        V = ColorTranslator.ToOle(_Colori_123.BackColor)
        If (V And &HFF000000) <> 0 Then V = GetSysColor(V And &HFFFFFF)
        ' Continuing cyan: the masked ARGB value is &H00FFFF, Hex$ writes "FFFF", and Right keeps
        ' the last six of "00000FFFF", so Label3 shows "#00FFFF".
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex$(ColorTranslator.FromOle(V).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_123.BackColor
        Tempo.Enabled = False
        ' Chr(13) & Chr(10) is the same two-character pair as vbCrLf, so this prompt reads the
        ' same as the one in the 102-120 handlers.
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_121_Click, for the _Colori_124 swatch.
    ''' </summary>
    Private Sub _Colori_124_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_124.Click
        Label4.BackColor = _Colori_124.BackColor
        Label6.BackColor = _Colori_124.BackColor
        Label8.BackColor = _Colori_124.BackColor
        '***90 Hex
        Dim R As Long
        Dim V As Object
        Dim L As Long
        Dim VB As Long
        VB = 0
        L = 0
        R = 0
        V = ColorTranslator.ToOle(_Colori_124.BackColor)
        ' V is overwritten only inside this single-line If; for any colour without the flag it
        ' keeps the ToOle value.
        If (V And &HFF000000) <> 0 Then V = GetSysColor(V And &HFFFFFF)
        ' Hex$ writes uppercase letters, so the code never contains lowercase digits "a" to "f".
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex$(ColorTranslator.FromOle(V).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_124.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            ' Called without Call but otherwise the same as the Call form in the 102-120 handlers:
            ' Button2_Click finishes before this handler returns.
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_121_Click, for the _Colori_125 swatch.
    ''' </summary>
    Private Sub _Colori_125_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_125.Click
        Label4.BackColor = _Colori_125.BackColor
        Label6.BackColor = _Colori_125.BackColor
        Label8.BackColor = _Colori_125.BackColor
        '***90 Hex
        Dim R As Long
        Dim V As Object
        Dim L As Long
        Dim VB As Long
        VB = 0
        L = 0
        R = 0
        ' Colours with different red and blue bytes show the byte reversal: RGB(64, 0, 128) gives
        ' &H800040 here.
        V = ColorTranslator.ToOle(_Colori_125.BackColor)
        If (V And &HFF000000) <> 0 Then V = GetSysColor(V And &HFFFFFF)
        ' Continuing RGB(64, 0, 128): the masked ARGB value is &H400080, so Label3 shows
        ' "#400080", red first.
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex$(ColorTranslator.FromOle(V).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_125.BackColor
        ' Enabled is set to False whatever it was before, and a No sets it to True, so a Tempo
        ' that was stopped before the click is running after a No.
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_121_Click, for the _Colori_126 swatch.
    ''' </summary>
    Private Sub _Colori_126_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_126.Click
        Label4.BackColor = _Colori_126.BackColor
        Label6.BackColor = _Colori_126.BackColor
        Label8.BackColor = _Colori_126.BackColor
        '***90 Hex
        Dim R As Long
        Dim V As Object
        Dim L As Long
        Dim VB As Long
        VB = 0
        L = 0
        R = 0
        V = ColorTranslator.ToOle(_Colori_126.BackColor)
        If (V And &HFF000000) <> 0 Then V = GetSysColor(V And &HFFFFFF)
        ' Very dark blue shows the padding: RGB(0, 0, 16) masks to &H10, Hex$ gives "10", and
        ' Right("0000010", 6) yields "#000010".
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex$(ColorTranslator.FromOle(V).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_126.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        ' Any result other than vbYes goes to the Else branch.
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_121_Click, for the _Colori_127 swatch.
    ''' </summary>
    Private Sub _Colori_127_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_127.Click
        ' Only BackColor is copied to the labels; their Text and ForeColor are left as they were.
        Label4.BackColor = _Colori_127.BackColor
        Label6.BackColor = _Colori_127.BackColor
        Label8.BackColor = _Colori_127.BackColor
        '***90 Hex
        Dim R As Long
        Dim V As Object
        Dim L As Long
        Dim VB As Long
        VB = 0
        L = 0
        R = 0
        ' The test reads only V's top byte; any value from 0 to &HFFFFFF, which covers every plain
        ' RGB colour, gives 0 here.
        V = ColorTranslator.ToOle(_Colori_127.BackColor)
        If (V And &HFF000000) <> 0 Then V = GetSysColor(V And &HFFFFFF)
        ' The mask drops the &HFF alpha that ToArgb reports for the opaque colour FromOle builds,
        ' so Hex$ works on a value from 0 to &HFFFFFF rather than a negative Integer.
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex$(ColorTranslator.FromOle(V).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_127.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_121_Click, for the _Colori_128 swatch.
    ''' </summary>
    Private Sub _Colori_128_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_128.Click
        Label4.BackColor = _Colori_128.BackColor
        Label6.BackColor = _Colori_128.BackColor
        Label8.BackColor = _Colori_128.BackColor
        '***90 Hex
        Dim R As Long
        Dim V As Object
        Dim L As Long
        Dim VB As Long
        VB = 0
        L = 0
        R = 0
        ' Alpha plays no part: ToOle keeps only red, green and blue, so swatches differing only in
        ' alpha give the same code.
        V = ColorTranslator.ToOle(_Colori_128.BackColor)
        If (V And &HFF000000) <> 0 Then V = GetSysColor(V And &HFFFFFF)
        ' RGB(10, 20, 30) masks to &H0A141E; Hex$ drops the leading zero and writes "A141E", and
        ' Right("00000A141E", 6) restores it as "#0A141E".
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex$(ColorTranslator.FromOle(V).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_128.BackColor
        Tempo.Enabled = False
        ' Apart from spelling, the prompt and this test match the 102-120 handlers, so both sets
        ' behave the same for the same swatch colour.
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_121_Click, for the _Colori_129 swatch.
    ''' </summary>
    Private Sub _Colori_129_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_129.Click
        Label4.BackColor = _Colori_129.BackColor
        Label6.BackColor = _Colori_129.BackColor
        Label8.BackColor = _Colori_129.BackColor
        '***90 Hex
        Dim R As Long
        Dim V As Object
        Dim L As Long
        Dim VB As Long
        VB = 0
        L = 0
        R = 0
        V = ColorTranslator.ToOle(_Colori_129.BackColor)
        If (V And &HFF000000) <> 0 Then V = GetSysColor(V And &HFFFFFF)
        ' The masked value lies between 0 and &HFFFFFF, so Hex$ returns one to six digits, and
        ' "00000" in front always leaves at least six characters for Right to take.
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex$(ColorTranslator.FromOle(V).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_129.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            ' Before this call the handler has already written Label3.Text and the BackColor of
            ' Label4, Label6, Label8 and the form, set Tempo.Enabled to False and stored the
            ' answer in I.
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_121_Click, for the _Colori_130 swatch.
    ''' </summary>
    Private Sub _Colori_130_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_130.Click
        Label4.BackColor = _Colori_130.BackColor
        Label6.BackColor = _Colori_130.BackColor
        Label8.BackColor = _Colori_130.BackColor
        '***90 Hex
        Dim R As Long
        Dim V As Object
        Dim L As Long
        Dim VB As Long
        VB = 0
        L = 0
        R = 0
        V = ColorTranslator.ToOle(_Colori_130.BackColor)
        ' Only the low 24 bits of V reach GetSysColor; the flag byte is not part of the argument.
        If (V And &HFF000000) <> 0 Then V = GetSysColor(V And &HFFFFFF)
        ' Label3.Text is replaced whole on each click, so it never accumulates codes from earlier
        ' swatches.
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex$(ColorTranslator.FromOle(V).ToArgb() And &HFFFFFF), 6)
        ' Me.BackColor is the same form property the 102-120 handlers set as plain BackColor.
        Me.BackColor = _Colori_130.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_121_Click, for the _Colori_131 swatch.
    ''' </summary>
    Private Sub _Colori_131_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_131.Click
        Label4.BackColor = _Colori_131.BackColor
        Label6.BackColor = _Colori_131.BackColor
        Label8.BackColor = _Colori_131.BackColor
        '***90 Hex
        Dim R As Long
        Dim V As Object
        Dim L As Long
        Dim VB As Long
        VB = 0
        L = 0
        R = 0
        ' Dark red, RGB(128, 0, 0), gives &H80 here, only the lowest byte set.
        V = ColorTranslator.ToOle(_Colori_131.BackColor)
        If (V And &HFF000000) <> 0 Then V = GetSysColor(V And &HFFFFFF)
        ' Continuing dark red: the masked ARGB value is &H800000, so Label3 shows "#800000" with
        ' no padding left.
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex$(ColorTranslator.FromOle(V).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_131.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_121_Click, for the _Colori_132 swatch.
    ''' </summary>
    Private Sub _Colori_132_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_132.Click
        ' A new handler copied from this one needs the swatch name changed in the Handles clause
        ' and in all five uses in the body.
        Label4.BackColor = _Colori_132.BackColor
        Label6.BackColor = _Colori_132.BackColor
        Label8.BackColor = _Colori_132.BackColor
        '***90 Hex
        Dim R As Long
        Dim V As Object
        Dim L As Long
        Dim VB As Long
        VB = 0
        L = 0
        R = 0
        V = ColorTranslator.ToOle(_Colori_132.BackColor)
        If (V And &HFF000000) <> 0 Then V = GetSysColor(V And &HFFFFFF)
        ' RGB(0, 1, 0) masks to &H100; Hex$ gives "100", and Label3 shows "#000100".
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex$(ColorTranslator.FromOle(V).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_132.BackColor
        Tempo.Enabled = False
        ' The prompt and title strings are repeated word for word in every swatch handler, so a
        ' wording change must be made in each.
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_121_Click, for the _Colori_133 swatch.
    ''' </summary>
    Private Sub _Colori_133_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_133.Click
        Label4.BackColor = _Colori_133.BackColor
        Label6.BackColor = _Colori_133.BackColor
        Label8.BackColor = _Colori_133.BackColor
        '***90 Hex
        Dim R As Long
        Dim V As Object
        Dim L As Long
        Dim VB As Long
        VB = 0
        L = 0
        R = 0
        ' For RGB(18, 52, 86), ToOle gives &H563412, blue in the top byte.
        V = ColorTranslator.ToOle(_Colori_133.BackColor)
        If (V And &HFF000000) <> 0 Then V = GetSysColor(V And &HFFFFFF)
        ' Continuing RGB(18, 52, 86): the masked ARGB value is &H123456, and Label3 shows
        ' "#123456".
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex$(ColorTranslator.FromOle(V).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_133.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_121_Click, for the _Colori_134 swatch.
    ''' </summary>
    Private Sub _Colori_134_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_134.Click
        Label4.BackColor = _Colori_134.BackColor
        Label6.BackColor = _Colori_134.BackColor
        Label8.BackColor = _Colori_134.BackColor
        '***90 Hex
        Dim R As Long
        Dim V As Object
        Dim L As Long
        Dim VB As Long
        VB = 0
        L = 0
        R = 0
        ' White gives &HFFFFFF here, whose top byte is zero, so it is handled as a plain colour.
        V = ColorTranslator.ToOle(_Colori_134.BackColor)
        If (V And &HFF000000) <> 0 Then V = GetSysColor(V And &HFFFFFF)
        ' For white the masked value already has six digits, Right drops all five padding zeros,
        ' and Label3 shows "#FFFFFF".
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex$(ColorTranslator.FromOle(V).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_134.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_121_Click, for the _Colori_135 swatch.
    ''' </summary>
    Private Sub _Colori_135_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_135.Click
        Label4.BackColor = _Colori_135.BackColor
        Label6.BackColor = _Colori_135.BackColor
        Label8.BackColor = _Colori_135.BackColor
        '***90 Hex
        Dim R As Long
        Dim V As Object
        Dim L As Long
        Dim VB As Long
        VB = 0
        L = 0
        R = 0
        ' Pure blue, RGB(0, 0, 255), gives &HFF0000 here, with the set byte at the top of the 24
        ' bits.
        V = ColorTranslator.ToOle(_Colori_135.BackColor)
        If (V And &HFF000000) <> 0 Then V = GetSysColor(V And &HFFFFFF)
        ' Continuing pure blue: the masked ARGB value is &HFF, Hex$ writes "FF", and Label3 shows
        ' "#0000FF".
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex$(ColorTranslator.FromOle(V).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_135.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            ' e is the swatch click's own EventArgs and is passed on unchanged.
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_121_Click, for the _Colori_136 swatch.
    ''' </summary>
    Private Sub _Colori_136_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_136.Click
        Label4.BackColor = _Colori_136.BackColor
        Label6.BackColor = _Colori_136.BackColor
        Label8.BackColor = _Colori_136.BackColor
        '***90 Hex
        Dim R As Long
        Dim V As Object
        Dim L As Long
        Dim VB As Long
        VB = 0
        L = 0
        R = 0
        ' Pure red, RGB(255, 0, 0), gives &HFF, only the lowest byte set.
        V = ColorTranslator.ToOle(_Colori_136.BackColor)
        If (V And &HFF000000) <> 0 Then V = GetSysColor(V And &HFFFFFF)
        ' Continuing pure red: the masked ARGB value is &HFF0000, six digits, so Label3 shows
        ' "#FF0000" with no padding kept.
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex$(ColorTranslator.FromOle(V).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_136.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_121_Click, for the _Colori_137 swatch.
    ''' </summary>
    Private Sub _Colori_137_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_137.Click
        Label4.BackColor = _Colori_137.BackColor
        Label6.BackColor = _Colori_137.BackColor
        Label8.BackColor = _Colori_137.BackColor
        '***90 Hex
        Dim R As Long
        Dim V As Object
        Dim L As Long
        Dim VB As Long
        VB = 0
        L = 0
        R = 0
        ' Magenta, RGB(255, 0, 255), gives &HFF00FF here, identical to its displayed code because
        ' red and blue are equal.
        V = ColorTranslator.ToOle(_Colori_137.BackColor)
        If (V And &HFF000000) <> 0 Then V = GetSysColor(V And &HFFFFFF)
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex$(ColorTranslator.FromOle(V).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_137.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            ' A No here restarts Tempo but leaves Label3, the previews and the form background
            ' showing this swatch.
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_121_Click, for the _Colori_138 swatch.
    ''' </summary>
    Private Sub _Colori_138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_138.Click
        Label4.BackColor = _Colori_138.BackColor
        Label6.BackColor = _Colori_138.BackColor
        Label8.BackColor = _Colori_138.BackColor
        '***90 Hex
        Dim R As Long
        Dim V As Object
        Dim L As Long
        Dim VB As Long
        VB = 0
        L = 0
        R = 0
        ' Teal, RGB(0, 128, 128), gives &H808000 here; its top byte is zero.
        V = ColorTranslator.ToOle(_Colori_138.BackColor)
        If (V And &HFF000000) <> 0 Then V = GetSysColor(V And &HFFFFFF)
        ' Continuing teal: the masked ARGB value is &H008080, Hex$ writes "8080", and
        ' Right("000008080", 6) gives "#008080".
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex$(ColorTranslator.FromOle(V).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_138.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_121_Click, for the _Colori_139 swatch.
    ''' </summary>
    Private Sub _Colori_139_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_139.Click
        Label4.BackColor = _Colori_139.BackColor
        Label6.BackColor = _Colori_139.BackColor
        Label8.BackColor = _Colori_139.BackColor
        '***90 Hex
        Dim R As Long
        Dim V As Object
        Dim L As Long
        Dim VB As Long
        VB = 0
        L = 0
        R = 0
        V = ColorTranslator.ToOle(_Colori_139.BackColor)
        ' This test is repeated in all the swatch handlers; a change to how flagged colours are
        ' resolved must be copied into each.
        If (V And &HFF000000) <> 0 Then V = GetSysColor(V And &HFFFFFF)
        ' Black masks to 0, Hex$(0) is "0", the padded string is "000000", and Label3 shows
        ' "#000000".
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex$(ColorTranslator.FromOle(V).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_139.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

End Class
