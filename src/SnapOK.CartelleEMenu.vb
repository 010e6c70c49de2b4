Partial Friend Class SnapOK
    Inherits System.Windows.Forms.Form

	'=========================================================
	'form Snap Ok imposta Dir1 e Drive1
	'di visualizzazione e legge un vettore di dati
	'xconvertire in ASP se i dati sono scelti
	'=========================================================
	Dim Vettore As Object
	Dim Criterio As Object
	
    
	
	
	Private Sub Dir1_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dir1.Change
		On Error GoTo ERR
		Destinazione = ""
		Sorgente = ""
		File1Leggi.Pattern = "*.asp;*.htm*"
		File1Leggi.Path = Dir1.Path
		File1Leggi.Refresh()
		' Makes relative file names resolve against the folder being shown.
		ChDir(Dir1.Path)
		File1.Items.Clear()
		File1Leggi_SelectedIndexChanged(File1Leggi, New System.EventArgs())
		
		' Both commands stay off until a file is picked in File1.
		mnuLettura.Enabled = False
		mnusnap.Enabled = False
		' OpenMode.Output overwrites the file, so it only ever holds the last folder.
		FileOpen(1, My.Application.Info.DirectoryPath & "\dir1.ini", OpenMode.Output)
		PrintLine(1, Dir1.Path)
		FileClose(1)
		Exit Sub 
ERR: 
		MsgBox(Err.Number & Err.Description, MsgBoxStyle.Question)
		Exit Sub
	End Sub
	
	Private Sub Drive1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Drive1.SelectedIndexChanged
		On Error GoTo ERR1
		
		' Setting Dir1.Path raises Dir1_Change, which refreshes the lists and writes dir1.ini.
		Dir1.Path = Drive1.Drive
		Destinazione = ""
		Sorgente = ""
		mnuLettura.Enabled = False
		mnusnap.Enabled = False
		FileOpen(1, My.Application.Info.DirectoryPath & "\drive1.ini", OpenMode.Output)
		PrintLine(1, Drive1.Drive)
		FileClose(1)
		Exit Sub 

' Fires mainly when the drive is not ready. It falls back to C: and Resume Next continues after
' the statement that failed.
ERR1:
		If Err.Number > 0 Then
			Beep()
			MsgBox("Verificare il Driver .. non risponde", MsgBoxStyle.Critical, "Driver Vuoto (?)")
			Drive1.Drive = "C:"
			Resume Next
		End If
		
	End Sub
	
	Private Sub File1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles File1.SelectedIndexChanged
		mnusnap.Enabled = True
		mnuLettura.Enabled = True
	End Sub
	
	''' <summary>
	''' Pads riga to six digits and appends five spaces, e.g. 42 gives "000042" plus five spaces.
	''' With seven or more digits no case matches and only the spaces are returned.
	''' </summary>
	Private Function LeggiRiga(ByVal riga As Integer) As String
		'legge da riga 1 a 999999
		Dim Riga1 As String
		
		Dim Scritta As Object
		Riga1 = Trim(riga)
		Riga1 = Len(Riga1)
		Select Case Riga1
			Case "1"
				Scritta = "00000" & riga
			Case "2"
				Scritta = "0000" & riga
			Case "3"
				Scritta = "000" & riga
			Case "4"
				Scritta = "00" & riga
			Case "5"
				Scritta = "0" & riga
			Case "6"
				Scritta = riga
		End Select
		
		
		LeggiRiga = Scritta & Space(5)
		
	End Function
	
	''' <summary>
	''' Returns "&lt;&lt;" followed by one Chr(205) per character of Vettore, so "abc" gives
	''' "&lt;&lt;" and three of them. An empty Vettore still gets two.
	''' </summary>
	Private Function LeggiVett(ByVal Vettore As String) As String
		Dim m As Integer
		Dim Scritta As String
		m = 1
		Scritta = "<<"
		Do Until m > Len(Vettore)
			Scritta = Scritta & Chr(205)
			m = m + 1
		Loop 
		If Trim(Scritta) = "<<" Then
			Scritta = "<<" & Chr(205) & Chr(205)
		End If
		LeggiVett = Scritta
	End Function
	
	''' <summary>
	''' Returns False when the last two characters of Criterio equal Valore. With F set, Criterio is
	''' then cut down to those two characters. Criterio needs at least two characters, since Mid
	''' cannot start at position 0.
	''' </summary>
	Private Function ErroreVal(ByVal Valore As String, ByVal F As Boolean) As Boolean
		Dim bVal As Boolean
		If Mid(Criterio, Len(Criterio) - 1, 2) = Valore Then
			bVal = False
		Else
			bVal = True
		End If
		If F = True And bVal = False Then
			Criterio = Mid(Criterio, Len(Criterio) - 1, 2)
		End If
		ErroreVal = bVal
	End Function
	
	''' <summary>
	''' True for a single-line If, whose statement follows its Then on the same line, e.g.
	''' "If a > 0 Then b = 1". A block If has nothing after its Then but a comment or the "%>" that
	''' closes an ASP script block; a line with no Then counts as a block If.
	''' </summary>
	Private Function IfSuUnaRiga(ByVal Riga As String) As Boolean
		Dim Dopo As Integer
		Dim Resto As String
		Dopo = InStr(1, Riga & " ", " then ", CompareMethod.Text)
		Resto = LTrim(Mid(Riga & " ", Dopo + 6))
		IfSuUnaRiga = Dopo > 0 And Len(Resto) > 0 And Mid(Resto, 1, 1) <> "'" And Mid(Resto, 1, 2) <> "%>"
	End Function
	
	Private Sub Frame1_Click()
		MnuHelp.Text = "Help"
		Timer1.Enabled = False
        MnuHelp.Text = "Help"
	End Sub
	
	Sub mnuSeleziona_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSeleziona.Click
        ' The menu caption is the only record of the selection state, so the texts compared here
        ' must match the ones assigned.
        If mnuSeleziona.Text = "Seleziona tutto" Then
            mnuSeleziona.Text = "DeSeleziona tutto"
            For I = 0 To File1.Items.Count - 1
                File1.SetSelected(CInt(I), True)
            Next
        Else
            mnuSeleziona.Text = "Seleziona tutto"
            For I = 0 To File1.Items.Count - 1
                File1.SetSelected(CInt(I), False)
            Next
        End If
        
	End Sub
	
	Private Sub Picture1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Picture1.Click
		Timer1.Enabled = False
        MnuHelp.Text = "Help"
	End Sub
	
	Private Sub Picture2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Picture2.Click
        Timer1.Enabled = False
        MnuHelp.Text = "Help"
	End Sub
	
	Private Sub Text1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.Leave
		ScriviDefault()
	End Sub
	
	
	Private Sub SnapOK_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
		Dim W, X As Object
		Dim C As Integer
		
		'resize Frame1
		X = 158
		W = 1
		C = 189
		
		If Dir(My.Application.Info.DirectoryPath & "\Default.ini") <> "" Then
			LeggiDefault()
		Else
			CreaDefault()
		End If
		
		
		Dim Drive As String
		Dim Cartella As String
		If Dir(My.Application.Info.DirectoryPath & "\drive1.ini") <> "" Then
			FileOpen(1, My.Application.Info.DirectoryPath & "\drive1.ini", OpenMode.Input)
            Drive = LineInput(1)
			FileClose(1)
		End If
		If Dir(My.Application.Info.DirectoryPath & "\dir1.ini") <> "" Then
			FileOpen(1, My.Application.Info.DirectoryPath & "\dir1.ini", OpenMode.Input)
            Cartella = LineInput(1)
			FileClose(1)
		End If
		' The drive must be set before the folder. Changing Drive1 moves Dir1 to the drive root,
		' which the saved folder then overrides. A saved drive or folder that is no longer there
		' is passed over, and the lists stay where they are.
		On Error Resume Next
		If Len(Drive) > 0 Then Drive1.Drive = Drive
		If Len(Cartella) > 0 Then Dir1.Path = Cartella
	End Sub
	
	Sub mnuend_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuend.Click
		Me.Close()
	End Sub
	
	Sub mnuHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuHelp.Click
		
		If MnuHelp.Text = "Help" Then
			MnuHelp.Text = "Togli Help"
			Frame1.Refresh()
			Frame1.Visible = True
			Frame1.BringToFront()
		Else
			MnuHelp.Text = "Help"
			Frame1.SendToBack()
			Label3.SendToBack()
			Frame1.Visible = False
			Timer1.Enabled = False
		End If
		
	End Sub
End Class
