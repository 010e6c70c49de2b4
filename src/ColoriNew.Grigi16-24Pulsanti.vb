' Handles clicks on the gray swatch buttons _Grigio_16 to _Grigio_24. Each click copies the
' button's color to three preview labels and the form background, writes its hex code into Label3,
' pauses the Tempo timer and asks for confirmation. Yes hands off to Button2_Click, which
' publishes Label3 and the text boxes to ModNetServer.MyColor and MyLogin and closes the form; No
' resumes the timer. Button2_Click falls back to Button3_Click when Label3 is empty, so Label3
' must be filled before any confirmation succeeds. Button1 writes the handler source for swatches
' 0 to 24 to a text file and opens it in Notepad.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class ColoriNew
    Inherits System.Windows.Forms.Form

    Private Structure POINTAPI
        Dim x As Integer
        Dim y As Integer
    End Structure
    '----- Parametri API necessari:
    '---------------

    Private Sub _Grigio_16_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Grigio_16.Click
        ' Label4's color is what Button2_Click later copies to MyLogin.TextBox6, so it must be set
        ' here for the confirmed choice to carry over; Label6 and Label8 are not read anywhere in
        ' this file.
        Label4.BackColor = _Grigio_16.BackColor
        Label6.BackColor = _Grigio_16.BackColor
        Label8.BackColor = _Grigio_16.BackColor
        Dim blue As Long = 0
        Dim green As Long = 0
        Dim red As Long = 0

        ' ToOle packs an RGB color as &H00BBGGRR; Label3 shows it back as RRGGBB. For a gray all
        ' three bytes match, e.g. RGB(128,128,128) gives &H808080 and "#808080".
        Dim c As Object = System.Drawing.ColorTranslator.ToOle(_Grigio_16.BackColor)
        ' c is declared As Object, so with Option Strict Off the And and the GetSysColor call are
        ' late bound. ToOle sets the high byte for a system color and leaves it zero for an RGB
        ' color, so a plain gray such as &H808080 skips the lookup.
        If (c And &HFF000000) <> 0 Then ' Test colore di sistema
            ' Only the low 24 bits are passed, and the result replaces c, so the later FromOle
            ' works on an RGB value rather than a system-color reference.
            c = GetSysColor(c And &HFFFFFF) ' Ottiene il vero colore
        End If
        ' ToArgb() And &HFFFFFF drops alpha and leaves RRGGBB. Hex omits leading zeros, so five
        ' zeros are prepended and Right keeps six digits: &H0A0A0A gives "A0A0A", then
        ' "00000A0A0A", then "0A0A0A". Black gives "0" and ends as "000000".
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(c).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Grigio_16.BackColor
        ' The timer is stopped before the modal MsgBox so it cannot fire while the user decides;
        ' it is started again only on No.
        Tempo.Enabled = False
        ' The prompt shows Label5.Text, which none of these handlers change, so its content comes
        ' from elsewhere on the form.
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        If I = vbYes Then
            ' Yes reuses the exit button's handler with the original sender and args; it reads
            ' Label3 and Label4, both set above, and closes the form.
            Button2_Click(eventSender, eventArgs)
        Else
            ' On No the previews stay, and Label3 keeps the hex code, so a later exit click still
            ' confirms this color.
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The flow is identical to the _Grigio_16 handler and only the source button differs, so a
    ''' change to one of these nine handlers has to be copied to all of them.
    ''' </summary>
    Private Sub _Grigio_17_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Grigio_17.Click
        Label4.BackColor = _Grigio_17.BackColor
        Label6.BackColor = _Grigio_17.BackColor
        Label8.BackColor = _Grigio_17.BackColor
        Dim blue As Long = 0
        Dim green As Long = 0
        Dim red As Long = 0

        Dim c As Object = System.Drawing.ColorTranslator.ToOle(_Grigio_17.BackColor)
        If (c And &HFF000000) <> 0 Then ' Test colore di sistema
            c = GetSysColor(c And &HFFFFFF) ' Ottiene il vero colore
        End If
        ' Whatever the color, Label3 ends up with seven characters: "#" and six uppercase hex
        ' digits.
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(c).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Grigio_17.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(eventSender, eventArgs)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The color comes from the button's BackColor at click time, so changing that property changes
    ''' what this handler publishes.
    ''' </summary>
    Private Sub _Grigio_18_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Grigio_18.Click
        Label4.BackColor = _Grigio_18.BackColor
        Label6.BackColor = _Grigio_18.BackColor
        Label8.BackColor = _Grigio_18.BackColor
        Dim blue As Long = 0
        Dim green As Long = 0
        Dim red As Long = 0

        Dim c As Object = System.Drawing.ColorTranslator.ToOle(_Grigio_18.BackColor)
        If (c And &HFF000000) <> 0 Then ' Test colore di sistema
            c = GetSysColor(c And &HFFFFFF) ' Ottiene il vero colore
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(c).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Grigio_18.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        If I = vbYes Then
            ' Button2_Click can close the form, so nothing after this call should assume the form
            ' is still open.
            Button2_Click(eventSender, eventArgs)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    Private Sub _Grigio_19_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Grigio_19.Click
        Label4.BackColor = _Grigio_19.BackColor
        Label6.BackColor = _Grigio_19.BackColor
        Label8.BackColor = _Grigio_19.BackColor
        Dim blue As Long = 0
        Dim green As Long = 0
        Dim red As Long = 0

        Dim c As Object = System.Drawing.ColorTranslator.ToOle(_Grigio_19.BackColor)
        If (c And &HFF000000) <> 0 Then ' Test colore di sistema
            c = GetSysColor(c And &HFFFFFF) ' Ottiene il vero colore
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(c).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Grigio_19.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(eventSender, eventArgs)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Clicking another swatch after answering No simply overwrites Label3 and the previews;
    ''' nothing carries over between clicks.
    ''' </summary>
    Private Sub _Grigio_20_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Grigio_20.Click
        Label4.BackColor = _Grigio_20.BackColor
        Label6.BackColor = _Grigio_20.BackColor
        Label8.BackColor = _Grigio_20.BackColor
        Dim blue As Long = 0
        Dim green As Long = 0
        Dim red As Long = 0

        Dim c As Object = System.Drawing.ColorTranslator.ToOle(_Grigio_20.BackColor)
        If (c And &HFF000000) <> 0 Then ' Test colore di sistema
            c = GetSysColor(c And &HFFFFFF) ' Ottiene il vero colore
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(c).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Grigio_20.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(eventSender, eventArgs)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    Private Sub _Grigio_21_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Grigio_21.Click
        Label4.BackColor = _Grigio_21.BackColor
        Label6.BackColor = _Grigio_21.BackColor
        Label8.BackColor = _Grigio_21.BackColor
        Dim blue As Long = 0
        Dim green As Long = 0
        Dim red As Long = 0

        Dim c As Object = System.Drawing.ColorTranslator.ToOle(_Grigio_21.BackColor)
        If (c And &HFF000000) <> 0 Then ' Test colore di sistema
            c = GetSysColor(c And &HFFFFFF) ' Ottiene il vero colore
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(c).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Grigio_21.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(eventSender, eventArgs)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    Private Sub _Grigio_22_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Grigio_22.Click
        Label4.BackColor = _Grigio_22.BackColor
        Label6.BackColor = _Grigio_22.BackColor
        Label8.BackColor = _Grigio_22.BackColor
        Dim blue As Long = 0
        Dim green As Long = 0
        Dim red As Long = 0

        Dim c As Object = System.Drawing.ColorTranslator.ToOle(_Grigio_22.BackColor)
        If (c And &HFF000000) <> 0 Then ' Test colore di sistema
            c = GetSysColor(c And &HFFFFFF) ' Ottiene il vero colore
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(c).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Grigio_22.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(eventSender, eventArgs)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    Private Sub _Grigio_23_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Grigio_23.Click
        Label4.BackColor = _Grigio_23.BackColor
        Label6.BackColor = _Grigio_23.BackColor
        Label8.BackColor = _Grigio_23.BackColor
        Dim blue As Long = 0
        Dim green As Long = 0
        Dim red As Long = 0

        Dim c As Object = System.Drawing.ColorTranslator.ToOle(_Grigio_23.BackColor)
        If (c And &HFF000000) <> 0 Then ' Test colore di sistema
            c = GetSysColor(c And &HFFFFFF) ' Ottiene il vero colore
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(c).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Grigio_23.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(eventSender, eventArgs)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    Private Sub _Grigio_24_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Grigio_24.Click
        Label4.BackColor = _Grigio_24.BackColor
        Label6.BackColor = _Grigio_24.BackColor
        Label8.BackColor = _Grigio_24.BackColor
        Dim blue As Long = 0
        Dim green As Long = 0
        Dim red As Long = 0

        Dim c As Object = System.Drawing.ColorTranslator.ToOle(_Grigio_24.BackColor)
        If (c And &HFF000000) <> 0 Then ' Test colore di sistema
            c = GetSysColor(c And &HFFFFFF) ' Ottiene il vero colore
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(c).ToArgb() And &HFFFFFF), 6)
        Me.BackColor = _Grigio_24.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(eventSender, eventArgs)
        Else
            Tempo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Writes handler source text for _Grigio_0 through _Grigio_24 (25 handlers, n from 0 to 24),
    ''' using the same steps as the handlers above with the button number substituted.
    ''' </summary>
    Private Sub Button1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click
        ' Output mode creates or truncates Comandi.txt in the application folder; file number 1
        ' must stay the same for every PrintLine and for FileClose.
        FileOpen(1, My.Application.Info.DirectoryPath & "\Comandi.txt", OpenMode.Output)
        Dim n As Long
        For n = 0 To 24 Step 1
            PrintLine(1, "Private Sub _Grigio_" & n & "_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _Grigio_" & n & ".Click")
            PrintLine(1, "")
            PrintLine(1, "  Label4.BackColor = _Grigio_" & n & ".BackColor")
            PrintLine(1, "  Label6.BackColor = _Grigio_" & n & ".BackColor")
            PrintLine(1, "  Label8.BackColor = _Grigio_" & n & ".BackColor")
            PrintLine(1, " Dim r As Long = 0 ")
            PrintLine(1, "        Dim g As Long = 0 ")
            PrintLine(1, "        Dim b As Long = 0 ")
            PrintLine(1, "        Dim c = System.Drawing.ColorTranslator.ToOle(_Grigio_" & n & ".BackColor) ")
            PrintLine(1, "        If (c And &HFF000000) <> 0 Then ' Test colore di sistema ")
            PrintLine(1, "            c = GetSysColor(c And &HFFFFFF) ' Ottiene il vero colore ")
            PrintLine(1, "        End If ")
            ' Quotes are doubled inside the literal, so the written line contains the plain "#"
            ' and "00000" literals.
            PrintLine(1, "        Label3.Text = ""#"" & Microsoft.VisualBasic.Right(""00000"" & Hex(ColorTranslator.FromOle(c).ToArgb() And &HFFFFFF), 6) ")
            PrintLine(1, "        Me.BackColor = _Grigio_" & n & ".BackColor  ")
            PrintLine(1, "")
            PrintLine(1, "        Tempo.enabled = False ")
            PrintLine(1, "        I = MsgBox(""Vuoi selezionare questo colore"" & vbCrLf & ""RGB "" & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, ""Colore selezionato"") ")
            PrintLine(1, "        If I = vbYes Then ")
            ' The generated handlers name their parameters sender and e, so the call is written
            ' with those names rather than eventSender and eventArgs.
            PrintLine(1, "            Button2_Click(sender, e) ")
            PrintLine(1, "        Else ")
            PrintLine(1, "            Tempo.enabled = True ")
            PrintLine(1, "        End If ")
            PrintLine(1, "")
            PrintLine(1, "End Sub")
            PrintLine(1, "")
        Next n
        ' The file is closed before Notepad starts, so every line is flushed to disk before it is
        ' opened.
        FileClose(1)
        ' Shell starts Notepad maximized with focus and returns without waiting for it.
        Shell("Notepad.exe " & My.Application.Info.DirectoryPath & "\Comandi.txt", AppWinStyle.MaximizedFocus)
    End Sub
    ''' <summary>
    ''' Handles ButtonUscita's click despite its name, and every Yes answer in this file also calls
    ''' it directly.
    ''' </summary>
    Private Sub Button2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ButtonUscita.Click
        Tempo.Enabled = False
        ' An empty Label3 means no hex code has been written yet. This branch cancels through
        ' Button3_Click, which clears ModNetServer.MyColor and closes the form.
        If Len(Label3.Text) = 0 Then
            MsgBox("Attenzione non hai selezionati nessun Colore", MsgBoxStyle.Information, "Nessun colore selezionato")
            Button3_Click(eventSender, eventArgs)
            Tempo.Enabled = True
        Else
            ' MyColor and MyLogin.TextBox6 both get the "#RRGGBB" text, TextBox6's background
            ' takes Label4's color, and the three text boxes are copied across unchanged.
            ModNetServer.MyColor = Label3.Text
            MyLogin.TextBox7.Text = TextBox1.Text
            MyLogin.TextBox8.Text = TextBox2.Text
            MyLogin.TextBox9.Text = TextBox3.Text
            MyLogin.TextBox6.Text = Label3.Text
            MyLogin.TextBox6.BackColor = Label4.BackColor
            ' Closing comes last, so every value reaches MyLogin first.
            Me.Close()
        End If
    End Sub

    Private Sub Button3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ButtonAnnulla.Click
        ' Cancelling clears MyColor whether it is reached from ButtonAnnulla or from
        ' Button2_Click's empty-Label3 branch.
        ModNetServer.MyColor = ""
        Me.Close()
        Me.Hide()
    End Sub
    ''' <summary>
    ''' Confirms without changing any color, so Yes publishes whatever Label3 and Label4 already
    ''' hold, or cancels if Label3 is still empty.
    ''' </summary>
    Private Sub Picture1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Picture1.Click
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" & vbCrLf & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(eventSender, eventArgs)
        Else
            Tempo.Enabled = True
        End If
    End Sub
End Class
