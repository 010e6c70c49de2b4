' Builds an annotated listing for each file selected in File1 and writes it to Dir1.Path\Appoggio
' under the file's name with a .log extension. Each source is read twice: the first pass counts
' lines and collects the targets of .Show calls, and the second writes a banner, boxed headers for
' types and procedures, and a left gutter with a bracket for every block If, #If, For, Do, While,
' With and Select. Colonne moves through the file's Attribute header before body lines are
' formatted. Vettore carries the gutter from one line to the next, and Criterio gathers a
' two-digit code for each construct it meets. Both are declared outside the Sub, like the other
' undeclared working variables, and are reset at the start of each file.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class SnapOK
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Handles the Click of mnusnap. Only items selected in File1 are processed, one after another
	''' in list order, and the two progress bars are hidden again when the loop ends or an error
	''' stops it.
	''' </summary>
	Public Sub mnusnap_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnusnap.Click
		' Colonne is a state counter for the second pass: 0 to 5 count header Attribute lines, 6
		' means the banner is due, and 7 means body lines are formatted. Declared As Object, these
		' are late bound, which Option Strict Off allows.
		Dim Colonne, Riga, NumeroRighe As Object
        Dim A As Integer
        Dim StringaProcedure As String
		Dim StringaARiga As String
		
		'Entro li abilito la lettura
		mnuLettura.Enabled = True
		On Error GoTo ErrHandler
		ScriviDir(Dir1.Path & "\Appoggio")
		' ProgressBar1 counts files across the whole run, and Progress counts lines within the
		' current file.
		ProgressBar1.Max = File1.Items.Count
        Me.ProgressBar1.Visible = True
        ProgressBar1.Value = 0
        For I = 0 To File1.Items.Count - 1
            ' The bar steps for every item, selected or not. The guard keeps Value from going past
            ' Max.
            If ProgressBar1.Value + 1 <= ProgressBar1.Max Then ProgressBar1.Value = ProgressBar1.Value + 1
            If File1.GetSelected(I) Then
                Riga = 0
                SRiga = ""
                Vettore = VB.Space(3)
                NumeroRighe = 0
                Criterio = "00"
                ' The last four characters are cut as the extension. Example: Form1.frm in C:\Src
                ' gives C:\Src\Appoggio\Form1.log.
                Destinazione = Dir1.Path & "\Appoggio\" & VB.Mid(VB6.GetItemString(File1, I), 1, Len(VB6.GetItemString(File1, I)) - 4) & ".log"
                Sorgente = Dir1.Path & "\" & VB6.GetItemString(File1, I)
                ' A listed file that Dir can no longer find is skipped without raising an error.
                If Dir(Sorgente) <> "" Then
                    FileOpen(1, Sorgente, OpenMode.Input)
                    StringaProcedure = ""
                    Label2.Text = Sorgente
                    Label2.Refresh()
                    Do While Not EOF(1)
                        NumeroRighe = NumeroRighe + 1
                        Stringa = LineInput(1)
                        Stringa = Trim(Stringa)
                        ' Lines are trimmed first, so indented comment lines are skipped as well.
                        If Mid(Stringa, 1, 1) <> "'" Then
                            A = InStr(1, Stringa, ".Show", CompareMethod.Binary)
                            If A > 0 Then
                                ' Example: "frmMain.Show vbModal" has A = 8, so "*    FRMMAIN" is
                                ' added, followed by Chr(13) as the entry separator.
                                StringaProcedure = StringaProcedure & "*    " & UCase(Mid(Stringa, 1, A - 1)) & Chr(13)
                            End If
                        End If
                    Loop
                    FileClose(1)
                    ' The second pass advances Progress once per line, so NumeroRighe lines stay
                    ' within Max. Example: 200 lines give Max 215.
                    Progress.Max = NumeroRighe + 15 ' possibile che ci siano errori lo aliviamo
                    Progress.Min = 0
                    Progress.Value = 0
                    Me.Progress.Visible = True
                    ' Channel 1 is reopened so the second pass starts from the top. Output mode
                    ' creates the log or empties an existing one.
                    FileOpen(1, Sorgente, OpenMode.Input)
                    FileOpen(2, Destinazione, OpenMode.Output)
                    Colonne = 0
                    ' Form files start in state 7, so they get no banner and are formatted from
                    ' their first line.
                    If UCase(VB.Right(Sorgente, 4)) = ".FRM" Then
                        Colonne = 7
                    End If
                    Do While Not EOF(1)
                        Riga = Riga + 1
                        Progress.Value = Progress.Value + 1
                        'Prelievo Stringa
                        TextLine = LineInput(1)
                        TextLine = Trim(TextLine)
                        'Test Option Explicit
                        If Mid(TextLine, 1, 6) = "option" And Colonne < 7 Then
                            Colonne = 7
                        End If
                        If Colonne <= 5 Then
                            ' Example: a file that starts with six Attribute lines reaches state 6
                            ' on the sixth line. One with five Attribute lines and then Option
                            ' Explicit reaches it on the Option Explicit line.
                            If Mid(TextLine, 1, 9) = "Attribute" Then
                                Colonne = Colonne + 1
                                ' Riga restarts at each Attribute line, so numbering counts from
                                ' the end of the header.
                                Riga = 0
                            ElseIf Colonne = 5 And Mid(TextLine, 1, 15) = "Option Explicit" Then 
                                Colonne = Colonne + 1
                                Riga = 1
                            ElseIf Colonne = 1 And Option1(0).Checked = True Then 
                                Colonne = 6
                            End If
                            If Colonne = 6 Then
                                ' Colonne becomes 7 in the same pass, so the line that triggered
                                ' the banner is also formatted in the block below.
                                Colonne = 7
                                Riga = 1
                                'INSERISCO LA PARTE RELATIVA AL SNAP
                                PrintLine(2, Chr(15) & StrDup(55, "*"))
                                PrintLine(2, "*              Procedura by Mario Bianchi             *")
                                PrintLine(2, "*              E-mail autore@esempio.example          *")
                                PrintLine(2, "*                                                     *")
                                If Len(StringaProcedure) > 0 Then
                                    PrintLine(2, "*  La procedura esegue i seguenti Form o procedure:   *")
                                    ' Each entry is cut off the front of StringaProcedure at its
                                    ' Chr(13). Every entry ends with one, so the loop exits once
                                    ' none are left.
                                    Do 
                                        A = InStr(1, StringaProcedure, Chr(13), CompareMethod.Binary)
                                        If A > 0 Then
                                            StringaARiga = Mid(StringaProcedure, 1, A - 1)
                                            ' Padding to 54 and adding "*" gives 55 characters,
                                            ' the width of the star border. Example: "*
                                            ' FRMMAIN" is 12 characters, so 42 spaces are added.
                                            ' Entries of 54 characters or more are written
                                            ' unpadded and without the closing star.
                                            If Len(StringaARiga) < 54 Then
                                                StringaARiga = StringaARiga & Space(54 - Len(StringaARiga)) & "*"
                                            End If
                                            StringaProcedure = Mid(StringaProcedure, A + 1, Len(StringaProcedure))
                                        Else
                                            Exit Do
                                        End If
                                        PrintLine(2, StringaARiga)
                                    Loop 
                                End If
                                PrintLine(2, StrDup(55, "*"))
                                PrintLine(2, "              ... " & Today & " - " & TimeOfDay)
                                PrintLine(2, "")
                            End If
                        End If
                        If Colonne = 7 Then 
                            ' SRiga, computed by LeggiRiga from Riga, prefixes every written line.
                            ' Its length also sets how far boxes are indented.
                            SRiga = LeggiRiga(Riga)
                            If TextLine = "Attribute VB_Exposed = False" Then
                                ' Reopening channel 2 for Output empties the log, so everything
                                ' written for this source so far is dropped, including any banner.
                                ' Riga restarts from this line.
                                FileClose(2)
                                Riga = 0
                                SRiga = Space(5)
                                FileOpen(2, Destinazione, OpenMode.Output)
                                ' The text becomes the first line of the truncated log.
                                If Check1.CheckState = CheckState.Checked Then
                                    If Len(Text1.Text) > 0 Then
                                        PrintLine(2, Text1.Text)
                                    End If
                                End If
                            ElseIf LCase(Mid(TextLine, 1, 12)) = "private type" Or LCase(Mid(TextLine, 1, 11)) = "public type" Then 
                                ' Each box is 101 characters wide, a "*", 99 spaces and a "*". If
                                ' SRiga is 5 characters and Vettore 3, the border starts after 8
                                ' spaces, and the declaration follows SRiga, 8 spaces and 2 more.
                                PrintLine(2, Space(Len(SRiga) + Len(Vettore)) & StrDup(101, "*"))
                                PrintLine(2, Space(Len(SRiga) + Len(Vettore)) & "*" & Space(99) & "*")
                                PrintLine(2, SRiga & Space(Len(SRiga) + Len(Vettore)) & "  " & TextLine)
                                PrintLine(2, Space(Len(SRiga) + Len(Vettore)) & "*" & Space(99) & "*")
                                PrintLine(2, Space(Len(SRiga) + Len(Vettore)) & StrDup(101, "*"))
                            ElseIf LCase(Mid(TextLine, 1, 11)) = "private sub" Or LCase(Mid(TextLine, 1, 10)) = "public sub" Or LCase(Mid(TextLine, 1, 3)) = "sub" Then 
                                ' Vettore is reset because a new procedure starts with no open
                                ' blocks. Only the procedure checks reset it this way.
                                Criterio = Criterio & "01"
                                Vettore = Space(3)
                                PrintLine(2, Space(Len(SRiga) + Len(Vettore)) & StrDup(101, "*"))
                                PrintLine(2, Space(Len(SRiga) + Len(Vettore)) & "*" & Space(99) & "*")
                                PrintLine(2, SRiga & Space(Len(SRiga) + Len(Vettore)) & "  " & TextLine)
                                PrintLine(2, Space(Len(SRiga) + Len(Vettore)) & "*" & Space(99) & "*")
                                PrintLine(2, Space(Len(SRiga) + Len(Vettore)) & StrDup(101, "*"))
                            ElseIf LCase(Mid(TextLine, 1, 16)) = "private function" Or LCase(Mid(TextLine, 1, 15)) = "public function" Or LCase(Mid(TextLine, 1, 8)) = "function" Then 
                                Criterio = Criterio & "02"
                                Vettore = Space(3)
                                PrintLine(2, Space(Len(SRiga) + Len(Vettore)) & StrDup(101, "*"))
                                PrintLine(2, Space(Len(SRiga) + Len(Vettore)) & "*" & Space(99) & "*")
                                PrintLine(2, SRiga & Space(Len(SRiga) + Len(Vettore)) & "  " & TextLine)
                                PrintLine(2, Space(Len(SRiga) + Len(Vettore)) & "*" & Space(99) & "*")
                                PrintLine(2, Space(Len(SRiga) + Len(Vettore)) & StrDup(101, "*"))
                            ElseIf LCase(Mid(TextLine, 1, 8)) = "property" Or LCase(Mid(TextLine, 1, 15)) = "public property" Or LCase(Mid(TextLine, 1, 15)) = "friend property" Then 
                                Criterio = Criterio & "11"
                                Vettore = Space(3)
                                PrintLine(2, Space(Len(SRiga) + Len(Vettore)) & StrDup(101, "*"))
                                PrintLine(2, Space(Len(SRiga) + Len(Vettore)) & "*" & Space(99) & "*")
                                PrintLine(2, SRiga & Space(Len(SRiga) + Len(Vettore)) & "  " & TextLine)
                                PrintLine(2, Space(Len(SRiga) + Len(Vettore)) & "*" & Space(99) & "*")
                                PrintLine(2, Space(Len(SRiga) + Len(Vettore)) & StrDup(101, "*"))
                            ElseIf LCase(Mid(TextLine, 1, 3)) = "if " And Not IfSuUnaRiga(TextLine) Then 
                                ' Only a block If gets here: a single-line If opens no block and goes
                                ' out as a plain line below.
                                Criterio = Criterio & "03"
                                ' An opener adds three characters, draws them on its own line, and
                                ' then turns them into Chr(179) plus two spaces. Example: from "
                                ' ", If prints "   " & Chr(218) & Chr(196) & ">" and leaves the
                                ' 6-character "   " & Chr(179) & "  " for body lines.
                                Vettore = Vettore & Chr(218) & Chr(196) & ">"
                                PrintLine(2, SRiga & Vettore & TextLine)
                                Vettore = Mid(Vettore, 1, Len(Vettore) - 3) & Chr(179) & Space(2)
                            ElseIf LCase(Mid(TextLine, 1, 5)) = "else " Or LCase(Mid(TextLine, 1, 4)) = "else" Or LCase(Mid(TextLine, 1, 7)) = "elseif " Then 
                                ' A middle line replaces the last three characters with a branch
                                ' mark, prints, and restores the continuation column so the block
                                ' stays open.
                                Vettore = Mid(Vettore, 1, Len(Vettore) - 3) & Chr(195) & Chr(196) & ">"
                                PrintLine(2, SRiga & Vettore & TextLine)
                                Vettore = Mid(Vettore, 1, Len(Vettore) - 3) & Chr(179) & Space(2)
                                ' Vettore keeps at least three characters, because each later
                                ' branch cuts Len(Vettore) - 3 with Mid.
                                If Len(Vettore) < 3 Then Vettore = Vettore & Space(3 - Len(Vettore))
                            ElseIf LCase(Mid(TextLine, 1, 6)) = "end if" Then 
                                ' A closer prints its mark and then drops the last three
                                ' characters. Example: a 6-character gutter inside one If returns
                                ' to "   " after End If.
                                Vettore = Mid(Vettore, 1, Len(Vettore) - 3) & Chr(192) & Chr(196) & ">"
                                PrintLine(2, SRiga & Vettore & TextLine)
                                If Len(Vettore) >= 3 Then Vettore = Mid(Vettore, 1, Len(Vettore) - 3)
                                If Len(Vettore) < 3 Then Vettore = Vettore & Space(3 - Len(Vettore))
                            ElseIf LCase(Mid(TextLine, 1, 4)) = "#if " Then 
                                Criterio = Criterio & "04"
                                Vettore = Vettore & Chr(218) & Chr(196) & ">"
                                PrintLine(2, SRiga & Vettore & TextLine)
                                Vettore = Mid(Vettore, 1, Len(Vettore) - 3) & Chr(179) & Space(2)
                            ElseIf LCase(Mid(TextLine, 1, 6)) = "#else " Or LCase(Mid(TextLine, 1, 5)) = "#else" Or LCase(Mid(TextLine, 1, 4)) = "else" Or LCase(Mid(TextLine, 1, 8)) = "#elseif " Then 
                                Vettore = Mid(Vettore, 1, Len(Vettore) - 3) & Chr(195) & Chr(196) & ">"
                                PrintLine(2, SRiga & Vettore & TextLine)
                                Vettore = Mid(Vettore, 1, Len(Vettore) - 3) & Chr(179) & Space(2)
                            ElseIf LCase(Mid(TextLine, 1, 7)) = "#end if" Then 
                                Vettore = Mid(Vettore, 1, Len(Vettore) - 3) & Chr(192) & Chr(196) & ">"
                                PrintLine(2, SRiga & Vettore & TextLine)
                                If Len(Vettore) >= 3 Then Vettore = Mid(Vettore, 1, Len(Vettore) - 3)
                                If Len(Vettore) < 3 Then Vettore = Vettore & Space(3 - Len(Vettore))
                            ElseIf LCase(Mid(TextLine, 1, 4)) = "for " Or LCase(Mid(TextLine, 1, 8)) = "for each" Then 
                                Criterio = Criterio & "05"
                                ' Loops use Chr(201), Chr(205), Chr(186) and Chr(200) rather than
                                ' the codes used for If, With and Select, so loop brackets look
                                ' different in the listing. The trailing space in "for " keeps a
                                ' line such as Format(x) out of this branch.
                                Vettore = Vettore & Chr(201) & Chr(205) & ">"
                                PrintLine(2, SRiga & Vettore & TextLine)
                                Vettore = Mid(Vettore, 1, Len(Vettore) - 3) & Chr(186) & Space(2)
                            ElseIf LCase(Mid(TextLine, 1, 4)) = "next" Then 
                                Vettore = Mid(Vettore, 1, Len(Vettore) - 3) & Chr(200) & Chr(205) & ">"
                                PrintLine(2, SRiga & Vettore & TextLine)
                                If Len(Vettore) >= 3 Then Vettore = Mid(Vettore, 1, Len(Vettore) - 3)
                                If Len(Vettore) < 3 Then Vettore = Vettore & Space(3 - Len(Vettore))
                            ElseIf LCase(Mid(TextLine, 1, 5)) = "with " Then 
                                Criterio = Criterio & "06"
                                Vettore = Vettore & Chr(218) & Chr(196) & ">"
                                PrintLine(2, SRiga & Vettore & TextLine)
                                Vettore = Mid(Vettore, 1, Len(Vettore) - 3) & Chr(179) & Space(2)
                            ElseIf LCase(Mid(TextLine, 1, 8)) = "end with" Then 
                                ' End With checks the length itself, so a gutter shorter than
                                ' three characters is replaced by three spaces instead of being
                                ' cut.
                                If Len(Vettore) >= 3 Then
                                    Vettore = Mid(Vettore, 1, Len(Vettore) - 3) & Chr(192) & Chr(196) & ">"
                                Else
                                    Vettore = Space(3)
                                End If
                                PrintLine(2, SRiga & Vettore & TextLine)
                                If Len(Vettore) >= 3 Then
                                    Vettore = Mid(Vettore, 1, Len(Vettore) - 3)
                                    If Len(Vettore) < 3 Then Vettore = Vettore & Space(3 - Len(Vettore))
                                Else
                                    Vettore = Space(3)
                                End If
                            ElseIf LCase(Mid(TextLine, 1, 12)) = "select case " Then 
                                ' The trailing space in "case " lets Case lines act as middle
                                ' marks, while a line such as "Cases = 1" is written as a plain
                                ' line.
                                Criterio = Criterio & "07"
                                Vettore = Vettore & Chr(218) & Chr(196) & ">"
                                PrintLine(2, SRiga & Vettore & TextLine)
                                Vettore = Mid(Vettore, 1, Len(Vettore) - 3) & Chr(179) & Space(2)
                            ElseIf LCase(Mid(TextLine, 1, 5)) = "case " Or LCase(Mid(TextLine, 1, 9)) = "case else" Then 
                                Vettore = Mid(Vettore, 1, Len(Vettore) - 3) & Chr(195) & Chr(196) & ">"
                                PrintLine(2, SRiga & Vettore & TextLine)
                                Vettore = Mid(Vettore, 1, Len(Vettore) - 3) & Chr(179) & Space(2)
                            ElseIf LCase(Mid(TextLine, 1, 10)) = "end select" Then 
                                Vettore = Mid(Vettore, 1, Len(Vettore) - 3) & Chr(192) & Chr(196) & ">"
                                PrintLine(2, SRiga & Vettore & TextLine)
                                If Len(Vettore) >= 3 Then Vettore = Mid(Vettore, 1, Len(Vettore) - 3)
                                If Len(Vettore) < 3 Then Vettore = Vettore & Space(3 - Len(Vettore))
                            ElseIf LCase(Mid(TextLine, 1, 7)) = "end sub" Then
                                Criterio = Criterio & "08"
                                If Len(Trim(Vettore)) <> 0 Then
                                    ' Trim removes only spaces, so gutter characters left by an
                                    ' unclosed block make the test true. Example: an If with no
                                    ' End If leaves "   " & Chr(179) & "  ", and the warning is
                                    ' written before End Sub.
                                    PrintLine(2, Space(Len(SRiga)) & "######  Errore generico - Manca uno o più elementi di chiusura ENDIF - Loop, Next ... ect")
                                End If
                                ' The gutter is blanked to the same width, so End Sub lines up
                                ' with the body but shows no marks.
                                Vettore = Space(Len(Vettore))
                                PrintLine(2, SRiga & Vettore & TextLine)
                                ' After End Sub the gutter is empty, while End Function and End
                                ' Property leave three spaces. Lines between procedures are
                                ' indented accordingly.
                                Vettore = ""
                            ElseIf LCase(Mid(TextLine, 1, 12)) = "end function" Then 
                                Criterio = Criterio & "10"
                                If Len(Trim(Vettore)) <> 0 Then
                                    PrintLine(2, Space(Len(SRiga)) & "######  Errore generico - Manca uno o più elementi di chiusura ENDIF - Loop, Next ... ect")
                                End If
                                Vettore = Space(Len(Vettore))
                                PrintLine(2, SRiga & Vettore & TextLine)
                                Vettore = Space(3)
                            ElseIf LCase(Mid(TextLine, 1, 12)) = "end property" Then 
                                Criterio = Criterio & "12"
                                If Len(Trim(Vettore)) <> 0 Then
                                    PrintLine(2, Space(Len(SRiga)) & "######  Errore generico - Manca uno o più elementi di chiusura ENDIF - Loop, Next ... ect")
                                End If
                                Vettore = Space(Len(Vettore))
                                PrintLine(2, SRiga & Vettore & TextLine)
                                Vettore = Space(3)
                            ElseIf LCase(Mid(TextLine, 1, 3)) = "end" And LCase(Mid(TextLine, 1, 6)) <> "end if" And LCase(Mid(TextLine, 1, 7)) <> "end sub" And LCase(Mid(TextLine, 1, 8)) <> "end with" And LCase(Mid(TextLine, 1, 10)) <> "end select" Then 
                                ' Reached by End lines that none of the earlier tests matched,
                                ' such as End Type or End Enum. They are written with the current
                                ' gutter, which stays unchanged.
                                PrintLine(2, SRiga & Vettore & TextLine)
                            ElseIf LCase(Mid(TextLine, 1, 3)) = "do " Or LCase(Mid(TextLine, 1, 2)) = "do" And Len(TextLine) = 2 Or LCase(Mid(TextLine, 1, 5)) = "while" Then 
                                Criterio = Criterio & "09"
                                Vettore = Vettore & Chr(201) & Chr(205) & ">"
                                PrintLine(2, SRiga & Vettore & TextLine)
                                Vettore = Mid(Vettore, 1, Len(Vettore) - 3) & Chr(186) & Space(2)
                            ElseIf LCase(Mid(TextLine, 1, 4)) = "loop" Or LCase(Mid(TextLine, 1, 4)) = "wend" Then 
                                ' Loop and Wend close the block opened by a Do or While line in
                                ' the same way Next closes For.
                                Vettore = Mid(Vettore, 1, Len(Vettore) - 3) & Chr(200) & Chr(205) & ">"
                                PrintLine(2, SRiga & Vettore & TextLine)
                                If Len(Vettore) >= 3 Then Vettore = Mid(Vettore, 1, Len(Vettore) - 3)
                                If Len(Vettore) < 3 Then Vettore = Vettore & Space(3 - Len(Vettore))
                            ElseIf LCase(Mid(TextLine, 1, 7)) = "exit do" Then 
                                'Riporto la riga così com'è
                                PrintLine(2, SRiga & LeggiVett(Vettore) & TextLine)
                            ElseIf LCase(Mid(TextLine, 1, 8)) = "exit for" Then 
                                'Riporto la riga così com'è
                                PrintLine(2, SRiga & LeggiVett(Vettore) & TextLine)
                            ElseIf LCase(Mid(TextLine, 1, 8)) = "exit sub" Then 
                                'Riporto la riga così com'è
                                PrintLine(2, SRiga & LeggiVett(Vettore) & TextLine)
                            ElseIf Mid(TextLine, 1, 2) <> "'*" Then 
                                ' With TogliCommenti checked, comment lines are left out of the
                                ' log. Otherwise every remaining line is written with the current
                                ' gutter.
                                If TogliCommenti.CheckState = CheckState.Checked Then
                                    If Mid(Trim(TextLine), 1, 1) <> "'" Then PrintLine(2, SRiga & Vettore & TextLine)
                                Else
                                    PrintLine(2, SRiga & Vettore & TextLine)
                                End If
                            Else
                                ' A line starting with '* is replaced by the gutter alone, with
                                ' its text dropped.
                                PrintLine(2, SRiga & Vettore)
                            End If
                        End If
                    Loop 
                    ' Both channels are closed before the next file, because the next iteration
                    ' opens channels 1 and 2 again.
                    FileClose(1)
                    FileClose(2)
                End If
            End If
        Next I
		' These steps run only after the whole file loop has finished. The Exit Sub that follows
		' keeps normal flow out of ErrHandler.
		Label2.Text = ""
		Label2.Refresh()
		Me.Progress.Visible = False
		Progress.Value = 0
		ProgressBar1.Value = 0
		ProgressBar1.Visible = False
		Exit Sub
ErrHandler: 
		' Error 55 closes both channels and continues after the failing statement. Any error other
		' than 55 or 76 closes both channels, clears the label and progress bars, shows the error
		' and leaves the Sub.
		If Err.Number = 55 Then 
			' 55 is the Visual Basic "File already open" error.
			FileClose(1)
			FileClose(2)
			Resume Next
		ElseIf Err.Number = 76 And InStr(1, Destinazione, Dir1.Path & "\Appoggio\", CompareMethod.Text) <> 1 Then 
            ' This scans back to the last backslash so only the file name is kept under
            ' Dir1.Path\Appoggio. The Resume below then retries the same statement with the new
            ' path. A path already there is not retried, as the folder is missing itself.
            For B = Len(Destinazione) To 1 Step - 1
                If Mid(Destinazione, B, 1) = "\" Then
                    ' Example: C:\Other\Form1.log becomes Dir1.Path\Appoggio\Form1.log.
                    Destinazione = Dir1.Path & "\Appoggio\" & Mid(Destinazione, B + 1, Len(Destinazione))
                    Exit For
                End If
			Next B
            ' Resume without an argument runs the failing statement again, now with the rewritten
            ' Destinazione. 76 is the Visual Basic "Path not found" error.
            Resume
		End If
		FileClose(1)
		FileClose(2)
		Label2.Text = ""
		Me.Progress.Visible = False
		ProgressBar1.Visible = False
		' Control leaves the Sub after the message, so any selected files after the failing one
		' are not processed in this run.
		MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "Errore")
	End Sub
End Class
