' Loads a text file of ">"-separated lines into the Riga array, making two passes. The first pass
' counts the lines so the array can be sized. The second pass splits each line into columns 1 to
' 4. The file path comes from DataAziendale and PercorsoAziendale when both are set, otherwise
' from Sincronizza.Txt in the application folder.
Imports VB = Microsoft.VisualBasic

Partial Friend Class FrmExportHtml
	Inherits System.Windows.Forms.Form
	
	' The rows read by ApriFile, kept after it returns.
	Private Riga(,) As Object
	
	Private Sub ApriFile()
		
		Dim Cont As Integer
		Dim Posizione As Integer
		
		If DataAziendale <> "" And PercorsoAziendale <> "" Then
			
			' Drops the last four characters of DataAziendale and appends ".Txt", so "Ditta.abc"
			' becomes "Ditta.Txt".
			FileOpen(35, PercorsoAziendale & "\" & Mid(DataAziendale, 1, Len(DataAziendale) - 4) & ".Txt", OpenMode.Input)
			
		Else
			
			FileOpen(35, My.Application.Info.DirectoryPath & "\Sincronizza.Txt", OpenMode.Input)
			
		End If
		
		'Apre il file e lo legge
		
		Do While Not EOF(35)
			
			Stringa = LineInput(35)
			Cont = Cont + 1
			
		Loop
		
		FileClose(35)
		
		If Cont > 0 Then
			
			' Rows run from 0 to Cont and columns from 0 to 4, but only rows 0 to Cont-1 and
			' columns 1 to 4 get filled.
			ReDim Riga(Cont, 4)
			
			If DataAziendale <> "" And PercorsoAziendale <> "" Then
				
				FileOpen(35, PercorsoAziendale & "\" & Mid(DataAziendale, 1, Len(DataAziendale) - 4) & ".Txt", OpenMode.Input)
				
			Else
				
				FileOpen(35, My.Application.Info.DirectoryPath & "\Sincronizza.Txt", OpenMode.Input)
				
			End If
			
			' Resets the counter so the second pass stores lines from row 0.
			Cont = 0
			
			Do While Not EOF(35)
				Stringa = LineInput(35)
				Posizione = InStr(1, Stringa, ">")
				Riga(Cont, 1) = Mid(Stringa, 1, Posizione - 1)
				Stringa = Mid(Stringa, Posizione + 1, Len(Stringa))
				Posizione = InStr(1, Stringa, ">")
				Riga(Cont, 2) = Mid(Stringa, 1, Posizione - 1)
				Stringa = Mid(Stringa, Posizione + 1, Len(Stringa))
				Posizione = InStr(1, Stringa, ">")
				Riga(Cont, 3) = Mid(Stringa, 1, Posizione - 1)
				Stringa = Mid(Stringa, Posizione + 1, Len(Stringa))
				' Column 4 keeps the whole remainder, so "a>b>c>d>e" stores a, b, c and "d>e".
				Riga(Cont, 4) = Stringa
				Cont = Cont + 1
			Loop
			
			FileClose(35)
			
		End If
		
	End Sub
End Class
