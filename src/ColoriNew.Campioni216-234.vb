Partial Class ColoriNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Previews the swatch color, shows its hex code, then asks for confirmation with the timer
    ''' paused. The preview labels and the form background keep the new color even if the user
    ''' answers No.
    ''' </summary>
    Private Sub _Colori_216_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_216.Click
        ' The three labels are colored before the conversion and the prompt, so they already show
        ' the swatch even if a later step throws or the prompt is still waiting for an answer.
        Label4.BackColor = _Colori_216.BackColor ' Colore selezionato
        Label6.BackColor = _Colori_216.BackColor
        Label8.BackColor = _Colori_216.BackColor

        Dim RedValue As Long = 0
        Dim GreenValue As Long = 0
        Dim BlueValue As Long = 0
        ' Color is declared As Object, so the And test, the GetSysColor call and Hex below are all
        ' late-bound at run time.
        Dim Color As Object = ColorTranslator.ToOle(_Colori_216.BackColor)

        ' For a system color, ToOle returns the GetSysColor index with the top bit set. For
        ' example, SystemColors.Window gives &H80000005. The mask keeps only the index (5) so
        ' GetSysColor can return the real color. Without this step, the flag and the index would
        ' be printed as the hex code.
        If (Color And &HFF000000) <> 0 Then
            ' The result of GetSysColor replaces the flagged OLE value inside Color, so the hex
            ' step below reads an ordinary color no matter whether the swatch held a system color
            ' or a plain one.
            Color = GetSysColor(Color And &HFFFFFF)
        End If
        ' The OLE value is laid out as &H00BBGGRR; FromOle and ToArgb turn it to RRGGBB, padded to
        ' six digits. Pure red (255, 0, 0) gives "#FF0000" and pure blue (0, 0, 255) "#0000FF".
        Label3.Text = "#" + Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Color).ToArgb() And &HFFFFFF), 6)
        ' The form background shows the candidate color behind the prompt and is not restored on
        ' No.
        Me.BackColor = _Colori_216.BackColor
        ' The timer is stopped before the modal prompt because a Windows Forms Timer keeps ticking
        ' while MsgBox pumps messages. It is restarted only when the user answers No.
        Tempo.Enabled = False
        ' The RGB text comes from Label5, which this handler does not update, so the prompt shows
        ' whatever Label5 already holds. Chr(13) + Chr(10) puts it on a second line.
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) + Chr(10) & "RGB " & Label5.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Colore selezionato")
        ' A YesNo box returns only Yes or No, so every other answer lands in the Else branch.
        If I = vbYes Then
            ' Button2_Click receives the swatch button as sender, not Button2. On this path the
            ' timer stays stopped.
            Me.Button2_Click(sender, e)
        Else
            ' This line does not check Tempo's earlier state, so answering No turns the timer on
            ' even if it was already stopped before the click.
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_216_Click, reading _Colori_217.
    ''' </summary>
    Private Sub _Colori_217_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_217.Click
        Label4.BackColor = _Colori_217.BackColor ' Colore selezionato
        Label6.BackColor = _Colori_217.BackColor
        Label8.BackColor = _Colori_217.BackColor

        Dim RedValue As Long = 0
        Dim GreenValue As Long = 0
        Dim BlueValue As Long = 0
        ' Inside this handler the local name Color hides the System.Drawing.Color type. Writing
        ' Color.Red or Color.FromArgb here would be looked up at run time on the boxed Integer,
        ' not on the type.
        Dim Color As Object = ColorTranslator.ToOle(_Colori_217.BackColor)

        If (Color And &HFF000000) <> 0 Then
            Color = GetSysColor(Color And &HFFFFFF)
        End If
        ' Right keeps the last six characters of the zero-padded hex. A swatch of (0, 0, 15)
        ' becomes &HF after the mask, Hex returns "F", the padded string is "00000F", and Label3
        ' reads "#00000F".
        Label3.Text = "#" + Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Color).ToArgb() And &HFFFFFF), 6)
        ' On a Windows Forms form, child controls with no BackColor of their own take the form's
        ' color with this line. Label4, Label6 and Label8 keep the color set on them above.
        Me.BackColor = _Colori_217.BackColor
        Tempo.Enabled = False
        ' MsgBoxStyle.YesNo is 4 and MsgBoxStyle.Information is 64, so the style passed is 68. No
        ' modality flag is added, so the box is application modal and must be answered before the
        ' form takes input again.
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) + Chr(10) & "RGB " & Label5.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Colore selezionato")
        If I = vbYes Then
            Me.Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_216_Click, reading _Colori_218.
    ''' </summary>
    Private Sub _Colori_218_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_218.Click
        Label4.BackColor = _Colori_218.BackColor ' Colore selezionato
        Label6.BackColor = _Colori_218.BackColor
        Label8.BackColor = _Colori_218.BackColor

        Dim RedValue As Long = 0
        Dim GreenValue As Long = 0
        Dim BlueValue As Long = 0
        ' For a swatch of red 18, green 52 and blue 86, ToOle packs the bytes as &H00563412, with
        ' red in the lowest byte.
        Dim Color As Object = ColorTranslator.ToOle(_Colori_218.BackColor)

        ' &HFF000000 is an Integer literal equal to -16777216. &H00563412 And that value gives 0,
        ' so this branch is skipped for such a swatch. A flagged value such as &H8000000F leaves
        ' &H80000000 and enters the branch.
        If (Color And &HFF000000) <> 0 Then
            Color = GetSysColor(Color And &HFFFFFF)
        End If
        ' FromOle(&H00563412) yields an opaque color whose ToArgb is &HFF123456. The And clears
        ' the alpha byte to &H123456, and Label3 becomes "#123456".
        Label3.Text = "#" + Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Color).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_218.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) + Chr(10) & "RGB " & Label5.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Colore selezionato")
        If I = vbYes Then
            ' Button2_Click runs synchronously, after the prompt has closed. When it starts,
            ' Label3 and the previews already hold this swatch and Tempo is still stopped.
            Me.Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_216_Click, reading _Colori_219.
    ''' </summary>
    Private Sub _Colori_219_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_219.Click
        Label4.BackColor = _Colori_219.BackColor ' Colore selezionato
        Label6.BackColor = _Colori_219.BackColor
        Label8.BackColor = _Colori_219.BackColor

        Dim RedValue As Long = 0
        Dim GreenValue As Long = 0
        Dim BlueValue As Long = 0
        Dim Color As Object = ColorTranslator.ToOle(_Colori_219.BackColor)

        ' The test looks at the whole top byte, so any nonzero value there sends the low 24 bits
        ' to GetSysColor, not only values that start with &H80.
        If (Color And &HFF000000) <> 0 Then
            Color = GetSysColor(Color And &HFFFFFF)
        End If
        ' A black swatch is 0 after the mask. Hex(0) is "0" and the padded string ends in
        ' "000000", so Label3 reads "#000000" and keeps its six-digit width even at zero.
        Label3.Text = "#" + Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Color).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_219.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) + Chr(10) & "RGB " & Label5.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Colore selezionato")
        If I = vbYes Then
            Me.Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_216_Click, reading _Colori_220.
    ''' </summary>
    Private Sub _Colori_220_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_220.Click
        Label4.BackColor = _Colori_220.BackColor ' Colore selezionato
        Label6.BackColor = _Colori_220.BackColor
        Label8.BackColor = _Colori_220.BackColor

        Dim RedValue As Long = 0
        Dim GreenValue As Long = 0
        Dim BlueValue As Long = 0
        ' The OLE value is taken from the swatch at click time, so the handler reads whatever
        ' BackColor the button holds at that moment.
        Dim Color As Object = ColorTranslator.ToOle(_Colori_220.BackColor)

        If (Color And &HFF000000) <> 0 Then
            Color = GetSysColor(Color And &HFFFFFF)
        End If
        Label3.Text = "#" + Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Color).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_220.BackColor
        ' No messages are pumped between the assignments above and this line, so a Tick cannot run
        ' in between. The pause matters only from the MsgBox call onward.
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) + Chr(10) & "RGB " & Label5.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Colore selezionato")
        If I = vbYes Then
            Me.Button2_Click(sender, e)
        Else
            ' Setting Enabled back to True starts a fresh interval. The first Tick after a No
            ' comes a full Interval later, not at the moment the box closes.
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_216_Click, reading _Colori_221.
    ''' </summary>
    Private Sub _Colori_221_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_221.Click
        Label4.BackColor = _Colori_221.BackColor ' Colore selezionato
        Label6.BackColor = _Colori_221.BackColor
        Label8.BackColor = _Colori_221.BackColor

        Dim RedValue As Long = 0
        Dim GreenValue As Long = 0
        Dim BlueValue As Long = 0
        Dim Color As Object = ColorTranslator.ToOle(_Colori_221.BackColor)

        If (Color And &HFF000000) <> 0 Then
            ' Color And &HFFFFFF is evaluated on the boxed value at run time. For &H80000012 it
            ' yields &H12, which is 18, and Color then holds what GetSysColor returned instead of
            ' the flagged value.
            Color = GetSysColor(Color And &HFFFFFF)
        End If
        ' Without the mask, ToArgb of an opaque color is negative; for example, &HFF123456 is
        ' -15584170, and Hex would print eight digits. The And makes the value positive, so Hex
        ' never returns more than six digits.
        Label3.Text = "#" + Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Color).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_221.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) + Chr(10) & "RGB " & Label5.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Colore selezionato")
        If I = vbYes Then
            Me.Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_216_Click, reading _Colori_222.
    ''' </summary>
    Private Sub _Colori_222_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_222.Click
        Label4.BackColor = _Colori_222.BackColor ' Colore selezionato
        Label6.BackColor = _Colori_222.BackColor
        Label8.BackColor = _Colori_222.BackColor

        Dim RedValue As Long = 0
        Dim GreenValue As Long = 0
        Dim BlueValue As Long = 0
        ' The value comes from the swatch button, not from the form, so changing the form's
        ' background afterwards does not affect the code shown in Label3.
        Dim Color As Object = ColorTranslator.ToOle(_Colori_222.BackColor)

        If (Color And &HFF000000) <> 0 Then
            Color = GetSysColor(Color And &HFFFFFF)
        End If
        Label3.Text = "#" + Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Color).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_222.BackColor
        Tempo.Enabled = False
        ' The prompt joins the question, a CR LF pair, "RGB " and Label5.Text. If Label5 is empty,
        ' the second line reads just "RGB ".
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) + Chr(10) & "RGB " & Label5.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Colore selezionato")
        If I = vbYes Then
            Me.Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_216_Click, reading _Colori_223.
    ''' </summary>
    Private Sub _Colori_223_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_223.Click
        Label4.BackColor = _Colori_223.BackColor ' Colore selezionato
        Label6.BackColor = _Colori_223.BackColor
        Label8.BackColor = _Colori_223.BackColor

        Dim RedValue As Long = 0
        Dim GreenValue As Long = 0
        Dim BlueValue As Long = 0
        Dim Color As Object = ColorTranslator.ToOle(_Colori_223.BackColor)

        If (Color And &HFF000000) <> 0 Then
            Color = GetSysColor(Color And &HFFFFFF)
        End If
        ' The "#" is joined with + and the rest with &. Every operand here is a string, so +
        ' concatenates rather than adds.
        Label3.Text = "#" + Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Color).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_223.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) + Chr(10) & "RGB " & Label5.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Colore selezionato")
        If I = vbYes Then
            Me.Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_216_Click, reading _Colori_224.
    ''' </summary>
    Private Sub _Colori_224_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_224.Click
        Label4.BackColor = _Colori_224.BackColor ' Colore selezionato
        Label6.BackColor = _Colori_224.BackColor
        Label8.BackColor = _Colori_224.BackColor

        Dim RedValue As Long = 0
        Dim GreenValue As Long = 0
        Dim BlueValue As Long = 0
        ' A color that ToOle does not map to a system index has a zero high byte. A named color
        ' such as red therefore comes out as plain &H000000FF and skips GetSysColor.
        Dim Color As Object = ColorTranslator.ToOle(_Colori_224.BackColor)

        If (Color And &HFF000000) <> 0 Then
            Color = GetSysColor(Color And &HFFFFFF)
        End If
        Label3.Text = "#" + Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Color).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_224.BackColor
        Tempo.Enabled = False
        ' vbYes equals 6. A No returns 7 and takes the Else branch.
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) + Chr(10) & "RGB " & Label5.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Colore selezionato")
        If I = vbYes Then
            Me.Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_216_Click, reading _Colori_225.
    ''' </summary>
    Private Sub _Colori_225_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_225.Click
        Label4.BackColor = _Colori_225.BackColor ' Colore selezionato
        Label6.BackColor = _Colori_225.BackColor
        Label8.BackColor = _Colori_225.BackColor

        Dim RedValue As Long = 0
        Dim GreenValue As Long = 0
        Dim BlueValue As Long = 0
        Dim Color As Object = ColorTranslator.ToOle(_Colori_225.BackColor)

        If (Color And &HFF000000) <> 0 Then
            Color = GetSysColor(Color And &HFFFFFF)
        End If
        ' Hex returns uppercase digits, so a swatch of (171, 205, 239) appears as "#ABCDEF" and
        ' never in lowercase.
        Label3.Text = "#" + Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Color).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_225.BackColor
        Tempo.Enabled = False
        ' The handler waits on this line while the box is open, so Tempo stays stopped for as long
        ' as the user takes to answer.
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) + Chr(10) & "RGB " & Label5.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Colore selezionato")
        If I = vbYes Then
            Me.Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_216_Click, reading _Colori_226.
    ''' </summary>
    Private Sub _Colori_226_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_226.Click
        Label4.BackColor = _Colori_226.BackColor ' Colore selezionato
        Label6.BackColor = _Colori_226.BackColor
        Label8.BackColor = _Colori_226.BackColor

        Dim RedValue As Long = 0
        Dim GreenValue As Long = 0
        Dim BlueValue As Long = 0
        Dim Color As Object = ColorTranslator.ToOle(_Colori_226.BackColor)

        If (Color And &HFF000000) <> 0 Then
            ' GetSysColor receives only the masked 24-bit index, so the flag byte never reaches
            ' the call.
            Color = GetSysColor(Color And &HFFFFFF)
        End If
        Label3.Text = "#" + Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Color).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_226.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) + Chr(10) & "RGB " & Label5.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Colore selezionato")
        If I = vbYes Then
            Me.Button2_Click(sender, e)
        Else
            ' Only the No path restarts Tempo here. After a Yes, nothing in this handler turns the
            ' timer back on.
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_216_Click, reading _Colori_227.
    ''' </summary>
    Private Sub _Colori_227_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_227.Click
        ' The preview labels and ToOle both read the same BackColor, so Label3's code describes
        ' the color the labels show, system colors included.
        Label4.BackColor = _Colori_227.BackColor ' Colore selezionato
        Label6.BackColor = _Colori_227.BackColor
        Label8.BackColor = _Colori_227.BackColor

        Dim RedValue As Long = 0
        Dim GreenValue As Long = 0
        Dim BlueValue As Long = 0
        Dim Color As Object = ColorTranslator.ToOle(_Colori_227.BackColor)

        If (Color And &HFF000000) <> 0 Then
            Color = GetSysColor(Color And &HFFFFFF)
        End If
        Label3.Text = "#" + Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Color).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_227.BackColor
        Tempo.Enabled = False
        ' The box blocks input to the form, so the swatch cannot be clicked again while the box is
        ' open. A click after answering runs the handler again from the top.
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) + Chr(10) & "RGB " & Label5.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Colore selezionato")
        If I = vbYes Then
            Me.Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_216_Click, reading _Colori_228.
    ''' </summary>
    Private Sub _Colori_228_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_228.Click
        Label4.BackColor = _Colori_228.BackColor ' Colore selezionato
        Label6.BackColor = _Colori_228.BackColor
        Label8.BackColor = _Colori_228.BackColor

        Dim RedValue As Long = 0
        Dim GreenValue As Long = 0
        Dim BlueValue As Long = 0
        Dim Color As Object = ColorTranslator.ToOle(_Colori_228.BackColor)

        If (Color And &HFF000000) <> 0 Then
            Color = GetSysColor(Color And &HFFFFFF)
        End If
        ' Hex of the masked value has between one and six digits, so "00000" plus it is six to
        ' eleven characters long. For &HABC that gives "00000ABC", and Right yields "000ABC".
        Label3.Text = "#" + Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Color).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_228.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) + Chr(10) & "RGB " & Label5.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Colore selezionato")
        If I = vbYes Then
            Me.Button2_Click(sender, e)
        Else
            ' Tempo resumes with the swatch color still on the form and labels, because the No
            ' path leaves them as they are.
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_216_Click, reading _Colori_229.
    ''' </summary>
    Private Sub _Colori_229_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_229.Click
        Label4.BackColor = _Colori_229.BackColor ' Colore selezionato
        Label6.BackColor = _Colori_229.BackColor
        Label8.BackColor = _Colori_229.BackColor

        Dim RedValue As Long = 0
        Dim GreenValue As Long = 0
        Dim BlueValue As Long = 0
        Dim Color As Object = ColorTranslator.ToOle(_Colori_229.BackColor)

        If (Color And &HFF000000) <> 0 Then
            Color = GetSysColor(Color And &HFFFFFF)
        End If
        Label3.Text = "#" + Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Color).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_229.BackColor
        ' Setting Enabled to False on a timer that is already stopped changes nothing, but the No
        ' branch below still starts it.
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) + Chr(10) & "RGB " & Label5.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Colore selezionato")
        If I = vbYes Then
            ' Me.Button2_Click is an ordinary method call, not a raised Click event, so any other
            ' handlers attached to Button2.Click do not run here.
            Me.Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_216_Click, reading _Colori_230.
    ''' </summary>
    Private Sub _Colori_230_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_230.Click
        Label4.BackColor = _Colori_230.BackColor ' Colore selezionato
        Label6.BackColor = _Colori_230.BackColor
        Label8.BackColor = _Colori_230.BackColor

        Dim RedValue As Long = 0
        Dim GreenValue As Long = 0
        Dim BlueValue As Long = 0
        Dim Color As Object = ColorTranslator.ToOle(_Colori_230.BackColor)

        If (Color And &HFF000000) <> 0 Then
            Color = GetSysColor(Color And &HFFFFFF)
        End If
        ' For a mid grey of (128, 128, 128), the masked value is &H808080 and Label3 reads
        ' "#808080".
        Label3.Text = "#" + Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Color).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_230.BackColor
        Tempo.Enabled = False
        ' The box shows the title "Colore selezionato" and the information icon that
        ' MsgBoxStyle.Information selects.
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) + Chr(10) & "RGB " & Label5.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Colore selezionato")
        If I = vbYes Then
            Me.Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_216_Click, reading _Colori_231.
    ''' </summary>
    Private Sub _Colori_231_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_231.Click
        Label4.BackColor = _Colori_231.BackColor ' Colore selezionato
        Label6.BackColor = _Colori_231.BackColor
        Label8.BackColor = _Colori_231.BackColor

        Dim RedValue As Long = 0
        Dim GreenValue As Long = 0
        Dim BlueValue As Long = 0
        ' For a swatch holding a system color, the value goes through GetSysColor on every click,
        ' so the hex code follows the current system setting at the moment of the click.
        Dim Color As Object = ColorTranslator.ToOle(_Colori_231.BackColor)

        If (Color And &HFF000000) <> 0 Then
            Color = GetSysColor(Color And &HFFFFFF)
        End If
        Label3.Text = "#" + Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Color).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_231.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) + Chr(10) & "RGB " & Label5.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Colore selezionato")
        If I = vbYes Then
            ' An exception from Button2_Click leaves this handler with Tempo still stopped,
            ' because the restart sits only in the Else branch.
            Me.Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_216_Click, reading _Colori_232.
    ''' </summary>
    Private Sub _Colori_232_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_232.Click
        Label4.BackColor = _Colori_232.BackColor ' Colore selezionato
        Label6.BackColor = _Colori_232.BackColor
        Label8.BackColor = _Colori_232.BackColor

        Dim RedValue As Long = 0
        Dim GreenValue As Long = 0
        Dim BlueValue As Long = 0
        Dim Color As Object = ColorTranslator.ToOle(_Colori_232.BackColor)

        If (Color And &HFF000000) <> 0 Then
            Color = GetSysColor(Color And &HFFFFFF)
        End If
        ' Label3 is written before the prompt, so the code stays visible behind the box and is
        ' kept after a No.
        Label3.Text = "#" + Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Color).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_232.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) + Chr(10) & "RGB " & Label5.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Colore selezionato")
        If I = vbYes Then
            Me.Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_216_Click, reading _Colori_233.
    ''' </summary>
    Private Sub _Colori_233_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_233.Click
        Label4.BackColor = _Colori_233.BackColor ' Colore selezionato
        Label6.BackColor = _Colori_233.BackColor
        Label8.BackColor = _Colori_233.BackColor

        Dim RedValue As Long = 0
        Dim GreenValue As Long = 0
        Dim BlueValue As Long = 0
        ' Color is local to this handler, so no value carries over from one click to the next or
        ' from one swatch handler to another.
        Dim Color As Object = ColorTranslator.ToOle(_Colori_233.BackColor)

        If (Color And &HFF000000) <> 0 Then
            Color = GetSysColor(Color And &HFFFFFF)
        End If
        Label3.Text = "#" + Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Color).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_233.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) + Chr(10) & "RGB " & Label5.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Colore selezionato")
        If I = vbYes Then
            Me.Button2_Click(sender, e)
        Else
            ' After a No, the form keeps this swatch's color and Label3 keeps its code, and Tempo
            ' resumes ticking over that state.
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_216_Click, reading _Colori_234.
    ''' </summary>
    Private Sub _Colori_234_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_234.Click
        Label4.BackColor = _Colori_234.BackColor ' Colore selezionato
        Label6.BackColor = _Colori_234.BackColor
        Label8.BackColor = _Colori_234.BackColor

        Dim RedValue As Long = 0
        Dim GreenValue As Long = 0
        Dim BlueValue As Long = 0
        Dim Color As Object = ColorTranslator.ToOle(_Colori_234.BackColor)

        If (Color And &HFF000000) <> 0 Then
            Color = GetSysColor(Color And &HFFFFFF)
        End If
        ' A pure green swatch of (0, 255, 0) gives &H00FF00 after the mask, so Label3 reads
        ' "#00FF00".
        Label3.Text = "#" + Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(Color).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_234.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) + Chr(10) & "RGB " & Label5.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Colore selezionato")
        If I = vbYes Then
            Me.Button2_Click(sender, e)
        Else
            ' This is the handler's only restart of Tempo, and it runs after the box has closed,
            ' so no Tick arrives while the question is still on screen.
            Tempo.Enabled = True
        End If
    End Sub

End Class
