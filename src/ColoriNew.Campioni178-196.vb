' Handles clicks on the colour swatches _Colori_178 to _Colori_196, and every handler runs the
' same steps on its own swatch's BackColor. It copies that colour to Label4, Label6, Label8 and
' the form, then turns it into a "#RRGGBB" string in Label3; a system colour is first resolved
' through GetSysColor. Tempo is switched off before a Yes/No message box asks whether to select
' the colour. Yes hands control to Button2_Click, and No switches Tempo back on. All the handlers
' write to the same form controls, so the last swatch clicked decides what they show.
Partial Class ColoriNew
    Inherits System.Windows.Forms.Form

#Region "Uso"

#Region "178 Click"
    ''' <summary>
    ''' Runs on a click of _Colori_178 and reads only that swatch's BackColor, so the three labels,
    ''' Label3 and the form all describe one colour. The labels and Label3 are set before the modal
    ''' box opens, so the colour is visible while the user answers.
    ''' </summary>
    Private Sub _Colori_178_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_178.Click
        Label4.BackColor = _Colori_178.BackColor
        Label6.BackColor = _Colori_178.BackColor
        Label8.BackColor = _Colori_178.BackColor
        Dim Valore As Long
        ' ColoreDecimale is typed Object, so the And tests and the GetSysColor call below act on
        ' it through late binding at run time.
        Dim ColoreDecimale As Object
        Dim sRGB As Long, Indice As Long
        sRGB = 0
        Indice = 0
        Valore = 0
        ' ToOle puts red in the low byte, so Color.FromArgb(0, 0, 128) becomes &H800000. That is
        ' the reverse of the #RRGGBB order shown in Label3.
        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(_Colori_178.BackColor)
        ' -16777216 is &HFF000000, so the test is non-zero only when the top byte is set, which is
        ' the form ToOle uses for a system colour. An ordinary value such as &H800000 gives 0 and
        ' is kept as it is.
        If (ColoreDecimale And -16777216) <> 0 Then
            ' 16777215 is &HFFFFFF, so a value such as &H8000000F reaches GetSysColor as 15. Its
            ' result replaces ColoreDecimale before FromOle reads it.
            ColoreDecimale = GetSysColor(ColoreDecimale And 16777215)
        Else
        End If
        ' FromOle and ToArgb put the value in R-G-B order, padded to six digits, so red shows as
        ' "#FF0000" and blue as "#0000FF".
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_178.BackColor
        ' Tempo is switched off before the modal box opens. In this handler it is switched back on
        ' only when the answer is No.
        Tempo.Enabled = False
        ' The prompt puts Label5's current text after "RGB " on a second line, which Chr(13) &
        ' Chr(10) starts. This handler does not change Label5.
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " _
    & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        ' Yes passes this handler's own sender and e to Button2_Click, so inside that method
        ' sender is the swatch, not Button2.
        If I = vbYes Then
            Call Button2_Click(sender, e)
        Else : Tempo.Enabled = True

        End If

    End Sub
#End Region
#Region "179 Click"
    ''' <summary>
    ''' Follows the same steps as the _Colori_178 handler, driven by _Colori_179. A change to the
    ''' shared sequence has to be repeated in each of these handlers to keep them alike.
    ''' </summary>
    Private Sub _Colori_179_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_179.Click
        Label4.BackColor = _Colori_179.BackColor
        Label6.BackColor = _Colori_179.BackColor
        Label8.BackColor = _Colori_179.BackColor

        Dim Valore As Long
        Dim ColoreDecimale As Object
        Dim sRGB As Long, Indice As Long
        sRGB = 0
        Indice = 0
        Valore = 0

        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(_Colori_179.BackColor)
        If (ColoreDecimale And -16777216) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And 16777215)
        Else
        End If
        ' Worked example: a swatch of Color.FromArgb(18, 52, 86) gives &H563412 from ToOle.
        ' FromOle rebuilds the colour, ToArgb gives &HFF123456, and the mask leaves &H123456, so
        ' Label3 reads "#123456".
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_179.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " _
    & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        If I = vbYes Then
            Call Button2_Click(sender, e)
        Else : Tempo.Enabled = True

        End If
    End Sub
#End Region
#Region "180 Click"
    ''' <summary>
    ''' Click of _Colori_180. It repeats the swatch-to-labels, hex and confirmation steps on this
    ''' control's BackColor.
    ''' </summary>
    Private Sub _Colori_180_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_180.Click
        Label4.BackColor = _Colori_180.BackColor
        Label6.BackColor = _Colori_180.BackColor
        Label8.BackColor = _Colori_180.BackColor
        Dim Valore As Long
        Dim ColoreDecimale As Object
        Dim sRGB As Long, Indice As Long
        sRGB = 0
        Indice = 0
        Valore = 0

        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(_Colori_180.BackColor)
        ' For an ordinary colour the top byte is zero, so this branch is skipped and
        ' ColoreDecimale goes to FromOle unchanged.
        If (ColoreDecimale And -16777216) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And 16777215)
        Else
        End If
        ' Black shows why the padding is needed. The masked ToArgb value is 0, Hex gives "0", and
        ' "00000" & "0" is "000000", so Label3 reads "#000000".
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_180.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " _
   & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        If I = vbYes Then
            Call Button2_Click(sender, e)
        Else : Tempo.Enabled = True

        End If
    End Sub
#End Region
#Region "181 Click"
    ''' <summary>
    ''' Click of _Colori_181, with the same sequence applied to this swatch.
    ''' </summary>
    Private Sub _Colori_181_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_181.Click
        Label4.BackColor = _Colori_181.BackColor
        Label6.BackColor = _Colori_181.BackColor
        Label8.BackColor = _Colori_181.BackColor
        Dim Valore As Long
        Dim ColoreDecimale As Object
        Dim sRGB As Long, Indice As Long
        sRGB = 0
        Indice = 0
        Valore = 0

        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(_Colori_181.BackColor)
        If (ColoreDecimale And -16777216) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And 16777215)
        Else
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)
        ' The form, like the three labels, takes BackColor directly rather than the value rebuilt
        ' through ToOle and FromOle. Only Label3 goes through the conversion.
        Me.BackColor = _Colori_181.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " _
     & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        If I = vbYes Then
            Call Button2_Click(sender, e)
        Else : Tempo.Enabled = True

        End If
    End Sub
#End Region
#Region "182 Click"
    ''' <summary>
    ''' Click of _Colori_182, with the same sequence applied to this swatch.
    ''' </summary>
    Private Sub _Colori_182_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_182.Click
        Label4.BackColor = _Colori_182.BackColor
        Label6.BackColor = _Colori_182.BackColor
        Label8.BackColor = _Colori_182.BackColor
        Dim Valore As Long
        Dim ColoreDecimale As Object
        Dim sRGB As Long, Indice As Long
        sRGB = 0
        Indice = 0
        Valore = 0

        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(_Colori_182.BackColor)
        If (ColoreDecimale And -16777216) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And 16777215)
        Else
        End If
        ' White gives &HFFFFFF after the mask, and Hex gives "FFFFFF". Right keeps the last six
        ' characters of "00000FFFFFF", so Label3 reads "#FFFFFF".
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_182.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " _
      & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        If I = vbYes Then
            Call Button2_Click(sender, e)
        Else : Tempo.Enabled = True

        End If

    End Sub
#End Region
#Region "183 Click"
    ''' <summary>
    ''' Click of _Colori_183, with the same sequence applied to this swatch.
    ''' </summary>
    Private Sub _Colori_183_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_183.Click
        Label4.BackColor = _Colori_183.BackColor
        Label6.BackColor = _Colori_183.BackColor
        Label8.BackColor = _Colori_183.BackColor
        Dim Valore As Long
        Dim ColoreDecimale As Object
        Dim sRGB As Long, Indice As Long
        sRGB = 0
        Indice = 0
        Valore = 0

        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(_Colori_183.BackColor)
        If (ColoreDecimale And -16777216) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And 16777215)
        Else
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_183.BackColor
        ' MsgBox below is modal, so no other swatch on this form can be clicked until the user
        ' answers. Tempo stays off for that whole time.
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " _
      & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        If I = vbYes Then
            Call Button2_Click(sender, e)
        Else : Tempo.Enabled = True

        End If

    End Sub
#End Region
#Region "184 Click"

    ''' <summary>
    ''' Click of _Colori_184, with the same sequence applied to this swatch.
    ''' </summary>
    Private Sub _Colori_184_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_184.Click
        Label4.BackColor = _Colori_184.BackColor
        Label6.BackColor = _Colori_184.BackColor
        Label8.BackColor = _Colori_184.BackColor
        Dim Valore As Long
        Dim ColoreDecimale As Object
        Dim sRGB As Long, Indice As Long
        sRGB = 0
        Indice = 0
        Valore = 0

        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(_Colori_184.BackColor)
        If (ColoreDecimale And -16777216) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And 16777215)
        Else
        End If
        ' Alpha never reaches Label3 because the mask drops the top byte of ToArgb. For example,
        ' &HFF000080 ends as &H80 and prints as "000080".
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_184.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " _
      & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        If I = vbYes Then
            Call Button2_Click(sender, e)
        Else : Tempo.Enabled = True

        End If

    End Sub
#End Region
#Region "185 Click"
    ''' <summary>
    ''' Click of _Colori_185, with the same sequence applied to this swatch.
    ''' </summary>
    Private Sub _Colori_185_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_185.Click
        Label4.BackColor = _Colori_185.BackColor
        Label6.BackColor = _Colori_185.BackColor
        Label8.BackColor = _Colori_185.BackColor
        Dim Valore As Long
        Dim ColoreDecimale As Object
        Dim sRGB As Long, Indice As Long
        sRGB = 0
        Indice = 0
        Valore = 0

        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(_Colori_185.BackColor)
        If (ColoreDecimale And -16777216) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And 16777215)
        Else
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_185.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " _
      & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        ' Only Yes calls Button2_Click. No switches Tempo back on and leaves the labels, Label3
        ' and the form showing this swatch's colour.
        If I = vbYes Then
            Call Button2_Click(sender, e)
        Else : Tempo.Enabled = True

        End If

    End Sub
#End Region
#Region "186 Click"

    ''' <summary>
    ''' Click of _Colori_186. The body repeats the shared sequence line for line.
    ''' </summary>
    Private Sub _Colori_186_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_186.Click
        Label4.BackColor = _Colori_186.BackColor
        Label6.BackColor = _Colori_186.BackColor
        Label8.BackColor = _Colori_186.BackColor
        Dim Valore As Long
        Dim ColoreDecimale As Object
        Dim sRGB As Long, Indice As Long
        sRGB = 0
        Indice = 0
        Valore = 0

        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(_Colori_186.BackColor)
        If (ColoreDecimale And -16777216) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And 16777215)
        Else
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_186.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " _
       & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        ' When Button2_Click runs, Label3, Label4, Label6, Label8 and the form already hold this
        ' swatch's colour, because they are set before the question.
        If I = vbYes Then
            Call Button2_Click(sender, e)
        Else : Tempo.Enabled = True

        End If

    End Sub
#End Region
#Region "187 Click"

    ''' <summary>
    ''' Click of _Colori_187, with the same sequence applied to this swatch.
    ''' </summary>
    Private Sub _Colori_187_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_187.Click
        Label4.BackColor = _Colori_187.BackColor
        Label6.BackColor = _Colori_187.BackColor
        Label8.BackColor = _Colori_187.BackColor
        Dim Valore As Long
        Dim ColoreDecimale As Object
        Dim sRGB As Long, Indice As Long
        sRGB = 0
        Indice = 0
        Valore = 0

        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(_Colori_187.BackColor)
        If (ColoreDecimale And -16777216) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And 16777215)
        Else
        End If
        ' Right trims from the left, so a five-digit hex such as "80000" becomes "0000080000" and
        ' then "080000". This keeps red in the first two digits.
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_187.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " _
       & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        If I = vbYes Then
            Call Button2_Click(sender, e)
        Else : Tempo.Enabled = True

        End If

    End Sub
#End Region
#Region "188 Click"

    ''' <summary>
    ''' Click of _Colori_188, with the same sequence applied to this swatch.
    ''' </summary>
    Private Sub _Colori_188_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_188.Click
        ' Label4, Label6 and Label8 get the colour only as BackColor, and their text is left as it
        ' was.
        Label4.BackColor = _Colori_188.BackColor
        Label6.BackColor = _Colori_188.BackColor
        Label8.BackColor = _Colori_188.BackColor
        Dim Valore As Long
        Dim ColoreDecimale As Object
        Dim sRGB As Long, Indice As Long
        sRGB = 0
        Indice = 0
        Valore = 0

        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(_Colori_188.BackColor)
        If (ColoreDecimale And -16777216) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And 16777215)
        Else
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_188.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " _
       & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        If I = vbYes Then
            Call Button2_Click(sender, e)
        Else : Tempo.Enabled = True

        End If
    End Sub
#End Region
#Region "189 Click"
    ''' <summary>
    ''' Click of _Colori_189, with the same sequence applied to this swatch.
    ''' </summary>
    Private Sub _Colori_189_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_189.Click
        Label4.BackColor = _Colori_189.BackColor
        Label6.BackColor = _Colori_189.BackColor
        Label8.BackColor = _Colori_189.BackColor
        Dim Valore As Long
        Dim ColoreDecimale As Object
        Dim sRGB As Long, Indice As Long
        sRGB = 0
        Indice = 0
        Valore = 0

        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(_Colori_189.BackColor)
        If (ColoreDecimale And -16777216) <> 0 Then
            ' For a system colour, Label3 shows GetSysColor's value at the moment of the click.
            ' The form and labels keep the swatch's Color as it is.
            ColoreDecimale = GetSysColor(ColoreDecimale And 16777215)
        Else
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_189.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " _
       & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        If I = vbYes Then
            Call Button2_Click(sender, e)
        Else : Tempo.Enabled = True

        End If

    End Sub
#End Region
#Region "190 Click"
    ''' <summary>
    ''' Click of _Colori_190, with the same sequence applied to this swatch.
    ''' </summary>
    Private Sub _Colori_190_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_190.Click
        Label4.BackColor = _Colori_190.BackColor
        Label6.BackColor = _Colori_190.BackColor
        Label8.BackColor = _Colori_190.BackColor
        Dim Valore As Long
        Dim ColoreDecimale As Object
        Dim sRGB As Long, Indice As Long
        sRGB = 0
        Indice = 0
        Valore = 0

        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(_Colori_190.BackColor)
        If (ColoreDecimale And -16777216) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And 16777215)
        Else
        End If
        ' The "#" is added outside Right, and "00000" & Hex(...) always has at least six
        ' characters, so Label3 always gets exactly seven characters.
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_190.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " _
       & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        If I = vbYes Then
            Call Button2_Click(sender, e)
        Else : Tempo.Enabled = True

        End If

    End Sub
#End Region
#Region "191 Click"
    ''' <summary>
    ''' Click of _Colori_191, with the same sequence applied to this swatch.
    ''' </summary>
    Private Sub _Colori_191_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_191.Click
        Label4.BackColor = _Colori_191.BackColor
        Label6.BackColor = _Colori_191.BackColor
        Label8.BackColor = _Colori_191.BackColor
        Dim Valore As Long
        Dim ColoreDecimale As Object
        Dim sRGB As Long, Indice As Long
        sRGB = 0
        Indice = 0
        Valore = 0

        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(_Colori_191.BackColor)
        If (ColoreDecimale And -16777216) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And 16777215)
        Else
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_191.BackColor
        Tempo.Enabled = False
        ' MsgBox blocks until it is answered, so the test below runs only after the user picks Yes
        ' or No.
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " _
       & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        If I = vbYes Then
            Call Button2_Click(sender, e)
        Else : Tempo.Enabled = True

        End If

    End Sub
#End Region
#Region "192 Click"
    ''' <summary>
    ''' Click of _Colori_192, with the same sequence applied to this swatch.
    ''' </summary>
    Private Sub _Colori_192_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_192.Click
        Label4.BackColor = _Colori_192.BackColor
        Label6.BackColor = _Colori_192.BackColor
        Label8.BackColor = _Colori_192.BackColor
        Dim Valore As Long
        Dim ColoreDecimale As Object
        Dim sRGB As Long, Indice As Long
        sRGB = 0
        Indice = 0
        Valore = 0

        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(_Colori_192.BackColor)
        If (ColoreDecimale And -16777216) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And 16777215)
        Else
        End If
        ' ToArgb of an opaque colour is negative, for example &HFF123456. The mask clears the
        ' alpha byte, so Hex works on &H123456.
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_192.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " _
       & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        If I = vbYes Then
            Call Button2_Click(sender, e)
        Else : Tempo.Enabled = True

        End If

    End Sub
#End Region
#Region "193 Click"
    ''' <summary>
    ''' Click of _Colori_193, with the same sequence applied to this swatch.
    ''' </summary>
    Private Sub _Colori_193_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_193.Click
        Label4.BackColor = _Colori_193.BackColor
        Label6.BackColor = _Colori_193.BackColor
        Label8.BackColor = _Colori_193.BackColor
        Dim Valore As Long
        Dim ColoreDecimale As Object
        Dim sRGB As Long, Indice As Long
        sRGB = 0
        Indice = 0
        Valore = 0

        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(_Colori_193.BackColor)
        If (ColoreDecimale And -16777216) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And 16777215)
        Else
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_193.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " _
     & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        If I = vbYes Then
            Call Button2_Click(sender, e)
        Else : Tempo.Enabled = True

        End If

    End Sub
#End Region
#Region "194 Click"
    ''' <summary>
    ''' Click of _Colori_194, with the same sequence applied to this swatch.
    ''' </summary>
    Private Sub _Colori_194_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_194.Click
        Label4.BackColor = _Colori_194.BackColor
        Label6.BackColor = _Colori_194.BackColor
        Label8.BackColor = _Colori_194.BackColor
        Dim Valore As Long
        Dim ColoreDecimale As Object
        Dim sRGB As Long, Indice As Long
        sRGB = 0
        Indice = 0
        Valore = 0

        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(_Colori_194.BackColor)
        If (ColoreDecimale And -16777216) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And 16777215)
        Else
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_194.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " _
      & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        If I = vbYes Then
            Call Button2_Click(sender, e)
        Else : Tempo.Enabled = True

        End If

    End Sub
#End Region
#Region "195 Click"
    ''' <summary>
    ''' Click of _Colori_195, with the same sequence applied to this swatch.
    ''' </summary>
    Private Sub _Colori_195_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_195.Click
        Label4.BackColor = _Colori_195.BackColor
        Label6.BackColor = _Colori_195.BackColor
        Label8.BackColor = _Colori_195.BackColor

        Dim Valore As Long
        Dim ColoreDecimale As Object
        Dim sRGB As Long, Indice As Long
        sRGB = 0
        Indice = 0
        Valore = 0

        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(_Colori_195.BackColor)
        If (ColoreDecimale And -16777216) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And 16777215)
        Else
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_195.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " _
     & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        If I = vbYes Then
            Call Button2_Click(sender, e)
        Else : Tempo.Enabled = True

        End If

    End Sub
#End Region
#Region "196 Click"
    ''' <summary>
    ''' Click of _Colori_196, the last handler in this group. It follows the same steps as the
    ''' _Colori_178 to _Colori_195 handlers.
    ''' </summary>
    Private Sub _Colori_196_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_196.Click
        Label4.BackColor = _Colori_196.BackColor
        Label6.BackColor = _Colori_196.BackColor
        Label8.BackColor = _Colori_196.BackColor

        Dim Valore As Long
        Dim ColoreDecimale As Object
        Dim sRGB As Long, Indice As Long
        sRGB = 0
        Indice = 0
        Valore = 0

        ColoreDecimale = System.Drawing.ColorTranslator.ToOle(_Colori_196.BackColor)
        If (ColoreDecimale And -16777216) <> 0 Then
            ColoreDecimale = GetSysColor(ColoreDecimale And 16777215)
        Else
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(ColoreDecimale).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_196.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " _
       & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        ' As in every handler here, Yes hands over to Button2_Click and No restores Tempo.
        If I = vbYes Then
            Call Button2_Click(sender, e)
        Else : Tempo.Enabled = True

        End If

    End Sub
#End Region
#End Region

End Class
