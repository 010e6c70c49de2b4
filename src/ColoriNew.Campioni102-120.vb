Partial Friend Class ColoriNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Previews the swatch colour, shows its code, and asks for confirmation. Yes hands over to
    ''' Button2_Click; No resumes the timer.
    ''' </summary>
    Private Sub _Colori_102_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_102.Click
        ' The three preview labels and the form background take the colour before the prompt
        ' opens, so the choice is visible while the user decides.
        Label4.BackColor = _Colori_102.BackColor
        ' Label6 and Label8 receive the very same Color as Label4, so the three previews can never
        ' disagree after a swatch click; another preview label would need its own line in every
        ' swatch handler.
        Label6.BackColor = _Colori_102.BackColor
        Label8.BackColor = _Colori_102.BackColor

        ' Declared as Object, so the And and Hex below are resolved at run time on the Integer
        ' that ToOle returns.
        Dim lClrValue As Object
        Dim iR As Long, iG As Long, iB As Long

        iR = 0
        iG = 0
        iB = 0

        ' An OLE colour keeps red in the lowest byte. For example, RGB(255, 128, 0) becomes
        ' &H0080FF, so the hex digits read blue, green, red from left to right.
        lClrValue = Drawing.ColorTranslator.ToOle(_Colori_102.BackColor)
        ' ToOle returns a system colour as &H80000000 plus the system-colour index, so any bit set
        ' in the top byte marks it as one. Plain RGB colours keep that byte zero and skip this
        ' branch.
        If (lClrValue And &HFF000000) <> 0 Then
            ' Only the index in the low 24 bits is passed on, so the code shown is the colour that
            ' index resolves to, not the flagged value.
            lClrValue = GetSysColor(lClrValue And &HFFFFFF)
        End If

        ' FromOle and ToArgb put the digits red first, and the padding keeps the code six digits.
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(lClrValue).ToArgb() And &HFFFFFF), 6)

        ' The form background keeps the swatch colour even when the user answers No; nothing here
        ' restores it.
        BackColor = _Colori_102.BackColor
        ' The timer is stopped before the modal MsgBox opens, because a Windows Forms timer keeps
        ' ticking while a modal box runs its message loop.
        Tempo.Enabled = False
        ' Label5.Text goes into the prompt as it stands; this handler does not update it.
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        ' On Yes this handler leaves Tempo stopped; only a No turns it back on.
        If I = vbYes Then
            ' The swatch's own sender and e are forwarded, so Button2_Click receives the swatch
            ' button as its sender, not Button2.
            Call Button2_Click(sender, e)
        Else
            ' This re-enable is the only thing a No undoes: Label3, the three preview labels and
            ' the form background all keep what the handler wrote before the prompt.
            Tempo.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Same steps as _Colori_102_Click, using _Colori_103's colour.
    ''' </summary>
    Private Sub _Colori_103_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_103.Click
        ' The swatch is read through its field name rather than through sender, so this handler
        ' always previews _Colori_103, whichever control raised the event.
        Label4.BackColor = _Colori_103.BackColor
        Label6.BackColor = _Colori_103.BackColor
        Label8.BackColor = _Colori_103.BackColor

        ' As in _Colori_102_Click, the And on an Object is late-bound, which compiles only with
        ' Option Strict Off for this file.
        Dim lClrValue As Object
        Dim iR As Long, iG As Long, iB As Long

        iR = 0
        iG = 0
        iB = 0

        ' For a swatch of RGB(0, 128, 255), ToOle gives &HFF8000, with blue in the top digits and
        ' red in the low byte; the top byte is zero, so the next test is false.
        lClrValue = Drawing.ColorTranslator.ToOle(_Colori_103.BackColor)
        If (lClrValue And &HFF000000) <> 0 Then
            lClrValue = GetSysColor(lClrValue And &HFFFFFF)
        End If

        ' Continuing RGB(0, 128, 255): FromOle rebuilds the colour, ToArgb gives &HFF0080FF, the
        ' mask leaves &H0080FF, Hex writes "80FF", and Right keeps the last six characters of
        ' "0000080FF", so Label3 shows "#0080FF".
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(lClrValue).ToArgb() And &HFFFFFF), 6)

        BackColor = _Colori_103.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        If I = vbYes Then
            ' Button2_Click runs to its end before this handler returns; nothing in this handler
            ' runs after it.
            Call Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Same steps as _Colori_102_Click, using _Colori_104's colour.
    ''' </summary>
    Private Sub _Colori_104_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_104.Click
        ' A new swatch handler copied from this one must rename all five references to the swatch
        ' in the body as well as the one in the Handles clause, or it will preview the wrong
        ' colour.
        Label4.BackColor = _Colori_104.BackColor
        Label6.BackColor = _Colori_104.BackColor
        Label8.BackColor = _Colori_104.BackColor

        Dim lClrValue As Object
        Dim iR As Long, iG As Long, iB As Long

        iR = 0
        iG = 0
        iB = 0

        ' White needs no special case: ToOle gives &HFFFFFF, whose top byte is still zero, so it
        ' is treated as a plain colour rather than a flagged one.
        lClrValue = Drawing.ColorTranslator.ToOle(_Colori_104.BackColor)
        ' &HFF000000 is an Integer literal worth -16777216, so the And keeps just the top eight
        ' bits of the OLE value and compares them with zero.
        If (lClrValue And &HFF000000) <> 0 Then
            lClrValue = GetSysColor(lClrValue And &HFFFFFF)
        End If

        ' For white the masked ARGB value is &HFFFFFF, so Hex already returns six digits, Right
        ' drops all five padding zeros, and the code reads "#FFFFFF".
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(lClrValue).ToArgb() And &HFFFFFF), 6)

        BackColor = _Colori_104.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        If I = vbYes Then
            Call Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Same steps as _Colori_102_Click, using _Colori_105's colour.
    ''' </summary>
    Private Sub _Colori_105_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_105.Click
        ' Setting the previews first means they already show the colour while the prompt is open,
        ' and they keep it whichever answer comes back.
        Label4.BackColor = _Colori_105.BackColor
        Label6.BackColor = _Colori_105.BackColor
        Label8.BackColor = _Colori_105.BackColor

        Dim lClrValue As Object
        Dim iR As Long, iG As Long, iB As Long

        iR = 0
        iG = 0
        iB = 0

        lClrValue = Drawing.ColorTranslator.ToOle(_Colori_105.BackColor)
        If (lClrValue And &HFF000000) <> 0 Then
            ' With a flagged value such as &H80000005, the mask passes 5 to GetSysColor, and its
            ' return value replaces lClrValue before the code is built.
            lClrValue = GetSysColor(lClrValue And &HFFFFFF)
        End If

        ' Dark colours show why the padding exists: RGB(0, 0, 5) masks to 5, Hex gives "5",
        ' "00000" & "5" is "000005", and Label3 shows "#000005".
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(lClrValue).ToArgb() And &HFFFFFF), 6)

        BackColor = _Colori_105.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        If I = vbYes Then
            Call Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Same steps as _Colori_102_Click, using _Colori_106's colour.
    ''' </summary>
    Private Sub _Colori_106_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_106.Click
        ' Only BackColor changes on the three labels; their Text and ForeColor are left as they
        ' were.
        Label4.BackColor = _Colori_106.BackColor
        Label6.BackColor = _Colori_106.BackColor
        Label8.BackColor = _Colori_106.BackColor

        Dim lClrValue As Object
        Dim iR As Long, iG As Long, iB As Long

        iR = 0
        iG = 0
        iB = 0

        lClrValue = Drawing.ColorTranslator.ToOle(_Colori_106.BackColor)
        If (lClrValue And &HFF000000) <> 0 Then
            lClrValue = GetSysColor(lClrValue And &HFFFFFF)
        End If

        ' Black is the lower edge: it masks to 0, Hex(0) is "0", the padded string is "000000",
        ' and the code reads "#000000".
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(lClrValue).ToArgb() And &HFFFFFF), 6)

        ' The form takes the swatch's Color itself, not the number in lClrValue, so for a system
        ' colour the form keeps the system Color while Label3 holds the value resolved on this
        ' click.
        BackColor = _Colori_106.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        If I = vbYes Then
            ' Button2_Click is reached only on a Yes answer; a No never calls it.
            Call Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Same steps as _Colori_102_Click, using _Colori_107's colour.
    ''' </summary>
    Private Sub _Colori_107_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_107.Click
        Label4.BackColor = _Colori_107.BackColor
        Label6.BackColor = _Colori_107.BackColor
        Label8.BackColor = _Colori_107.BackColor

        Dim lClrValue As Object
        Dim iR As Long, iG As Long, iB As Long

        iR = 0
        iG = 0
        iB = 0

        ' A named colour that is not a system colour, such as Color.Red, comes back with a zero
        ' top byte and skips the GetSysColor branch.
        lClrValue = Drawing.ColorTranslator.ToOle(_Colori_107.BackColor)
        If (lClrValue And &HFF000000) <> 0 Then
            lClrValue = GetSysColor(lClrValue And &HFFFFFF)
        End If

        ' The mask clears the &HFF alpha that ToArgb reports for the opaque colour FromOle builds,
        ' so Hex works on a value from 0 to &HFFFFFF instead of a negative Integer.
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(lClrValue).ToArgb() And &HFFFFFF), 6)

        BackColor = _Colori_107.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        If I = vbYes Then
            Call Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Same steps as _Colori_102_Click, using _Colori_108's colour.
    ''' </summary>
    Private Sub _Colori_108_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_108.Click
        Label4.BackColor = _Colori_108.BackColor
        Label6.BackColor = _Colori_108.BackColor
        Label8.BackColor = _Colori_108.BackColor

        Dim lClrValue As Object
        Dim iR As Long, iG As Long, iB As Long

        iR = 0
        iG = 0
        iB = 0

        ' For RGB(200, 100, 50), ToOle gives &H3264C8, the bytes in the order blue, green, red.
        lClrValue = Drawing.ColorTranslator.ToOle(_Colori_108.BackColor)
        If (lClrValue And &HFF000000) <> 0 Then
            lClrValue = GetSysColor(lClrValue And &HFFFFFF)
        End If

        ' Continuing RGB(200, 100, 50): the masked ARGB value is &HC86432, six digits already, so
        ' Label3 shows "#C86432" with red first, the reverse of the OLE digits.
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(lClrValue).ToArgb() And &HFFFFFF), 6)

        BackColor = _Colori_108.BackColor
        ' Enabled is forced to False whatever it was, and a No forces it to True, so a Tempo that
        ' was stopped before the click is running after a No.
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        If I = vbYes Then
            Call Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Same steps as _Colori_102_Click, using _Colori_109's colour.
    ''' </summary>
    Private Sub _Colori_109_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_109.Click
        Label4.BackColor = _Colori_109.BackColor
        Label6.BackColor = _Colori_109.BackColor
        Label8.BackColor = _Colori_109.BackColor

        Dim lClrValue As Object
        Dim iR As Long, iG As Long, iB As Long

        iR = 0
        iG = 0
        iB = 0

        lClrValue = Drawing.ColorTranslator.ToOle(_Colori_109.BackColor)
        ' The test runs once; after GetSysColor replaces lClrValue, the new value is not checked
        ' for the flag again.
        If (lClrValue And &HFF000000) <> 0 Then
            lClrValue = GetSysColor(lClrValue And &HFFFFFF)
        End If

        ' For RGB(16, 32, 48): ToOle gives &H302010, FromOle restores the colour, the masked ARGB
        ' value is &H102030, and Label3 shows "#102030".
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(lClrValue).ToArgb() And &HFFFFFF), 6)

        BackColor = _Colori_109.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        ' Any result other than vbYes goes to the Else branch and restarts Tempo.
        If I = vbYes Then
            Call Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Same steps as _Colori_102_Click, using _Colori_110's colour.
    ''' </summary>
    Private Sub _Colori_110_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_110.Click
        Label4.BackColor = _Colori_110.BackColor
        Label6.BackColor = _Colori_110.BackColor
        Label8.BackColor = _Colori_110.BackColor

        Dim lClrValue As Object
        Dim iR As Long, iG As Long, iB As Long

        iR = 0
        iG = 0
        iB = 0

        ' Alpha plays no part: ToOle keeps only red, green and blue, and FromOle below rebuilds an
        ' opaque colour, so swatches that differ only in alpha produce the same code.
        lClrValue = Drawing.ColorTranslator.ToOle(_Colori_110.BackColor)
        If (lClrValue And &HFF000000) <> 0 Then
            lClrValue = GetSysColor(lClrValue And &HFFFFFF)
        End If

        ' Pure green, RGB(0, 255, 0), masks to &H00FF00; Hex gives "FF00", the padded string is
        ' "00000FF00", and Right leaves "00FF00".
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(lClrValue).ToArgb() And &HFFFFFF), 6)

        BackColor = _Colori_110.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        If I = vbYes Then
            ' e is the swatch click's own EventArgs, handed on unchanged to Button2_Click.
            Call Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Same steps as _Colori_102_Click, using _Colori_111's colour.
    ''' </summary>
    Private Sub _Colori_111_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_111.Click
        Label4.BackColor = _Colori_111.BackColor
        Label6.BackColor = _Colori_111.BackColor
        Label8.BackColor = _Colori_111.BackColor

        Dim lClrValue As Object
        Dim iR As Long, iG As Long, iB As Long

        iR = 0
        iG = 0
        iB = 0

        lClrValue = Drawing.ColorTranslator.ToOle(_Colori_111.BackColor)
        If (lClrValue And &HFF000000) <> 0 Then
            ' Only the low 24 bits reach GetSysColor, so the &H80 flag byte never forms part of
            ' the argument.
            lClrValue = GetSysColor(lClrValue And &HFFFFFF)
        End If

        ' Pure blue, RGB(0, 0, 255), has OLE value &HFF0000 but masked ARGB value &HFF, so Hex
        ' gives "FF" and Label3 shows "#0000FF"; the OLE digits and the displayed code run in
        ' opposite byte order.
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(lClrValue).ToArgb() And &HFFFFFF), 6)

        BackColor = _Colori_111.BackColor
        Tempo.Enabled = False
        ' MsgBoxStyle.Information + MsgBoxStyle.YesNo adds two separate flags, 64 and 4, giving
        ' 68: an information icon with Yes and No buttons.
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        If I = vbYes Then
            Call Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Same steps as _Colori_102_Click, using _Colori_112's colour.
    ''' </summary>
    Private Sub _Colori_112_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_112.Click
        Label4.BackColor = _Colori_112.BackColor
        Label6.BackColor = _Colori_112.BackColor
        Label8.BackColor = _Colori_112.BackColor

        Dim lClrValue As Object
        Dim iR As Long, iG As Long, iB As Long

        iR = 0
        iG = 0
        iB = 0

        ' Pure red, RGB(255, 0, 0), comes out here as &HFF, only the lowest byte set.
        lClrValue = Drawing.ColorTranslator.ToOle(_Colori_112.BackColor)
        If (lClrValue And &HFF000000) <> 0 Then
            lClrValue = GetSysColor(lClrValue And &HFFFFFF)
        End If

        ' Continuing pure red: the masked ARGB value is &HFF0000, six digits, so Label3 shows
        ' "#FF0000" and no padding zeros survive.
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(lClrValue).ToArgb() And &HFFFFFF), 6)

        BackColor = _Colori_112.BackColor
        Tempo.Enabled = False
        ' The prompt and title strings are repeated word for word in every swatch handler, so a
        ' wording change must be made in each of them.
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        If I = vbYes Then
            Call Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Same steps as _Colori_102_Click, using _Colori_113's colour.
    ''' </summary>
    Private Sub _Colori_113_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_113.Click
        Label4.BackColor = _Colori_113.BackColor
        Label6.BackColor = _Colori_113.BackColor
        Label8.BackColor = _Colori_113.BackColor

        Dim lClrValue As Object
        Dim iR As Long, iG As Long, iB As Long

        iR = 0
        iG = 0
        iB = 0

        ' For RGB(1, 2, 3), ToOle returns &H030201.
        lClrValue = Drawing.ColorTranslator.ToOle(_Colori_113.BackColor)
        If (lClrValue And &HFF000000) <> 0 Then
            lClrValue = GetSysColor(lClrValue And &HFFFFFF)
        End If

        ' Continuing RGB(1, 2, 3): the masked ARGB value is &H010203, Hex writes "10203" without
        ' the leading zero, and Right("0000010203", 6) restores it as "#010203".
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(lClrValue).ToArgb() And &HFFFFFF), 6)

        BackColor = _Colori_113.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        If I = vbYes Then
            ' Before this call the handler has written Label3.Text, the BackColor of Label4,
            ' Label6, Label8 and the form, set Tempo.Enabled to False and stored the answer in I.
            Call Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Same steps as _Colori_102_Click, using _Colori_114's colour.
    ''' </summary>
    Private Sub _Colori_114_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_114.Click
        ' If _Colori_114's BackColor is a system colour, the labels receive that system Color
        ' itself, not the resolved number shown in Label3.
        Label4.BackColor = _Colori_114.BackColor
        Label6.BackColor = _Colori_114.BackColor
        Label8.BackColor = _Colori_114.BackColor

        Dim lClrValue As Object
        Dim iR As Long, iG As Long, iB As Long

        iR = 0
        iG = 0
        iB = 0

        ' lClrValue receives a boxed Integer here; the And and FromOle below work on it through
        ' late-bound conversion.
        lClrValue = Drawing.ColorTranslator.ToOle(_Colori_114.BackColor)
        If (lClrValue And &HFF000000) <> 0 Then
            lClrValue = GetSysColor(lClrValue And &HFFFFFF)
        End If

        ' Right never runs short: "00000" plus Hex's minimum of one digit already makes six
        ' characters, and the masked value never needs more than six digits.
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(lClrValue).ToArgb() And &HFFFFFF), 6)

        BackColor = _Colori_114.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        If I = vbYes Then
            Call Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Same steps as _Colori_102_Click, using _Colori_115's colour.
    ''' </summary>
    Private Sub _Colori_115_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_115.Click
        Label4.BackColor = _Colori_115.BackColor
        Label6.BackColor = _Colori_115.BackColor
        Label8.BackColor = _Colori_115.BackColor

        Dim lClrValue As Object
        Dim iR As Long, iG As Long, iB As Long

        iR = 0
        iG = 0
        iB = 0

        ' For a grey such as RGB(128, 128, 128) all three bytes match, so the OLE value &H808080
        ' looks the same as the displayed code.
        lClrValue = Drawing.ColorTranslator.ToOle(_Colori_115.BackColor)
        If (lClrValue And &HFF000000) <> 0 Then
            lClrValue = GetSysColor(lClrValue And &HFFFFFF)
        End If

        ' Continuing the grey, Label3 shows "#808080"; only colours whose red and blue bytes
        ' differ reveal the byte reversal between the OLE value and the code.
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(lClrValue).ToArgb() And &HFFFFFF), 6)

        BackColor = _Colori_115.BackColor
        Tempo.Enabled = False
        ' MsgBox blocks until the user answers, so the Yes test below always sees the answer to
        ' this prompt.
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        If I = vbYes Then
            Call Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Same steps as _Colori_102_Click, using _Colori_116's colour.
    ''' </summary>
    Private Sub _Colori_116_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_116.Click
        Label4.BackColor = _Colori_116.BackColor
        Label6.BackColor = _Colori_116.BackColor
        Label8.BackColor = _Colori_116.BackColor

        Dim lClrValue As Object
        Dim iR As Long, iG As Long, iB As Long

        iR = 0
        iG = 0
        iB = 0

        lClrValue = Drawing.ColorTranslator.ToOle(_Colori_116.BackColor)
        ' For a flagged value such as &H80000005, the And gives &H80000000, negative as an Integer
        ' but non-zero, so the branch runs.
        If (lClrValue And &HFF000000) <> 0 Then
            lClrValue = GetSysColor(lClrValue And &HFFFFFF)
        End If

        ' Label3 is built from lClrValue after the optional GetSysColor swap, so it shows an RGB
        ' value rather than a flag-plus-index number.
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(lClrValue).ToArgb() And &HFFFFFF), 6)

        BackColor = _Colori_116.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        If I = vbYes Then
            Call Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Same steps as _Colori_102_Click, using _Colori_117's colour.
    ''' </summary>
    Private Sub _Colori_117_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_117.Click
        Label4.BackColor = _Colori_117.BackColor
        Label6.BackColor = _Colori_117.BackColor
        Label8.BackColor = _Colori_117.BackColor

        Dim lClrValue As Object
        Dim iR As Long, iG As Long, iB As Long

        iR = 0
        iG = 0
        iB = 0

        lClrValue = Drawing.ColorTranslator.ToOle(_Colori_117.BackColor)
        If (lClrValue And &HFF000000) <> 0 Then
            lClrValue = GetSysColor(lClrValue And &HFFFFFF)
        End If

        ' Hex gets an Integer here, since ToArgb returns one and the mask keeps the type; it
        ' writes uppercase digits without leading zeros, which the padding then supplies.
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(lClrValue).ToArgb() And &HFFFFFF), 6)

        ' After a No the form background stays this swatch's colour until another swatch click
        ' overwrites it.
        BackColor = _Colori_117.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        If I = vbYes Then
            Call Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Same steps as _Colori_102_Click, using _Colori_118's colour.
    ''' </summary>
    Private Sub _Colori_118_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_118.Click
        Label4.BackColor = _Colori_118.BackColor
        Label6.BackColor = _Colori_118.BackColor
        Label8.BackColor = _Colori_118.BackColor

        Dim lClrValue As Object
        Dim iR As Long, iG As Long, iB As Long

        iR = 0
        iG = 0
        iB = 0

        ' ToOle reads the swatch's BackColor at click time, so a swatch recoloured while the form
        ' is open previews its current colour.
        lClrValue = Drawing.ColorTranslator.ToOle(_Colori_118.BackColor)
        If (lClrValue And &HFF000000) <> 0 Then
            lClrValue = GetSysColor(lClrValue And &HFFFFFF)
        End If

        ' For RGB(0, 16, 32) the masked value &H001020 has four digits, "1020", so two padding
        ' zeros survive and Label3 shows "#001020".
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(lClrValue).ToArgb() And &HFFFFFF), 6)

        BackColor = _Colori_118.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        ' With YesNo style the box offers only Yes and No, so the Else branch below is the No
        ' answer.
        If I = vbYes Then
            Call Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Same steps as _Colori_102_Click, using _Colori_119's colour.
    ''' </summary>
    Private Sub _Colori_119_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_119.Click
        Label4.BackColor = _Colori_119.BackColor
        Label6.BackColor = _Colori_119.BackColor
        Label8.BackColor = _Colori_119.BackColor

        Dim lClrValue As Object
        Dim iR As Long, iG As Long, iB As Long

        iR = 0
        iG = 0
        iB = 0

        lClrValue = Drawing.ColorTranslator.ToOle(_Colori_119.BackColor)
        If (lClrValue And &HFF000000) <> 0 Then
            lClrValue = GetSysColor(lClrValue And &HFFFFFF)
        End If

        ' The leading "#" is joined outside Right, so the six-character cut never removes it.
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(lClrValue).ToArgb() And &HFFFFFF), 6)

        ' The form background is set after Label3, so both are already updated when the prompt
        ' appears.
        BackColor = _Colori_119.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        If I = vbYes Then
            Call Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Same steps as _Colori_102_Click, using _Colori_120's colour.
    ''' </summary>
    Private Sub _Colori_120_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_120.Click
        ' Adding or renaming a preview label means editing these three lines in every swatch
        ' handler, since none of them share a helper.
        Label4.BackColor = _Colori_120.BackColor
        Label6.BackColor = _Colori_120.BackColor
        Label8.BackColor = _Colori_120.BackColor

        Dim lClrValue As Object
        Dim iR As Long, iG As Long, iB As Long

        iR = 0
        iG = 0
        iB = 0

        lClrValue = Drawing.ColorTranslator.ToOle(_Colori_120.BackColor)
        If (lClrValue And &HFF000000) <> 0 Then
            lClrValue = GetSysColor(lClrValue And &HFFFFFF)
        End If

        ' Every swatch handler builds the code with this same expression, so a format change, for
        ' example lowercase digits, has to be repeated in each.
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(lClrValue).ToArgb() And &HFFFFFF), 6)

        BackColor = _Colori_120.BackColor
        Tempo.Enabled = False
        ' The question is asked after the form has changed colour, so the full preview is visible
        ' behind the box.
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        If I = vbYes Then
            Call Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If

    End Sub
End Class
