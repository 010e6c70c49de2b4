' Reformats each Visual Basic source file selected in File1 by reading it twice. The first pass
' counts its lines and collects the text before every ".Show" on lines that are not comments. The
' second pass writes a re-indented copy to a .txt in MiaDir. In that pass, header lines are copied
' as they are while Val climbs to 7, then each line is trimmed and its indent is rebuilt from
' SRiga and Vettore, which block openers widen and closers narrow; procedure and Type heads are
' wrapped in star boxes. A trailer box ends each output, and a final loop copies every result,
' plus its .Frx, into MiaDir under the source's own name.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Friend Class SnapOK
	Inherits System.Windows.Forms.Form
	
	Private Sub mnuRiordinaOLD_Click()
        ' Val, k and NumeroRighe are Object, so their arithmetic and comparisons depend on Option
        ' Strict Off late binding. Inside this sub, Val is this local, not the Val conversion
        ' function.
        Dim Val As Object
        Dim k As Object
        Dim Posizione As Integer
        Dim MiFunzioni As String
        Dim MioFileOld As String
        Dim RigaFunzione As String
        Dim NumeroRighePrimaParte As Boolean
        Dim NumeroRighe As Object
        Dim SecondaVolta As Boolean

        mnuLettura.Enabled = True

        On Error GoTo Errore

        ' The Appoggio folder under Dir1.Path is the fallback output location used by the error
        ' handler for error 76 and by the export loop.
        ScriviDir(Dir1.Path & "\Appoggio")

        ChDir(Dir1.Path)

        ' ProgressBar1 counts every list item, selected or not, since it is stepped before the
        ' selection test.
        ProgressBar1.Max = File1.Items.Count
        ProgressBar1.Visible = True

        For I = 0 To File1.Items.Count - 1
            ' The bound check keeps Value from passing Max, which would raise an error and send
            ' control to the handler.
            If ProgressBar1.Value + 1 <= ProgressBar1.Max Then
                ProgressBar1.Value = ProgressBar1.Value + 1
            End If

            If File1.GetSelected((I)) = True Then
                ' All the per-file state is reset here, so indentation never carries over from one
                ' source file to the next.
                k = 0

                ' SRiga stays a fixed 5-space left margin; Vettore starts at 5 spaces, the indent
                ' for code outside any block.
                SRiga = Space(5)
                Vettore = Space(5)
                NumeroRighe = 0
                ' Criterio gets a two-digit code appended for each recognised construct: 01 Sub,
                ' 02 Function, 03 If, 04 #If, 05 For, 06 With, 07 Select Case, 08 End Sub, 09
                ' Do/While, 10 End Function, 11 Property, 12 End Property.
                Criterio = "00"

                ' Mid drops the last four characters, so a name like Form1.frm gives Form1; this
                ' assumes a dot plus three-letter extension.
                MioFileOld = MiaDir & "\" & Mid(VB6.GetItemString(File1, I), 1, Len(VB6.GetItemString(File1, I)) - 4) & ".Old"

                ' The whole output path is lowercased, for example MiaDir\Form1.frm becomes
                ' miadir\form1.txt, and an earlier output of the same name is deleted first.
                Destinazione = LCase(MiaDir & "\" & Mid(VB6.GetItemString(File1, I), 1, Len(VB6.GetItemString(File1, I)) - 4) & ".Txt")

                If Dir(Destinazione) <> "" Then Kill(Destinazione)

                Sorgente = Dir1.Path & "\" & VB6.GetItemString(File1, I)

                Label2.Text = Sorgente
                Label2.Refresh()

                SecondaVolta = False

                ' A listed file that no longer exists is skipped by jumping to SaltaRiga, just
                ' before Next I.
                If Dir(Sorgente) = "" Then
                    GoTo SaltaRiga
                End If

                FileOpen(1, Sorgente, OpenMode.Input)

                MiFunzioni = ""

                ' The first pass only collects data; its line count sizes Progress for the second
                ' pass, which reads the same file again.
                Do Until EOF(1)
                    NumeroRighe = NumeroRighe + 1

                    Stringa = LineInput(1)
                    Stringa = Trim(Stringa)

                    ' Lines are trimmed first, so indented comment lines are also skipped.
                    If Mid(Stringa, 1, 1) <> "'" Then
                        Posizione = InStr(1, Stringa, ".Show")

                        If Posizione > 0 Then
                            ' Each entry is "*    " plus the uppercased text before ".Show", ended
                            ' by vbCr. For example, "frmMain.Show vbModal" has ".Show" at position
                            ' 8 and adds "*    FRMMAIN".
                            MiFunzioni = MiFunzioni & "*    " & UCase(Mid(Stringa, 1, Posizione - 1)) & vbCr
                        End If
                    End If
                Loop

                FileClose(1)

                NumeroRighePrimaParte = False

                ' The second pass adds 1 per line, the same count as NumeroRighe, so the extra 15
                ' keeps Value below Max.
                Progress.Max = NumeroRighe + 15
                Progress.Min = 0
                Progress.Value = 0

                Progress.Visible = True

                ' File number 1 was closed above, so reopening it restarts reading at the top of
                ' the source.
                FileOpen(1, Sorgente, OpenMode.Input)

                FileOpen(2, Destinazione, OpenMode.Output)

                ' A .frm starts at Val 7, so its leading form-design lines are already
                ' re-indented. Its first Attribute line then drops Val back to 0 for the header.
                If UCase(Strings.Right(Sorgente, 4)) = ".FRM" Then
                    Val = 7
                Else
                    Val = 0
                End If

                Do Until EOF(1)
                    k = k + 1

                    Progress.Value = Progress.Value + 1

                    TextLine = LineInput(1)
                    If Mid(Trim(TextLine), 1, 9) = "Attribute" Then 'Fatto così per evitare la riga che compare dopo la numerazione progressiva, ma che serve a poco, visto che questo controllo è presente anche all'inizio delle righe
                        Val = 0 'Fatto così perchè altrimenti il programma cancella la prima uscita che c'è subito dopo la riga Atribute
                    End If
                    If LCase(Mid(Trim(TextLine), 1, 6)) = "option" And Val < 7 Then Val = 7 'Per gestire anche i file .CLS

                    'Ora sicuramente inizieranno ad uscire le Dim Globali e tutto il resto ... tutto quello del resto che c'è seguirà le funzioni, quindi non user enetranno altre funzioni o sub a cascata
                    If Val <= 5 Then
                        ' With Val at 5 or less, the line is copied untouched. A line starting
                        ' "attribute vb_exposed" instead takes the Else branch, which still prints
                        ' it and sets Val to 5. Option lines never get here with Val under 7,
                        ' because the check above has already set Val to 7 for them.
                        If LCase(Mid(Trim(TextLine), 1, 6)) <> "option" And LCase(Mid(Trim(TextLine), 1, 20)) <> "attribute vb_exposed" Then
                            PrintLine(2, TextLine)
                        Else
                            If LCase(Mid(TextLine, 1, 9)) = "attribute" Then
                                PrintLine(2, TextLine)
                            End If
                            Val = 5
                        End If

                        ' This check is case-sensitive and uses the untrimmed line. An Attribute
                        ' line, which was reset to 0 above, leaves this block at 1. After
                        ' VB_Exposed set Val to 5, it moves to 6 instead, which triggers the
                        ' insertion below.
                        If Mid(TextLine, 1, 9) = "Attribute" Then
                            Val = Val + 1
                            k = 0
                        ElseIf Val = 5 And Mid(Trim(TextLine), 1, 15) = "Option Explicit" Then
                            Val = Val + 1
                            k = 1
                        End If

                        ' Text1 is inserted only in a file that has an Attribute VB_Exposed line,
                        ' and only when Check1 is ticked and Text1 is not empty. Moving to 7 makes
                        ' every later line go through the re-indenting branches.
                        If Val = 6 Then 'Aggiunge la proprietà funzioni dell'oggetto appena creato
                            Val = 7
                            k = 1
                            If Check1.CheckState = CheckState.Checked Then
                                If Len(Text1.Text) > 0 Then
                                    PrintLine(2, Text1.Text)
                                End If
                            End If
                        End If

                    End If

                    'Comincia la nuova parte
                    If Val = 7 And LCase(Mid(TextLine, 1, 12)) <> "attribute vb" Then
                        ' Trimming discards the source's own indentation; every printed line is
                        ' rebuilt from SRiga, Vettore and the fixed extra spaces below.
                        TextLine = Trim(TextLine)
                        ' A Type head gets a star box at the current indent, and Vettore is left
                        ' unchanged.
                        If (LCase(Mid(TextLine, 1, 12)) = "private type") Or (LCase(Mid(TextLine, 1, 11)) = "public type") Then
                            PrintLine(2, Space(Len(SRiga) + Len(Vettore)) & "'****************************************************************************************************************")
                            PrintLine(2, Space(Len(SRiga) + Len(Vettore)) & "'*                                                                                                              *")
                            PrintLine(2, Space(Len(SRiga) + Len(Vettore)) & TextLine)
                            PrintLine(2, Space(Len(SRiga) + Len(Vettore)) & "'*                                                                                                              *")
                            PrintLine(2, Space(Len(SRiga) + Len(Vettore)) & "'****************************************************************************************************************")
                            'Preso pezzo della selezione con | che discrimina l'uscita della funzione
                        ElseIf LCase(Mid(TextLine, 1, 11)) = "private sub" Or LCase(Mid(TextLine, 1, 10)) = "public sub" Or LCase(Mid(TextLine, 1, 3)) = "sub" Then
                            ' A Sub head resets Vettore to 5 whatever it was, so its box and head
                            ' line print at 10 spaces and its body lines at 15 (5 + 5 + 5).
                            Criterio = Criterio & "01"
                            Vettore = Space(5)
                            PrintLine(2, Space(Len(SRiga) + Len(Vettore)) & "'******************************************************************************************************************")
                            PrintLine(2, Space(Len(SRiga) + Len(Vettore)) & "'*                                                                                                                *")
                            PrintLine(2, Space(Len(SRiga) + Len(Vettore)) & TextLine)
                            PrintLine(2, Space(Len(SRiga) + Len(Vettore)) & "'*                                                                                                                *")
                            PrintLine(2, Space(Len(SRiga) + Len(Vettore)) & "'******************************************************************************************************************")
                        ElseIf LCase(Mid(TextLine, 1, 16)) = "private function" Or LCase(Mid(TextLine, 1, 15)) = "public function" Or LCase(Mid(TextLine, 1, 8)) = "function" Then
                            Criterio = Criterio & "02"
                            Vettore = Space(5)
                            PrintLine(2, Space(Len(SRiga) + Len(Vettore)) & "'******************************************************************************************************************")
                            PrintLine(2, Space(Len(SRiga) + Len(Vettore)) & "'*                                                                                                                *")
                            PrintLine(2, Space(Len(SRiga) + Len(Vettore)) & TextLine)
                            PrintLine(2, Space(Len(SRiga) + Len(Vettore)) & "'*                                                                                                                *")
                            PrintLine(2, Space(Len(SRiga) + Len(Vettore)) & "'******************************************************************************************************************")
                        ElseIf LCase(Mid(TextLine, 1, 3)) = "if " And Not IfSuUnaRiga(TextLine) Then
                            ' Only a block If gets here: a single-line If opens no block and goes out
                            ' as a plain line below.
                            Criterio = Criterio & "03"
                            ' Each block opener follows the same pattern. With Vettore at 5, it
                            ' grows to 10, so the If prints at 15 (SRiga's 5 plus 10). Vettore is
                            ' then set to 11, so body lines, which get 5 more spaces, start at 21.
                            Vettore = Vettore & Space(5)
                            PrintLine(2, "")
                            PrintLine(2, SRiga & Vettore & TextLine)
                            Vettore = Mid(Vettore, 1, Len(Vettore) - 5) & Space(6)
                        ElseIf LCase(Mid(TextLine, 1, 5)) = "else " Or LCase(Mid(TextLine, 1, 4)) = "else" Or LCase(Mid(TextLine, 1, 7)) = "elseif " Then
                            ' Else narrows 11 to 10 so it prints at 15, level with its If, then
                            ' sets Vettore back to 11 for the lines that follow. A Vettore under 6
                            ' is reset to 5 instead of being cut below zero.
                            If Len(Vettore) >= 6 Then
                                Vettore = Mid(Vettore, 1, Len(Vettore) - 6) & Space(5)
                            Else
                                Vettore = Space(5)
                            End If
                            PrintLine(2, SRiga & Vettore & TextLine)
                            Vettore = Mid(Vettore, 1, Len(Vettore) - 5) & Space(6)
                        ElseIf LCase(Mid(TextLine, 1, 6)) = "end if" Then
                            If Len(Vettore) >= 6 Then
                                Vettore = Mid(Vettore, 1, Len(Vettore) - 6) & Space(5)
                            Else
                                Vettore = Space(5)
                            End If
                            ' Same numbers: 11 becomes 10, so End If lines up with its If at 15.
                            ' Vettore is then cut by 5, back to its width before the If, and padded to at least 6.
                            PrintLine(2, SRiga & Vettore & TextLine)
                            PrintLine(2, "")
                            If Len(Vettore) >= 6 Then
                                Vettore = Mid(Vettore, 1, Len(Vettore) - 5)
                            End If
                            If Len(Vettore) < 6 Then Vettore = Vettore & Space(6 - Len(Vettore))

                        ElseIf LCase(Mid(TextLine, 1, 4)) = "#if " Then
                            ' Conditional compilation blocks are indented with the same numbers as
                            ' a plain If.
                            Criterio = Criterio & "04"
                            Vettore = Vettore & Space(5)
                            PrintLine(2, "")
                            PrintLine(2, SRiga & Vettore & TextLine)
                            Vettore = Mid(Vettore, 1, Len(Vettore) - 5) & Space(6)
                        ElseIf LCase(Mid(TextLine, 1, 6)) = "#else " Or LCase(Mid(TextLine, 1, 5)) = "#else" Or LCase(Mid(TextLine, 1, 4)) = "else" Or LCase(Mid(TextLine, 1, 8)) = "#elseif " Then
                            If Len(Vettore) >= 6 Then
                                Vettore = Mid(Vettore, 1, Len(Vettore) - 6) & Space(5)
                            Else
                                Vettore = Space(5)
                            End If
                            PrintLine(2, SRiga & Vettore & TextLine)
                            Vettore = Mid(Vettore, 1, Len(Vettore) - 5) & Space(6)
                        ElseIf LCase(Mid(TextLine, 1, 7)) = "#end if" Then
                            If Len(Vettore) >= 6 Then
                                Vettore = Mid(Vettore, 1, Len(Vettore) - 6) & Space(5)
                            Else
                                Vettore = Space(5)
                            End If
                            PrintLine(2, SRiga & Vettore & TextLine)
                            PrintLine(2, "")
                            If Len(Vettore) >= 6 Then
                                Vettore = Mid(Vettore, 1, Len(Vettore) - 5)
                            End If
                            If Len(Vettore) < 6 Then Vettore = Vettore & Space(6 - Len(Vettore))

                        ElseIf LCase(Mid(TextLine, 1, 8)) = "property" Or LCase(Mid(TextLine, 1, 15)) = "public property" Or LCase(Mid(TextLine, 1, 15)) = "friend property" Then
                            Criterio = Criterio & "11"
                            ' A Property head uses a narrower Vettore of 3. Its head line is
                            ' printed after SRiga plus 8 more spaces, so at 13, while the box
                            ' lines sit at 8.
                            Vettore = Space(3)
                            PrintLine(2, Space(Len(SRiga) + Len(Vettore)) & "'*****************************************************************************************************")
                            PrintLine(2, Space(Len(SRiga) + Len(Vettore)) & "'*                                                                                                   *")
                            PrintLine(2, SRiga & Space(Len(SRiga) + Len(Vettore)) & TextLine)
                            PrintLine(2, Space(Len(SRiga) + Len(Vettore)) & "'*                                                                                                   *")
                            PrintLine(2, Space(Len(SRiga) + Len(Vettore)) & "'*****************************************************************************************************")
                        ElseIf LCase(Mid(TextLine, 1, 12)) = "end property" Then 'Qundo manca del tutto la End sub
                            Criterio = Criterio & "12"
                            ' A Vettore wider than 6 means a block opened inside the property was
                            ' not closed, so a warning line is written into the output before End
                            ' Property.
                            If Len(Vettore) > 6 Then
                                PrintLine(2, Space(Len(SRiga)) & "######  Errore generico - Manca uno o più elementi di chiusura ENDIF - Loop, Next ... ect")
                            End If
                            Vettore = Space(Len(Vettore))
                            PrintLine(2, SRiga & Vettore & TextLine)
                            ' Vettore goes back to 3 so the next Property starts from the same
                            ' width.
                            Vettore = Space(3)
                        ElseIf LCase(Mid(TextLine, 1, 4)) = "for " Or LCase(Mid(TextLine, 1, 8)) = "for each" Then
                            ' For and For Each open a level like If: Vettore ends 6 wider than
                            ' before the head line.
                            Criterio = Criterio & "05"
                            Vettore = Vettore & Space(5)
                            PrintLine(2, "")
                            PrintLine(2, SRiga & Vettore & TextLine)
                            Vettore = Mid(Vettore, 1, Len(Vettore) - 5) & Space(6)
                        ElseIf LCase(Mid(TextLine, 1, 4)) = "next" Then
                            ' Next closes a level like End If: 11 gives 10 to print at 15, then 5,
                            ' padded to 6.
                            If Len(Vettore) >= 6 Then
                                Vettore = Mid(Vettore, 1, Len(Vettore) - 6) & Space(5)
                            Else
                                Vettore = Space(5)
                            End If
                            PrintLine(2, SRiga & Vettore & TextLine)
                            PrintLine(2, "")
                            If Len(Vettore) >= 6 Then
                                Vettore = Mid(Vettore, 1, Len(Vettore) - 5)
                            End If
                            If Len(Vettore) < 6 Then Vettore = Vettore & Space(6 - Len(Vettore))
                        ElseIf LCase(Mid(TextLine, 1, 5)) = "with " Then
                            Criterio = Criterio & "06"
                            Vettore = Vettore & Space(5)
                            PrintLine(2, "")
                            PrintLine(2, SRiga & Vettore & TextLine)
                            Vettore = Mid(Vettore, 1, Len(Vettore) - 5) & Space(6)
                        ElseIf LCase(Mid(TextLine, 1, 8)) = "end with" Then
                            ' From 11, End With prints at 15 and leaves Vettore at 6, as End If
                            ' does. Here a Vettore under 6 becomes 6 before printing, and 6 is
                            ' then cut to 1 and padded back to 6.
                            If Len(Vettore) >= 6 Then
                                Vettore = Mid(Vettore, 1, Len(Vettore) - 6) & Space(5)
                            Else
                                Vettore = Space(6)
                            End If
                            PrintLine(2, SRiga & Vettore & TextLine)
                            PrintLine(2, "")
                            If Len(Vettore) >= 6 Then
                                Vettore = Mid(Vettore, 1, Len(Vettore) - 5)
                                If Len(Vettore) < 6 Then Vettore = Vettore & Space(6 - Len(Vettore))

                            Else
                                Vettore = Space(5)
                            End If

                        ElseIf LCase(Mid(TextLine, 1, 12)) = "select case " Then
                            ' Select Case opens a level; each Case line below prints at the
                            ' Select's indent with a blank line before it, and its statements go
                            ' one level deeper.
                            Criterio = Criterio & "07"
                            Vettore = Vettore & Space(5)
                            PrintLine(2, "")
                            PrintLine(2, SRiga & Vettore & TextLine)
                            Vettore = Mid(Vettore, 1, Len(Vettore) - 5) & Space(6)
                        ElseIf LCase(Mid(TextLine, 1, 5)) = "case " Or LCase(Mid(TextLine, 1, 9)) = "case else" Then
                            If Len(Vettore) >= 6 Then
                                Vettore = Mid(Vettore, 1, Len(Vettore) - 6) & Space(5)
                            Else
                                Vettore = Space(5)
                            End If
                            PrintLine(2, "")
                            PrintLine(2, SRiga & Vettore & TextLine)
                            Vettore = Mid(Vettore, 1, Len(Vettore) - 5) & Space(6)
                        ElseIf LCase(Mid(TextLine, 1, 10)) = "end select" Then
                            If Len(Vettore) >= 6 Then
                                Vettore = Mid(Vettore, 1, Len(Vettore) - 6) & Space(5)
                            Else
                                Vettore = Space(5)
                            End If
                            PrintLine(2, SRiga & Vettore & TextLine)
                            PrintLine(2, "")
                            If Len(Vettore) >= 6 Then
                                Vettore = Mid(Vettore, 1, Len(Vettore) - 5)
                            End If
                            If Len(Vettore) < 6 Then Vettore = Vettore & Space(6 - Len(Vettore))
                        ElseIf LCase(Mid(TextLine, 1, 7)) = "end sub" Then 'Quando manca del tutto la End sub
                            ' The warning is written when Vettore is still wider than 6 at End
                            ' Sub.
                            Criterio = Criterio & "08"
                            ' Vettore holds only spaces: 5 after a Sub head (3 after a Property), 6
                            ' once a block has closed, and more while one is still open.
                            If Len(Vettore) > 6 Then
                                PrintLine(2, Space(Len(SRiga)) & "######  Errore generico - Manca uno o più elementi di chiusura ENDIF - Loop, Next ... ect")
                            End If
                            Vettore = Space(Len(Vettore))
                            PrintLine(2, SRiga & Vettore & TextLine)
                            PrintLine(2, "")
                            ' Clearing Vettore puts lines between procedures at 10 spaces (SRiga
                            ' plus the 5 extra).
                            Vettore = ""
                        ElseIf LCase(Mid(TextLine, 1, 12)) = "end function" Then 'Quando manca del tutto la End sub
                            Criterio = Criterio & "10"
                            If Len(Vettore) > 6 Then
                                PrintLine(2, Space(Len(SRiga)) & "######  Errore generico - Manca uno o più elementi di chiusura ENDIF - Loop, Next ... ect")
                            End If
                            Vettore = Space(Len(Vettore))
                            PrintLine(2, SRiga & Vettore & TextLine)
                            PrintLine(2, "")
                            ' After End Function Vettore is 5, not empty as after End Sub, so
                            ' following lines print at 15.
                            Vettore = Space(5)
                        ElseIf LCase(Mid(TextLine, 1, 3)) = "end" And LCase(Mid(TextLine, 1, 6)) <> "end if" And LCase(Mid(TextLine, 1, 7)) <> "end sub" And LCase(Mid(TextLine, 1, 8)) <> "end with" And LCase(Mid(TextLine, 1, 10)) <> "end select" Then
                            PrintLine(2, SRiga & Vettore & TextLine)
                        ElseIf LCase(Mid(TextLine, 1, 3)) = "do " Or (LCase(Mid(TextLine, 1, 2)) = "do" And Len((TextLine)) = 2) Or LCase(Mid(TextLine, 1, 5)) = "while" Then
                            Criterio = Criterio & "09"
                            Vettore = Vettore & Space(5)
                            PrintLine(2, "")
                            PrintLine(2, SRiga & Vettore & TextLine)
                            Vettore = Mid(Vettore, 1, Len(Vettore) - 5) & Space(6)
                        ElseIf LCase(Mid(TextLine, 1, 4)) = "loop" Or LCase(Mid(TextLine, 1, 4)) = "wend" Then
                            If Len(Vettore) >= 6 Then
                                Vettore = Mid(Vettore, 1, Len(Vettore) - 6) & Space(5)
                            Else
                                Vettore = Space(5)
                            End If
                            PrintLine(2, SRiga & Vettore & TextLine)
                            PrintLine(2, "")
                            If Len(Vettore) >= 6 Then
                                Vettore = Mid(Vettore, 1, Len(Vettore) - 5)
                            End If
                            If Len(Vettore) < 6 Then Vettore = Vettore & Space(6 - Len(Vettore))
                        ElseIf LCase(Mid(TextLine, 1, 7)) = "exit do" Then
                            ' Exit statements print without the extra 5 spaces, so with body lines
                            ' at 21 an Exit For lands at 16.
                            PrintLine(2, SRiga & Vettore & TextLine)
                        ElseIf LCase(Mid(TextLine, 1, 8)) = "exit for" Then
                            PrintLine(2, SRiga & Vettore & TextLine)
                        ElseIf LCase(Mid(TextLine, 1, 8)) = "exit sub" Then
                            PrintLine(2, SRiga & Vettore & TextLine)
                        ElseIf Len(Trim(SRiga)) + Len(Trim(Vettore)) + Len(Trim(TextLine)) > 0 Then
                            ' Lines starting "'*" are dropped, so the star boxes this routine
                            ' writes are not carried over when its output is fed through it again.
                            If Mid(TextLine, 1, 2) <> "'*" Then
                                ' With TogliCommenti ticked, whole-line comments are dropped;
                                ' lines caught by the branches above are printed even when they
                                ' end in a comment.
                                If TogliCommenti.CheckState = CheckState.Checked Then
                                    If Mid(Trim(TextLine), 1, 1) <> "'" Then
                                        PrintLine(2, SRiga & Vettore & Space(5) & TextLine)
                                    End If
                                Else
                                    PrintLine(2, SRiga & Vettore & Space(5) & TextLine)
                                End If
                            End If
                        End If
                    End If

                Loop

                'Mettere dati di riordino programme
                If Not SecondaVolta Then
                    SecondaVolta = True
                    PrintLine(2, Space(10) & "'*******************************************************")
                    PrintLine(2, Space(10) & "'*              Procedura by Mario Bianchi             *")
                    PrintLine(2, Space(10) & "'*              E-mail autore.it@example.com           *")
                    PrintLine(2, Space(10) & "'* Procedura per il riordino dei programmi Visual Basic*")
                    ' The box lists the entries collected in the first pass and is skipped when no
                    ' ".Show" line was found.
                    If Len(MiFunzioni) > 0 Then
                        PrintLine(2, Space(10) & "'*  La procedura richiama i seguenti Form o procedure:   *")
                        Do
                            ' Entries are split on vbCr; the last one also ends in vbCr, so the
                            ' Exit Do only comes after every entry has been printed.
                            Posizione = InStr(1, MiFunzioni, vbCr)
                            If Posizione > 0 Then
                                RigaFunzione = Mid(MiFunzioni, 1, Posizione - 1)
                                ' Entries shorter than 54 characters are padded and closed with
                                ' "*" to line up with the box's right edge; longer ones are
                                ' printed as they are.
                                If Len(RigaFunzione) < 54 Then RigaFunzione = RigaFunzione & Space(54 - Len(RigaFunzione)) & "*"
                                MiFunzioni = Mid(MiFunzioni, Posizione + 1, Len(MiFunzioni))
                            Else
                                Exit Do
                            End If

                            PrintLine(2, Space(10) & "'" & RigaFunzione)
                        Loop
                    End If
                    PrintLine(2, Space(10) & "'*******************************************************")
                    ' Today() stamps the box with the date of the run in the system's short date
                    ' form.
                    PrintLine(2, Space(10) & "'               Rilettura del " & Today() & "...")
                    PrintLine(2, Space(10) & "'")
                End If

                ' Both file numbers are closed before the next file, so FileOpen(1) and
                ' FileOpen(2) can reuse them.
                FileClose(1)
                FileClose(2)
            End If
SaltaRiga:
        Next I
        ProgressBar1.Visible = False
        Label2.Text = ""
        Label2.Refresh()

        Progress.Visible = False

        I = MsgBoxResult.Yes

        'Solo se si vuole esportare
        If I = MsgBoxResult.Yes Then
            Progress.Visible = True
            ' Only selected items step Progress, so Value stays well under this Max.
            Progress.Max = File1.Items.Count + 10
            Progress.Value = 0
            For I = 0 To File1.Items.Count - 1
                If File1.GetSelected((I)) = True Then
                    Progress.Value = Progress.Value + 1
                    ' The .txt output is copied into MiaDir under the source's own name,
                    ' lowercased, for example miadir\form1.frm.
                    Destinazione = LCase(MiaDir & "\" & VB6.GetItemString(File1, I))
                    If Dir(MiaDir & "\" & Mid(VB6.GetItemString(File1, I), 1, Len(VB6.GetItemString(File1, I)) - 4) & ".txt") <> "" Then
                        Sorgente = LCase(MiaDir & "\" & Mid(VB6.GetItemString(File1, I), 1, Len(VB6.GetItemString(File1, I)) - 4) & ".txt")
                    Else
                        ' A .txt written under Appoggio, after the error handler redirected it, is
                        ' picked up from there.
                        Sorgente = LCase(Dir1.Path & "\Appoggio\" & Mid(VB6.GetItemString(File1, I), 1, Len(VB6.GetItemString(File1, I)) - 4) & ".txt")
                    End If

                    If Dir(Sorgente) <> "" Then FileCopy(Sorgente, Destinazione)

                    Destinazione = LCase(MiaDir & "\" & Mid(VB6.GetItemString(File1, I), 1, Len(VB6.GetItemString(File1, I)) - 4) & ".Frx")
                    ' The .Frx next to the source is copied alongside, so a .frm in MiaDir keeps
                    ' its binary resources.
                    Sorgente = Dir1.Path & "\" & Mid(VB6.GetItemString(File1, I), 1, Len(VB6.GetItemString(File1, I)) - 4) & ".Frx"

                    If Dir(Sorgente) <> "" Then FileCopy(Sorgente, Destinazione)
                End If


            Next I
            Progress.Visible = False
        End If

        Progress.Value = 0

        ' Exit Sub keeps normal flow from falling into the error handler.
        Exit Sub

Errore:

        ' Error 55 (file already open): both file numbers are closed, and execution goes on with
        ' the statement after the one that failed.
        If Err.Number = 55 Then ' e se il file è gìà aperto, che lo chiude
            FileClose(1)
            FileClose(2)
            Resume Next
        ElseIf Err.Number = 76 And InStr(1, Destinazione, Dir1.Path & "\Appoggio\", CompareMethod.Text) <> 1 Then
            ' Error 76 (path not found): the name after the last backslash is kept and moved under
            ' Dir1.Path\Appoggio, then Resume runs the failing statement again. For example,
            ' MiaDir\form1.txt becomes Dir1.Path\Appoggio\form1.txt. A path already there is not
            ' retried, as the folder is missing itself.
            For B = Len(Destinazione) To 1 Step -1
                If Mid(Destinazione, B, 1) = "\" Then
                    Destinazione = Dir1.Path & "\Appoggio\" & Mid(Destinazione, B + 1, Len(Destinazione))
                    Exit For
                End If
            Next B
            ' Resume re-executes the failing statement, so a statement that reads Destinazione
            ' retries with the Appoggio path.
            Resume
        End If

        ' Any other error closes both file numbers, hides the progress bars, shows the error and
        ' leaves the sub, so files after the failing one are not processed.
        FileClose(1)
        FileClose(2)
        Label2.Text = ""
        ProgressBar1.Visible = False
        Progress.Visible = False
        ' The error number and description are shown together in a critical message box.
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "Errore")

    End Sub
End Class
