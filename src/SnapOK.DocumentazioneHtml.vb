' Builds one HTML documentation page for each source file selected in File1, writes the pages into
' an Appoggio subfolder of Dir1.Path, then passes that folder to CreaIndice. Each file is read
' twice. The first pass counts lines and collects the forms opened with .Show. The second pass
' copies chosen facts into the page, while StartLine tracks whether the reader is still in the
' form-description header or has reached the code. The header yields menu, DAO Data and ADO Adodc
' entries, and the code part yields Type, Sub and Function declaration lines. Channel 1 holds the
' source and channel 2 the page, and the error handler closes both.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Friend Class SnapOK
	Inherits System.Windows.Forms.Form
	Public Sub MnuHTML_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHTML.Click
		' mnuLettura is enabled before anything else, so it stays enabled even when no file is
		' selected and the method exits early.
		mnuLettura.Enabled = True
		
		Dim CreatoGruppoDao As Object
		Dim Posizione As Integer
		Dim MnuForm As String
		Dim Cartella As String
		Dim RecordSourceAdo As Object
		Dim TrovatoMenu As Object
		Dim CreatoGruppoProcedure As Boolean
		Dim Caption As String
		Dim StartLine As Object
		Dim NumeroRighe As Object
		Dim SkipLine As Object
		Dim NomeData As Object
		Dim BeginMenu As Boolean
		Dim DatabaseAdo As Object
		Dim CreatoGruppoAdo As Boolean
		Dim DatabaseDao As Object
		Dim NomeMenu As Object
		Dim FileSelezionati As Integer
		' NomeAdodc starts as Nothing, which Len counts as length 0, so the DAO RecordSource test
		' below passes until an Adodc name has been read.
		Dim NomeAdodc As Object
		Dim RecordSourceDao As Object
		Dim ConLink As Object
		Dim X As Object
		On Error GoTo ExitErrorSub
		' First pass: count the selected files. The work folder is created only when at least one
		' file is selected, and the count is shown as the total in Label2; with none selected
		' nothing is written.
		For I = 0 To File1.Items.Count - 1
			If File1.GetSelected(CInt(I)) Then
				FileSelezionati = FileSelezionati + 1
			End If
		Next 
		If FileSelezionati > 0 Then
			' Dir returns empty text when the folder is missing; only then is the folder created
			' and a one-line OK.LOG written on channel 7 and closed at once.
			If Dir(Dir1.Path & "\Appoggio", FileAttribute.Directory) = "" Then
				ChDir(Dir1.Path)
				MkDir("Appoggio")
				FileOpen(7, Dir1.Path & "\Appoggio\OK.LOG", OpenMode.Output)
				PrintLine(7, "Ok! Directory Creata, ora mettiamoci al lavoro ...")
				FileClose(7)
			End If
			Cartella = Dir1.Path & "\Appoggio"
		Else
			MsgBox("Devi prima selezionare il progetto", MsgBoxStyle.Critical, "Nessun progetto selezionato")
			Exit Sub
		End If
		For I = 0 To File1.Items.Count - 1
			If File1.GetSelected(CInt(I)) Then
				TrovatoMenu = False
				CreatoGruppoDao = False
				CreatoGruppoAdo = False
				SkipLine = 0
				' SRiga, Vettore and Criterio are not locals; they are reset for each file, and
				' Criterio then grows by two characters for each Sub or Function found.
				SRiga = Space(5)
				Vettore = Space(5)
				NumeroRighe = 0
				Criterio = "00"
				' A drive root such as "C:\" already ends in a backslash, so no separator is added
				' there.
				If Len(Cartella) = 3 And Mid(Cartella, 2, 2) = ":\" Then
					' The last four characters of the list entry are replaced, so "Form1.frm"
					' becomes "Form1.Html" in the output folder.
					Destinazione = Cartella & Mid(VB6.GetItemString(File1, CInt(I)), 1, Len(VB6.GetItemString(File1, CInt(I))) - 4) & ".Html"
				Else
					Destinazione = Cartella & "\" & Mid(VB6.GetItemString(File1, CInt(I)), 1, Len(VB6.GetItemString(File1, CInt(I))) - 4) & ".Html"
				End If
				If Dir(Destinazione, FileAttribute.Normal) <> "" Then
					Kill(Destinazione)
				End If
				Sorgente = Dir1.Path & "\" & VB6.GetItemString(File1, CInt(I))
				Label2.Text = Sorgente & "  " & I & "/" & FileSelezionati
				Label2.Refresh()
				ConLink = False
				BeginMenu = False
				' A listed file that no longer exists is skipped and produces no page.
				If (Dir(Sorgente) <> "") Then
					FileOpen(1, Sorgente, OpenMode.Input)
					MnuForm = ""
					StartLine = 0
					' First pass: every trimmed line that does not start with an apostrophe is
					' searched for ".Show" with a case-sensitive match, and the line total is kept
					' for the progress bar.
					Do 
						If EOF(1) Then
							Exit Do
						End If
						NumeroRighe = NumeroRighe + 1
						Stringa = LineInput(1)
						Stringa = Trim(Stringa)
						If Mid(Stringa, 1, 1) <> "'" Then
							Posizione = InStr(1, Stringa, ".Show", CompareMethod.Binary)
							If Posizione > 0 Then
								' For "Form2.Show vbModal" the text before ".Show" is "Form2",
								' which is stored as "    FORM2<br>" followed by Chr(13). Me,
								' SFONDO.MSG1 and an empty prefix are left out.
								If UCase(Mid(Stringa, 1, Posizione - 1)) <> "SFONDO.MSG1" And Len(Trim(UCase(Mid(Stringa, 1, Posizione - 1)))) > 0 And UCase(Mid(Stringa, 1, Posizione - 1)) <> "ME" Then
									MnuForm = MnuForm & "    " & UCase(Mid(Stringa, 1, Posizione - 1)) & "<br>" & Chr(13)
								End If
							End If
						End If
					Loop 
					FileClose(1)
					' The bar advances once per line read in the second pass, so 200 source lines
					' give a Max of 215, leaving headroom.
					Progress.Max = NumeroRighe + 15
					Progress.Min = 0
					Progress.Value = 0
					Progress.Visible = True
					' Second pass: the source is reopened from its start, and the page is created
					' on channel 2.
					FileOpen(1, Sorgente, OpenMode.Input)
					FileOpen(2, Destinazione, OpenMode.Output)
					
					PrintLine(2, "<html>")
					PrintLine(2, "")
					PrintLine(2, "<head>")
					PrintLine(2, "<title>" & Destinazione & "</title>")
					PrintLine(2, "<meta http-equiv=" & Chr(34) & "Content-Type" & Chr(34) & " content=" & Chr(34) & "text/html; charset=iso-8859-1" & Chr(34) & ">")
					PrintLine(2, "<meta name=" & Chr(34) & "GENERATOR" & Chr(34) & ">")
					PrintLine(2, "</head>")
					PrintLine(2, "")
					PrintLine(2, "<body background=" & Chr(34) & "BLULETHR.GIF" & Chr(34) & " style=" & Chr(34) & "font-family: Arial; font-size: 12" & Chr(34) & ">")
					PrintLine(2, "  <TABLE BORDER CELLSPACING=1 BORDERCOLOR=" & Chr(34) & "#000000" & Chr(34) & " CELLPADDING=4 WIDTH=651>")
					PrintLine(2, "  <TR><TD WIDTH=" & Chr(34) & "33%" & Chr(34) & " VALIGN=" & Chr(34) & "TOP" & Chr(34) & ">")
					PrintLine(2, "  <P><B><FONT FACE=" & Chr(34) & "Arial" & Chr(34) & " SIZE=2>Procedura</B></FONT></TD>")
					
					PrintLine(2, "  <TD WIDTH=" & Chr(34) & "33%" & Chr(34) & " VALIGN=" & Chr(34) & "TOP" & Chr(34) & ">")
					PrintLine(2, "  <B><FONT FACE=" & Chr(34) & "Arial" & Chr(34) & " SIZE=2><P>Data Creazione</B></FONT></TD>")
					
					PrintLine(2, "  <TD WIDTH=" & Chr(34) & "33%" & Chr(34) & " VALIGN=" & Chr(34) & "TOP" & Chr(34) & ">")
					
					PrintLine(2, "  <B><FONT FACE=" & Chr(34) & "Arial" & Chr(34) & " SIZE=2><P>Grandezza form</B></FONT></TD>")
					PrintLine(2, "  </TR>")
					' The creation-date and size cells come from the file's timestamp and FileLen
					' byte count, not from its contents.
					Stringa = FileDateTime(Dir1.Path & "\" & VB6.GetItemString(File1, CInt(I)))
					G = InStr(1, CStr(Stringa) & " ", " ", CompareMethod.Binary)
					' Only the text before the first space of the timestamp string is kept, the
					' date part; a midnight timestamp has no time part and is kept whole.
					Mdata = Mid(CStr(Stringa), 1, G - 1)
					MySize = FileLen(Dir1.Path & "\" & VB6.GetItemString(File1, CInt(I)))
					PrintLine(2, "  <TR><TD WIDTH=" & Chr(34) & "33%" & Chr(34) & " VALIGN=" & Chr(34) & "TOP" & Chr(34) & ">")
					PrintLine(2, "  <B><FONT FACE=" & Chr(34) & "Arial" & Chr(34) & "><P>&nbsp;" & VB6.GetItemString(File1, CInt(I)) & "</B></FONT></TD>")
					PrintLine(2, "  <TD WIDTH=" & Chr(34) & "3%" & Chr(34) & " VALIGN=" & Chr(34) & "TOP" & Chr(34) & ">")
					PrintLine(2, "  <B><FONT FACE=" & Chr(34) & "Arial" & Chr(34) & "><P>" & Mdata & "</B></FONT></TD>")
					
					PrintLine(2, "  <TD WIDTH=" & Chr(34) & "33%" & Chr(34) & " VALIGN=" & Chr(34) & "TOP" & Chr(34) & ">")
					PrintLine(2, "  <B><FONT FACE=" & Chr(34) & "Arial" & Chr(34) & "><P>" & MySize & "</B></FONT></TD>")
					
					
					PrintLine(2, "  </TR>")
					PrintLine(2, "  </TABLE>")
					' StartLine 5 means the reader is in the form header, and 7 means it is in the
					' code; values 6 and below 5 are only passed through.
					StartLine = 5
					CreatoGruppoProcedure = False
					Do 
						If EOF(1) Then
							Exit Do
						End If
						SkipLine = SkipLine + 1
						Progress.Value = Progress.Value + 1
						TextLine = LineInput(1)
						' A line starting with "option" in any case moves the reader straight into
						' the code section.
						If LCase(Mid(Trim(TextLine), 1, 6)) = "option" And StartLine < 7 Then
							StartLine = 7
						End If
						If StartLine <= 5 Then
							
							Posizione = InStr(1, TextLine, "Begin VB.Menu", CompareMethod.Binary)
							If Posizione > 0 Then
								' BeginMenu, CreatoGruppoDao, CreatoGruppoAdo and CreatoGruppoProcedure
								' each make their section heading print once per page. They are
								' reset for each file.
								If BeginMenu = False Then
									BeginMenu = True
									PrintLine(2, "        <br>")
									PrintLine(2, "        <HR>")
									PrintLine(2, "      <b><font size=" & Chr(34) & "3" & Chr(34) & ">&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;Menu presenti nell'applicazione</font><br>")
									PrintLine(2, "        <HR>")
									PrintLine(2, "        <br>")
								End If
								
								TrovatoMenu = True
								' For "Begin VB.Menu mnuFile" the text after the 13-character
								' marker is lowercased to " mnufile", keeping its leading space.
								NomeMenu = LCase(Mid(TextLine, Posizione + 13, Len(TextLine)))
								' The Caption is taken from the line right after the Begin line,
								' and that read does not advance the progress bar. The quotes
								' around the caption text stay in the output.
								TextLine = LineInput(1)
								Posizione = InStr(1, TextLine, "Caption         =   ", CompareMethod.Binary)
								Caption = Trim(Mid(TextLine, Posizione + 20, Len(TextLine)))
								PrintLine(2, "    <table border=" & Chr(34) & "0" & Chr(34) & " width=" & Chr(34) & "58%" & Chr(34) & ">")
								PrintLine(2, "      <tr>")
								PrintLine(2, "        <td width=" & Chr(34) & "50%" & Chr(34) & "><big><font face=" & Chr(34) & "Arial" & Chr(34) & ">" & NomeMenu & "</font></big></td>")
								PrintLine(2, "        <td width=" & Chr(34) & "50%" & Chr(34) & "><big><font face=" & Chr(34) & "Arial" & Chr(34) & ">" & Caption & "</font></big></td>")
								PrintLine(2, "      </tr>")
								PrintLine(2, "    </table>")
							End If
							
							If Mid(Trim(TextLine), 1, 13) = "Begin VB.Data" Then
								' siamo in presenza di database DAO
								NomeData = Mid(Trim(TextLine), 14, Len(TextLine))
								If CreatoGruppoDao = False Then
									CreatoGruppoDao = True
									PrintLine(2, "        <br>")
									PrintLine(2, "        <HR>")
									PrintLine(2, "      <b><font size=" & Chr(34) & "3" & Chr(34) & ">&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;DATABASE DAO</font><br>")
									PrintLine(2, "        <HR>")
									PrintLine(2, "        <br>")
								End If
								
							ElseIf Mid(Trim(TextLine), 1, 12) = "DatabaseName" Then
								DatabaseDao = Mid(Trim(TextLine), 13, Len(TextLine))
							ElseIf Mid(Trim(TextLine), 1, 12) = "RecordSource" And Len(NomeAdodc) = 0 Then
								RecordSourceDao = Mid(Trim(TextLine), 13, Len(TextLine))
								PrintLine(2, "<table border=" & Chr(34) & "0" & Chr(34) & " width=" & Chr(34) & "100%" & Chr(34) & ">")
								PrintLine(2, "  <tr>")
								PrintLine(2, "<td width=" & Chr(34) & "100%" & Chr(34) & "><strong>Nome Data " & NomeData & "</strong><br>")
								PrintLine(2, "<strong>Database Name " & DatabaseDao & "</strong><br>")
								PrintLine(2, "<strong>RecordSource " & RecordSourceDao & "</strong></td>")
								PrintLine(2, "</tr>")
								PrintLine(2, "</table>")
								RecordSourceDao = ""
								DatabaseDao = ""
								NomeData = ""
								' e il database ADO
							ElseIf Mid(Trim(TextLine), 1, 22) = "Begin MSAdodcLib.Adodc" Then
								If CreatoGruppoAdo = False Then
									CreatoGruppoAdo = True
									PrintLine(2, "        <br>")
									PrintLine(2, "        <HR>")
									PrintLine(2, "      <b><font size=" & Chr(34) & "3" & Chr(34) & ">&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;DATABASE ADO</font><br>")
									PrintLine(2, "        <HR>")
									PrintLine(2, "        <br>")
								End If
								' The Adodc name is held until its RecordSource line arrives;
								' while it is set, RecordSource lines skip the DAO branch above.
								NomeAdodc = Trim(Mid(Trim(TextLine), 23, Len(TextLine)))
							ElseIf Mid(Trim(TextLine), 1, 17) = "OLEDBString     =" Then
								DatabaseAdo = Trim(Mid(Trim(TextLine), 19, Len(TextLine)))
							ElseIf Mid(Trim(TextLine), 1, 17) = "RecordSource    =" Then
								RecordSourceAdo = Mid(Trim(TextLine), 19, Len(TextLine))
								PrintLine(2, "<table border=" & Chr(34) & "0" & Chr(34) & " width=" & Chr(34) & "100%" & Chr(34) & ">")
								PrintLine(2, "  <tr>")
								PrintLine(2, "<td width=" & Chr(34) & "100%" & Chr(34) & "><strong>Nome Data " & NomeAdodc & "</strong><br>")
								PrintLine(2, "<strong>Database Name " & DatabaseAdo & "</strong><br>")
								PrintLine(2, "<strong>RecordSource " & RecordSourceAdo & "</strong></td>")
								PrintLine(2, "</tr>")
								PrintLine(2, "</table>")
								RecordSourceAdo = ""
								DatabaseAdo = ""
								NomeAdodc = ""
							End If
							' The first Attribute line ends the header: StartLine goes from 5 to 6
							' here, and the check below moves it to 7 in the same iteration.
							If Mid(TextLine, 1, 9) = "Attribute" Then
								StartLine = StartLine + 1
								SkipLine = 0
							ElseIf StartLine = 5 And Mid(Trim(TextLine), 1, 15) = "Option Explicit" Then
								StartLine = StartLine + 1
								SkipLine = 1
							End If
							If StartLine = 6 Then
								StartLine = 7
								SkipLine = 1
							End If
						End If
						' Attribute VB lines are never copied. The "Procedure interne" heading is
						' written once per page, before the first other line of the code section.
						If StartLine = 7 And LCase(Mid(TextLine, 1, 12)) <> "attribute vb" Then
							If CreatoGruppoProcedure = False Then
								CreatoGruppoProcedure = True
								PrintLine(2, "        <br>")
								PrintLine(2, "        <HR>")
								PrintLine(2, "      <b><font size=" & Chr(34) & "3" & Chr(34) & ">&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;Procedure interne</font><br>")
								PrintLine(2, "        <HR>")
								PrintLine(2, "        <br>")
							End If
							TextLine = Trim(TextLine)
							' Only declarations starting with Private or Public are listed, so
							' Friend or unprefixed Sub and Function lines are left out; the whole
							' trimmed line, parameters included, is printed.
							If LCase(Mid(TextLine, 1, 12)) = "private type" Or LCase(Mid(TextLine, 1, 11)) = "public type" Then
								
								PrintLine(2, "  <table border=" & Chr(34) & "0" & Chr(34) & " width=" & Chr(34) & "100%" & Chr(34) & ">")
								PrintLine(2, "      <tr>")
								PrintLine(2, "        <td width=" & Chr(34) & "100%" & Chr(34) & "><strong> " & TextLine & "</strong></td>")
								PrintLine(2, "      </tr>")
								PrintLine(2, "    </table>")
							ElseIf LCase(Mid(TextLine, 1, 11)) = "private sub" Or LCase(Mid(TextLine, 1, 10)) = "public sub" Then
								Criterio = Criterio & "01"
								Vettore = Space(5)
								
								PrintLine(2, " <table border=" & Chr(34) & "0" & Chr(34) & " width=" & Chr(34) & "100%" & Chr(34) & ">")
								PrintLine(2, "      <tr>")
								PrintLine(2, "        <td width=" & Chr(34) & "100%" & Chr(34) & "><strong> " & TextLine & "</strong></td>")
								PrintLine(2, "      </tr>")
								PrintLine(2, "    </table>")
								
							ElseIf LCase(Mid(TextLine, 1, 16)) = "private function" Or LCase(Mid(TextLine, 1, 15)) = "public function" Then
								Criterio = Criterio & "02"
								Vettore = Space(5)
								PrintLine(2, "  <table border=" & Chr(34) & "0" & Chr(34) & " width=" & Chr(34) & "100%" & Chr(34) & ">")
								PrintLine(2, "      <tr>")
								PrintLine(2, "        <td width=" & Chr(34) & "100%" & Chr(34) & "><strong> " & TextLine & "</strong></td>")
								PrintLine(2, "      </tr>")
								
								PrintLine(2, "    </table>")
							End If
						End If
					Loop 
					' TrovatoMenu is set only when a Begin VB.Menu line is found, so this
					' message marks pages with no menus.
					If TrovatoMenu = False Then
						PrintLine(2, "  <tr>")
						PrintLine(2, "    <td width=" & Chr(34) & "100%" & Chr(34) & "><p align=" & Chr(34) & "center" & Chr(34) & "><big><strong>nella presente&nbsp; procedura non sono stati rilevati menù</strong></big></td>")
						PrintLine(2, "  </tr>")
					End If
					PrintLine(2, "         <p align=" & Chr(34) & "center" & Chr(34) & "><img src=" & Chr(34) & "Lorrovia.gif" & Chr(34) & "width=" & Chr(34) & "429" & Chr(34) & "height=" & Chr(34) & "124" & Chr(34))
					PrintLine(2, "alt=" & Chr(34) & "Lorrovia.gif (37133 byte)" & Chr(34) & "></p>")
					' ConLink is reset to False for each file, so this block runs once per page.
					If ConLink = False Then
						ConLink = True
						If Len(MnuForm) > 0 Then
							PrintLine(2, "<p align=" & Chr(34) & "center" & Chr(34) & "><img src=" & Chr(34) & "p2.gif" & Chr(34) & " width=" & Chr(34) & "429" & Chr(34) & " height=" & Chr(34) & "39" & Chr(34) & " alt=" & Chr(34) & "p2.gif (13802 byte)" & Chr(34) & "></p>")
							PrintLine(2, "<div align=" & Chr(34) & "center" & Chr(34) & "><center>")
							PrintLine(2, "              <table border=" & Chr(34) & "0" & Chr(34) & " width=" & Chr(34) & "50%" & Chr(34) & ">")
							PrintLine(2, "  <tr>")
							PrintLine(2, "    <td width=" & Chr(34) & "100%" & Chr(34) & "><p align=" & Chr(34) & "left" & Chr(34) & "><big><strong>")
							' The Show list is split on Chr(13). "    FORM2<br>" is 13 characters
							' long, so it is padded with 41 spaces and followed by "<br> ". The
							' empty text after the last Chr(13) ends the loop.
							Do 
								Posizione = InStr(1, MnuForm, Chr(13), CompareMethod.Binary)
								If Posizione > 0 Then
									X = Mid(MnuForm, 1, Posizione - 1)
									If Len(X) < 54 Then
										X = X & Space(54 - Len(X)) & "<br> "
									End If
									MnuForm = Mid(MnuForm, Posizione + 1, Len(MnuForm))
								Else
									Exit Do
								End If
								' Each entry is written with ten leading spaces and an apostrophe.
								PrintLine(2, Space(10) & "'" & X)
							Loop 
						End If
						PrintLine(2, "</strong></big></td>")
						PrintLine(2, "  </tr>")
						PrintLine(2, "</table>")
						PrintLine(2, "</center></div>")
					End If
					' The reread date comes from Today at the time the page is built, not from the
					' source file.
					PrintLine(2, "<p align=" & Chr(34) & "center" & Chr(34) & "><br><br> <strong>Rilettura del  " & Today & "... </strong> </p>")
					PrintLine(2, "<p align=" & Chr(34) & "center" & Chr(34) & ">&nbsp;</p>")
					' Every page links back to Indice.Html through home.GIF in the same folder.
					PrintLine(2, "<p align=" & Chr(34) & "center" & Chr(34) & "><a href=" & Chr(34) & "Indice.Html" & Chr(34) & "><img border=" & Chr(34) & "0" & Chr(34) & " src=" & Chr(34) & "home.GIF" & Chr(34) & " alt=" & Chr(34) & "Torna alla pagina iniziale" & Chr(34) & " width=" & Chr(34) & "102" & Chr(34) & " height=" & Chr(34) & "43" & Chr(34) & "></a></p>")
					FileClose(1)
					PrintLine(2, "</body>")
					PrintLine(2, "</html>")
					FileClose(2)
				End If
			End If
		Next 
		
		' The four images the pages refer to are copied from the program folder into the output
		' folder, only when each one is missing there.
		If (Dir1.Path <> My.Application.Info.DirectoryPath) Or (Cartella <> My.Application.Info.DirectoryPath) Then
			If Len(Dir(Cartella & "\p2.gif", FileAttribute.Normal)) = 0 Then
				FileCopy(My.Application.Info.DirectoryPath & "\p2.gif", Cartella & "\p2.gif")
			End If
			If Len(Dir(Cartella & "\lorrovia.gif", FileAttribute.Normal)) = 0 Then
				FileCopy(My.Application.Info.DirectoryPath & "\lorrovia.gif", Cartella & "\lorrovia.gif")
			End If
			If Len(Dir(Cartella & "\BLULETHR.GIF", FileAttribute.Normal)) = 0 Then
				FileCopy(My.Application.Info.DirectoryPath & "\BLULETHR.GIF", Cartella & "\BLULETHR.GIF")
			End If
			If Len(Dir(Cartella & "\home.GIF", FileAttribute.Normal)) = 0 Then
				FileCopy(My.Application.Info.DirectoryPath & "\home.GIF", Cartella & "\home.GIF")
			End If
			
		End If
		
		Label2.Text = ""
		Label2.Refresh()
		
		' The index is built only after every selected page has been written, and it receives the
		' output folder.
		CreaIndice(Cartella)
		Progress.Visible = False
		Progress.Value = 0
		Exit Sub
ExitErrorSub: 
		' Error 55 is "file already open": both channels are closed, and execution continues at
		' the statement after the one that failed.
		If Err.Number = 55 Then
			FileClose(1)
			FileClose(2)
			Resume Next
		End If
		' Any other error closes both channels, clears the status label, hides the bar and shows
		' the error, so CreaIndice is not called.
		FileClose(1)
		FileClose(2)
		Label2.Text = ""
		Progress.Visible = False
		MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "Errore")
	End Sub
End Class
