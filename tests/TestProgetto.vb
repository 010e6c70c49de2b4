' The whole project, the exported table list, the drafts per table and the help
' page; then the branches the page writers rest on (search fields, counter and key fields).
Imports Mono.Data.Sqlite

''' <summary>
''' Implements IDisposable because xUnit creates an instance for each test and disposes it
''' afterwards, which hides every window Avvia opened.
''' </summary>
Public Class TestProgetto
    Implements IDisposable
    Private ReadOnly Finestre As New List(Of Form)
    ''' <summary>
    ''' The first line of PercorsoProgetto.ini holds the project folder; the tests delete or write
    ''' the file to control whether ScriviTutto asks for a folder.
    ''' </summary>
    Private Shared ReadOnly Ini As String = Path.Combine(Programma, "PercorsoProgetto.ini")

    ''' <summary>A new main window, as the program starts, loaded on Db; hidden after the test, so
    ''' that TestProcesso finds its own program's window by the title.</summary>
    Private Function Avvia(Db As String) As ExportASP.FrmExportHtml
        ' A new instance rather than a shared one, so each test goes through its own Load.
        Dim Frm As New ExportASP.FrmExportHtml
        Finestre.Add(Frm)
        ' Db is the answer to the dialog that Show raises during Load.
        Using New Dialoghi(Db)
            Frm.Show()
        End Using
        Return Frm
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Finestre.ForEach(Sub(F) F.Hide())
    End Sub

    ''' <summary>A written page, its name in any case (the writers name some in capitals).</summary>
    Private Shared Function Pagina(Cartella As String, Nome As String) As String
        ' Single fails when no file matches or when more than one does, so a page written twice
        ' under different case is caught.
        Return File.ReadAllText(Directory.GetFiles(Cartella).Single(Function(F) Path.GetFileName(F).Equals(Nome, StringComparison.OrdinalIgnoreCase)))
    End Function

    Private Shared Sub ControllaProgetto(Cartella As String)
        Dim Menu = Pagina(Cartella, "Menu.Asp")
        For Each T In {"Clienti", "Ordini"}
            For Each Tipo In {"Lst", "Mod", "Ins", "Ric"}
                ' Each of the two tables gets a list, edit, insert and search link in Menu.Asp.
                Assert.Contains("href=""" & T & Tipo & ".Asp""", Menu)
            Next
            Assert.Contains("help della procedura " & T, Pagina(Cartella, T & "Hlp.Asp"))
            ' The insert page opens the help page by its upper-case name.
            Assert.Contains("window.open('" & T.ToUpper() & "HLP.Asp'", Pagina(Cartella, T & "Ins.Asp"))
        Next
        For Each Tipo In {"Lst", "Mod", "Ins", "Ric"}
            ' Fields stay with their table: quoted Nome appears only in Clienti pages and quoted
            ' Numero only in Ordini pages.
            Assert.Contains("""Nome""", Pagina(Cartella, "Clienti" & Tipo & ".Asp"))
            Assert.DoesNotContain("""Numero""", Pagina(Cartella, "Clienti" & Tipo & ".Asp"))
            Assert.Contains("Numero", Pagina(Cartella, "Ordini" & Tipo & ".Asp"))
            Assert.DoesNotContain("""Nome""", Pagina(Cartella, "Ordini" & Tipo & ".Asp"))
        Next
        ' The project also copies an image folder and the database.
        Assert.True(File.Exists(Path.Combine(Cartella, "Picture", "Primo.jpg")))
        Assert.True(File.Exists(Path.Combine(Cartella, "Ditta.MDB")))
    End Sub

    <Fact>
    Public Sub ScriviTutto_ChiedeLaCartellaLaTieneENoLaChiedeDiNuovo()
        Dim Frm = Avvia(NuovoDatabase())
        ' With search fields set, ScriviTutto raises no missing-search-field warning; compare the
        ' test that sets none.
        Ricerca("Nome", "Numero")
        ' Without PercorsoProgetto.ini, ScriviTutto has to ask for a folder.
        File.Delete(Ini)
        Dim Prima = NuovaCartella(), Dopo = NuovaCartella()
        ' Command20 first exports to another folder; it does not save the project folder, since
        ' ScriviTutto still asks for one below.
        Using New Dialoghi(Cartella(NuovaCartella()), DialogResult.Yes)
            Frm.Command20.PerformClick()
        End Using
        Using D As New Dialoghi(Cartella(Prima))
            Frm.ScriviTutto_Click(Frm.ScriviTutto, EventArgs.Empty)
            Assert.Equal({"Tutte le funzioni e procedure sono state create con successo"}, D.Messaggi)
        End Using
        ' The chosen folder is saved as the first line of the ini.
        Assert.Equal(Prima, File.ReadAllLines(Ini)(0))
        ControllaProgetto(Prima)
        Dim Funzioni = Pagina(Prima, "MyFunction.Asp")
        Assert.Contains("EW_UnFormatDateTime = EW_UnFormatDateTime & "" "" & arDateTime(1) ", Funzioni)
        Assert.Contains(" If Right(""0"" & sIISVer, 4) <= ""05.0"" Then ", Funzioni)

        ' Button2 first offers to rewrite into the saved folder; No makes it ask for a new one,
        ' and Dopo then replaces the saved line.
        Using D As New Dialoghi(DialogResult.No, Cartella(Dopo))
            Frm.Button2.PerformClick()
            Assert.Equal({"Vuoi riscrivere progetto in " & vbCrLf & Prima, "Tutte le funzioni e procedure sono state create con successo"}, D.Messaggi)
        End Using
        Assert.Equal(Dopo, File.ReadAllLines(Ini)(0))
        ControllaProgetto(Dopo)
    End Sub

    <Fact>
    Public Sub EsportaElenco_ChiedeLaCartellaEScriveLeTabelleSpuntate()
        Dim Db = NuovoDatabase()
        ' A third table, whose name holds a slash, is added to the database.
        Using Cn As New SqliteConnection("Data Source=" & Db), Cmd As New SqliteCommand("CREATE TABLE [Entrate/Uscite] (Id COUNTER PRIMARY KEY, Importo DOUBLE)", Cn)
            Cn.Open()
            Cmd.ExecuteNonQuery()
        End Using
        Dim Frm = Avvia(Db)
        ' Unticking items 1 and 2 of the three leaves only Clienti to export.
        Frm.List1.SetItemChecked(1, False)
        Frm.List1.SetItemChecked(2, False)
        Dim Uscita = NuovaCartella()
        Using D As New Dialoghi(Cartella(Uscita), DialogResult.Yes)
            Frm.Command20.PerformClick()
            Assert.Equal("Scrittura eseguita con successo", D.Messaggi.Last())
        End Using
        For Each Nome In {"Global.Asa", "KO.asp", "Ok.asp", "Intesta.Html", "IndiceTabella.Html", "Index.html", "ClientiLst.Asp", "ClientiMod.Asp", "ClientiIns.Asp", "ClientiRic.Asp", "ClientiHlp.Asp"}
            Assert.NotEmpty(Pagina(Uscita, Nome))
        Next
        ' Unticked tables get no pages.
        Assert.DoesNotContain(Directory.GetFiles(Uscita), Function(F) Path.GetFileName(F).StartsWith("Ordini", StringComparison.OrdinalIgnoreCase))
        ' a page that cannot be written (here the Ins page, a folder in its place), or a table whose
        ' pages cannot be: the export, and the whole project, report the error, not success
        File.Delete(Path.Combine(Uscita, "ClientiIns.Asp"))
        ' A folder with the page's name makes writing that page fail.
        Directory.CreateDirectory(Path.Combine(Uscita, "ClientiIns.Asp"))
        Using D As New Dialoghi(DialogResult.Yes)
            Frm.Command20.PerformClick()
            Assert.NotEqual("Scrittura eseguita con successo", D.Messaggi.Last())
        End Using
        ' With Ordini ticked again there are two texts, and the last is still not the success
        ' text, so the failing Clienti page still decides the result.
        Frm.List1.SetItemChecked(1, True)
        Using D As New Dialoghi(DialogResult.Yes)
            Frm.Command20.PerformClick()
            Assert.Equal(2, D.Messaggi.Count)
            Assert.NotEqual("Scrittura eseguita con successo", D.Messaggi.Last())
        End Using
        File.Delete(Ini)
        Dim Progetto = NuovaCartella()
        ' The ini is gone, so a folder is asked for; Yes answers the question that comes before
        ' the folder dialog.
        Using D As New Dialoghi(DialogResult.Yes, Cartella(Progetto))
            Frm.ScriviTutto_Click(Frm.ScriviTutto, EventArgs.Empty)
            Assert.NotEqual("Tutte le funzioni e procedure sono state create con successo", D.Messaggi.Last())
        End Using
        ' Although failure is reported, Ordini's pages are still written into the project.
        Assert.Contains("href=""OrdiniLst.Asp""", Pagina(Progetto, "Menu.Asp"))
        Assert.NotEmpty(Pagina(Progetto, "OrdiniRic.Asp"))
    End Sub

    <Fact>
    Public Sub Brogliaccio_UnTestoPerTabellaConISuoiCampi()
        Dim Db = NuovoDatabase()
        Dim Frm = Avvia(Db)
        Using D As New Dialoghi()
            ' One text file per table is written next to the database, followed by one report.
            Frm.mnuTabInAsp_Click(Frm.mnuTabInAsp, EventArgs.Empty)
            Assert.StartsWith("Creazione ok !", D.Messaggi.Single())
        End Using
        Dim Clienti = File.ReadAllText(Path.Combine(Path.GetDirectoryName(Db), "Tabella_Clienti.txt"))
        Dim Ordini = File.ReadAllText(Path.Combine(Path.GetDirectoryName(Db), "Tabella_Ordini.txt"))
        ' Each text declares only its own table's fields.
        Assert.Contains("Dim Fido", Clienti)
        Assert.DoesNotContain("Dim Qta", Clienti)
        Assert.Contains("Qta = Request.Form(""Qta"")", Ordini)
        Assert.DoesNotContain("Dim Fido", Ordini)
        ' the form stands outside the script block, which opens again for the closing comment
        Dim Codice = Clienti.Substring(0, Clienti.IndexOf("<form "))
        ' The last %> before the form comes after the last <%, so the form stands in plain HTML.
        Assert.True(Codice.LastIndexOf("%>") > Codice.LastIndexOf("<%"))
        Dim Coda = Clienti.Substring(Clienti.IndexOf("</FORM>"))
        ' After </FORM> a <% opens before any %>, and the text ends with %>.
        Assert.True(Coda.IndexOf("<%") > 0 AndAlso Coda.IndexOf("<%") < Coda.IndexOf("%>"))
        Assert.EndsWith("%>", Coda.TrimEnd())
        ' a record is added only when asked, and Modifica writes into the current one
        Assert.Contains(" If Request.QueryString(""sTipoOperazione"") = ""Inserimento"" Then" & vbCrLf & Space(10) & " Rs.AddNew", Clienti)
        Assert.Contains(" ElseIf Request.QueryString(""sTipoOperazione"") = ""Modifica"" Then", Clienti)
        Assert.Contains("If Request.QueryString(""sTipoOperazione"") <> """" Then Rs.Update", Clienti)
    End Sub

    <Fact>
    Public Sub Aiuto_MostraHelpHtmlConExplorer()
        Dim Frm = Avvia(NuovoDatabase())
        Frm.ToolStripMenuItem2.PerformClick()
        Assert.True(Visto(Programma & ".Help.html"))
    End Sub

    <Fact>
    Public Sub SenzaCampiDiRicerca_AvvisaNoFermaSiScriveLoStesso()
        Dim Frm = Avvia(NuovoDatabase())
        Dim Uscita = NuovaCartella()
        ' The ini names Uscita, so no folder is asked for; the line break after the path is
        ' accepted.
        File.WriteAllText(Ini, Uscita & vbCrLf)
        ' Answering No to the warning stops before any file is written.
        Using D As New Dialoghi(DialogResult.No)
            Frm.ScriviTutto_Click(Frm.ScriviTutto, EventArgs.Empty)
            ' One text names both tables that lack search fields.
            Assert.Contains("Non contengono campi di ricerca" & vbCrLf & "Clienti", D.Messaggi.Single())
            Assert.Contains("Ordini", D.Messaggi.Single())
        End Using
        Assert.Empty(Directory.GetFileSystemEntries(Uscita))
        ' Answering Yes to the same warning lets the writing go on; the second Yes answers the
        ' next question.
        Using D As New Dialoghi(DialogResult.Yes, DialogResult.Yes)
            Frm.ScriviTutto_Click(Frm.ScriviTutto, EventArgs.Empty)
            Assert.Equal("Tutte le funzioni e procedure sono state create con successo", D.Messaggi.Last())
        End Using
        ' Clienti's search page still offers Nome, and its edit page finds the record by Id.
        Assert.Contains("<option value= ""Nome"" >", Pagina(Uscita, "ClientiRic.Asp"))
        Assert.Contains("Find ""Id = """, Pagina(Uscita, "ClientiMod.Asp"))
    End Sub

    <Fact>
    Public Sub ConESenzaContatoreOChiave_LePagineUsanoLaChiave()
        Dim Db = NuovoDatabase()
        Using Cn As New SqliteConnection("Data Source=" & Db)
            Cn.Open()
            ' Voci has no key, while Articoli has a text key and a field name with a space.
            Using Cmd As New SqliteCommand("CREATE TABLE Voci (Testo TEXT(20), Valore LONG); CREATE TABLE Articoli (Codice TEXT(10) PRIMARY KEY, [Nome Articolo] TEXT(50))", Cn)
                Cmd.ExecuteNonQuery()
            End Using
        End Using
        Dim Frm = Avvia(Db)
        ' Search fields across all four tables, including the one with a space.
        Ricerca("Nome", "Cliente", "Valore", "Nato", "Nome Articolo")
        Dim Uscita = NuovaCartella()
        File.WriteAllText(Ini, Uscita & vbCrLf)
        ' with a login set, as MyLogin sets it
        Dim Utente = ExportASP.ModNetServer.CampoNomeUser, Parola = ExportASP.ModNetServer.CampoNomePassword
        ExportASP.ModNetServer.CampoNomeUser = "Nome" : ExportASP.ModNetServer.CampoNomePassword = "Note"
        Try
            Using New Dialoghi(DialogResult.Yes)
                Frm.ScriviTutto_Click(Frm.ScriviTutto, EventArgs.Empty)
            End Using
        Finally
            ExportASP.ModNetServer.CampoNomeUser = Utente : ExportASP.ModNetServer.CampoNomePassword = Parola
        End Try
        ' counter key Id, plain key Numero, no key at all in Voci, a text key Codice in Articoli
        Assert.Contains("Find ""Id = """, Pagina(Uscita, "ClientiMod.Asp"))
        Assert.Contains("Find ""Numero = """, Pagina(Uscita, "OrdiniMod.Asp"))
        Assert.Contains("sIdModifica=<%=Server.URLEncode(Rs(""Id"")", Pagina(Uscita, "ClientiLst.Asp"))
        Assert.Contains("inserisci al posto del testo ID", Pagina(Uscita, "VociLst.Asp"))
        Assert.Contains("Find ""ID = """, Pagina(Uscita, "VociMod.Asp"))
        ' A text key is wrapped in single quotes in the Find, while the numeric keys above are
        ' not.
        Assert.Contains("Find ""Codice = '"" & request.Querystring(""SidModifica"") & ""'""", Pagina(Uscita, "ArticoliMod.Asp"))
        ' the delete takes the key the links send, as a parameter, after the login check
        Dim Lst = Pagina(Uscita, "ArticoliLst.Asp")
        ' The delete uses a ? parameter that takes the key sent by the link.
        Assert.Contains("sql=""delete * from ARTICOLI where [Codice] = ?""", Lst)
        Assert.Contains("CmdDelete.Execute , Array(sIdDelete)", Lst)
        ' The login check comes before the delete SQL: InRange needs Identifica at index 0 or
        ' later and no later than delete * from.
        Assert.InRange(Lst.IndexOf("Identifica"), 0, Lst.IndexOf("delete * from"))
        Assert.Contains("If Session(""Identificato"") = ""False"" or Session(""Identificato"") = """" then", Lst)
        Assert.Contains("where [Id] = ?", Pagina(Uscita, "ClientiLst.Asp"))
        ' a field name with a space: one variable, one form field, both without the space
        Dim Ins = Pagina(Uscita, "ArticoliIns.Asp")
        ' The space is dropped: Nome Articolo becomes sNomeArticolo.
        Assert.Contains("if len(sNomeArticolo) > 0 then", Ins)
        Assert.Contains("name=""sNomeArticolo""", Ins)
        Assert.DoesNotContain("sNome Articolo", Ins)
        ' only a confirmed insert submits the form
        Assert.Contains("type=""button"" value=""Inserisci submit""", Ins)
        Assert.DoesNotContain("name=""submit""", Ins)
        ' the search runs with the value as a parameter, a date too; Like's % goes into the value
        Dim Ric = Pagina(Uscita, "ClientiRic.Asp")
        Assert.Contains("stringa = ""Select * from Clienti where [Nato] "" & Operazione & "" ?""", Ric)
        ' For the date field, Chr(35) is appended to the value at the end of the line.
        Assert.Contains("request.QueryString(""MyValore"") & Chr(35)" & vbCrLf, Ric)
        ' For Like, the % goes into the value rather than into the SQL text.
        Assert.Contains("Valore = Valore & ""%""", Ric)
        Assert.Contains("CmdRicerca.CreateParameter("""", 200, 1, Len(Valore) + 1, Valore)", Ric)
        Assert.Contains("stringa = ""Select * from Clienti where [Nome] "" & Operazione & "" ?""", Ric)
        ' Under the condition that ends with Operazione <> Like, the operator is forced to =.
        Assert.Contains("and Operazione <> ""Like"" then Operazione = ""=""", Ric)
        ' the values of the edit page are encoded
        Assert.Contains("value=""<%=Server.HTMLEncode(DatPrimaryRs.Fields.Item(j).Value & """")%>""", Pagina(Uscita, "ClientiMod.Asp"))
        Assert.DoesNotContain("<%=(DatPrimaryRs.Fields.Item(j).Value)%>", Pagina(Uscita, "ClientiMod.Asp"))
        ' The counter Id gets no variable on the insert page, but the plain key Numero does.
        Assert.DoesNotContain("Dim sId", Pagina(Uscita, "ClientiIns.Asp"))
        Assert.Contains("Dim sNumero", Pagina(Uscita, "OrdiniIns.Asp"))
        ' the search page offers the table's own search, key and index fields only
        Assert.Contains("<option value= ""Valore"" >", Pagina(Uscita, "VociRic.Asp"))
        Assert.DoesNotContain("<option value= ""Testo"" >", Pagina(Uscita, "VociRic.Asp"))
        Assert.DoesNotContain("<option value= ""Numero"" >", Pagina(Uscita, "ClientiRic.Asp"))
    End Sub
End Class
