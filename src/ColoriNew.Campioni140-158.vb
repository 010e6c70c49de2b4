' Handles clicks on the color swatches numbered 140 to 158. Each swatch has its own handler, and
' all nineteen handlers do the same thing. A handler copies the swatch's BackColor to Label4,
' Label6, Label8 and the form, resolves system colors through GetSysColor, and writes a six-digit
' "#RRGGBB" string to Label3. It then stops the Tempo timer and shows a Yes/No prompt built from
' Label5.Text. On Yes it passes the same sender and event arguments to Button2_Click; on any other
' answer it restarts the timer. The handlers share form controls and the variable I, and none of
' these swatch handlers calls another.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class ColoriNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when swatch 140 is clicked. Its steps are the pattern every handler in this file
    ''' repeats, differing only in which swatch control it reads.
    ''' </summary>
    Private Sub _Colori_140_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Colori_140.Click
        Dim ColoreDecimale As Object
        Dim Rgb As Long
        Dim Red As Long
        Dim HSL As Long
        ' The preview labels take the Color value directly, so they do not depend on the OLE
        ' conversion and GetSysColor lookup that follow.
        Label4.BackColor = _Colori_140.BackColor
        Label6.BackColor = _Colori_140.BackColor
        Label8.BackColor = _Colori_140.BackColor

        Red = 0
        Rgb = 0
        HSL = 0

        ' ColoreDecimale is an Object, so the And and Hex calls below are resolved at run time. This
        ' depends on Option Strict Off.
        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(_Colori_140.BackColor)
        ' For an ordinary color, ToOle returns &H00BBGGRR, so the top byte is zero and the lookup
        ' is skipped. A system color comes back with a nonzero top byte, and its low 24 bits are
        ' handed to GetSysColor, whose result replaces the value before formatting.
        If (ColoreDecimale And &HFF000000) <> 0 Then
            ' The mask drops the flag byte before the lookup. For example, an OLE value of
            ' &H80000005 is passed as 5.
            ColoreDecimale = GetSysColor(ColoreDecimale And &HFFFFFF)
        End If
        ' FromOle and ToArgb put the digits in red-green-blue order, padded to six. For example,
        ' R=&H12, G=&H34, B=&H56 gives &H563412, shown as "#123456". Pure blue gives "#0000FF",
        ' and pure red gives "#FF0000".
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)

        ' The whole form takes the swatch color as a preview while the prompt is open. The No
        ' branch leaves this color in place and does not restore the previous one.
        Me.BackColor = _Colori_140.BackColor
        ' Tempo is switched off before MsgBox, so the timer stays off for as long as the modal
        ' prompt waits for an answer.
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Colore selezionato")
        ' Any answer other than Yes, including closing the box, takes the Else branch.
        If I = vbYes Then
            ' On Yes, this swatch's own sender and event arguments go to Button2_Click, and Tempo
            ' stays disabled on this path.
            Call Me.Button2_Click(eventSender, eventArgs)
        Else
            ' Restarting the timer returns the form to its state before the click, apart from the
            ' colors already applied to the labels and the form.
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as the swatch 140 handler, applied to _Colori_141. A change to the conversion or
    ''' the prompt has to be repeated in every handler here to keep them consistent.
    ''' </summary>
    Private Sub _Colori_141_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Colori_141.Click
        Dim ColoreDecimale As Object
        Dim Rgb As Long
        Dim Red As Long
        Dim HSL As Long
        Label4.BackColor = _Colori_141.BackColor
        Label6.BackColor = _Colori_141.BackColor
        Label8.BackColor = _Colori_141.BackColor

        Red = 0
        Rgb = 0
        HSL = 0

        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(_Colori_141.BackColor)
        ' The literal &HFF000000 is the Integer -16777216, so the And keeps only the top byte. For
        ' ordinary red, ToOle gives &H000000FF, the And gives 0, and the lookup is skipped.
        If (ColoreDecimale And &HFF000000) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_141.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Colore selezionato")
        If I = vbYes Then
            Call Me.Button2_Click(eventSender, eventArgs)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Handler for swatch 142. It previews the color, writes the hex text, asks, and then either
    ''' calls Button2_Click or restarts Tempo.
    ''' </summary>
    Private Sub _Colori_142_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Colori_142.Click
        Dim ColoreDecimale As Object
        Dim Rgb As Long
        Dim Red As Long
        Dim HSL As Long
        Label4.BackColor = _Colori_142.BackColor
        Label6.BackColor = _Colori_142.BackColor
        Label8.BackColor = _Colori_142.BackColor

        Red = 0
        Rgb = 0
        HSL = 0

        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(_Colori_142.BackColor)
        If (ColoreDecimale And &HFF000000) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And &HFFFFFF)
        End If
        ' Worked padding for dark green (R=0, G=&H80, B=0). ToArgb gives &HFF008000, the mask
        ' leaves &H8000, Hex returns "8000", and Right("000008000", 6) yields "008000", shown as
        ' "#008000".
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_142.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Colore selezionato")
        If I = vbYes Then
            Call Me.Button2_Click(eventSender, eventArgs)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Handler for swatch 143. That control's BackColor is its only input, so changing that
    ''' property is enough to change what this handler previews and offers.
    ''' </summary>
    Private Sub _Colori_143_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Colori_143.Click
        Dim ColoreDecimale As Object
        Dim Rgb As Long
        Dim Red As Long
        Dim HSL As Long
        Label4.BackColor = _Colori_143.BackColor
        Label6.BackColor = _Colori_143.BackColor
        Label8.BackColor = _Colori_143.BackColor

        Red = 0
        Rgb = 0
        HSL = 0

        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(_Colori_143.BackColor)
        If (ColoreDecimale And &HFF000000) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And &HFFFFFF)
        End If
        ' ToArgb puts alpha in the top byte, which makes an opaque color negative as an Integer.
        ' The And with &HFFFFFF clears that byte so Hex never prints the alpha digits; for
        ' example, &HFF123456 becomes &H123456.
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_143.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Colore selezionato")
        If I = vbYes Then
            Call Me.Button2_Click(eventSender, eventArgs)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Handler for swatch 144, following the same preview, convert and confirm order as the swatch
    ''' 140 handler.
    ''' </summary>
    Private Sub _Colori_144_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Colori_144.Click
        Dim ColoreDecimale As Object
        Dim Rgb As Long
        Dim Red As Long
        Dim HSL As Long
        Label4.BackColor = _Colori_144.BackColor
        Label6.BackColor = _Colori_144.BackColor
        Label8.BackColor = _Colori_144.BackColor

        Red = 0
        Rgb = 0
        HSL = 0

        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(_Colori_144.BackColor)
        If (ColoreDecimale And &HFF000000) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_144.BackColor
        ' Tempo is switched off only after both previews and the Label3 text are in place, so the
        ' prompt appears over an updated form.
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Colore selezionato")
        If I = vbYes Then
            Call Me.Button2_Click(eventSender, eventArgs)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Handler for swatch 145. Label3 ends up with "#" followed by exactly six hex digits, whatever
    ''' the swatch color.
    ''' </summary>
    Private Sub _Colori_145_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Colori_145.Click
        Dim ColoreDecimale As Object
        Dim Rgb As Long
        Dim Red As Long
        Dim HSL As Long
        Label4.BackColor = _Colori_145.BackColor
        Label6.BackColor = _Colori_145.BackColor
        Label8.BackColor = _Colori_145.BackColor

        Red = 0
        Rgb = 0
        HSL = 0

        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(_Colori_145.BackColor)
        ' ColoreDecimale is an Object, so after a GetSysColor lookup it holds whatever that call
        ' returned. FromOle then reads that value as an OLE color.
        If (ColoreDecimale And &HFF000000) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_145.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Colore selezionato")
        If I = vbYes Then
            Call Me.Button2_Click(eventSender, eventArgs)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Handler for swatch 146. It calls Button2_Click only when the answer equals vbYes.
    ''' </summary>
    Private Sub _Colori_146_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Colori_146.Click
        Dim ColoreDecimale As Object
        Dim Rgb As Long
        Dim Red As Long
        Dim HSL As Long
        Label4.BackColor = _Colori_146.BackColor
        Label6.BackColor = _Colori_146.BackColor
        Label8.BackColor = _Colori_146.BackColor

        Red = 0
        Rgb = 0
        HSL = 0

        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(_Colori_146.BackColor)
        If (ColoreDecimale And &HFF000000) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)

        ' The form's own BackColor is set from the swatch, not from the converted OLE value, so a
        ' system color previews as the live system color.
        Me.BackColor = _Colori_146.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Colore selezionato")
        If I = vbYes Then
            Call Me.Button2_Click(eventSender, eventArgs)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Handler for swatch 147, identical to the swatch 140 pattern except for the control it reads.
    ''' </summary>
    Private Sub _Colori_147_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Colori_147.Click
        Dim ColoreDecimale As Object
        Dim Rgb As Long
        Dim Red As Long
        Dim HSL As Long
        Label4.BackColor = _Colori_147.BackColor
        Label6.BackColor = _Colori_147.BackColor
        Label8.BackColor = _Colori_147.BackColor

        Red = 0
        Rgb = 0
        HSL = 0

        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(_Colori_147.BackColor)
        If (ColoreDecimale And &HFF000000) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)

        ' Pressing No keeps the previewed background and restarts the timer, so a second swatch
        ' click simply replaces the preview.
        Me.BackColor = _Colori_147.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Colore selezionato")
        If I = vbYes Then
            Call Me.Button2_Click(eventSender, eventArgs)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Handler for swatch 148. If the user presses Yes, Tempo is left off.
    ''' </summary>
    Private Sub _Colori_148_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Colori_148.Click
        Dim ColoreDecimale As Object
        Dim Rgb As Long
        Dim Red As Long
        Dim HSL As Long
        Label4.BackColor = _Colori_148.BackColor
        Label6.BackColor = _Colori_148.BackColor
        Label8.BackColor = _Colori_148.BackColor

        Red = 0
        Rgb = 0
        HSL = 0

        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(_Colori_148.BackColor)
        If (ColoreDecimale And &HFF000000) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And &HFFFFFF)
        End If
        ' Black shows how the padding works. The masked value is 0, Hex returns "0", and
        ' Right("000000", 6) gives "000000", so Label3 reads "#000000".
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_148.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Colore selezionato")
        If I = vbYes Then
            Call Me.Button2_Click(eventSender, eventArgs)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Handler for swatch 149. It writes to the same Label3, Label4, Label6 and Label8 as every
    ''' other handler in this file, so the last swatch clicked wins.
    ''' </summary>
    Private Sub _Colori_149_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Colori_149.Click
        Dim ColoreDecimale As Object
        Dim Rgb As Long
        Dim Red As Long
        Dim HSL As Long
        Label4.BackColor = _Colori_149.BackColor
        Label6.BackColor = _Colori_149.BackColor
        Label8.BackColor = _Colori_149.BackColor

        Red = 0
        Rgb = 0
        HSL = 0

        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(_Colori_149.BackColor)
        If (ColoreDecimale And &HFF000000) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_149.BackColor
        Tempo.Enabled = False
        ' MsgBoxStyle.YesNo + MsgBoxStyle.Information asks for a two-button answer with an
        ' information icon. The result is compared with vbYes on the next line.
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Colore selezionato")
        If I = vbYes Then
            Call Me.Button2_Click(eventSender, eventArgs)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Handler for swatch 150, with the same steps as the others.
    ''' </summary>
    Private Sub _Colori_150_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Colori_150.Click
        Dim ColoreDecimale As Object
        Dim Rgb As Long
        Dim Red As Long
        Dim HSL As Long
        Label4.BackColor = _Colori_150.BackColor
        Label6.BackColor = _Colori_150.BackColor
        Label8.BackColor = _Colori_150.BackColor

        Red = 0
        Rgb = 0
        HSL = 0

        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(_Colori_150.BackColor)
        ' A nonzero top byte here marks a system color entry rather than a plain BGR value, which
        ' is why only that case goes through GetSysColor.
        If (ColoreDecimale And &HFF000000) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_150.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Colore selezionato")
        If I = vbYes Then
            Call Me.Button2_Click(eventSender, eventArgs)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Handler for swatch 151. It calls Button2_Click directly with this swatch's sender instead of
    ''' the button's.
    ''' </summary>
    Private Sub _Colori_151_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Colori_151.Click
        Dim ColoreDecimale As Object
        Dim Rgb As Long
        Dim Red As Long
        Dim HSL As Long
        Label4.BackColor = _Colori_151.BackColor
        Label6.BackColor = _Colori_151.BackColor
        Label8.BackColor = _Colori_151.BackColor

        Red = 0
        Rgb = 0
        HSL = 0

        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(_Colori_151.BackColor)
        If (ColoreDecimale And &HFF000000) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_151.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Colore selezionato")
        ' Any answer other than vbYes re-enables Tempo. That includes dismissing the box.
        If I = vbYes Then
            Call Me.Button2_Click(eventSender, eventArgs)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Handler for swatch 152, following the same order: previews first, hex text next, then timer
    ''' off and the prompt.
    ''' </summary>
    Private Sub _Colori_152_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Colori_152.Click
        Dim ColoreDecimale As Object
        Dim Rgb As Long
        Dim Red As Long
        Dim HSL As Long
        Label4.BackColor = _Colori_152.BackColor
        Label6.BackColor = _Colori_152.BackColor
        Label8.BackColor = _Colori_152.BackColor

        Red = 0
        Rgb = 0
        HSL = 0

        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(_Colori_152.BackColor)
        If (ColoreDecimale And &HFF000000) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And &HFFFFFF)
        End If
        ' White gives the full six digits without padding. The masked value is &HFFFFFF, Hex
        ' returns "FFFFFF", and Right keeps all six characters.
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_152.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Colore selezionato")
        If I = vbYes Then
            Call Me.Button2_Click(eventSender, eventArgs)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Handler for swatch 153. Its preview assignments happen before the prompt, so they stay in
    ''' place whatever the answer.
    ''' </summary>
    Private Sub _Colori_153_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Colori_153.Click
        Dim ColoreDecimale As Object
        Dim Rgb As Long
        Dim Red As Long
        Dim HSL As Long
        Label4.BackColor = _Colori_153.BackColor
        Label6.BackColor = _Colori_153.BackColor
        Label8.BackColor = _Colori_153.BackColor

        Red = 0
        Rgb = 0
        HSL = 0

        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(_Colori_153.BackColor)
        If (ColoreDecimale And &HFF000000) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_153.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Colore selezionato")
        If I = vbYes Then
            Call Me.Button2_Click(eventSender, eventArgs)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Handler for swatch 154, identical in logic to its neighbours.
    ''' </summary>
    Private Sub _Colori_154_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Colori_154.Click
        Dim ColoreDecimale As Object
        Dim Rgb As Long
        Dim Red As Long
        Dim HSL As Long
        Label4.BackColor = _Colori_154.BackColor
        Label6.BackColor = _Colori_154.BackColor
        Label8.BackColor = _Colori_154.BackColor

        Red = 0
        Rgb = 0
        HSL = 0

        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(_Colori_154.BackColor)
        If (ColoreDecimale And &HFF000000) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_154.BackColor
        Tempo.Enabled = False
        ' The title "Colore selezionato" and the question text are fixed. Only the Label5 text
        ' varies between clicks.
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Colore selezionato")
        If I = vbYes Then
            Call Me.Button2_Click(eventSender, eventArgs)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Handler for swatch 155. Like the others, it only reads its swatch and never changes that
    ''' control.
    ''' </summary>
    Private Sub _Colori_155_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Colori_155.Click
        Dim ColoreDecimale As Object
        Dim Rgb As Long
        Dim Red As Long
        Dim HSL As Long
        Label4.BackColor = _Colori_155.BackColor
        Label6.BackColor = _Colori_155.BackColor
        Label8.BackColor = _Colori_155.BackColor

        Red = 0
        Rgb = 0
        HSL = 0

        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(_Colori_155.BackColor)
        If (ColoreDecimale And &HFF000000) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_155.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Colore selezionato")
        If I = vbYes Then
            Call Me.Button2_Click(eventSender, eventArgs)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Handler for swatch 156, following the same preview, convert and confirm pattern.
    ''' </summary>
    Private Sub _Colori_156_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Colori_156.Click
        Dim ColoreDecimale As Object
        Dim Rgb As Long
        Dim Red As Long
        Dim HSL As Long
        Label4.BackColor = _Colori_156.BackColor
        Label6.BackColor = _Colori_156.BackColor
        Label8.BackColor = _Colori_156.BackColor

        Red = 0
        Rgb = 0
        HSL = 0

        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(_Colori_156.BackColor)
        ' Masking with &HFFFFFF before the lookup keeps the argument within 24 bits, whatever the
        ' top byte held.
        If (ColoreDecimale And &HFF000000) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_156.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Colore selezionato")
        If I = vbYes Then
            Call Me.Button2_Click(eventSender, eventArgs)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Handler for swatch 157. It differs from the swatch 140 handler only in the control it reads.
    ''' </summary>
    Private Sub _Colori_157_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Colori_157.Click
        Dim ColoreDecimale As Object
        Dim Rgb As Long
        Dim Red As Long
        Dim HSL As Long
        Label4.BackColor = _Colori_157.BackColor
        Label6.BackColor = _Colori_157.BackColor
        Label8.BackColor = _Colori_157.BackColor

        Red = 0
        Rgb = 0
        HSL = 0

        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(_Colori_157.BackColor)
        If (ColoreDecimale And &HFF000000) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)

        ' Setting Me.BackColor recolors the form itself. Child controls that take their color from
        ' the form may follow it.
        Me.BackColor = _Colori_157.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Colore selezionato")
        If I = vbYes Then
            Call Me.Button2_Click(eventSender, eventArgs)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Handler for swatch 158, the highest number this file handles, with the same flow as every
    ''' other handler here.
    ''' </summary>
    Private Sub _Colori_158_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Colori_158.Click
        Dim ColoreDecimale As Object
        Dim Rgb As Long
        Dim Red As Long
        Dim HSL As Long
        Label4.BackColor = _Colori_158.BackColor
        Label6.BackColor = _Colori_158.BackColor
        Label8.BackColor = _Colori_158.BackColor

        Red = 0
        Rgb = 0
        HSL = 0

        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(_Colori_158.BackColor)
        If (ColoreDecimale And &HFF000000) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_158.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Colore selezionato")
        If I = vbYes Then
            ' This is the only path that hands control to Button2_Click, and Tempo is left
            ' disabled when it runs.
            Call Me.Button2_Click(eventSender, eventArgs)
        Else
            Tempo.Enabled = True
        End If
    End Sub
End Class
