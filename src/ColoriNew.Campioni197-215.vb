Partial Class ColoriNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Previews the color of _Colori_197, shows its code in Label3 and asks for confirmation. On
    ''' Yes it hands over to Button2_Click and leaves Tempo stopped. On No it restarts Tempo and
    ''' leaves the preview as it is.
    ''' </summary>
    Private Sub _Colori_197_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_197.Click
        ' The three preview labels, and below them the form itself, take the swatch color before
        ' the prompt opens, so the user sees the color while deciding.
        Label4.BackColor = _Colori_197.BackColor
        Label6.BackColor = _Colori_197.BackColor
        Label8.BackColor = _Colori_197.BackColor
        Dim A As Long
        Dim B As Object
        Dim C As Long
        Dim D As Long
        D = 0
        C = 0
        A = 0
        '    VB ha due valori RGB per i colori di sistema, mentre le
        ' Applicazioni WEB fanno uso dei codici HTML a 16 bit a cui
        ' è poi associato il valore RRGGBB della tabella di conversione
        B = System.Drawing.ColorTranslator.ToOle(_Colori_197.BackColor)
        ' Se B contiene un Colore di Sistema al posto del RGB viene
        ' convertito nella tabella del sottostante API32
        If (B And &HFF000000) <> 0 Then B = GetSysColor(B And &HFFFFFF)
        ' By here B holds the value from ToOle, unless that value's high byte was nonzero. A
        ' nonzero high byte marks a system color, whose index sits in the low 24 bits, and only
        ' then is B replaced by what GetSysColor returns for that index. B is declared Object, so
        ' the And above is bound at run time, which compiles only with Option Strict Off.
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex$(ColorTranslator.FromOle(B).ToArgb() And &HFFFFFF), 6)
        ' Nothing undoes this on No. The form keeps the previewed color until another swatch or
        ' other code changes it.
        Me.BackColor = _Colori_197.BackColor
        ' A Windows Forms timer keeps ticking while a modal message box is open, because the box
        ' runs its own message loop. Stopping Tempo here keeps its Tick handler from running
        ' during the prompt.
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            ' sender and e are passed through unchanged, so Button2_Click receives the clicked
            ' swatch as sender, not Button2, along with this click's EventArgs.
            Call Button2_Click(sender, e)
            ' Leaving here keeps Tempo stopped after a confirmed choice. Falling through would
            ' restart it.
            Exit Sub
        End If
        ' Reached only on No, since vbYesNo offers no other answer. This restarts the timer
        ' stopped above.
        Tempo.Enabled = True
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_197_Click. Every reference, including the Handles clause, has to name
    ''' _Colori_198, or this swatch would preview another button's color.
    ''' </summary>
    Private Sub _Colori_198_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_198.Click
        Label4.BackColor = _Colori_198.BackColor
        Label6.BackColor = _Colori_198.BackColor
        Label8.BackColor = _Colori_198.BackColor
        Dim A As Long
        Dim B As Object
        Dim C As Long
        Dim D As Long
        D = 0
        C = 0
        A = 0
        '    VB ha due valori RGB per i colori di sistema, mentre le
        ' Applicazioni WEB fanno uso dei codici HTML a 16 bit a cui
        ' è poi associato il valore RRGGBB della tabella di conversione
        B = System.Drawing.ColorTranslator.ToOle(_Colori_198.BackColor)
        ' Se B contiene un Colore di Sistema al posto del RGB viene
        ' convertito nella tabella del sottostante API32
        If (B And &HFF000000) <> 0 Then B = GetSysColor(B And &HFFFFFF)
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex$(ColorTranslator.FromOle(B).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_198.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Call Button2_Click(sender, e)
            Exit Sub
        End If
        Tempo.Enabled = True
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_197_Click. Every reference, including the Handles clause, names
    ''' _Colori_199.
    ''' </summary>
    Private Sub _Colori_199_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_199.Click
        Label4.BackColor = _Colori_199.BackColor
        Label6.BackColor = _Colori_199.BackColor
        Label8.BackColor = _Colori_199.BackColor
        Dim A As Long
        Dim B As Object
        Dim C As Long
        Dim D As Long
        D = 0
        C = 0
        A = 0
        '    VB ha due valori RGB per i colori di sistema, mentre le
        ' Applicazioni WEB fanno uso dei codici HTML a 16 bit a cui
        ' è poi associato il valore RRGGBB della tabella di conversione
        B = System.Drawing.ColorTranslator.ToOle(_Colori_199.BackColor)
        ' Se B contiene un Colore di Sistema al posto del RGB viene
        ' convertito nella tabella del sottostante API32
        If (B And &HFF000000) <> 0 Then B = GetSysColor(B And &HFFFFFF)
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex$(ColorTranslator.FromOle(B).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_199.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Call Button2_Click(sender, e)
            Exit Sub
        End If
        Tempo.Enabled = True
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_197_Click. Every reference, including the Handles clause, names
    ''' _Colori_200.
    ''' </summary>
    Private Sub _Colori_200_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_200.Click
        Label4.BackColor = _Colori_200.BackColor
        Label6.BackColor = _Colori_200.BackColor
        Label8.BackColor = _Colori_200.BackColor
        Dim A As Long
        Dim B As Object
        Dim C As Long
        Dim D As Long
        D = 0
        C = 0
        A = 0
        '    VB ha due valori RGB per i colori di sistema, mentre le
        ' Applicazioni WEB fanno uso dei codici HTML a 16 bit a cui
        ' è poi associato il valore RRGGBB della tabella di conversione
        B = System.Drawing.ColorTranslator.ToOle(_Colori_200.BackColor)
        ' Se B contiene un Colore di Sistema al posto del RGB viene
        ' convertito nella tabella del sottostante API32
        If (B And &HFF000000) <> 0 Then B = GetSysColor(B And &HFFFFFF)
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex$(ColorTranslator.FromOle(B).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_200.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Call Button2_Click(sender, e)
            Exit Sub
        End If
        Tempo.Enabled = True
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_197_Click. Every reference, including the Handles clause, names
    ''' _Colori_201.
    ''' </summary>
    Private Sub _Colori_201_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_201.Click
        Label4.BackColor = _Colori_201.BackColor
        Label6.BackColor = _Colori_201.BackColor
        Label8.BackColor = _Colori_201.BackColor
        Dim A As Long
        Dim B As Object
        Dim C As Long
        Dim D As Long
        D = 0
        C = 0
        A = 0
        '    VB ha due valori RGB per i colori di sistema, mentre le
        ' Applicazioni WEB fanno uso dei codici HTML a 16 bit a cui
        ' è poi associato il valore RRGGBB della tabella di conversione
        B = System.Drawing.ColorTranslator.ToOle(_Colori_201.BackColor)
        ' Se B contiene un Colore di Sistema al posto del RGB viene
        ' convertito nella tabella del sottostante API32
        If (B And &HFF000000) <> 0 Then B = GetSysColor(B And &HFFFFFF)
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex$(ColorTranslator.FromOle(B).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_201.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Call Button2_Click(sender, e)
            Exit Sub
        End If
        Tempo.Enabled = True
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_197_Click. Every reference, including the Handles clause, names
    ''' _Colori_202.
    ''' </summary>
    Private Sub _Colori_202_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_202.Click
        Label4.BackColor = _Colori_202.BackColor
        Label6.BackColor = _Colori_202.BackColor
        Label8.BackColor = _Colori_202.BackColor
        Dim A As Long
        Dim B As Object
        Dim C As Long
        Dim D As Long
        D = 0
        C = 0
        A = 0
        '    VB ha due valori RGB per i colori di sistema, mentre le
        ' Applicazioni WEB fanno uso dei codici HTML a 16 bit a cui
        ' è poi associato il valore RRGGBB della tabella di conversione
        B = System.Drawing.ColorTranslator.ToOle(_Colori_202.BackColor)
        ' Se B contiene un Colore di Sistema al posto del RGB viene
        ' convertito nella tabella del sottostante API32
        If (B And &HFF000000) <> 0 Then B = GetSysColor(B And &HFFFFFF)
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex$(ColorTranslator.FromOle(B).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_202.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Call Button2_Click(sender, e)
            Exit Sub
        End If
        Tempo.Enabled = True
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_197_Click. Every reference, including the Handles clause, names
    ''' _Colori_203.
    ''' </summary>
    Private Sub _Colori_203_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_203.Click
        Label4.BackColor = _Colori_203.BackColor
        Label6.BackColor = _Colori_203.BackColor
        Label8.BackColor = _Colori_203.BackColor
        Dim A As Long
        Dim B As Object
        Dim C As Long
        Dim D As Long
        D = 0
        C = 0
        A = 0
        '    VB ha due valori RGB per i colori di sistema, mentre le
        ' Applicazioni WEB fanno uso dei codici HTML a 16 bit a cui
        ' è poi associato il valore RRGGBB della tabella di conversione
        B = System.Drawing.ColorTranslator.ToOle(_Colori_203.BackColor)
        ' Se B contiene un Colore di Sistema al posto del RGB viene
        ' convertito nella tabella del sottostante API32
        If (B And &HFF000000) <> 0 Then B = GetSysColor(B And &HFFFFFF)
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex$(ColorTranslator.FromOle(B).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_203.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Call Button2_Click(sender, e)
            Exit Sub
        End If
        Tempo.Enabled = True
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_197_Click. Every reference, including the Handles clause, names
    ''' _Colori_204.
    ''' </summary>
    Private Sub _Colori_204_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_204.Click
        Label4.BackColor = _Colori_204.BackColor
        Label6.BackColor = _Colori_204.BackColor
        Label8.BackColor = _Colori_204.BackColor
        Dim A As Long
        Dim B As Object
        Dim C As Long
        Dim D As Long
        D = 0
        C = 0
        A = 0
        '    VB ha due valori RGB per i colori di sistema, mentre le
        ' Applicazioni WEB fanno uso dei codici HTML a 16 bit a cui
        ' è poi associato il valore RRGGBB della tabella di conversione
        B = System.Drawing.ColorTranslator.ToOle(_Colori_204.BackColor)
        ' Se B contiene un Colore di Sistema al posto del RGB viene
        ' convertito nella tabella del sottostante API32
        If (B And &HFF000000) <> 0 Then B = GetSysColor(B And &HFFFFFF)
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex$(ColorTranslator.FromOle(B).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_204.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Call Button2_Click(sender, e)
            Exit Sub
        End If
        Tempo.Enabled = True
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_197_Click. Every reference, including the Handles clause, names
    ''' _Colori_205.
    ''' </summary>
    Private Sub _Colori_205_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_205.Click
        Label4.BackColor = _Colori_205.BackColor
        Label6.BackColor = _Colori_205.BackColor
        Label8.BackColor = _Colori_205.BackColor
        Dim A As Long
        Dim B As Object
        Dim C As Long
        Dim D As Long
        D = 0
        C = 0
        A = 0
        '    VB ha due valori RGB per i colori di sistema, mentre le
        ' Applicazioni WEB fanno uso dei codici HTML a 16 bit a cui
        ' è poi associato il valore RRGGBB della tabella di conversione
        B = System.Drawing.ColorTranslator.ToOle(_Colori_205.BackColor)
        ' Se B contiene un Colore di Sistema al posto del RGB viene
        ' convertito nella tabella del sottostante API32
        If (B And &HFF000000) <> 0 Then B = GetSysColor(B And &HFFFFFF)
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex$(ColorTranslator.FromOle(B).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_205.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Call Button2_Click(sender, e)
            Exit Sub
        End If
        Tempo.Enabled = True
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_197_Click. Every reference, including the Handles clause, names
    ''' _Colori_206.
    ''' </summary>
    Private Sub _Colori_206_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_206.Click
        Label4.BackColor = _Colori_206.BackColor
        Label6.BackColor = _Colori_206.BackColor
        Label8.BackColor = _Colori_206.BackColor
        Dim A As Long
        Dim B As Object
        Dim C As Long
        Dim D As Long
        D = 0
        C = 0
        A = 0
        '    VB ha due valori RGB per i colori di sistema, mentre le
        ' Applicazioni WEB fanno uso dei codici HTML a 16 bit a cui
        ' è poi associato il valore RRGGBB della tabella di conversione
        B = System.Drawing.ColorTranslator.ToOle(_Colori_206.BackColor)
        ' Se B contiene un Colore di Sistema al posto del RGB viene
        ' convertito nella tabella del sottostante API32
        If (B And &HFF000000) <> 0 Then B = GetSysColor(B And &HFFFFFF)
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex$(ColorTranslator.FromOle(B).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_206.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Call Button2_Click(sender, e)
            Exit Sub
        End If
        Tempo.Enabled = True
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_197_Click. Every reference, including the Handles clause, names
    ''' _Colori_207.
    ''' </summary>
    Private Sub _Colori_207_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_207.Click
        Label4.BackColor = _Colori_207.BackColor
        Label6.BackColor = _Colori_207.BackColor
        Label8.BackColor = _Colori_207.BackColor
        Dim A As Long
        Dim B As Object
        Dim C As Long
        Dim D As Long
        D = 0
        C = 0
        A = 0
        '    VB ha due valori RGB per i colori di sistema, mentre le
        ' Applicazioni WEB fanno uso dei codici HTML a 16 bit a cui
        ' è poi associato il valore RRGGBB della tabella di conversione
        B = System.Drawing.ColorTranslator.ToOle(_Colori_207.BackColor)
        ' Se B contiene un Colore di Sistema al posto del RGB viene
        ' convertito nella tabella del sottostante API32
        If (B And &HFF000000) <> 0 Then B = GetSysColor(B And &HFFFFFF)
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex$(ColorTranslator.FromOle(B).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_207.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Call Button2_Click(sender, e)
            Exit Sub
        End If
        Tempo.Enabled = True
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_197_Click. Every reference, including the Handles clause, names
    ''' _Colori_208.
    ''' </summary>
    Private Sub _Colori_208_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_208.Click
        Label4.BackColor = _Colori_208.BackColor
        Label6.BackColor = _Colori_208.BackColor
        Label8.BackColor = _Colori_208.BackColor
        Dim A As Long
        Dim B As Object
        Dim C As Long
        Dim D As Long
        D = 0
        C = 0
        A = 0
        '    VB ha due valori RGB per i colori di sistema, mentre le
        ' Applicazioni WEB fanno uso dei codici HTML a 16 bit a cui
        ' è poi associato il valore RRGGBB della tabella di conversione
        B = System.Drawing.ColorTranslator.ToOle(_Colori_208.BackColor)
        ' Se B contiene un Colore di Sistema al posto del RGB viene
        ' convertito nella tabella del sottostante API32
        If (B And &HFF000000) <> 0 Then B = GetSysColor(B And &HFFFFFF)
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex$(ColorTranslator.FromOle(B).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_208.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Call Button2_Click(sender, e)
            Exit Sub
        End If
        Tempo.Enabled = True
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_197_Click. Every reference, including the Handles clause, names
    ''' _Colori_209.
    ''' </summary>
    Private Sub _Colori_209_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_209.Click
        Label4.BackColor = _Colori_209.BackColor
        Label6.BackColor = _Colori_209.BackColor
        Label8.BackColor = _Colori_209.BackColor
        Dim A As Long
        Dim B As Object
        Dim C As Long
        Dim D As Long
        D = 0
        C = 0
        A = 0
        '    VB ha due valori RGB per i colori di sistema, mentre le
        ' Applicazioni WEB fanno uso dei codici HTML a 16 bit a cui
        ' è poi associato il valore RRGGBB della tabella di conversione
        B = System.Drawing.ColorTranslator.ToOle(_Colori_209.BackColor)
        ' Se B contiene un Colore di Sistema al posto del RGB viene
        ' convertito nella tabella del sottostante API32
        If (B And &HFF000000) <> 0 Then B = GetSysColor(B And &HFFFFFF)
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex$(ColorTranslator.FromOle(B).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_209.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Call Button2_Click(sender, e)
            Exit Sub
        End If
        Tempo.Enabled = True
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_197_Click. Every reference, including the Handles clause, names
    ''' _Colori_210.
    ''' </summary>
    Private Sub _Colori_210_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_210.Click
        Label4.BackColor = _Colori_210.BackColor
        Label6.BackColor = _Colori_210.BackColor
        Label8.BackColor = _Colori_210.BackColor
        Dim A As Long
        Dim B As Object
        Dim C As Long
        Dim D As Long
        D = 0
        C = 0
        A = 0
        '    VB ha due valori RGB per i colori di sistema, mentre le
        ' Applicazioni WEB fanno uso dei codici HTML a 16 bit a cui
        ' è poi associato il valore RRGGBB della tabella di conversione
        B = System.Drawing.ColorTranslator.ToOle(_Colori_210.BackColor)
        ' Se B contiene un Colore di Sistema al posto del RGB viene
        ' convertito nella tabella del sottostante API32
        If (B And &HFF000000) <> 0 Then B = GetSysColor(B And &HFFFFFF)
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex$(ColorTranslator.FromOle(B).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_210.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Call Button2_Click(sender, e)
            Exit Sub
        End If
        Tempo.Enabled = True
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_197_Click. Every reference, including the Handles clause, names
    ''' _Colori_211.
    ''' </summary>
    Private Sub _Colori_211_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_211.Click
        Label4.BackColor = _Colori_211.BackColor
        Label6.BackColor = _Colori_211.BackColor
        Label8.BackColor = _Colori_211.BackColor
        Dim A As Long
        Dim B As Object
        Dim C As Long
        Dim D As Long
        D = 0
        C = 0
        A = 0
        '    VB ha due valori RGB per i colori di sistema, mentre le
        ' Applicazioni WEB fanno uso dei codici HTML a 16 bit a cui
        ' è poi associato il valore RRGGBB della tabella di conversione
        B = System.Drawing.ColorTranslator.ToOle(_Colori_211.BackColor)
        ' Se B contiene un Colore di Sistema al posto del RGB viene
        ' convertito nella tabella del sottostante API32
        If (B And &HFF000000) <> 0 Then B = GetSysColor(B And &HFFFFFF)
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex$(ColorTranslator.FromOle(B).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_211.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Call Button2_Click(sender, e)
            Exit Sub
        End If
        Tempo.Enabled = True
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_197_Click. Every reference, including the Handles clause, names
    ''' _Colori_212.
    ''' </summary>
    Private Sub _Colori_212_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_212.Click
        Label4.BackColor = _Colori_212.BackColor
        Label6.BackColor = _Colori_212.BackColor
        Label8.BackColor = _Colori_212.BackColor
        Dim A As Long
        Dim B As Object
        Dim C As Long
        Dim D As Long
        D = 0
        C = 0
        A = 0
        '    VB ha due valori RGB per i colori di sistema, mentre le
        ' Applicazioni WEB fanno uso dei codici HTML a 16 bit a cui
        ' è poi associato il valore RRGGBB della tabella di conversione
        B = System.Drawing.ColorTranslator.ToOle(_Colori_212.BackColor)
        ' Se B contiene un Colore di Sistema al posto del RGB viene
        ' convertito nella tabella del sottostante API32
        If (B And &HFF000000) <> 0 Then B = GetSysColor(B And &HFFFFFF)
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex$(ColorTranslator.FromOle(B).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_212.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Call Button2_Click(sender, e)
            Exit Sub
        End If
        Tempo.Enabled = True
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_197_Click. Every reference, including the Handles clause, names
    ''' _Colori_213.
    ''' </summary>
    Private Sub _Colori_213_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_213.Click
        Label4.BackColor = _Colori_213.BackColor
        Label6.BackColor = _Colori_213.BackColor
        Label8.BackColor = _Colori_213.BackColor
        Dim A As Long
        Dim B As Object
        Dim C As Long
        Dim D As Long
        D = 0
        C = 0
        A = 0
        '    VB ha due valori RGB per i colori di sistema, mentre le
        ' Applicazioni WEB fanno uso dei codici HTML a 16 bit a cui
        ' è poi associato il valore RRGGBB della tabella di conversione
        B = System.Drawing.ColorTranslator.ToOle(_Colori_213.BackColor)
        ' Se B contiene un Colore di Sistema al posto del RGB viene
        ' convertito nella tabella del sottostante API32
        If (B And &HFF000000) <> 0 Then B = GetSysColor(B And &HFFFFFF)
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex$(ColorTranslator.FromOle(B).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_213.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Call Button2_Click(sender, e)
            Exit Sub
        End If
        Tempo.Enabled = True
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_197_Click. Every reference, including the Handles clause, names
    ''' _Colori_214.
    ''' </summary>
    Private Sub _Colori_214_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_214.Click
        Label4.BackColor = _Colori_214.BackColor
        Label6.BackColor = _Colori_214.BackColor
        Label8.BackColor = _Colori_214.BackColor
        Dim A As Long
        Dim B As Object
        Dim C As Long
        Dim D As Long
        D = 0
        C = 0
        A = 0
        '    VB ha due valori RGB per i colori di sistema, mentre le
        ' Applicazioni WEB fanno uso dei codici HTML a 16 bit a cui
        ' è poi associato il valore RRGGBB della tabella di conversione
        B = System.Drawing.ColorTranslator.ToOle(_Colori_214.BackColor)
        ' Se B contiene un Colore di Sistema al posto del RGB viene
        ' convertito nella tabella del sottostante API32
        If (B And &HFF000000) <> 0 Then B = GetSysColor(B And &HFFFFFF)
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex$(ColorTranslator.FromOle(B).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_214.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Call Button2_Click(sender, e)
            Exit Sub
        End If
        Tempo.Enabled = True
    End Sub

    ''' <summary>
    ''' Same steps as _Colori_197_Click. Every reference, including the Handles clause, names
    ''' _Colori_215.
    ''' </summary>
    Private Sub _Colori_215_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_215.Click
        Label4.BackColor = _Colori_215.BackColor
        Label6.BackColor = _Colori_215.BackColor
        Label8.BackColor = _Colori_215.BackColor
        Dim A As Long
        Dim B As Object
        Dim C As Long
        Dim D As Long
        D = 0
        C = 0
        A = 0
        '    VB ha due valori RGB per i colori di sistema, mentre le
        ' Applicazioni WEB fanno uso dei codici HTML a 16 bit a cui
        ' è poi associato il valore RRGGBB della tabella di conversione
        B = System.Drawing.ColorTranslator.ToOle(_Colori_215.BackColor)
        ' Se B contiene un Colore di Sistema al posto del RGB viene
        ' convertito nella tabella del sottostante API32
        If (B And &HFF000000) <> 0 Then B = GetSysColor(B And &HFFFFFF)
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex$(ColorTranslator.FromOle(B).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_215.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Call Button2_Click(sender, e)
            Exit Sub
        End If
        Tempo.Enabled = True
    End Sub

End Class
