' Builds an HTML index page of the files selected in File1, and saves and restores the form's
' option checkboxes and header text through Default.ini in the application folder. CreaIndice
' counts the selected items and splits them across up to three table columns. It then writes
' Indice.Html into the given folder and offers to open it in Explorer. LeggiDefault, ScriviDefault
' and CreaDefault all use one fixed line order in Default.ini, mirrored in the matching
' checkboxes, Text1 and module-level flags. On load, a folder saved in PercorsoProgetto.ini
' becomes Dir1's path if that folder still exists.
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class SnapOK
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds Cartella\Indice.Html from scratch on file number 2, with one link for each selected
    ''' File1 item, spread over three columns.
    ''' </summary>
    Private Sub CreaIndice(ByVal Cartella As String)
        Dim X, Colonna2, Colonna1, Colonna3
        Dim Esiste As Boolean
        Dim B As Integer
        Dim N1, N2
        Dim N3 As Integer
        Dim I3 As Integer
        Dim Y

        ' Dir returns an empty string when nothing matches, so an old index is deleted only when
        ' present.
        Esiste = Dir(Cartella & "\Indice.Html") <> ""
        If Esiste = True Then
            Kill(Cartella & "\Indice.Html")
        End If
        FileOpen(2, Cartella & "\Indice.Html", OpenMode.Output)
        PrintLine(2, "<html>")
        PrintLine(2, "")
        PrintLine(2, "<head>")
        PrintLine(2, "<title>Indice Progetto di Documentazione</title>")
        PrintLine(2, "<meta http-equiv=""Content-Type"" content=""text/html; charset=iso-8859-1"">")
        PrintLine(2, "<meta name=""GENERATOR"">")
        PrintLine(2, "</head>")
        PrintLine(2, "")
        PrintLine(2, "<body background=""BLULETHR.GIF"" style=""font-family: Arial; font-size: 12"">")
        PrintLine(2, "<div align=""center""><center>")
        For Y = 0 To File1.Items.Count - 1 ' ciclo 1
            If File1.GetSelected(Y) = True Then ' conta i file selezionati
                B = B + 1
            End If
        Next Y
        ' The split below works on one more than the selected count. With 5 selected, B becomes 6
        ' and N1, N2 and N3 are each 2. With 4 selected, B becomes 5, each share is 1 and the
        ' remainder of 2 raises N1 and N2 to 2. With 1 selected, B becomes 2 and the B = 2 branch
        ' applies.
        If B > 0 Then B = B + 1
        If B >= 3 Then
            N1 = Int(B / 3)
            N2 = Int(B / 3)
            N3 = Int(B / 3)
            B = B - (N1 + N2 + N3)
            If B > 0 And B = 1 Then
                N1 = N1 + 1
            ElseIf B > 0 And B = 2 Then
                N1 = N1 + 1
                N2 = N2 + 1
            End If
            ' From here N1 and N2 are running thresholds on the selection counter I3, not column
            ' sizes. For 4 selected, N1 = 2 and N2 = 4, so items 1–2 go to column 1 and items 3–4
            ' go to column 2.
            N2 = N1 + N2
        ElseIf B = 2 Then
            N1 = 1
            N2 = 2

            N3 = 0
        ElseIf B = 1 Then
            N1 = 1
            N2 = 0
            N3 = 0
        End If
        For Y = 0 To File1.Items.Count - 1
            If File1.GetSelected(Y) = True Then ' ciclo 2 scrive collegamenti a documentazione HTML
                ' Drops the last four characters of the item, expected to be a dot and a
                ' three-letter extension, so "Main.frm" links to "Main.Html" in Cartella.
                X = Cartella & "\" & Mid(GetItemString(File1, Y), 1, Len(GetItemString(File1, Y)) - 4) & ".Html"
                ' I3 counts only selected items, starting at 1, so column placement follows
                ' selection order.
                I3 = I3 + 1
                If I3 <= N1 Then
                    ' The link target is the .Html path built above, while the visible text is the
                    ' full item name with its original extension.
                    Colonna1 = Colonna1 & "<a href=" & Chr(34) & X & Chr(34) & ">" & GetItemString(File1, Y) & "<br>"
                ElseIf I3 > N1 And I3 <= N2 Then
                    Colonna2 = Colonna2 & "<a href=" & Chr(34) & X & Chr(34) & ">" & GetItemString(File1, Y) & "<br>"
                Else
                    Colonna3 = Colonna3 & "<a href=" & Chr(34) & X & Chr(34) & ">" & GetItemString(File1, Y) & "<br>"
                End If
            End If
        Next Y

        PrintLine(2, "<table border=""0"" cellpadding=""0"" cellspacing=""0"" width=""90%"">")
        PrintLine(2, " <tr>")
        PrintLine(2, "   <td align=""center"" valign=""top"" colspan=""5"" width=""100%""><p align=""center""><font size=""7"">Documentazione progetto ...</font><font size=""6""><br>")
        PrintLine(2, "   </font><font size=""5"">Indice generale Form e/o procedure</font>&nbsp;&nbsp;<p align=""center"">&nbsp;</td>")
        PrintLine(2, " </tr>")
        PrintLine(2, "   <tr>")
        PrintLine(2, "     <td width=""30%""></td>")
        PrintLine(2, "     <td width=""5%""></td>")
        PrintLine(2, "     <td width=""30%""></td>")
        PrintLine(2, "     <td width=""5%""></td>")
        PrintLine(2, "     <td width=""30%""></td>")
        PrintLine(2, "   </tr>")
        PrintLine(2, "   <tr>")
        ' Column 1 is always written. The second cell appears only when N2 is at least 1, and the
        ' third only when N3 is at least 1. For a single selection, N3 is 0, so no third cell is
        ' written.
        PrintLine(2, "   <td valign=""top"" width=""30%"">" & Colonna1 & "</a></td>")
        PrintLine(2, "    <td width=""5%""></td>")
        If N2 >= 1 Then
            PrintLine(2, "  <td valign=""top"" width=""30%"">" & Colonna2 & "</a></td>")
            PrintLine(2, "    <td width=""5%""></td>")
        End If
        If N3 >= 1 Then
            PrintLine(2, "    <td valign=""top"" width=""30%"">" & Colonna3 & "</a></td>")
            PrintLine(2, "  </tr>")
        End If
        PrintLine(2, "</table>")
        PrintLine(2, "<p align=""center"">&nbsp;</p>")
        PrintLine(2, "<p align=""center""><img border=""0"" src=""Autore.gif"" width=""429"" height=""124""></p>")
        PrintLine(2, "</BODY>")
        PrintLine(2, "</HTML>")
        FileClose(2)

        ' Y is reused, first for the message box answer and then for Shell's return value.
        Y = MsgBox("Documentazione HTML riuscita." & Chr(13) & "Vuoi visualizzare l'indice?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Visualizzazione Documentazione HTML")
        If Y = MsgBoxResult.Yes Then
            ' The working directory is switched to Cartella for the launch and then set back to
            ' Dir1's current path.
            ChDir(Cartella)
            Y = Shell("Explorer " & Chr(34) & Cartella & "\Indice.Html" & Chr(34), AppWinStyle.MaximizedFocus)
            ChDir(Dir1.Path)
        End If

    End Sub
    ''' <summary>
    ''' Removes every "../" occurrence with a case-sensitive binary compare, so "../../img/a.gif"
    ''' becomes "img/a.gif". Other relative forms such as "./" or "..\" are left untouched.
    ''' </summary>
    Private Function Togli(ByVal St As String) As String

        St = Replace(St, "../", "", , , vbBinaryCompare)


        Togli = St
        Exit Function

    End Function

    ''' <summary>
    ''' MiaDir is set to MDir whether the folder already existed or was just created. Because of On
    ''' Error Resume Next, a failed MkDir still leaves MiaDir set, and Dir1 is refreshed either way.
    ''' </summary>
    Public Sub ScriviDir(ByVal MDir As String)
        On Error Resume Next
        If Dir(MDir, FileAttribute.Directory) = "" Then
            MkDir(MDir)
            MiaDir = MDir
        Else
            MiaDir = MDir
        End If
        Dir1.Refresh()

    End Sub
    ''' <summary>
    ''' Scans backward for the last backslash and keeps only the file name, placing it under Dir1's
    ''' path in an Appoggio subfolder. With Dir1.Path "D:\X", "C:\P\Main.frm" becomes
    ''' "D:\X\Appoggio\Main.frm". A string with no backslash is returned unchanged.
    ''' </summary>
    Private Function Cerca(ByVal MiaDir As String, ByVal Sorgente As String) As String

        For B = Len(Sorgente) To 1 Step -1
            If Mid(Sorgente, B, 1) = "\" Then
                Sorgente = Dir1.Path & "\" & "Appoggio\" & Mid(Sorgente, B + 1, Len(Sorgente))
                Exit For
            End If
        Next B
        Cerca = Sorgente

    End Function

    ''' <summary>
    ''' Every check-state change of TogliCommenti immediately rewrites Default.ini.
    ''' </summary>
    Private Sub TogliCommenti_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TogliCommenti.CheckStateChanged

        ScriviDefault()

    End Sub

    ''' <summary>
    ''' Reads Default.ini in this layout: TogliComm flag, Intestazione flag, header text lines,
    ''' SelProgetto flag, then CopiaCodice flag. A line exactly "OK" means checked, and anything
    ''' else means unchecked.
    ''' </summary>
    Private Sub LeggiDefault()
        ' Questa procedura legge il file Default.ini

        On Error Resume Next
        fso = Nothing
        fDoc = Nothing


        fso = CreateObject("Scripting.FileSystemObject")
        ' For FileSystemObject, mode 1 opens for reading, False means a missing file is not
        ' created, and format 0 reads ASCII text. If the file is missing, the open fails silently
        ' under On Error Resume Next.
        fDoc = fso.OpenTextFile(My.Application.Info.DirectoryPath & "\" & "Default.ini", 1, False, 0)

        ' Because of the Exit Do at the end, the body runs at most once. The loop condition only
        ' skips all parsing when the file is empty.
        Do While Not fDoc.AtEndOfStream
            Stringa = fDoc.ReadLine
            If Stringa = "OK" Then
                TogliComm = True
                TogliCommenti.CheckState = CheckState.Checked
            Else
                TogliComm = False
                TogliCommenti.CheckState = CheckState.Unchecked
            End If
            Stringa = fDoc.ReadLine
            If Stringa = "OK" Then
                Intestazione = True
                Check1.CheckState = CheckState.Checked
            Else
                Intestazione = False
                Check1.CheckState = CheckState.Unchecked
            End If
            IntestazioneTesto = ""
            Text1.Text = ""
            ' Header text is every line up to the first one that is exactly "OK" or "KO". Blank
            ' lines are dropped, and that ending line is the project-selection flag. A header line
            ' reading just "OK" or "KO" would end the text early, and a file that ends before the
            ' flag ends it there.
            Do Until fDoc.AtEndOfStream
                Stringa = fDoc.ReadLine
                If Stringa <> "OK" And Stringa <> "KO" Then
                    If Len(Trim(Stringa)) > 0 Then
                        Text1.Text = Text1.Text & Stringa & Chr(13) & Chr(10)
                        IntestazioneTesto = Text1.Text
                    End If
                Else
                    Exit Do
                End If
            Loop
            ' Stringa still holds the line that ended the header loop, which is the
            ' project-selection flag.
            If Stringa = "OK" Then
                SelProgetto = True
                Check2.CheckState = CheckState.Checked
            Else
                SelProgetto = False
                Check2.CheckState = CheckState.Unchecked
            End If
            ' Reading stops after this line, so any lines after the fifth field are ignored.
            Stringa = fDoc.ReadLine
            If Stringa = "OK" Then
                CopiaCodice = True
                Check3.CheckState = CheckState.Checked
            Else
                CopiaCodice = False
                Check3.CheckState = CheckState.Unchecked
            End If
            Exit Do
        Loop
        ' Clearing fDoc after closing is what lets ScriviDefault save again.
        fDoc.Close()
        fso = Nothing
        fDoc = Nothing


    End Sub
    ''' <summary>
    ''' Writes a fresh Default.ini with all four flags "KO" and an empty header line, and clears the
    ''' matching checkboxes and flags. Text1 is filled with a template header, but IntestazioneTesto
    ''' stays empty and the file gets only a blank header line. The template therefore stays on
    ''' screen only and is saved on the next ScriviDefault.
    ''' </summary>
    Private Sub CreaDefault()
        TogliCommenti.CheckState = CheckState.Unchecked
        Check3.CheckState = CheckState.Unchecked
        FileOpen(1, My.Application.Info.DirectoryPath & "\" & "Default.ini", OpenMode.Output)
        TogliComm = False
        PrintLine(1, "KO")
        Intestazione = False
        Check1.CheckState = CheckState.Unchecked
        PrintLine(1, "KO")
        IntestazioneTesto = ""
        Text1.Text = "'*************************************************" & vbCr & vbLf
        Text1.Text = Text1.Text & "'* Nome Progetto                                 *" & vbCr & vbLf
        Text1.Text = Text1.Text & "'*************************************************" & vbCr & vbLf
        Text1.Text = Text1.Text & "'* Autore                                        *" & vbCr & vbLf
        Text1.Text = Text1.Text & "'*************************************************" & vbCr & vbLf
        Text1.Text = Text1.Text & "'* Data Creazione:                               *" & vbCr & vbLf
        Text1.Text = Text1.Text & "'*************************************************" & vbCr & vbLf
        Text1.Text = Text1.Text & "'* Commenti                                      " & vbCr & vbLf
        Text1.Text = Text1.Text & "'*                                               " & vbCr & vbLf
        Text1.Text = Text1.Text & "'*                                               " & vbCr & vbLf
        Text1.Text = Text1.Text & "'*                                               " & vbCr & vbLf
        Text1.Text = Text1.Text & "'*                                               " & vbCr & vbLf
        Text1.Text = Text1.Text & "'*                                               " & vbCr & vbLf
        Text1.Text = Text1.Text & "'*                                               " & vbCr & vbLf
        Text1.Text = Text1.Text & "'*************************************************" & vbCr & vbLf
        PrintLine(1, "")
        SelProgetto = False
        Check2.CheckState = CheckState.Unchecked
        PrintLine(1, "KO")
        CopiaCodice = False
        PrintLine(1, "KO")
        FileClose(1)

    End Sub
    ''' <summary>
    ''' Writes the fields in the same order LeggiDefault reads them, updating each module flag from
    ''' its control as it goes.
    ''' </summary>
    Private Sub ScriviDefault()
        ' Questa procedura scrive sul file Default.ini

        On Error Resume Next
        ' While LeggiDefault is still reading the file (fDoc open), the boxes it ticks must not
        ' rewrite it with what is not read yet.
        If Not fDoc Is Nothing Then Exit Sub
        ' Any handle left on file number 1 is released first; errors here are ignored.
        FileClose(1)
        FileOpen(1, My.Application.Info.DirectoryPath & "\" & "Default.ini", OpenMode.Output)
        If TogliCommenti.CheckState = CheckState.Checked Then
            TogliComm = True
            PrintLine(1, "OK")
        Else
            TogliComm = False
            PrintLine(1, "KO")
        End If
        If Check1.CheckState = CheckState.Checked Then
            Intestazione = True
            PrintLine(1, "OK")
        Else
            Intestazione = False
            PrintLine(1, "KO")
        End If
        If Len(Trim(Text1.Text)) > 0 Then
            IntestazioneTesto = Text1.Text
            ' Text1's embedded line breaks become separate header lines in the file. PrintLine
            ' then adds one more break, which shows up as a blank line that LeggiDefault drops on
            ' reading.
            PrintLine(1, Text1.Text)
        Else
            IntestazioneTesto = ""
            ' An empty line keeps the header slot, so the flags that follow stay in position.
            PrintLine(1, "")
        End If
        If Check2.CheckState = CheckState.Checked Then
            SelProgetto = True
            PrintLine(1, "OK")
        Else
            SelProgetto = False
            PrintLine(1, "KO")
        End If
        If Check3.CheckState = CheckState.Checked Then
            CopiaCodice = True
            PrintLine(1, "OK")
        Else
            CopiaCodice = False
            PrintLine(1, "KO")
        End If
        FileClose(1)

    End Sub

    ''' <summary>
    ''' Leaving the checkbox also saves, as does changing its state.
    ''' </summary>
    Private Sub TogliCommenti_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TogliCommenti.Leave
        ScriviDefault()
    End Sub

    ''' <summary>
    ''' Only the first line of PercorsoProgetto.ini is used. If it does not name an existing
    ''' directory, Dir1 keeps its own starting path.
    ''' </summary>
    Private Sub SnapOK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Dir(My.Application.Info.DirectoryPath & "\" & "PercorsoProgetto.ini", FileAttribute.Normal) <> "" Then
            FileOpen(4, My.Application.Info.DirectoryPath & "\" & "PercorsoProgetto.ini", OpenMode.Input)
            Stringa = LineInput(4)
            FileClose(4)
            If Dir(Stringa, FileAttribute.Directory) <> "" Then
                Dir1.Path = Stringa
            End If
        End If
    End Sub

    Private Sub mnuLettura_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLettura.Click
    End Sub
End Class
