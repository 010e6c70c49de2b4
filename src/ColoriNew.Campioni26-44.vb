' Click handlers for the colour swatches _Colori_26 through _Colori_44 on the ColoriNew form, each
' following the same sequence. A click copies the swatch's BackColor into Label4, Label6, Label8
' and the form itself, and writes the colour's hex code into Label3. If the colour is a system
' colour, it is first looked up through GetSysColor. The Tempo timer is stopped while a Yes/No
' prompt asks whether to keep the colour. Yes passes the same sender and event arguments to
' Button2_Click and leaves Tempo stopped, and No starts it again. Option Strict Off is needed
' because the colour is held in an Object and masked with a late-bound And.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Friend Class ColoriNew
    Inherits System.Windows.Forms.Form

#Region "Codice generato da Progettazione Windows Form "
#End Region
	
    ''' <summary>
    ''' Shows swatch _Colori_26 in the three preview labels and on the form, writes its hex code to
    ''' Label3, then asks for confirmation. Every later handler repeats these steps with its own
    ''' swatch, so a change made to one must be made to all of them to keep the swatches behaving
    ''' alike.
    ''' </summary>
    Private Sub _Colori_26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_26.Click
		Label4.BackColor = _Colori_26.BackColor
		Label6.BackColor = _Colori_26.BackColor
		Label8.BackColor = _Colori_26.BackColor
		Dim C As Long, S As Object
        Dim D As Long, CC As Long
        D = 0
        CC = 0
        C = 0

        ' ToOle gives a blue-green-red value for an ordinary colour. For a system colour it sets
        ' the top byte instead and keeps the system-colour index in the low bits, so a flagged
        ' value such as &H80000005 carries index 5.
        S = System.Drawing.ColorTranslator.ToOle(_Colori_26.BackColor)
        ' Any bit in the top byte marks the system-colour case. For an ordinary colour such as
        ' &H0000FF the test gives 0, and S is formatted unchanged.
        If (S And &HFF000000) <> 0 Then
            ' The mask keeps only the index (&H80000005 And &HFFFFFF = 5), and GetSysColor's
            ' result replaces S, so Label3 is built from that result rather than from the flagged
            ' number.
            S = GetSysColor(S And &HFFFFFF)
        End If
        ' FromOle and ToArgb turn the byte order above round to red, green, blue, padded to six
        ' digits. &H563412 shows as "#123456", and red alone (&H0000FF) shows as "#FF0000".
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(S).ToArgb() And &HFFFFFF), 6)

        ' Tinting the form as well as the labels gives a full-size preview of the swatch before
        ' the prompt appears.
        Me.BackColor = _Colori_26.BackColor
        ' Tempo is stopped before the modal MsgBox so its ticks do not run while the question is
        ' open. Only the No path turns it back on.
        Tempo.Enabled = False
        ' The RGB line of the prompt comes from Label5.Text; this handler writes Label3 but not
        ' Label5. The + operators join the literal pieces, and & then appends the label text,
        ' giving the same string as plain concatenation.
        I = MsgBox("Vuoi selezionare questo colore" + Chr(13) + Chr(10) + "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        If I = vbYes Then
            ' The swatch's own sender and e are passed on, so Button2_Click receives the swatch,
            ' not Button2, as its sender.
            Button2_Click(sender, e)
            ' Leaving here skips the restart below, so Tempo stays disabled after a confirmed
            ' choice.
            Exit Sub
        End If
        ' Tempo is set on whether or not it was running before the click.
        Tempo.Enabled = True
	End Sub
	
	
	''' <summary>
	''' Same steps as the _Colori_26 handler, for swatch _Colori_27. Every colour read comes from
	''' _Colori_27.BackColor, so the labels, Label3 and the form all show this swatch.
	''' </summary>
	Private Sub _Colori_27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_27.Click
		Label4.BackColor = _Colori_27.BackColor
		Label6.BackColor = _Colori_27.BackColor
		Label8.BackColor = _Colori_27.BackColor
        Dim C As Long, S As Object
        Dim D As Long, CC As Long
        D = 0
        CC = 0
        C = 0

        S = System.Drawing.ColorTranslator.ToOle(_Colori_27.BackColor)
        ' S is an Object, so this And is resolved at run time, which relies on Option Strict Off
        ' at the top of the file.
        If (S And &HFF000000) <> 0 Then
            S = GetSysColor(S And &HFFFFFF)
        End If
        ' ToArgb returns a signed Integer with alpha in the top byte, so an opaque colour is
        ' negative. And &HFFFFFF drops the alpha so Hex gives at most six digits: &HFF00FF00
        ' becomes "FF00", then "00FF00" after padding.
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(S).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_27.BackColor
        Tempo.Enabled = False
        I = MsgBox("Vuoi selezionare questo colore" + Chr(13) + Chr(10) + "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
        If I = vbYes Then
            Button2_Click(sender, e)
            Exit Sub
        End If
        ' Runs only when the answer was not Yes.
        Tempo.Enabled = True
    End Sub
	
	''' <summary>
	''' Handles swatch _Colori_28. Its prompt joins the pieces with &amp; throughout instead of +,
	''' which yields the same string because every operand is text.
	''' </summary>
	Private Sub _Colori_28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_28.Click
		Label4.BackColor = _Colori_28.BackColor
		Label6.BackColor = _Colori_28.BackColor
		Label8.BackColor = _Colori_28.BackColor
        Dim C As Long, S As Object
        Dim D As Long, CC As Long
        D = 0
        CC = 0
        C = 0

        S = System.Drawing.ColorTranslator.ToOle(_Colori_28.BackColor)
        If (S And &HFF000000) <> 0 Then
            S = GetSysColor(S And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(S).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_28.BackColor
		Tempo.Enabled = False
		I = MsgBox("Vuoi selezionare questo colore" & Chr(13) & Chr(10) & "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
		If I = vbYes Then 
			Button2_Click(sender, e)
			Exit Sub
		End If
		Tempo.Enabled = True
	End Sub
	
	''' <summary>
	''' Handles swatch _Colori_29 with the same preview, format and confirm sequence as the handlers
	''' before it.
	''' </summary>
	Private Sub _Colori_29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_29.Click
		Label4.BackColor = _Colori_29.BackColor
		Label6.BackColor = _Colori_29.BackColor
		Label8.BackColor = _Colori_29.BackColor
        Dim C As Long, S As Object
        Dim D As Long, CC As Long
        D = 0
        CC = 0
        C = 0

        S = System.Drawing.ColorTranslator.ToOle(_Colori_29.BackColor)
        ' An ordinary colour's ToOle value fits in the low 24 bits, so only the system-colour case
        ' reaches GetSysColor.
        If (S And &HFF000000) <> 0 Then
            S = GetSysColor(S And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(S).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_29.BackColor
		Tempo.Enabled = False
		I = MsgBox("Vuoi selezionare questo colore" + Chr(13) + Chr(10) + "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
		If I = vbYes Then 
			Button2_Click(sender, e)
			Exit Sub
		End If
		Tempo.Enabled = True
	End Sub
	
	''' <summary>
	''' Handles swatch _Colori_30. The preview labels are coloured before the hex code is worked
	''' out, so they already show the swatch if a later step fails.
	''' </summary>
	Private Sub _Colori_30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_30.Click
		Label4.BackColor = _Colori_30.BackColor
		Label6.BackColor = _Colori_30.BackColor
		Label8.BackColor = _Colori_30.BackColor
        Dim C As Long, S As Object
        Dim D As Long, CC As Long
        D = 0
        CC = 0
        C = 0

        S = System.Drawing.ColorTranslator.ToOle(_Colori_30.BackColor)
        If (S And &HFF000000) <> 0 Then
            S = GetSysColor(S And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(S).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_30.BackColor
		' Stopping the timer before showing the dialog keeps its ticks from changing the form
		' while the user decides.
		Tempo.Enabled = False
		I = MsgBox("Vuoi selezionare questo colore" + Chr(13) + Chr(10) + "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
		If I = vbYes Then 
			Button2_Click(sender, e)
			Exit Sub
		End If
		Tempo.Enabled = True
	End Sub
	
	
	''' <summary>
	''' Handles swatch _Colori_31. As in every handler here, a Yes answer ends with Tempo disabled.
	''' </summary>
	Private Sub _Colori_31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_31.Click
		Label4.BackColor = _Colori_31.BackColor
		Label6.BackColor = _Colori_31.BackColor
		Label8.BackColor = _Colori_31.BackColor
        Dim C As Long, S As Object
        Dim D As Long, CC As Long
        D = 0
        CC = 0
        C = 0

        S = System.Drawing.ColorTranslator.ToOle(_Colori_31.BackColor)
        If (S And &HFF000000) <> 0 Then
            S = GetSysColor(S And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(S).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_31.BackColor
		Tempo.Enabled = False
		I = MsgBox("Vuoi selezionare questo colore" + Chr(13) + Chr(10) + "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
		If I = vbYes Then 
			Button2_Click(sender, e)
			Exit Sub
		End If
		Tempo.Enabled = True
	End Sub
	
	
	''' <summary>
	''' Handles swatch _Colori_32. Button2_Click runs inside this click, so whatever it does
	''' finishes before this handler returns.
	''' </summary>
	Private Sub _Colori_32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_32.Click
		Label4.BackColor = _Colori_32.BackColor
		Label6.BackColor = _Colori_32.BackColor
		Label8.BackColor = _Colori_32.BackColor
        Dim C As Long, S As Object
        Dim D As Long, CC As Long
        D = 0
        CC = 0
        C = 0

        S = System.Drawing.ColorTranslator.ToOle(_Colori_32.BackColor)
        If (S And &HFF000000) <> 0 Then
            S = GetSysColor(S And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(S).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_32.BackColor
		Tempo.Enabled = False
		I = MsgBox("Vuoi selezionare questo colore" + Chr(13) + Chr(10) + "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
		If I = vbYes Then 
			Button2_Click(sender, e)
			Exit Sub
		End If
		Tempo.Enabled = True
	End Sub
	
	
	''' <summary>
	''' Handles swatch _Colori_33. The form is tinted before the prompt so the user judges the
	''' colour against the recoloured window.
	''' </summary>
	Private Sub _Colori_33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_33.Click
		Label4.BackColor = _Colori_33.BackColor
		Label6.BackColor = _Colori_33.BackColor
		Label8.BackColor = _Colori_33.BackColor
        Dim C As Long, S As Object
        Dim D As Long, CC As Long
        D = 0
        CC = 0
        C = 0

        S = System.Drawing.ColorTranslator.ToOle(_Colori_33.BackColor)
        If (S And &HFF000000) <> 0 Then
            S = GetSysColor(S And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(S).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_33.BackColor
		Tempo.Enabled = False
		I = MsgBox("Vuoi selezionare questo colore" + Chr(13) + Chr(10) + "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
		If I = vbYes Then 
			Button2_Click(sender, e)
			Exit Sub
		End If
		Tempo.Enabled = True
	End Sub
	
	
	''' <summary>
	''' Handles swatch _Colori_34. MsgBoxStyle.Information and MsgBoxStyle.YesNo are added into one
	''' style value, giving an information icon with Yes and No buttons.
	''' </summary>
	Private Sub _Colori_34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_34.Click
		Label4.BackColor = _Colori_34.BackColor
		Label6.BackColor = _Colori_34.BackColor
		Label8.BackColor = _Colori_34.BackColor
        Dim C As Long, S As Object
        Dim D As Long, CC As Long
        D = 0
        CC = 0
        C = 0

        S = System.Drawing.ColorTranslator.ToOle(_Colori_34.BackColor)
        If (S And &HFF000000) <> 0 Then
            S = GetSysColor(S And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(S).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_34.BackColor
		Tempo.Enabled = False
		I = MsgBox("Vuoi selezionare questo colore" + Chr(13) + Chr(10) + "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
		If I = vbYes Then 
			Button2_Click(sender, e)
			Exit Sub
		End If
		Tempo.Enabled = True
	End Sub
	
	
	''' <summary>
	''' Handles swatch _Colori_35. Chr(13) and Chr(10) in the prompt put the "RGB" line under the
	''' question.
	''' </summary>
	Private Sub _Colori_35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_35.Click
		Label4.BackColor = _Colori_35.BackColor
		Label6.BackColor = _Colori_35.BackColor
		Label8.BackColor = _Colori_35.BackColor
        Dim C As Long, S As Object
        Dim D As Long, CC As Long
        D = 0
        CC = 0
        C = 0

        S = System.Drawing.ColorTranslator.ToOle(_Colori_35.BackColor)
        If (S And &HFF000000) <> 0 Then
            S = GetSysColor(S And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(S).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_35.BackColor
		Tempo.Enabled = False
		I = MsgBox("Vuoi selezionare questo colore" + Chr(13) + Chr(10) + "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
		If I = vbYes Then 
			Button2_Click(sender, e)
			Exit Sub
		End If
		Tempo.Enabled = True
	End Sub
	
	
	''' <summary>
	''' Handles swatch _Colori_36. Label3 ends up in the "#RRGGBB" form built from this swatch's
	''' colour.
	''' </summary>
	Private Sub _Colori_36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_36.Click
		Label4.BackColor = _Colori_36.BackColor
		Label6.BackColor = _Colori_36.BackColor
		Label8.BackColor = _Colori_36.BackColor
        Dim C As Long, S As Object
        Dim D As Long, CC As Long
        D = 0
        CC = 0
        C = 0

        S = System.Drawing.ColorTranslator.ToOle(_Colori_36.BackColor)
        If (S And &HFF000000) <> 0 Then
            S = GetSysColor(S And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(S).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_36.BackColor
		Tempo.Enabled = False
		I = MsgBox("Vuoi selezionare questo colore" + Chr(13) + Chr(10) + "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
		If I = vbYes Then 
			Button2_Click(sender, e)
			Exit Sub
		End If
		Tempo.Enabled = True
	End Sub
	
	
	''' <summary>
	''' Handles swatch _Colori_37 with the shared sequence: preview, hex code, timer stop, prompt.
	''' </summary>
	Private Sub _Colori_37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_37.Click
		Label4.BackColor = _Colori_37.BackColor
		Label6.BackColor = _Colori_37.BackColor
		Label8.BackColor = _Colori_37.BackColor
        Dim C As Long, S As Object
        Dim D As Long, CC As Long
        D = 0
        CC = 0
        C = 0

        S = System.Drawing.ColorTranslator.ToOle(_Colori_37.BackColor)
        If (S And &HFF000000) <> 0 Then
            S = GetSysColor(S And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(S).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_37.BackColor
		Tempo.Enabled = False
		I = MsgBox("Vuoi selezionare questo colore" + Chr(13) + Chr(10) + "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
		If I = vbYes Then 
			Button2_Click(sender, e)
			Exit Sub
		End If
		Tempo.Enabled = True
	End Sub
	
	
	''' <summary>
	''' Handles swatch _Colori_38. C, D and CC are set to zero here as in the other handlers.
	''' </summary>
	Private Sub _Colori_38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_38.Click
		Label4.BackColor = _Colori_38.BackColor
		Label6.BackColor = _Colori_38.BackColor
		Label8.BackColor = _Colori_38.BackColor
        Dim C As Long, S As Object
        Dim D As Long, CC As Long
        D = 0
        CC = 0
        C = 0

        S = System.Drawing.ColorTranslator.ToOle(_Colori_38.BackColor)
        If (S And &HFF000000) <> 0 Then
            S = GetSysColor(S And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(S).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_38.BackColor
		Tempo.Enabled = False
		I = MsgBox("Vuoi selezionare questo colore" + Chr(13) + Chr(10) + "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
		If I = vbYes Then 
			Button2_Click(sender, e)
			Exit Sub
		End If
		Tempo.Enabled = True
	End Sub
	
	
	''' <summary>
	''' Handles swatch _Colori_39. The form's BackColor takes the swatch's Color directly, not the
	''' GetSysColor result used for the hex text.
	''' </summary>
	Private Sub _Colori_39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_39.Click
		Label4.BackColor = _Colori_39.BackColor
		Label6.BackColor = _Colori_39.BackColor
		Label8.BackColor = _Colori_39.BackColor
        Dim C As Long, S As Object
        Dim D As Long, CC As Long
        D = 0
        CC = 0
        C = 0

        S = System.Drawing.ColorTranslator.ToOle(_Colori_39.BackColor)
        If (S And &HFF000000) <> 0 Then
            S = GetSysColor(S And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(S).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_39.BackColor
		Tempo.Enabled = False
		I = MsgBox("Vuoi selezionare questo colore" + Chr(13) + Chr(10) + "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
		If I = vbYes Then 
			Button2_Click(sender, e)
			Exit Sub
		End If
		Tempo.Enabled = True
	End Sub
	
	''' <summary>
	''' Handles swatch _Colori_40. Its behaviour matches the other swatch handlers step for step.
	''' </summary>
	Private Sub _Colori_40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_40.Click
		Label4.BackColor = _Colori_40.BackColor
		Label6.BackColor = _Colori_40.BackColor
		Label8.BackColor = _Colori_40.BackColor
        Dim C As Long, S As Object
        Dim D As Long, CC As Long
        D = 0
        CC = 0
        C = 0

        S = System.Drawing.ColorTranslator.ToOle(_Colori_40.BackColor)
        If (S And &HFF000000) <> 0 Then
            S = GetSysColor(S And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(S).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_40.BackColor
		Tempo.Enabled = False
		I = MsgBox("Vuoi selezionare questo colore" + Chr(13) + Chr(10) + "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
		If I = vbYes Then 
			Button2_Click(sender, e)
			Exit Sub
		End If
		Tempo.Enabled = True
	End Sub
	
	''' <summary>
	''' Handles swatch _Colori_41. A second click on any swatch while the prompt is closed repeats
	''' the whole sequence, overwriting the previews and Label3.
	''' </summary>
	Private Sub _Colori_41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_41.Click
		Label4.BackColor = _Colori_41.BackColor
		Label6.BackColor = _Colori_41.BackColor
		Label8.BackColor = _Colori_41.BackColor
        Dim C As Long, S As Object
        Dim D As Long, CC As Long
        D = 0
        CC = 0
        C = 0

        S = System.Drawing.ColorTranslator.ToOle(_Colori_41.BackColor)
        If (S And &HFF000000) <> 0 Then
            S = GetSysColor(S And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(S).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_41.BackColor
		Tempo.Enabled = False
		I = MsgBox("Vuoi selezionare questo colore" + Chr(13) + Chr(10) + "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
		If I = vbYes Then 
			Button2_Click(sender, e)
			Exit Sub
		End If
		Tempo.Enabled = True
	End Sub
	
	''' <summary>
	''' Handles swatch _Colori_42 with the same steps, reading _Colori_42.BackColor throughout.
	''' </summary>
	Private Sub _Colori_42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_42.Click
		Label4.BackColor = _Colori_42.BackColor
		Label6.BackColor = _Colori_42.BackColor
		Label8.BackColor = _Colori_42.BackColor
        Dim C As Long, S As Object
        Dim D As Long, CC As Long
        D = 0
        CC = 0
        C = 0

        S = System.Drawing.ColorTranslator.ToOle(_Colori_42.BackColor)
        If (S And &HFF000000) <> 0 Then
            S = GetSysColor(S And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(S).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_42.BackColor
		Tempo.Enabled = False
		I = MsgBox("Vuoi selezionare questo colore" + Chr(13) + Chr(10) + "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
		If I = vbYes Then 
			Button2_Click(sender, e)
			Exit Sub
		End If
		Tempo.Enabled = True
	End Sub
	
	''' <summary>
	''' Handles swatch _Colori_43. Confirming forwards this swatch as the sender to Button2_Click.
	''' </summary>
	Private Sub _Colori_43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_43.Click
		Label4.BackColor = _Colori_43.BackColor
		Label6.BackColor = _Colori_43.BackColor
		Label8.BackColor = _Colori_43.BackColor
        Dim C As Long, S As Object
        Dim D As Long, CC As Long
        D = 0
        CC = 0
        C = 0

        S = System.Drawing.ColorTranslator.ToOle(_Colori_43.BackColor)
        If (S And &HFF000000) <> 0 Then
            S = GetSysColor(S And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(S).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_43.BackColor
		Tempo.Enabled = False
		I = MsgBox("Vuoi selezionare questo colore" + Chr(13) + Chr(10) + "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
		If I = vbYes Then 
			Button2_Click(sender, e)
			Exit Sub
		End If
		Tempo.Enabled = True
	End Sub
	
	''' <summary>
	''' Handles swatch _Colori_44, the last swatch covered by these handlers, with the same preview,
	''' format and confirm steps.
	''' </summary>
	Private Sub _Colori_44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Colori_44.Click
		Label4.BackColor = _Colori_44.BackColor
		Label6.BackColor = _Colori_44.BackColor
		Label8.BackColor = _Colori_44.BackColor
        Dim C As Long, S As Object
        Dim D As Long, CC As Long
        D = 0
        CC = 0
        C = 0

        S = System.Drawing.ColorTranslator.ToOle(_Colori_44.BackColor)
        If (S And &HFF000000) <> 0 Then
            S = GetSysColor(S And &HFFFFFF)
        End If
        Label3.Text = "#" & Microsoft.VisualBasic.Right("00000" & Hex(ColorTranslator.FromOle(S).ToArgb() And &HFFFFFF), 6)

        Me.BackColor = _Colori_44.BackColor
		Tempo.Enabled = False
		I = MsgBox("Vuoi selezionare questo colore" + Chr(13) + Chr(10) + "RGB " & Label5.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Colore selezionato")
		If I = vbYes Then 
			Button2_Click(sender, e)
			Exit Sub
		End If
		' Restarting Tempo here mirrors every other handler, so the timer runs again after any No
		' answer.
		Tempo.Enabled = True
	End Sub
	
End Class
