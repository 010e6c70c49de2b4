' "Identa HTML o ASP" (SnapOK) on folders of .asp and .htm files the tests make.
Public Class TestIdenta
    ''' <summary>
    ''' The twelve lines of a.asp: a script block, then html, body, table and tr nesting, so the
    ''' indenting run can be checked level by level against the expected copy.
    ''' </summary>
    Private Shared ReadOnly Pagina As String() = {"<%", "option explicit", "%>", "<html>", "<body>", "<table>", "<tr>", "<td>uno</td>", "</tr>", "</table>", "</body>", "</html>"}

    ''' <summary>A folder with a.asp (nested tags), b.htm and c.txt, which must not be listed.</summary>
    Private Shared Function Sito() As String
        Dim Cartella = NuovaCartella()
        File.WriteAllLines(Path.Combine(Cartella, "a.asp"), Pagina)
        File.WriteAllLines(Path.Combine(Cartella, "b.htm"), {"<div>", "<p>x</p>", "</div>"})
        ' c.txt has a third extension, so the listing, the indented copies and the logs can show
        ' that only .asp and .htm files are taken.
        File.WriteAllText(Path.Combine(Cartella, "c.txt"), "altro")
        Return Cartella
    End Function

    ''' <summary>The tool shown non-modal on a folder, with the viewers on PATH.</summary>
    Private Shared Function Apri(Cartella As String) As ExportASP.SnapOK
        ' Stops the test here when Visori is Nothing, before any form is opened.
        Assert.NotNull(Visori)
        Dim F = ExportASP.My.MyProject.Forms.SnapOK
        ' Show comes before the path is set, so whatever Load puts into Dir1 from the saved folder
        ' is then replaced by Cartella.
        F.Show()
        F.Dir1.Path = Cartella
        Return F
    End Function

    <Fact>
    Public Sub Identa_ElencaAspEHtmDellaCartella_ChiusoRiappareIlPrincipaleERiapreLUltimaCartella()
        ' The main form is loaded so that the tool is reached through its own menu item, as a user
        ' reaches it.
        Dim Frm = Carica(NuovoDatabase())
        ' A is the full site and B holds only d.asp, so the listing can be seen to follow the
        ' folder Dir1 points to.
        Dim A = Sito(), B = NuovaCartella()
        File.WriteAllText(Path.Combine(B, "d.asp"), "<p>")
        ' These are filled inside the dialog callback and asserted only after MnuIdenta_Click has
        ' returned; PrincipaleVisibile starts True, so the False asserted later must have been
        ' read while the tool was open.
        Dim ElencoA, ElencoB As String(), Selezionati As Integer, PrincipaleVisibile As Boolean = True
        ' The callback drives the tool while the menu item is still running: it reads the main
        ' form's visibility, lists A, calls the select item, lists B and closes through mnuend.
        Using New Dialoghi(CType(Sub(F As Form)
                                     Dim S = CType(F, ExportASP.SnapOK)
                                     PrincipaleVisibile = Frm.Visible
                                     S.Dir1.Path = A
                                     ElencoA = S.File1.Items.Cast(Of String).ToArray()
                                     ' On a fresh listing this call leaves no item selected, so
                                     ' the count taken next is zero; the HTML test makes the same
                                     ' call right after opening and then gets the select-first
                                     ' message.
                                     S.mnuSeleziona_Click(S.mnuSeleziona, EventArgs.Empty)
                                     Selezionati = S.File1.SelectedItems.Count
                                     S.Dir1.Path = B
                                     ElencoB = S.File1.Items.Cast(Of String).ToArray()
                                     S.mnuend_Click(S.mnuend, EventArgs.Empty)
                                 End Sub, Action(Of Form)))
            ' While the tool is open the main form is hidden, and once mnuend closes the tool the
            ' main form is visible again.
            Frm.MnuIdenta_Click(Frm.MnuIdenta, EventArgs.Empty)
        End Using
        Assert.False(PrincipaleVisibile)
        Assert.True(Frm.Visible)
        ' Only a.asp and b.htm are listed, in that order; c.txt is left out.
        Assert.Equal({"a.asp", "b.htm"}, ElencoA)
        Assert.Equal(0, Selezionati)
        Assert.Equal({"d.asp"}, ElencoB)
        ' At the next opening the last folder comes back from dir1.ini (a project folder, when
        ' set, would take its place at Load).
        File.Delete(Path.Combine(Programma, "PercorsoProgetto.ini"))
        ' Opened without Apri, so the test sets no path: the folder seen is the one Load restored,
        ' which is B, the last folder set in the first tool.
        Using G As New ExportASP.SnapOK
            G.Show()
            Assert.Equal(B, G.Dir1.Path)
            Assert.Equal({"d.asp"}, G.File1.Items.Cast(Of String).ToArray())
        End Using
        ' A saved folder since deleted, or a saved drive no longer there, is passed over.
        Dim C = NuovaCartella()
        ' C is created and then removed, so dir1.ini names a folder that no longer exists.
        Directory.Delete(C)
        File.WriteAllText(Path.Combine(Programma, "dir1.ini"), C)
        ' drive1.ini names a drive as well, so Load has to pass over both saved values.
        File.WriteAllText(Path.Combine(Programma, "drive1.ini"), "E:")
        Try
            Using G As New ExportASP.SnapOK
                G.Show()
                ' Only the rejected folder is checked; the folder Load chooses in its place is not
                ' pinned down.
                Assert.NotEqual(C, G.Dir1.Path)
            End Using
        Finally
            ' Done in Finally, so the saved drive is removed even when the assertion fails.
            File.Delete(Path.Combine(Programma, "drive1.ini"))
        End Try
    End Sub

    <Fact>
    Public Sub Identa_RientraInAppoggioPoiLogNumeratiLettiInNotepad()
        Dim A = Sito()
        ' A single-line If, a While...Wend, nested Ifs, rs.MoveNext and an ElseIf.
        File.WriteAllLines(Path.Combine(A, "e.asp"), {"<%", "option explicit", "Sub Prova(a)", "If a > 0 Then Response.Write ""si""", "While a < 3", "a = a + 1", "Wend", "If a > 1 Then", "If a > 2 Then", "rs.MoveNext", "ElseIf a = 2 Then", "Response.Write ""due""", "End If", "End If", "End Sub", "%>"})
        ' e.asp is written after Sito, and Apri sets the folder only after Show, so e.asp is in
        ' the listing.
        Dim F = Apri(A)
        Using D As New Dialoghi()
            ' mnuRiordina writes the indented copies into A\Appoggio; the texts of all three steps
            ' are checked together at the end.
            F.mnuRiordina_Click(F.mnuRiordina, EventArgs.Empty)
            ' as Command1 does after the indenting
            F.mnuSeleziona_Click(F.mnuSeleziona, EventArgs.Empty)
            ' mnusnap writes one numbered .log per selected file next to the indented copies, and
            ' MnuLettura then opens each log.
            F.mnusnap_Click(F.mnusnap, EventArgs.Empty)
            F.MnuLettura_Click(F.mnuLettura, EventArgs.Empty)
            ' Three steps produce only two texts; in the failing run below the font hint stays
            ' third, with an error after it, so the hint comes from MnuLettura before the logs are
            ' read.
            Assert.Equal({"Lavoro Terminato", "Per visualizzare l'Identazione in maniera ottimizzata" & Chr(13) & "Selezionare il carattere TERMINAL - Normale"}, D.Messaggi)
        End Using
        F.Close()
        Dim Appoggio = Path.Combine(A, "Appoggio")
        ' <table> and <tr> go one step deeper on their own line, and their closers step back on
        ' their own line, so td stays with tr at nine spaces and </table> is back at three; html
        ' and body stay at the base indent of three.
        Assert.Equal({"   <%", "   option explicit", "   %>", "   <html>", "   <body>", "      <table>", "         <tr>", "         <td>uno</td>", "      </tr>", "   </table>", "   </body>", "   </html>"}, File.ReadAllLines(Path.Combine(Appoggio, "a.asp")))
        ' Only the base indent of b.htm is checked.
        Assert.Equal("   <div>", File.ReadAllLines(Path.Combine(Appoggio, "b.htm"))(0))
        Dim Log = File.ReadAllLines(Path.Combine(Appoggio, "a.log"))
        Assert.Equal({"000002        option explicit", "000012        </html>"}, {Log(0), Log.Last()})
        Assert.True(File.Exists(Path.Combine(Appoggio, "b.log")))
        Assert.False(File.Exists(Path.Combine(Appoggio, "c.txt")))
        ' MnuLettura opened each log, e.log included.
        Assert.True(Visto(Path.GetFileName(A) & ".Appoggio.a.log"))
        Assert.True(Visto(Path.GetFileName(A) & ".Appoggio.b.log"))
        Assert.True(Visto(Path.GetFileName(A) & ".Appoggio.e.log"))
        ' Sub, While and the block Ifs each step in by three on their own line, and Wend, End If
        ' and End Sub step out on theirs; the single-line If and the ElseIf change nothing, so
        ' Response.Write stays at twelve.
        Assert.Equal({3, 3, 6, 6, 9, 9, 6, 9, 12, 12, 12, 12, 9, 6, 3, 3}, File.ReadAllLines(Path.Combine(Appoggio, "e.asp")).Select(Function(R) R.Length - R.TrimStart().Length))
        ' The log closes the While's rail at Wend and opens none at the single-line If, so no
        ' missing-closer warning comes before End Sub.
        Log = File.ReadAllLines(Path.Combine(Appoggio, "e.log"))
        Assert.Equal({"000004        If a > 0 Then Response.Write ""si""", "000007        " & Chr(200) & Chr(205) & ">Wend"}, {Log(6), Log(9)})
        Assert.DoesNotContain(Log, Function(R) R.Contains("######"))

        ' A file named Appoggio where the work folder goes: each step shows its error and
        ' leaves no file open, so the steps run again once it is gone.
        A = Sito()
        File.WriteAllText(Path.Combine(A, "Appoggio"), "")
        F = Apri(A)
        Using D As New Dialoghi()
            ' a.asp fails and b.htm stays selected for the log and the reading.
            F.mnuRiordina_Click(F.mnuRiordina, EventArgs.Empty)
            F.mnusnap_Click(F.mnusnap, EventArgs.Empty)
            F.MnuLettura_Click(F.mnuLettura, EventArgs.Empty)
            ' Four texts: one error from each of the three steps, with the font hint in third
            ' place before the reading step's error.
            Assert.Equal(4, D.Messaggi.Count)
            Assert.Equal("Per visualizzare l'Identazione in maniera ottimizzata" & Chr(13) & "Selezionare il carattere TERMINAL - Normale", D.Messaggi(2))
            ' Only the "76 " prefix of each error text is checked.
            Assert.All({D.Messaggi(0), D.Messaggi(1), D.Messaggi(3)}, Sub(M) Assert.StartsWith("76 ", M))
            ' After the failures the progress bar is hidden again.
            Assert.False(F.ProgressBar1.Visible)
            File.Delete(Path.Combine(A, "Appoggio"))
            D.Messaggi.Clear()
            ' Setting Dir1 again relists the folder before the rerun.
            F.Dir1.Path = A
            F.mnuRiordina_Click(F.mnuRiordina, EventArgs.Empty)
            F.mnuSeleziona_Click(F.mnuSeleziona, EventArgs.Empty)
            F.mnusnap_Click(F.mnusnap, EventArgs.Empty)
            ' A single text for the whole rerun: the failed runs left nothing behind that blocks
            ' the writes.
            Assert.Equal({"Lavoro Terminato"}, D.Messaggi)
        End Using
        F.Close()
        Assert.True(File.Exists(Path.Combine(A, "Appoggio", "a.asp")))
        Assert.True(File.Exists(Path.Combine(A, "Appoggio", "b.log")))
    End Sub

    <Fact>
    Public Sub DocumentazioneHtml_PagineIndiceEImmaginiInAppoggio_IndiceInExplorer()
        Dim A = Sito()
        Dim F = Apri(A)
        ' Yes answers the closing question, so the index page is opened, which Visto checks below.
        Using D As New Dialoghi(DialogResult.Yes)
            F.MnuHTML_Click(F.mnuHTML, EventArgs.Empty)
            Assert.Equal({"Documentazione HTML riuscita." & Chr(13) & "Vuoi visualizzare l'indice?"}, D.Messaggi)
        End Using
        F.Close()
        Dim Appoggio = Path.Combine(A, "Appoggio")
        ' Besides one page per source file and the index, four images are written into Appoggio;
        ' the names are checked with the case given here.
        For Each Nome In {"a.Html", "b.Html", "Indice.Html", "p2.gif", "lorrovia.gif", "BLULETHR.GIF", "home.GIF"}
            Assert.True(File.Exists(Path.Combine(Appoggio, Nome)), Nome)
        Next
        Dim Indice = File.ReadAllText(Path.Combine(Appoggio, "Indice.Html"))
        ' The index lists each source name followed by <br>.
        Assert.Contains(">a.asp<br>", Indice)
        Assert.Contains(">b.htm<br>", Indice)
        ' Each page carries its source name after &nbsp;.
        Assert.Contains("&nbsp;a.asp", File.ReadAllText(Path.Combine(Appoggio, "a.Html")))
        Assert.True(Visto(Path.GetFileName(A) & ".Appoggio.Indice.Html"))

        ' With no file selected nothing is written, and the user is told.
        A = Sito()
        F = Apri(A)
        ' Called right after opening, this leaves nothing selected, so MnuHTML has nothing to
        ' write.
        F.mnuSeleziona_Click(F.mnuSeleziona, EventArgs.Empty)
        Using D As New Dialoghi()
            F.MnuHTML_Click(F.mnuHTML, EventArgs.Empty)
            Assert.Equal({"Devi prima selezionare il progetto"}, D.Messaggi)
        End Using
        ' Not even the Appoggio folder is created.
        Assert.False(Directory.Exists(Path.Combine(A, "Appoggio")))
        ' A file named Appoggio where the pages go: the error is shown and no file stays open,
        ' so the pages are written once it is gone.
        File.WriteAllText(Path.Combine(A, "Appoggio"), "")
        ' The same call again restores the selection before the blocked run.
        F.mnuSeleziona_Click(F.mnuSeleziona, EventArgs.Empty)
        ' OK closes the error box; No answers the success question of the second run, so no index
        ' is opened.
        Using D As New Dialoghi(DialogResult.OK, DialogResult.No)
            F.MnuHTML_Click(F.mnuHTML, EventArgs.Empty)
            ' One text only: the failing run stops at its error and does not ask the success
            ' question.
            Assert.Single(D.Messaggi)
            Assert.StartsWith("76 ", D.Messaggi(0))
            File.Delete(Path.Combine(A, "Appoggio"))
            F.MnuHTML_Click(F.mnuHTML, EventArgs.Empty)
            Assert.Equal("Documentazione HTML riuscita." & Chr(13) & "Vuoi visualizzare l'indice?", D.Messaggi(1))
        End Using
        F.Close()
        Assert.True(File.Exists(Path.Combine(A, "Appoggio", "a.Html")))
    End Sub

    <Fact>
    Public Sub Copia_IRientratiInAppoggioSostituisconoGliOriginali()
        Dim A = Sito()
        ' Only a.asp has an indented copy, holding the word rientrato.
        Directory.CreateDirectory(Path.Combine(A, "Appoggio"))
        File.WriteAllText(Path.Combine(A, "Appoggio", "a.asp"), "rientrato")
        Dim F = Apri(A)
        ' Yes is the answer to the question the Copia button asks.
        Using New Dialoghi(DialogResult.Yes)
            F.Copia.PerformClick()
        End Using
        F.Close()
        ' b.htm has no regenerated copy in Appoggio, so it stays as it is.
        Assert.Equal("rientrato", File.ReadAllText(Path.Combine(A, "a.asp")))
        Assert.Equal({"<div>", "<p>x</p>", "</div>"}, File.ReadAllLines(Path.Combine(A, "b.htm")))
        ' Copia only copies from Appoggio into the site: neither b.htm nor c.txt ends up in
        ' Appoggio.
        Assert.False(File.Exists(Path.Combine(A, "Appoggio", "b.htm")))
        Assert.False(File.Exists(Path.Combine(A, "Appoggio", "c.txt")))
    End Sub

    <Fact>
    Public Sub Opzioni_InDefaultIniRiletteAllaRiapertura_RipristinaLeAzzera()
        Dim F = Apri(NuovaCartella())
        ' The header text and the four boxes are set here, and Close writes them to Default.ini.
        F.Text1.Text = "'* Intestazione"
        F.TogliCommenti.CheckState = CheckState.Checked
        F.Check1.CheckState = CheckState.Checked
        F.Check2.CheckState = CheckState.Checked
        F.Check3.CheckState = CheckState.Checked
        F.Close()
        Dim Ini = Path.Combine(Programma, "Default.ini")
        ' Lines one, two, four and five hold OK or KO for the boxes and line three holds the text;
        ' the read-back below shows that line five belongs to Check3.
        Assert.Equal({"OK", "OK", "'* Intestazione", "OK", "OK"}, File.ReadAllLines(Ini))
        Dim G = Apri(NuovaCartella())
        Assert.Equal({True, True, True, True}, {G.TogliCommenti.Checked, G.Check1.Checked, G.Check2.Checked, G.Check3.Checked})
        Assert.Equal("'* Intestazione", G.Text1.Text.Trim())
        G.SSTab1.SelectedIndex = 1
        ' Command2, on the second tab, clears all four boxes and the header text.
        G.Command2.PerformClick()
        Assert.Equal({False, False, False, False}, {G.TogliCommenti.Checked, G.Check1.Checked, G.Check2.Checked, G.Check3.Checked})
        G.Close()
        ' The cleared state is saved as four KO lines around an empty third line.
        Assert.Equal({"KO", "KO", "", "KO", "KO"}, File.ReadAllLines(Ini))
        ' The boxes ticked while the file is read back do not rewrite it.
        File.WriteAllLines(Ini, {"OK", "OK", "'* Intestazione", "OK", "KO"})
        G = Apri(NuovaCartella())
        ' Load ticks three boxes from the file, yet the file still ends with KO and the fourth box
        ' stays unticked.
        Assert.Equal({"OK", "OK", "'* Intestazione", "OK", "KO"}, File.ReadAllLines(Ini))
        Assert.Equal({True, True, True, False}, {G.TogliCommenti.Checked, G.Check1.Checked, G.Check2.Checked, G.Check3.Checked})
        G.Close()
        ' A file cut short within the header text opens with the text it holds.
        File.WriteAllLines(Ini, {"KO", "OK", "'* Intestazione"})
        G = Apri(NuovaCartella())
        Assert.Equal("'* Intestazione", G.Text1.Text.Trim())
        G.Close()
        ' Removed so that later openings start without saved options.
        File.Delete(Ini)
    End Sub

    <Fact>
    Public Sub Aiuto_PannelloEPaginaVb6accessInExplorer()
        Dim F = Apri(NuovaCartella())
        Assert.False(F.Frame1.Visible)
        ' The first click shows Frame1, moves it to the front of the Controls order (child index
        ' 0) and renames the menu item.
        F.mnuHelp_Click(F.MnuHelp, EventArgs.Empty)
        Assert.Equal("Togli Help", F.MnuHelp.Text)
        Assert.True(F.Frame1.Visible)
        Assert.Equal(0, F.Controls.GetChildIndex(F.Frame1))
        F.mnuHelp_Click(F.MnuHelp, EventArgs.Empty)
        Assert.Equal("Help", F.MnuHelp.Text)
        Assert.False(F.Frame1.Visible)
        ' Once hidden, Frame1 goes back behind SSTab1, with a higher child index.
        Assert.True(F.Controls.GetChildIndex(F.Frame1) > F.Controls.GetChildIndex(F.SSTab1))
        ' The page is deleted first, so finding it afterwards shows that MnuHelpHtml wrote it
        ' before opening it.
        File.Delete(Path.Combine(Programma, "vb6access.htm"))
        F.MnuHelpHtml_Click(F.MnuHelpHtml, EventArgs.Empty)
        F.Close()
        Assert.Contains("<title>vb6access</title>", File.ReadAllText(Path.Combine(Programma, "vb6access.htm")))
        Assert.True(Visto(Programma & ".vb6access.htm"))
    End Sub
End Class
