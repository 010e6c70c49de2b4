Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Friend Class ColoriNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Previews the color of swatch 100 on three labels and on the form, shows its code in Label3,
    ''' then asks whether to pick it. The eighteen handlers below repeat these steps with only the
    ''' button changed, so a change made here must be made in all of them.
    ''' </summary>
    Private Sub _Colori_100_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_100.Click
        Dim OleColor As Object, Color As Long, Blue As Long, Green As Long, Red As Long, temp As Long
        ' Label4, Label6 and Label8 take the swatch color before the question is asked, so the
        ' preview is already visible behind the message box.
        Label4.BackColor = _Colori_100.BackColor
        Label6.BackColor = _Colori_100.BackColor
        Label8.BackColor = _Colori_100.BackColor

        Blue = 0
        Green = 0
        Red = 0
        'Ottieni il valore OLE_COLOR del colore selezionato
        OleColor = ColorTranslator.ToOle(_Colori_100.BackColor)

        'Verifica se il colore selezionato corrisponde ad uno già presente
        'nella tavolozza di colori di sistema
        If (OleColor And &HFF000000) <> 0 Then
            ' A set high byte marks a system color. Its low bits are then an index, not an RGB
            ' value. GetSysColor turns that index into the color in use, so the code shown is a
            ' real color. Without this step a button left at a system color would print the flag
            ' and the index instead.
            OleColor = GetSysColor((OleColor And &HFFFFFF))
        End If

        ' The value is laid out as 0x00BBGGRR; FromOle and ToArgb turn it to red, green, blue,
        ' padded to six digits. Red 255, green 0, blue 0 gives "#FF0000", and red 0, green 0, blue
        ' 255 gives "#0000FF".
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(OleColor).ToArgb() And &HFFFFFF), 6)

        ' The form background takes the swatch color and keeps it whichever answer is given.
        Me.BackColor = _Colori_100.BackColor
        ' The timer is stopped before the modal question because its ticks keep firing while the
        ' message box is open.
        Tempo.Enabled = False
        ' Label5 is not written in this handler, so the RGB text in the prompt is whatever Label5
        ' already holds.
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, vbYesNo + vbInformation, "Colore selezionato")
        If I = vbYes Then
            ' The swatch button and its event data are passed on, not those of Button2. The timer
            ' stays stopped on this path.
            Button2_Click(sender, e)
        Else
            ' Declining restarts the timer, so its ticks resume only after the question is
            ' answered No.
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_100_Click, for swatch 101. Keep the two in step.
    ''' </summary>
    Private Sub _Colori_101_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_101.Click
        Dim OleColor As Object, Color As Long, Blue As Long, Green As Long, Red As Long, temp As Long
        Label4.BackColor = _Colori_101.BackColor
        Label6.BackColor = _Colori_101.BackColor
        Label8.BackColor = _Colori_101.BackColor

        Blue = 0
        Green = 0
        Red = 0
        'Ottieni il valore OLE_COLOR del colore selezionato
        OleColor = ColorTranslator.ToOle(_Colori_101.BackColor)

        'Verifica se il colore selezionato corrisponde ad uno già presente
        'nella tavolozza di colori di sistema
        If (OleColor And &HFF000000) <> 0 Then
            OleColor = GetSysColor((OleColor And &HFFFFFF))
        End If

        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(OleColor).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_101.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, vbYesNo + vbInformation, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_100_Click, for swatch 83. Keep the two in step.
    ''' </summary>
    Private Sub _Colori_83_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_83.Click
        Dim OleColor As Object, Color As Long, Blue As Long, Green As Long, Red As Long, temp As Long
        Label4.BackColor = _Colori_83.BackColor
        Label6.BackColor = _Colori_83.BackColor
        Label8.BackColor = _Colori_83.BackColor

        Blue = 0
        Green = 0
        Red = 0
        'Ottieni il valore OLE_COLOR del colore selezionato
        OleColor = ColorTranslator.ToOle(_Colori_83.BackColor)

        'Verifica se il colore selezionato corrisponde ad uno già presente
        'nella tavolozza di colori di sistema
        If (OleColor And &HFF000000) <> 0 Then
            OleColor = GetSysColor((OleColor And &HFFFFFF))
        End If

        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(OleColor).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_83.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, vbYesNo + vbInformation, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_100_Click, for swatch 84. Keep the two in step.
    ''' </summary>
    Private Sub _Colori_84_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_84.Click
        Dim OleColor As Object, Color As Long, Blue As Long, Green As Long, Red As Long, temp As Long
        Label4.BackColor = _Colori_84.BackColor
        Label6.BackColor = _Colori_84.BackColor
        Label8.BackColor = _Colori_84.BackColor

        Blue = 0
        Green = 0
        Red = 0
        'Ottieni il valore OLE_COLOR del colore selezionato
        OleColor = ColorTranslator.ToOle(_Colori_84.BackColor)

        'Verifica se il colore selezionato corrisponde ad uno già presente
        'nella tavolozza di colori di sistema
        If (OleColor And &HFF000000) <> 0 Then
            OleColor = GetSysColor((OleColor And &HFFFFFF))
        End If

        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(OleColor).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_84.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, vbYesNo + vbInformation, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_100_Click, for swatch 85. Keep the two in step.
    ''' </summary>
    Private Sub _Colori_85_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_85.Click
        Dim OleColor As Object, Color As Long, Blue As Long, Green As Long, Red As Long, temp As Long
        Label4.BackColor = _Colori_85.BackColor
        Label6.BackColor = _Colori_85.BackColor
        Label8.BackColor = _Colori_85.BackColor

        Blue = 0
        Green = 0
        Red = 0
        'Ottieni il valore OLE_COLOR del colore selezionato
        OleColor = ColorTranslator.ToOle(_Colori_85.BackColor)

        'Verifica se il colore selezionato corrisponde ad uno già presente
        'nella tavolozza di colori di sistema
        If (OleColor And &HFF000000) <> 0 Then
            OleColor = GetSysColor((OleColor And &HFFFFFF))
        End If

        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(OleColor).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_85.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, vbYesNo + vbInformation, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_100_Click, for swatch 86. Keep the two in step.
    ''' </summary>
    Private Sub _Colori_86_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_86.Click
        Dim OleColor As Object, Color As Long, Blue As Long, Green As Long, Red As Long, temp As Long
        Label4.BackColor = _Colori_86.BackColor
        Label6.BackColor = _Colori_86.BackColor
        Label8.BackColor = _Colori_86.BackColor

        Blue = 0
        Green = 0
        Red = 0
        'Ottieni il valore OLE_COLOR del colore selezionato
        OleColor = ColorTranslator.ToOle(_Colori_86.BackColor)

        'Verifica se il colore selezionato corrisponde ad uno già presente
        'nella tavolozza di colori di sistema
        If (OleColor And &HFF000000) <> 0 Then
            OleColor = GetSysColor((OleColor And &HFFFFFF))
        End If

        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(OleColor).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_86.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, vbYesNo + vbInformation, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_100_Click, for swatch 87. Keep the two in step.
    ''' </summary>
    Private Sub _Colori_87_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_87.Click
        Dim OleColor As Object, Color As Long, Blue As Long, Green As Long, Red As Long, temp As Long
        Label4.BackColor = _Colori_87.BackColor
        Label6.BackColor = _Colori_87.BackColor
        Label8.BackColor = _Colori_87.BackColor

        Blue = 0
        Green = 0
        Red = 0
        'Ottieni il valore OLE_COLOR del colore selezionato
        OleColor = ColorTranslator.ToOle(_Colori_87.BackColor)

        'Verifica se il colore selezionato corrisponde ad uno già presente
        'nella tavolozza di colori di sistema
        If (OleColor And &HFF000000) <> 0 Then
            OleColor = GetSysColor((OleColor And &HFFFFFF))
        End If

        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(OleColor).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_87.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, vbYesNo + vbInformation, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_100_Click, for swatch 88. Keep the two in step.
    ''' </summary>
    Private Sub _Colori_88_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_88.Click
        Dim OleColor As Object, Color As Long, Blue As Long, Green As Long, Red As Long, temp As Long
        Label4.BackColor = _Colori_88.BackColor
        Label6.BackColor = _Colori_88.BackColor
        Label8.BackColor = _Colori_88.BackColor

        Blue = 0
        Green = 0
        Red = 0
        'Ottieni il valore OLE_COLOR del colore selezionato
        OleColor = ColorTranslator.ToOle(_Colori_88.BackColor)

        'Verifica se il colore selezionato corrisponde ad uno già presente
        'nella tavolozza di colori di sistema
        If (OleColor And &HFF000000) <> 0 Then
            OleColor = GetSysColor((OleColor And &HFFFFFF))
        End If

        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(OleColor).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_88.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, vbYesNo + vbInformation, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_100_Click, for swatch 89. Keep the two in step.
    ''' </summary>
    Private Sub _Colori_89_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_89.Click
        Dim OleColor As Object, Color As Long, Blue As Long, Green As Long, Red As Long, temp As Long
        Label4.BackColor = _Colori_89.BackColor
        Label6.BackColor = _Colori_89.BackColor
        Label8.BackColor = _Colori_89.BackColor

        Blue = 0
        Green = 0
        Red = 0
        'Ottieni il valore OLE_COLOR del colore selezionato
        OleColor = ColorTranslator.ToOle(_Colori_89.BackColor)

        'Verifica se il colore selezionato corrisponde ad uno già presente
        'nella tavolozza di colori di sistema
        If (OleColor And &HFF000000) <> 0 Then
            OleColor = GetSysColor((OleColor And &HFFFFFF))
        End If

        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(OleColor).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_89.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, vbYesNo + vbInformation, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_100_Click, for swatch 90. Keep the two in step.
    ''' </summary>
    Private Sub _Colori_90_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_90.Click
        Dim OleColor As Object, Color As Long, Blue As Long, Green As Long, Red As Long, temp As Long
        Label4.BackColor = _Colori_90.BackColor
        Label6.BackColor = _Colori_90.BackColor
        Label8.BackColor = _Colori_90.BackColor

        Blue = 0
        Green = 0
        Red = 0
        'Ottieni il valore OLE_COLOR del colore selezionato
        OleColor = ColorTranslator.ToOle(_Colori_90.BackColor)

        'Verifica se il colore selezionato corrisponde ad uno già presente
        'nella tavolozza di colori di sistema
        If (OleColor And &HFF000000) <> 0 Then
            OleColor = GetSysColor((OleColor And &HFFFFFF))
        End If

        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(OleColor).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_90.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, vbYesNo + vbInformation, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_100_Click, for swatch 91. Keep the two in step.
    ''' </summary>
    Private Sub _Colori_91_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_91.Click
        Dim OleColor As Object, Color As Long, Blue As Long, Green As Long, Red As Long, temp As Long
        Label4.BackColor = _Colori_91.BackColor
        Label6.BackColor = _Colori_91.BackColor
        Label8.BackColor = _Colori_91.BackColor

        Blue = 0
        Green = 0
        Red = 0
        'Ottieni il valore OLE_COLOR del colore selezionato
        OleColor = ColorTranslator.ToOle(_Colori_91.BackColor)

        'Verifica se il colore selezionato corrisponde ad uno già presente
        'nella tavolozza di colori di sistema
        If (OleColor And &HFF000000) <> 0 Then
            OleColor = GetSysColor((OleColor And &HFFFFFF))
        End If

        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(OleColor).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_91.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, vbYesNo + vbInformation, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_100_Click, for swatch 92. Keep the two in step.
    ''' </summary>
    Private Sub _Colori_92_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_92.Click
        Dim OleColor As Object, Color As Long, Blue As Long, Green As Long, Red As Long, temp As Long
        Label4.BackColor = _Colori_92.BackColor
        Label6.BackColor = _Colori_92.BackColor
        Label8.BackColor = _Colori_92.BackColor

        Blue = 0
        Green = 0
        Red = 0
        'Ottieni il valore OLE_COLOR del colore selezionato
        OleColor = ColorTranslator.ToOle(_Colori_92.BackColor)

        'Verifica se il colore selezionato corrisponde ad uno già presente
        'nella tavolozza di colori di sistema
        If (OleColor And &HFF000000) <> 0 Then
            OleColor = GetSysColor((OleColor And &HFFFFFF))
        End If

        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(OleColor).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_92.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, vbYesNo + vbInformation, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_100_Click, for swatch 93. Keep the two in step.
    ''' </summary>
    Private Sub _Colori_93_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_93.Click
        Dim OleColor As Object, Color As Long, Blue As Long, Green As Long, Red As Long, temp As Long
        Label4.BackColor = _Colori_93.BackColor
        Label6.BackColor = _Colori_93.BackColor
        Label8.BackColor = _Colori_93.BackColor

        Blue = 0
        Green = 0
        Red = 0
        'Ottieni il valore OLE_COLOR del colore selezionato
        OleColor = ColorTranslator.ToOle(_Colori_93.BackColor)

        'Verifica se il colore selezionato corrisponde ad uno già presente
        'nella tavolozza di colori di sistema
        If (OleColor And &HFF000000) <> 0 Then
            OleColor = GetSysColor((OleColor And &HFFFFFF))
        End If

        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(OleColor).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_93.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, vbYesNo + vbInformation, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_100_Click, for swatch 94. Keep the two in step.
    ''' </summary>
    Private Sub _Colori_94_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_94.Click
        Dim OleColor As Object, Color As Long, Blue As Long, Green As Long, Red As Long, temp As Long
        Label4.BackColor = _Colori_94.BackColor
        Label6.BackColor = _Colori_94.BackColor
        Label8.BackColor = _Colori_94.BackColor

        Blue = 0
        Green = 0
        Red = 0
        'Ottieni il valore OLE_COLOR del colore selezionato
        OleColor = ColorTranslator.ToOle(_Colori_94.BackColor)

        'Verifica se il colore selezionato corrisponde ad uno già presente
        'nella tavolozza di colori di sistema
        If (OleColor And &HFF000000) <> 0 Then
            OleColor = GetSysColor((OleColor And &HFFFFFF))
        End If

        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(OleColor).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_94.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, vbYesNo + vbInformation, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_100_Click, for swatch 95. Keep the two in step.
    ''' </summary>
    Private Sub _Colori_95_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_95.Click
        Dim OleColor As Object, Color As Long, Blue As Long, Green As Long, Red As Long, temp As Long
        Label4.BackColor = _Colori_95.BackColor
        Label6.BackColor = _Colori_95.BackColor
        Label8.BackColor = _Colori_95.BackColor

        Blue = 0
        Green = 0
        Red = 0
        'Ottieni il valore OLE_COLOR del colore selezionato
        OleColor = ColorTranslator.ToOle(_Colori_95.BackColor)

        'Verifica se il colore selezionato corrisponde ad uno già presente
        'nella tavolozza di colori di sistema
        If (OleColor And &HFF000000) <> 0 Then
            OleColor = GetSysColor((OleColor And &HFFFFFF))
        End If

        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(OleColor).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_95.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, vbYesNo + vbInformation, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_100_Click, for swatch 96. Keep the two in step.
    ''' </summary>
    Private Sub _Colori_96_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_96.Click
        Dim OleColor As Object, Color As Long, Blue As Long, Green As Long, Red As Long, temp As Long
        Label4.BackColor = _Colori_96.BackColor
        Label6.BackColor = _Colori_96.BackColor
        Label8.BackColor = _Colori_96.BackColor

        Blue = 0
        Green = 0
        Red = 0
        'Ottieni il valore OLE_COLOR del colore selezionato
        OleColor = ColorTranslator.ToOle(_Colori_96.BackColor)

        'Verifica se il colore selezionato corrisponde ad uno già presente
        'nella tavolozza di colori di sistema
        If (OleColor And &HFF000000) <> 0 Then
            OleColor = GetSysColor((OleColor And &HFFFFFF))
        End If

        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(OleColor).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_96.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, vbYesNo + vbInformation, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_100_Click, for swatch 97. Keep the two in step.
    ''' </summary>
    Private Sub _Colori_97_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_97.Click
        Dim OleColor As Object, Color As Long, Blue As Long, Green As Long, Red As Long, temp As Long
        Label4.BackColor = _Colori_97.BackColor
        Label6.BackColor = _Colori_97.BackColor
        Label8.BackColor = _Colori_97.BackColor

        Blue = 0
        Green = 0
        Red = 0
        'Ottieni il valore OLE_COLOR del colore selezionato
        OleColor = ColorTranslator.ToOle(_Colori_97.BackColor)

        'Verifica se il colore selezionato corrisponde ad uno già presente
        'nella tavolozza di colori di sistema
        If (OleColor And &HFF000000) <> 0 Then
            OleColor = GetSysColor((OleColor And &HFFFFFF))
        End If

        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(OleColor).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_97.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, vbYesNo + vbInformation, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_100_Click, for swatch 98. Keep the two in step.
    ''' </summary>
    Private Sub _Colori_98_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_98.Click
        Dim OleColor As Object, Color As Long, Blue As Long, Green As Long, Red As Long, temp As Long
        Label4.BackColor = _Colori_98.BackColor
        Label6.BackColor = _Colori_98.BackColor
        Label8.BackColor = _Colori_98.BackColor

        Blue = 0
        Green = 0
        Red = 0
        'Ottieni il valore OLE_COLOR del colore selezionato
        OleColor = ColorTranslator.ToOle(_Colori_98.BackColor)

        'Verifica se il colore selezionato corrisponde ad uno già presente
        'nella tavolozza di colori di sistema
        If (OleColor And &HFF000000) <> 0 Then
            OleColor = GetSysColor((OleColor And &HFFFFFF))
        End If

        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(OleColor).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_98.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, vbYesNo + vbInformation, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_100_Click, for swatch 99. Keep the two in step.
    ''' </summary>
    Private Sub _Colori_99_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_99.Click
        Dim OleColor As Object, Color As Long, Blue As Long, Green As Long, Red As Long, temp As Long
        Label4.BackColor = _Colori_99.BackColor
        Label6.BackColor = _Colori_99.BackColor
        Label8.BackColor = _Colori_99.BackColor

        Blue = 0
        Green = 0
        Red = 0
        'Ottieni il valore OLE_COLOR del colore selezionato
        OleColor = ColorTranslator.ToOle(_Colori_99.BackColor)

        'Verifica se il colore selezionato corrisponde ad uno già presente
        'nella tavolozza di colori di sistema
        If (OleColor And &HFF000000) <> 0 Then
            OleColor = GetSysColor((OleColor And &HFFFFFF))
        End If

        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(OleColor).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_99.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, vbYesNo + vbInformation, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub

End Class
