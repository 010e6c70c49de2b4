Partial Class ColoriNew
    Inherits System.Windows.Forms.Form

#Region " Parti del form non modificabile col designer "

    ''' <summary>
    ''' Previews the swatch on the labels and the form, writes its hex code to Label3, then asks for
    ''' confirmation. Yes hands over to Button2_Click with this swatch as sender. No re-enables
    ''' Tempo and leaves the form open with the preview still applied.
    ''' </summary>
    Private Sub _Colori_45_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _Colori_45.Click
        ' Declared As Object, so the And, GetSysColor and Hex calls below are late-bound on the
        ' boxed Integer from ToOle.
        Dim ColoreDecimale As Object
        Dim RestCol As Long
        Dim Red As Long
        Dim Green As Long

        ' The preview is applied before the question, so the user sees the colour while deciding.
        Me.Label4.BackColor = _Colori_45.BackColor
        ' Label6 and Label8 get the same Color value as Label4, unchanged. Only the text in Label3
        ' goes through the OLE conversion, so a system colour stays a system colour on the labels
        ' while Label3 shows the RGB value it had at click time.
        Me.Label6.BackColor = _Colori_45.BackColor
        Me.Label8.BackColor = _Colori_45.BackColor
        RestCol = 0
        Green = 0
        Red = 0

        ' ToOle gives &H00BBGGRR for an ordinary colour. For a system colour it gives &H80000000
        ' plus the system colour index, so the high byte is not zero.
        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(Me._Colori_45.BackColor)

        ' &HFF000000 is a negative Integer literal. The test is true only when the high byte is
        ' set, which is only for a system colour.
        If (ColoreDecimale And &HFF000000) <> 0 Then
            ' The low 24 bits are the system colour index, and that index is what goes to
            ' GetSysColor.
            ColoreDecimale = GetSysColor(ColoreDecimale And &HFFFFFF)
        End If
        ' FromOle and ToArgb put red in the high byte, and the code is padded to six digits. For
        ' example, R=255, G=128, B=0 gives &H0080FF, so the label reads "#FF8000".
        Me.Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)
        ' Tinting the whole form as well as the labels makes the preview visible behind the
        ' question box.
        Me.BackColor = _Colori_45.BackColor
        ' Every preview change, including Label3 and the form colour, is made before Tempo stops
        ' and the question opens. Moving those changes after MsgBox would show the colour only
        ' once the user had already answered.
        Me.Tempo.Enabled = False
        ' Information (64) plus vbYesNo (4) gives an information icon with Yes and No buttons. The
        ' RGB text is read from Label5 as it stands and is not set in this handler.
        Me.I = MsgBox("Vuoi selezionare questo colore" & vbNewLine & "RGB " & Me.Label5.Text, MsgBoxStyle.Information + vbYesNo, "Colore selezionato")
        ' Any answer other than Yes, including closing the box, takes the Else branch.
        If Me.I = vbYes Then
            ' sender is still the _Colori_45 control, not Button2, and e is this swatch's Click
            ' arguments, so any code in Button2_Click that reads sender sees the swatch.
            ' Button2_Click runs to completion before this handler returns, and nothing follows it
            ' here.
            Me.Button2_Click(sender, e)
        Else
            ' The timer is restarted only on this path. On Yes it stays off unless Button2_Click
            ' turns it back on.
            Me.Tempo.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Same steps as _Colori_45_Click, for _Colori_46.
    ''' </summary>
    Private Sub _Colori_46_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _Colori_46.Click
        Dim ColoreDecimale As Object
        Dim RestCol As Long
        Dim Red As Long
        Dim Green As Long

        ' Each reference to a swatch in this handler names _Colori_46: the three labels, the ToOle
        ' call and Me.BackColor. A copy made for another swatch has to change all five, or the
        ' preview and the Label3 code would describe different colours.
        Me.Label4.BackColor = _Colori_46.BackColor
        Me.Label6.BackColor = _Colori_46.BackColor
        Me.Label8.BackColor = _Colori_46.BackColor
        RestCol = 0
        Green = 0
        Red = 0

        ' For a swatch of R=255, G=0, B=0, ToOle gives &HFF (255), because an OLE colour keeps red
        ' in its low byte. The high byte is zero, so the system-colour branch below is skipped.
        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(Me._Colori_46.BackColor)

        If (ColoreDecimale And &HFF000000) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And &HFFFFFF)
        End If
        ' Continuing the red example, FromOle(255) gives red 255 again, ToArgb gives &HFFFF0000,
        ' the mask leaves &HFF0000 and Label3 reads "#FF0000". OLE and ARGB order the bytes the
        ' other way round, so the value goes back through FromOle instead of being printed
        ' straight from ToOle.
        Me.Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_46.BackColor
        Me.Tempo.Enabled = False
        Me.I = MsgBox("Vuoi selezionare questo colore" & vbNewLine & "RGB " & Me.Label5.Text, MsgBoxStyle.Information + vbYesNo, "Colore selezionato")
        If Me.I = vbYes Then
            Me.Button2_Click(sender, e)
        Else
            Me.Tempo.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Same steps as _Colori_45_Click, for _Colori_47.
    ''' </summary>
    Private Sub _Colori_47_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _Colori_47.Click
        Dim ColoreDecimale As Object
        Dim RestCol As Long
        Dim Red As Long
        Dim Green As Long

        Me.Label4.BackColor = _Colori_47.BackColor
        Me.Label6.BackColor = _Colori_47.BackColor
        Me.Label8.BackColor = _Colori_47.BackColor
        RestCol = 0
        Green = 0
        Red = 0

        ' For SystemColors.Window, ToOle gives &H80000005 rather than an RGB value.
        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(Me._Colori_47.BackColor)

        ' With &H80000005 the And gives &H80000000, which is not zero, so the branch runs.
        ' &H80000005 And &HFFFFFF is 5, the index passed to GetSysColor.
        If (ColoreDecimale And &HFF000000) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And &HFFFFFF)
        End If
        ' A black swatch shows the padding at work. ToArgb is &HFF000000, the mask leaves 0, Hex
        ' gives "0", "00000" & "0" is "000000", and Right keeps those six characters, so Label3
        ' reads "#000000".
        Me.Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_47.BackColor
        Me.Tempo.Enabled = False
        Me.I = MsgBox("Vuoi selezionare questo colore" & vbNewLine & "RGB " & Me.Label5.Text, MsgBoxStyle.Information + vbYesNo, "Colore selezionato")
        If Me.I = vbYes Then
            Me.Button2_Click(sender, e)
        Else
            Me.Tempo.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Same steps as _Colori_45_Click, for _Colori_48.
    ''' </summary>
    Private Sub _Colori_48_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _Colori_48.Click
        Dim ColoreDecimale As Object
        Dim RestCol As Long
        Dim Red As Long
        Dim Green As Long

        ' The labels and the form take the swatch's BackColor as it is. Only the text written to
        ' Label3 depends on the conversion steps that follow.
        Me.Label4.BackColor = _Colori_48.BackColor
        Me.Label6.BackColor = _Colori_48.BackColor
        Me.Label8.BackColor = _Colori_48.BackColor
        RestCol = 0
        Green = 0
        Red = 0

        ' For an ordinary colour, ToOle carries red, green and blue only, so whatever Label3
        ' reports below is built from those three channels.
        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(Me._Colori_48.BackColor)

        If (ColoreDecimale And &HFF000000) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And &HFFFFFF)
        End If
        ' For blue, R=0, G=0, B=255, ToArgb is &HFF0000FF and the mask leaves &HFF. Hex gives
        ' "FF", Right cuts "00000FF" to "0000FF", and Label3 reads "#0000FF".
        Me.Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_48.BackColor
        Me.Tempo.Enabled = False
        Me.I = MsgBox("Vuoi selezionare questo colore" & vbNewLine & "RGB " & Me.Label5.Text, MsgBoxStyle.Information + vbYesNo, "Colore selezionato")
        If Me.I = vbYes Then
            Me.Button2_Click(sender, e)
        Else
            Me.Tempo.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Same steps as _Colori_45_Click, for _Colori_49.
    ''' </summary>
    Private Sub _Colori_49_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _Colori_49.Click
        Dim ColoreDecimale As Object
        Dim RestCol As Long
        Dim Red As Long
        Dim Green As Long

        Me.Label4.BackColor = _Colori_49.BackColor
        Me.Label6.BackColor = _Colori_49.BackColor
        Me.Label8.BackColor = _Colori_49.BackColor
        RestCol = 0
        Green = 0
        Red = 0

        ' The same blue swatch gives ToOle = &HFF0000 (16711680) here, since an OLE value puts
        ' blue in its third byte. The high byte is still zero.
        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(Me._Colori_49.BackColor)

        ' For 16711680 the And gives 0, so the value goes to FromOle unchanged.
        If (ColoreDecimale And &HFF000000) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And &HFFFFFF)
        End If
        ' The five zeros are only a floor. The mask keeps Hex at six digits or fewer, and Right
        ' then always cuts back to exactly six. For white, Hex(&HFFFFFF) is "FFFFFF", the joined
        ' "00000FFFFFF" has eleven characters, and Right keeps "FFFFFF".
        Me.Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_49.BackColor
        Me.Tempo.Enabled = False
        Me.I = MsgBox("Vuoi selezionare questo colore" & vbNewLine & "RGB " & Me.Label5.Text, MsgBoxStyle.Information + vbYesNo, "Colore selezionato")
        If Me.I = vbYes Then
            Me.Button2_Click(sender, e)
        Else
            Me.Tempo.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Same steps as _Colori_45_Click, for _Colori_50.
    ''' </summary>
    Private Sub _Colori_50_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _Colori_50.Click
        Dim ColoreDecimale As Object
        Dim RestCol As Long
        Dim Red As Long
        Dim Green As Long

        Me.Label4.BackColor = _Colori_50.BackColor
        Me.Label6.BackColor = _Colori_50.BackColor
        Me.Label8.BackColor = _Colori_50.BackColor
        RestCol = 0
        Green = 0
        Red = 0

        ' ToOle reads the swatch itself rather than Label4, although both now hold the same
        ' colour.
        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(Me._Colori_50.BackColor)

        ' As an Integer, &HFF000000 is -16777216, and And with it keeps bits 24 to 31 only. Any
        ' nonzero result, whether that Integer comes out positive or negative, sends the value
        ' down the system-colour path.
        If (ColoreDecimale And &HFF000000) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And &HFFFFFF)
        End If
        ' For R=0, G=16, B=32 the masked value is &H1020 and Hex drops the leading zeros, giving
        ' "1020". "00000" & "1020" is "000001020", and Right keeps "001020".
        Me.Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_50.BackColor
        Me.Tempo.Enabled = False
        Me.I = MsgBox("Vuoi selezionare questo colore" & vbNewLine & "RGB " & Me.Label5.Text, MsgBoxStyle.Information + vbYesNo, "Colore selezionato")
        If Me.I = vbYes Then
            Me.Button2_Click(sender, e)
        Else
            Me.Tempo.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Same steps as _Colori_45_Click, for _Colori_51.
    ''' </summary>
    Private Sub _Colori_51_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _Colori_51.Click
        Dim ColoreDecimale As Object
        Dim RestCol As Long
        Dim Red As Long
        Dim Green As Long

        Me.Label4.BackColor = _Colori_51.BackColor
        Me.Label6.BackColor = _Colori_51.BackColor
        Me.Label8.BackColor = _Colori_51.BackColor
        RestCol = 0
        Green = 0
        Red = 0

        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(Me._Colori_51.BackColor)

        If (ColoreDecimale And &HFF000000) <> 0 Then
            ' The low 24 bits passed here are the index. Whatever GetSysColor returns then
            ' replaces ColoreDecimale and is read by FromOle below as an OLE value, with red in
            ' the low byte.
            ColoreDecimale = GetSysColor(ColoreDecimale And &HFFFFFF)
        End If
        ' Label3 is written before the form colour and before the question, so the hex code is
        ' already on screen while the user decides.
        Me.Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_51.BackColor
        Me.Tempo.Enabled = False
        Me.I = MsgBox("Vuoi selezionare questo colore" & vbNewLine & "RGB " & Me.Label5.Text, MsgBoxStyle.Information + vbYesNo, "Colore selezionato")
        If Me.I = vbYes Then
            ' Me.I already holds the Yes answer when Button2_Click starts, and it keeps that value
            ' after this handler ends.
            Me.Button2_Click(sender, e)
        Else
            Me.Tempo.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Same steps as _Colori_45_Click, for _Colori_52.
    ''' </summary>
    Private Sub _Colori_52_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _Colori_52.Click
        Dim ColoreDecimale As Object
        Dim RestCol As Long
        Dim Red As Long
        Dim Green As Long

        ' A later click on any swatch overwrites these labels and the form colour in the same way.
        ' Nothing here keeps the colour that was shown before.
        Me.Label4.BackColor = _Colori_52.BackColor
        Me.Label6.BackColor = _Colori_52.BackColor
        Me.Label8.BackColor = _Colori_52.BackColor
        RestCol = 0
        Green = 0
        Red = 0

        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(Me._Colori_52.BackColor)

        If (ColoreDecimale And &HFF000000) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And &HFFFFFF)
        End If
        ' A value with a leading zero digit, R=10, G=11, B=12, gives the masked value &HA0B0C and
        ' Hex "A0B0C". The joined string is "00000A0B0C", and after Right the text is "0A0B0C".
        ' Hex letters come out in upper case.
        Me.Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_52.BackColor
        Me.Tempo.Enabled = False
        ' vbNewLine puts the "RGB" line under the question in the box. The title "Colore
        ' selezionato" is the same for every swatch.
        Me.I = MsgBox("Vuoi selezionare questo colore" & vbNewLine & "RGB " & Me.Label5.Text, MsgBoxStyle.Information + vbYesNo, "Colore selezionato")
        If Me.I = vbYes Then
            Me.Button2_Click(sender, e)
        Else
            Me.Tempo.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Same steps as _Colori_45_Click, for _Colori_53.
    ''' </summary>
    Private Sub _Colori_53_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _Colori_53.Click
        Dim ColoreDecimale As Object
        Dim RestCol As Long
        Dim Red As Long
        Dim Green As Long

        Me.Label4.BackColor = _Colori_53.BackColor
        Me.Label6.BackColor = _Colori_53.BackColor
        Me.Label8.BackColor = _Colori_53.BackColor
        RestCol = 0
        Green = 0
        Red = 0

        ' For SystemColors.WindowText, ToOle gives &H80000008, so the branch below runs and
        ' GetSysColor receives 8.
        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(Me._Colori_53.BackColor)

        If (ColoreDecimale And &HFF000000) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And &HFFFFFF)
        End If
        ' ToArgb places alpha in the top byte, so an opaque red comes out as &HFFFF0000. The mask
        ' turns that into &HFF0000 before Hex sees it.
        Me.Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_53.BackColor
        Me.Tempo.Enabled = False
        Me.I = MsgBox("Vuoi selezionare questo colore" & vbNewLine & "RGB " & Me.Label5.Text, MsgBoxStyle.Information + vbYesNo, "Colore selezionato")
        ' vbYes is the same value as MsgBoxResult.Yes, 6, so this test matches the
        ' MsgBoxResult.Yes test used by swatches 64 to 82.
        If Me.I = vbYes Then
            Me.Button2_Click(sender, e)
        Else
            Me.Tempo.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Same steps as _Colori_45_Click, for _Colori_54.
    ''' </summary>
    Private Sub _Colori_54_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _Colori_54.Click
        Dim ColoreDecimale As Object
        Dim RestCol As Long
        Dim Red As Long
        Dim Green As Long

        ' Label4, Label6 and Label8 are written by every swatch handler, so they always show the
        ' swatch clicked last.
        Me.Label4.BackColor = _Colori_54.BackColor
        Me.Label6.BackColor = _Colori_54.BackColor
        Me.Label8.BackColor = _Colori_54.BackColor
        RestCol = 0
        Green = 0
        Red = 0

        ' A named colour such as Color.Red also gives 255 here. ToOle flags only system colours,
        ' not named colours in general.
        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(Me._Colori_54.BackColor)

        If (ColoreDecimale And &HFF000000) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And &HFFFFFF)
        End If
        ' For R=18, G=52, B=86 the masked value is &H123456 and Hex already gives six digits.
        ' Right just removes the five padding zeros, and Label3 reads "#123456".
        Me.Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_54.BackColor
        Me.Tempo.Enabled = False
        Me.I = MsgBox("Vuoi selezionare questo colore" & vbNewLine & "RGB " & Me.Label5.Text, MsgBoxStyle.Information + vbYesNo, "Colore selezionato")
        If Me.I = vbYes Then
            ' Button2_Click is called as an ordinary method, so it runs at once, inside this Click
            ' handler, before control returns to the form.
            Me.Button2_Click(sender, e)
        Else
            Me.Tempo.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Same steps as _Colori_45_Click, for _Colori_55.
    ''' </summary>
    Private Sub _Colori_55_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _Colori_55.Click
        Dim ColoreDecimale As Object
        Dim RestCol As Long
        Dim Red As Long
        Dim Green As Long

        Me.Label4.BackColor = _Colori_55.BackColor
        Me.Label6.BackColor = _Colori_55.BackColor
        Me.Label8.BackColor = _Colori_55.BackColor
        RestCol = 0
        Green = 0
        Red = 0

        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(Me._Colori_55.BackColor)

        ' A colour built with Color.FromArgb never takes this branch, because ToOle gives it a
        ' zero high byte whatever its channel values are.
        If (ColoreDecimale And &HFF000000) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And &HFFFFFF)
        End If
        Me.Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_55.BackColor
        Me.Tempo.Enabled = False
        Me.I = MsgBox("Vuoi selezionare questo colore" & vbNewLine & "RGB " & Me.Label5.Text, MsgBoxStyle.Information + vbYesNo, "Colore selezionato")
        If Me.I = vbYes Then
            ' Besides sender, Button2_Click also receives this swatch's own Click EventArgs as e.
            Me.Button2_Click(sender, e)
        Else
            Me.Tempo.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Same steps as _Colori_45_Click, for _Colori_56.
    ''' </summary>
    Private Sub _Colori_56_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _Colori_56.Click
        Dim ColoreDecimale As Object
        Dim RestCol As Long
        Dim Red As Long
        Dim Green As Long

        Me.Label4.BackColor = _Colori_56.BackColor
        Me.Label6.BackColor = _Colori_56.BackColor
        Me.Label8.BackColor = _Colori_56.BackColor
        RestCol = 0
        Green = 0
        Red = 0

        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(Me._Colori_56.BackColor)

        If (ColoreDecimale And &HFF000000) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And &HFFFFFF)
        End If
        ' The smallest nonzero case, R=0, G=0, B=1, has masked value 1 and Hex "1". After padding
        ' it becomes "000001", so Label3 reads "#000001".
        Me.Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_56.BackColor
        ' Tempo is a single timer shared by all swatch handlers. Each handler switches it off
        ' here, whatever its state was before the click.
        Me.Tempo.Enabled = False
        Me.I = MsgBox("Vuoi selezionare questo colore" & vbNewLine & "RGB " & Me.Label5.Text, MsgBoxStyle.Information + vbYesNo, "Colore selezionato")
        If Me.I = vbYes Then
            Me.Button2_Click(sender, e)
        Else
            Me.Tempo.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Same steps as _Colori_45_Click, for _Colori_57.
    ''' </summary>
    Private Sub _Colori_57_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _Colori_57.Click
        Dim ColoreDecimale As Object
        Dim RestCol As Long
        Dim Red As Long
        Dim Green As Long

        Me.Label4.BackColor = _Colori_57.BackColor
        Me.Label6.BackColor = _Colori_57.BackColor
        Me.Label8.BackColor = _Colori_57.BackColor
        RestCol = 0
        Green = 0
        Red = 0

        ' For SystemColors.Highlight, ToOle gives &H8000000D, which masks to 13 below.
        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(Me._Colori_57.BackColor)

        If (ColoreDecimale And &HFF000000) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And &HFFFFFF)
        End If
        Me.Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)
        ' Child controls whose own BackColor was never set take the colour of their parent, so
        ' they change with the form here. Label4, Label6 and Label8 already hold the swatch colour
        ' explicitly.
        Me.BackColor = _Colori_57.BackColor
        Me.Tempo.Enabled = False
        Me.I = MsgBox("Vuoi selezionare questo colore" & vbNewLine & "RGB " & Me.Label5.Text, MsgBoxStyle.Information + vbYesNo, "Colore selezionato")
        If Me.I = vbYes Then
            Me.Button2_Click(sender, e)
        Else
            Me.Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_45_Click, for _Colori_58.
    ''' </summary>
    Private Sub _Colori_58_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _Colori_58.Click
        Dim ColoreDecimale As Object
        Dim RestCol As Long
        Dim Red As Long
        Dim Green As Long

        Me.Label4.BackColor = _Colori_58.BackColor
        Me.Label6.BackColor = _Colori_58.BackColor
        Me.Label8.BackColor = _Colori_58.BackColor
        RestCol = 0
        Green = 0
        Red = 0

        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(Me._Colori_58.BackColor)

        ' GetSysColor is called only for values with a nonzero high byte. Ordinary RGB swatch
        ' colours never reach it.
        If (ColoreDecimale And &HFF000000) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And &HFFFFFF)
        End If
        ' Label3 always ends up as seven characters: "#" followed by exactly six hex digits.
        Me.Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_58.BackColor
        Me.Tempo.Enabled = False
        Me.I = MsgBox("Vuoi selezionare questo colore" & vbNewLine & "RGB " & Me.Label5.Text, MsgBoxStyle.Information + vbYesNo, "Colore selezionato")
        If Me.I = vbYes Then
            ' After Button2_Click returns, only End If and End Sub follow. Any change it makes to
            ' the form, Tempo or Label3 is what remains.
            Me.Button2_Click(sender, e)
        Else
            Me.Tempo.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Same steps as _Colori_45_Click, for _Colori_59.
    ''' </summary>
    Private Sub _Colori_59_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _Colori_59.Click
        Dim ColoreDecimale As Object
        Dim RestCol As Long
        Dim Red As Long
        Dim Green As Long

        Me.Label4.BackColor = _Colori_59.BackColor
        Me.Label6.BackColor = _Colori_59.BackColor
        Me.Label8.BackColor = _Colori_59.BackColor
        RestCol = 0
        Green = 0
        Red = 0

        ' For SystemColors.ActiveCaption, ToOle gives &H80000002, so GetSysColor receives 2 below.
        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(Me._Colori_59.BackColor)

        If (ColoreDecimale And &HFF000000) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And &HFFFFFF)
        End If
        Me.Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_59.BackColor
        Me.Tempo.Enabled = False
        Me.I = MsgBox("Vuoi selezionare questo colore" & vbNewLine & "RGB " & Me.Label5.Text, MsgBoxStyle.Information + vbYesNo, "Colore selezionato")
        If Me.I = vbYes Then
            Me.Button2_Click(sender, e)
        Else
            Me.Tempo.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Same steps as _Colori_45_Click, for _Colori_60.
    ''' </summary>
    Private Sub _Colori_60_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _Colori_60.Click
        Dim ColoreDecimale As Object
        Dim RestCol As Long
        Dim Red As Long
        Dim Green As Long

        Me.Label4.BackColor = _Colori_60.BackColor
        Me.Label6.BackColor = _Colori_60.BackColor
        Me.Label8.BackColor = _Colori_60.BackColor
        RestCol = 0
        Green = 0
        Red = 0

        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(Me._Colori_60.BackColor)

        If (ColoreDecimale And &HFF000000) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And &HFFFFFF)
        End If
        ' Hex is applied to the masked Integer, a value from 0 to &HFFFFFF (16777215). It never
        ' sees a negative number and never prints more than six digits.
        Me.Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_60.BackColor
        Me.Tempo.Enabled = False
        Me.I = MsgBox("Vuoi selezionare questo colore" & vbNewLine & "RGB " & Me.Label5.Text, MsgBoxStyle.Information + vbYesNo, "Colore selezionato")
        If Me.I = vbYes Then
            ' Because sender is passed through, _Colori_60 is the object Button2_Click receives,
            ' even though no button was clicked.
            Me.Button2_Click(sender, e)
        Else
            Me.Tempo.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Same steps as _Colori_45_Click, for _Colori_61.
    ''' </summary>
    Private Sub _Colori_61_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _Colori_61.Click
        Dim ColoreDecimale As Object
        Dim RestCol As Long
        Dim Red As Long
        Dim Green As Long

        Me.Label4.BackColor = _Colori_61.BackColor
        Me.Label6.BackColor = _Colori_61.BackColor
        Me.Label8.BackColor = _Colori_61.BackColor
        RestCol = 0
        Green = 0
        Red = 0

        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(Me._Colori_61.BackColor)

        If (ColoreDecimale And &HFF000000) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And &HFFFFFF)
        End If
        Me.Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)
        ' The form takes the swatch colour after Label3 has its text, so the whole window already
        ' shows the candidate colour when the question appears.
        Me.BackColor = _Colori_61.BackColor
        Me.Tempo.Enabled = False
        Me.I = MsgBox("Vuoi selezionare questo colore" & vbNewLine & "RGB " & Me.Label5.Text, MsgBoxStyle.Information + vbYesNo, "Colore selezionato")
        If Me.I = vbYes Then
            Me.Button2_Click(sender, e)
        Else
            ' Only Tempo is restored on this path. The labels, Label3 and the form keep
            ' _Colori_61's colour until another swatch click or other code changes them.
            Me.Tempo.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Same steps as _Colori_45_Click, for _Colori_62.
    ''' </summary>
    Private Sub _Colori_62_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _Colori_62.Click
        Dim ColoreDecimale As Object
        Dim RestCol As Long
        Dim Red As Long
        Dim Green As Long

        Me.Label4.BackColor = _Colori_62.BackColor
        Me.Label6.BackColor = _Colori_62.BackColor
        Me.Label8.BackColor = _Colori_62.BackColor
        RestCol = 0
        Green = 0
        Red = 0

        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(Me._Colori_62.BackColor)

        ' For SystemColors.ControlText, ToOle gives &H80000012, so this branch passes 18 to
        ' GetSysColor.
        If (ColoreDecimale And &HFF000000) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And &HFFFFFF)
        End If
        ' Label3's text is rebuilt from scratch on every click, so the previous swatch's code is
        ' fully replaced.
        Me.Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_62.BackColor
        Me.Tempo.Enabled = False
        Me.I = MsgBox("Vuoi selezionare questo colore" & vbNewLine & "RGB " & Me.Label5.Text, MsgBoxStyle.Information + vbYesNo, "Colore selezionato")
        If Me.I = vbYes Then
            Me.Button2_Click(sender, e)
        Else
            Me.Tempo.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Same steps as _Colori_45_Click, for _Colori_63, the last swatch in the grid.
    ''' </summary>
    Private Sub _Colori_63_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _Colori_63.Click
        Dim ColoreDecimale As Object
        Dim RestCol As Long
        Dim Red As Long
        Dim Green As Long

        Me.Label4.BackColor = _Colori_63.BackColor
        Me.Label6.BackColor = _Colori_63.BackColor
        Me.Label8.BackColor = _Colori_63.BackColor
        RestCol = 0
        Green = 0
        Red = 0

        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(Me._Colori_63.BackColor)

        If (ColoreDecimale And &HFF000000) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And &HFFFFFF)
        End If
        Me.Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_63.BackColor
        Me.Tempo.Enabled = False
        Me.I = MsgBox("Vuoi selezionare questo colore" & vbNewLine & "RGB " & Me.Label5.Text, MsgBoxStyle.Information + vbYesNo, "Colore selezionato")
        If Me.I = vbYes Then
            ' _Colori_63 reaches Button2_Click only through a Yes answer, the same way as each of
            ' the other swatch handlers.
            Me.Button2_Click(sender, e)
        Else
            Me.Tempo.Enabled = True
        End If
    End Sub
#End Region

End Class
