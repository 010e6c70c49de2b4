Partial Class ColoriNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Previews the swatch color on the labels and the form, writes its code to Label3, then asks
    ''' for confirmation. Confirming hands off to Button2_Click. Declining starts the timer again.
    ''' </summary>
    Private Sub _Colori_159_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles _Colori_159.Click
        'il colore
        Label4.BackColor = _Colori_159.BackColor
        ' Label4, Label6 and Label8 all take the swatch color before the prompt appears. The
        ' preview is therefore already in place, and it stays in place even when the user
        ' declines.
        Label6.BackColor = _Colori_159.BackColor
        Label8.BackColor = _Colori_159.BackColor
        Dim Tipo As Long, A As Object, R As Long
        Dim G As Long
        G = 0
        R = 0
        Tipo = 0
        'Ottiene il valore del colore OLE.
        A = ColorTranslator.ToOle(_Colori_159.BackColor)
        'Controlla se A è un nome di colore di sistema
        If (A And &HFF000000) <> 0 Then
            'A è un colore di sistema. Converte A in corrispondente
            'colore RGB.
            A = GetSysColor(A And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(A).ToArgb() And &HFFFFFF), 6)
        ' The whole form takes the candidate color before the modal prompt, so the user sees it
        ' while deciding. Nothing in this handler puts the old color back on No.
        Me.BackColor = _Colori_159.BackColor
        ' A Windows Forms Timer keeps raising Tick while MsgBox runs its modal loop on the same
        ' thread. The timer is therefore switched off before the question is shown, so Tick cannot
        ' run while the answer is still pending.
        Tempo.Enabled = False
        ' Label5.Text is not set in this handler, so the prompt shows whatever Label5 already
        ' holds. With vbYesNo, MsgBox returns vbYes (6) or vbNo (7).
        I = MsgBox("Vuoi selezionare questo colore" & vbNewLine & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        ' Only vbYes counts as a confirmation. Any other answer takes the Else branch.
        If I = vbYes Then
            ' sender and e are passed on unchanged, so Button2_Click receives this swatch button
            ' as sender, not Button2. On this path the timer is left switched off.
            Button2_Click(sender, e)
        Else
            ' Setting Enabled back to True on a stopped Windows Forms Timer starts a fresh
            ' interval. The next Tick therefore comes one full interval after the user declines.
            Tempo.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Same steps as _Colori_159_Click, applied to swatch _Colori_160.
    ''' </summary>
    Private Sub _Colori_160_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles _Colori_160.Click
        'il colore
        Label4.BackColor = _Colori_160.BackColor
        Label6.BackColor = _Colori_160.BackColor
        Label8.BackColor = _Colori_160.BackColor
        Dim Tipo As Long, A As Object, R As Long
        Dim G As Long
        G = 0
        R = 0
        Tipo = 0
        'Ottiene il valore del colore OLE.
        A = ColorTranslator.ToOle(_Colori_160.BackColor)
        'Controlla se A è un nome di colore di sistema
        If (A And &HFF000000) <> 0 Then
            'A è un colore di sistema. Converte A in corrispondente
            'colore RGB.
            A = GetSysColor(A And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(A).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_160.BackColor
        ' The timer stays off while the modal prompt is open, for the same reason as in
        ' _Colori_159_Click.
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbNewLine & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Same steps as _Colori_159_Click, applied to swatch _Colori_161.
    ''' </summary>
    Private Sub _Colori_161_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles _Colori_161.Click
        'il colore
        Label4.BackColor = _Colori_161.BackColor
        Label6.BackColor = _Colori_161.BackColor
        Label8.BackColor = _Colori_161.BackColor
        Dim Tipo As Long, A As Object, R As Long
        Dim G As Long
        G = 0
        R = 0
        Tipo = 0
        'Ottiene il valore del colore OLE.
        A = ColorTranslator.ToOle(_Colori_161.BackColor)
        'Controlla se A è un nome di colore di sistema
        If (A And &HFF000000) <> 0 Then
            'A è un colore di sistema. Converte A in corrispondente
            'colore RGB.
            A = GetSysColor(A And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(A).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_161.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbNewLine & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Same steps as _Colori_159_Click, applied to swatch _Colori_162.
    ''' </summary>
    Private Sub _Colori_162_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles _Colori_162.Click
        'il colore
        Label4.BackColor = _Colori_162.BackColor
        Label6.BackColor = _Colori_162.BackColor
        Label8.BackColor = _Colori_162.BackColor
        Dim Tipo As Long, A As Object, R As Long
        Dim G As Long
        G = 0
        R = 0
        Tipo = 0
        'Ottiene il valore del colore OLE.
        A = ColorTranslator.ToOle(_Colori_162.BackColor)
        'Controlla se A è un nome di colore di sistema
        If (A And &HFF000000) <> 0 Then
            'A è un colore di sistema. Converte A in corrispondente
            'colore RGB.
            A = GetSysColor(A And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(A).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_162.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbNewLine & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Same steps as _Colori_159_Click, applied to swatch _Colori_163.
    ''' </summary>
    Private Sub _Colori_163_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles _Colori_163.Click
        'il colore
        Label4.BackColor = _Colori_163.BackColor
        Label6.BackColor = _Colori_163.BackColor
        Label8.BackColor = _Colori_163.BackColor
        Dim Tipo As Long, A As Object, R As Long
        Dim G As Long
        G = 0
        R = 0
        Tipo = 0
        'Ottiene il valore del colore OLE.
        A = ColorTranslator.ToOle(_Colori_163.BackColor)
        'Controlla se A è un nome di colore di sistema
        If (A And &HFF000000) <> 0 Then
            'A è un colore di sistema. Converte A in corrispondente
            'colore RGB.
            A = GetSysColor(A And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(A).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_163.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbNewLine & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Same steps as _Colori_159_Click, applied to swatch _Colori_164.
    ''' </summary>
    Private Sub _Colori_164_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles _Colori_164.Click
        'il colore
        Label4.BackColor = _Colori_164.BackColor
        Label6.BackColor = _Colori_164.BackColor
        Label8.BackColor = _Colori_164.BackColor
        Dim Tipo As Long, A As Object, R As Long
        Dim G As Long
        G = 0
        R = 0
        Tipo = 0
        'Ottiene il valore del colore OLE.
        A = ColorTranslator.ToOle(_Colori_164.BackColor)
        'Controlla se A è un nome di colore di sistema
        If (A And &HFF000000) <> 0 Then
            'A è un colore di sistema. Converte A in corrispondente
            'colore RGB.
            A = GetSysColor(A And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(A).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_164.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbNewLine & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Same steps as _Colori_159_Click, applied to swatch _Colori_165.
    ''' </summary>
    Private Sub _Colori_165_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles _Colori_165.Click
        'il colore
        Label4.BackColor = _Colori_165.BackColor
        Label6.BackColor = _Colori_165.BackColor
        Label8.BackColor = _Colori_165.BackColor
        Dim Tipo As Long, A As Object, R As Long
        Dim G As Long
        G = 0
        R = 0
        Tipo = 0
        'Ottiene il valore del colore OLE.
        A = ColorTranslator.ToOle(_Colori_165.BackColor)
        'Controlla se A è un nome di colore di sistema
        If (A And &HFF000000) <> 0 Then
            'A è un colore di sistema. Converte A in corrispondente
            'colore RGB.
            A = GetSysColor(A And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(A).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_165.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbNewLine & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Same steps as _Colori_159_Click, applied to swatch _Colori_166.
    ''' </summary>
    Private Sub _Colori_166_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles _Colori_166.Click
        'il colore
        Label4.BackColor = _Colori_166.BackColor
        Label6.BackColor = _Colori_166.BackColor
        Label8.BackColor = _Colori_166.BackColor
        Dim Tipo As Long, A As Object, R As Long
        Dim G As Long
        G = 0
        R = 0
        Tipo = 0
        'Ottiene il valore del colore OLE.
        A = ColorTranslator.ToOle(_Colori_166.BackColor)
        'Controlla se A è un nome di colore di sistema
        If (A And &HFF000000) <> 0 Then
            'A è un colore di sistema. Converte A in corrispondente
            'colore RGB.
            A = GetSysColor(A And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(A).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_166.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbNewLine & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Same steps as _Colori_159_Click, applied to swatch _Colori_167.
    ''' </summary>
    Private Sub _Colori_167_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles _Colori_167.Click
        'il colore
        Label4.BackColor = _Colori_167.BackColor
        Label6.BackColor = _Colori_167.BackColor
        Label8.BackColor = _Colori_167.BackColor
        Dim Tipo As Long, A As Object, R As Long
        Dim G As Long
        G = 0
        R = 0
        Tipo = 0
        'Ottiene il valore del colore OLE.
        A = ColorTranslator.ToOle(_Colori_167.BackColor)
        'Controlla se A è un nome di colore di sistema
        If (A And &HFF000000) <> 0 Then
            'A è un colore di sistema. Converte A in corrispondente
            'colore RGB.
            A = GetSysColor(A And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(A).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_167.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbNewLine & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Same steps as _Colori_159_Click, applied to swatch _Colori_168.
    ''' </summary>
    Private Sub _Colori_168_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles _Colori_168.Click
        'il colore
        Label4.BackColor = _Colori_168.BackColor
        Label6.BackColor = _Colori_168.BackColor
        Label8.BackColor = _Colori_168.BackColor
        Dim Tipo As Long, A As Object, R As Long
        Dim G As Long
        G = 0
        R = 0
        Tipo = 0
        'Ottiene il valore del colore OLE.
        A = ColorTranslator.ToOle(_Colori_168.BackColor)
        'Controlla se A è un nome di colore di sistema
        If (A And &HFF000000) <> 0 Then
            'A è un colore di sistema. Converte A in corrispondente
            'colore RGB.
            A = GetSysColor(A And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(A).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_168.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbNewLine & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Same steps as _Colori_159_Click, applied to swatch _Colori_169.
    ''' </summary>
    Private Sub _Colori_169_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles _Colori_169.Click
        'il colore
        Label4.BackColor = _Colori_169.BackColor
        Label6.BackColor = _Colori_169.BackColor
        Label8.BackColor = _Colori_169.BackColor
        Dim Tipo As Long, A As Object, R As Long
        Dim G As Long
        G = 0
        R = 0
        Tipo = 0
        'Ottiene il valore del colore OLE.
        A = ColorTranslator.ToOle(_Colori_169.BackColor)
        'Controlla se A è un nome di colore di sistema
        If (A And &HFF000000) <> 0 Then
            'A è un colore di sistema. Converte A in corrispondente
            'colore RGB.
            A = GetSysColor(A And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(A).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_169.BackColor
        ' The timer stays off while the modal prompt is open, for the same reason as in
        ' _Colori_159_Click.
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbNewLine & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Same steps as _Colori_159_Click, applied to swatch _Colori_170.
    ''' </summary>
    Private Sub _Colori_170_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles _Colori_170.Click
        'il colore
        Label4.BackColor = _Colori_170.BackColor
        Label6.BackColor = _Colori_170.BackColor
        Label8.BackColor = _Colori_170.BackColor
        Dim Tipo As Long, A As Object, R As Long
        Dim G As Long
        G = 0
        R = 0
        Tipo = 0
        'Ottiene il valore del colore OLE.
        A = ColorTranslator.ToOle(_Colori_170.BackColor)
        'Controlla se A è un nome di colore di sistema
        If (A And &HFF000000) <> 0 Then
            'A è un colore di sistema. Converte A in corrispondente
            'colore RGB.
            A = GetSysColor(A And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(A).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_170.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbNewLine & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Same steps as _Colori_159_Click, applied to swatch _Colori_171.
    ''' </summary>
    Private Sub _Colori_171_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles _Colori_171.Click
        'il colore
        Label4.BackColor = _Colori_171.BackColor
        Label6.BackColor = _Colori_171.BackColor
        Label8.BackColor = _Colori_171.BackColor
        Dim Tipo As Long, A As Object, R As Long
        Dim G As Long
        G = 0
        R = 0
        Tipo = 0
        'Ottiene il valore del colore OLE.
        A = ColorTranslator.ToOle(_Colori_171.BackColor)
        'Controlla se A è un nome di colore di sistema
        If (A And &HFF000000) <> 0 Then
            'A è un colore di sistema. Converte A in corrispondente
            'colore RGB.
            A = GetSysColor(A And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(A).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_171.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbNewLine & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Same steps as _Colori_159_Click, applied to swatch _Colori_172.
    ''' </summary>
    Private Sub _Colori_172_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles _Colori_172.Click
        'il colore
        Label4.BackColor = _Colori_172.BackColor
        Label6.BackColor = _Colori_172.BackColor
        Label8.BackColor = _Colori_172.BackColor
        Dim Tipo As Long, A As Object, R As Long
        Dim G As Long
        G = 0
        R = 0
        Tipo = 0
        'Ottiene il valore del colore OLE.
        A = ColorTranslator.ToOle(_Colori_172.BackColor)
        'Controlla se A è un nome di colore di sistema
        If (A And &HFF000000) <> 0 Then
            'A è un colore di sistema. Converte A in corrispondente
            'colore RGB.
            A = GetSysColor(A And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(A).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_172.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbNewLine & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Same steps as _Colori_159_Click, applied to swatch _Colori_173.
    ''' </summary>
    Private Sub _Colori_173_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles _Colori_173.Click
        'il colore
        Label4.BackColor = _Colori_173.BackColor
        Label6.BackColor = _Colori_173.BackColor
        Label8.BackColor = _Colori_173.BackColor
        Dim Tipo As Long, A As Object, R As Long
        Dim G As Long
        G = 0
        R = 0
        Tipo = 0
        'Ottiene il valore del colore OLE.
        A = ColorTranslator.ToOle(_Colori_173.BackColor)
        'Controlla se A è un nome di colore di sistema
        If (A And &HFF000000) <> 0 Then
            'A è un colore di sistema. Converte A in corrispondente
            'colore RGB.
            A = GetSysColor(A And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(A).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_173.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbNewLine & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Same steps as _Colori_159_Click, applied to swatch _Colori_174.
    ''' </summary>
    Private Sub _Colori_174_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles _Colori_174.Click
        'il colore
        Label4.BackColor = _Colori_174.BackColor
        Label6.BackColor = _Colori_174.BackColor
        Label8.BackColor = _Colori_174.BackColor
        Dim Tipo As Long, A As Object, R As Long
        Dim G As Long
        G = 0
        R = 0
        Tipo = 0
        'Ottiene il valore del colore OLE.
        A = ColorTranslator.ToOle(_Colori_174.BackColor)
        'Controlla se A è un nome di colore di sistema
        If (A And &HFF000000) <> 0 Then
            'A è un colore di sistema. Converte A in corrispondente
            'colore RGB.
            A = GetSysColor(A And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(A).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_174.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbNewLine & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Same steps as _Colori_159_Click, applied to swatch _Colori_175.
    ''' </summary>
    Private Sub _Colori_175_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles _Colori_175.Click
        'il colore
        Label4.BackColor = _Colori_175.BackColor
        Label6.BackColor = _Colori_175.BackColor
        Label8.BackColor = _Colori_175.BackColor
        Dim Tipo As Long, A As Object, R As Long
        Dim G As Long
        G = 0
        R = 0
        Tipo = 0
        'Ottiene il valore del colore OLE.
        A = ColorTranslator.ToOle(_Colori_175.BackColor)
        'Controlla se A è un nome di colore di sistema
        If (A And &HFF000000) <> 0 Then
            'A è un colore di sistema. Converte A in corrispondente
            'colore RGB.
            A = GetSysColor(A And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(A).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_175.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbNewLine & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Same steps as _Colori_159_Click, applied to swatch _Colori_176.
    ''' </summary>
    Private Sub _Colori_176_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles _Colori_176.Click
        'il colore
        Label4.BackColor = _Colori_176.BackColor
        Label6.BackColor = _Colori_176.BackColor
        Label8.BackColor = _Colori_176.BackColor
        Dim Tipo As Long, A As Object, R As Long
        Dim G As Long
        G = 0
        R = 0
        Tipo = 0
        'Ottiene il valore del colore OLE.
        A = ColorTranslator.ToOle(_Colori_176.BackColor)
        'Controlla se A è un nome di colore di sistema
        If (A And &HFF000000) <> 0 Then
            'A è un colore di sistema. Converte A in corrispondente
            'colore RGB.
            A = GetSysColor(A And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(A).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_176.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbNewLine & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Same steps as _Colori_159_Click, applied to swatch _Colori_177.
    ''' </summary>
    Private Sub _Colori_177_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles _Colori_177.Click
        'il colore
        Label4.BackColor = _Colori_177.BackColor
        Label6.BackColor = _Colori_177.BackColor
        Label8.BackColor = _Colori_177.BackColor
        Dim Tipo As Long, A As Object, R As Long
        Dim G As Long
        G = 0
        R = 0
        Tipo = 0
        'Ottiene il valore del colore OLE.
        A = ColorTranslator.ToOle(_Colori_177.BackColor)
        'Controlla se A è un nome di colore di sistema
        If (A And &HFF000000) <> 0 Then
            'A è un colore di sistema. Converte A in corrispondente
            'colore RGB.
            A = GetSysColor(A And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(A).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Colori_177.BackColor
        ' The timer stays off while the modal prompt is open, for the same reason as in
        ' _Colori_159_Click.
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbNewLine & "RGB " & Label5.Text, vbInformation + vbYesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
        Else
            Tempo.Enabled = True
        End If
    End Sub
End Class
