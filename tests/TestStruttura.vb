' Campi di Ricerca, Crea <Select>, the database documented as text and as HTML, and the structure
' rules they rest on: the field checks of ModNetServer, the type labels, Griglia's save into
' DataBase\Struttura.mdb and the search-field check.
Public Class TestStruttura
    ''' <summary>
    ''' Flag and the save test open this file through the SQLite provider to read or change the
    ''' Campi table directly, bypassing the forms.
    ''' </summary>
    Private Shared ReadOnly Struttura As String = Path.Combine(Programma, "DataBase", "Struttura.mdb")

    ''' <summary>One flag column of Campi for one field of the structure.</summary>
    Private Shared Function Flag(Campo As String, Colonna As String) As Boolean
        Using Cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Struttura), Cmd = Cn.CreateCommand()
            Cn.Open()
            ' A column name cannot be a parameter, so Colonna is bracketed into the SQL text while
            ' the field name is bound as @c; a field with no row in Campi reads as Nothing, which
            ' CBool turns into False.
            Cmd.CommandText = "SELECT [" & Colonna & "] FROM Campi WHERE Campo = @c"
            Cmd.Parameters.AddWithValue("@c", Campo)
            Return CBool(Cmd.ExecuteScalar())
        End Using
    End Function

    Private Shared Function Privato(Oggetto As Object, Nome As String, ParamArray Argomenti() As Object) As Object
        ' Takes the first non-public instance member with that name: a field returns its value,
        ' and anything else is treated as a method and invoked with Argomenti, which lets the
        ' tests raise private grid handlers and read ElencoStrutture.
        Dim Membro = Oggetto.GetType().GetMember(Nome, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)(0)
        If TypeOf Membro Is Reflection.FieldInfo Then Return CType(Membro, Reflection.FieldInfo).GetValue(Oggetto)
        Return CType(Membro, Reflection.MethodInfo).Invoke(Oggetto, Argomenti)
    End Function

    <Fact>
    Public Sub CampiDiRicerca_GrigliaFiltraSalvaEChiedeAllaChiusura()
        Dim Frm = Carica(NuovoDatabase())
        Dim Righe As New List(Of Integer), Colori As New List(Of Drawing.Color), Errore As Exception = Nothing
        ' The script is posted with BeginInvoke, so it runs on the form's own thread after the
        ' form is up; any exception is kept in Errore so that F.Close still runs and the failure
        ' is rethrown on the test side.
        Dim Guida As Action(Of Form) =
            Sub(F) F.BeginInvoke(New Action(
                Sub()
                    Try
                        Dim G = CType(F, ExportASP.Griglia), Dg = G.DataGridView1
                        ' Row counts are taken three times: 11 on opening (ten fields of Clienti
                        ' and Ordini plus the new-row placeholder), 5 once the combo filters, and
                        ' 11 again after Button2.
                        Righe.Add(Dg.Rows.Count)
                        Colori.Add(Dg.Rows(0).DefaultCellStyle.BackColor) : Colori.Add(Dg.Rows(6).DefaultCellStyle.BackColor)
                        ' The missing-search check reports both tables, because no field is ticked
                        ' yet; that text becomes the first message.
                        G.ControllaLaRicercaMancanteToolStripMenuItem.PerformClick()
                        ' The current cell is set first, so the content-click handler acts on
                        ' column 7 of the counter field, row 0; that click is refused with the
                        ' second message.
                        Dg.CurrentCell = Dg.Rows(0).Cells(7)
                        Privato(G, "DataGridView1_CellContentClick", Dg, New DataGridViewCellEventArgs(7, 0))
                        Dg.Rows(1).Cells(3).Value = True
                        G.Button1.PerformClick()
                        G.ComboBox1.SelectedIndex = 1
                        Righe.Add(Dg.Rows.Count)
                        Dg.Rows(0).Cells(3).Value = True
                        G.Button2.PerformClick()
                        Righe.Add(Dg.Rows.Count)
                        Privato(G, "DataGridView1_CellClick", Dg, New DataGridViewCellEventArgs(10, 9))
                        Dg.CurrentCell = Dg.Rows(9).Cells(10) : Dg.BeginEdit(False)
                        CType(Dg.CurrentCell, DataGridViewCheckBoxCell).EditingCellFormattedValue = False
                    Catch Ex As Exception
                        Errore = Ex
                    End Try
                    F.Close()
                End Sub))
        ' The three scripted answers go, in order, to the missing-search list, the counter refusal
        ' and the close prompt.
        Using D As New Dialoghi(Guida, DialogResult.OK, DialogResult.OK, DialogResult.Yes)
            Frm.Button1.PerformClick()
            If Errore IsNot Nothing Then Throw Errore
            Assert.Equal({11, 5, 11}, Righe.ToArray())
            Assert.Equal({Drawing.Color.PaleGoldenrod, Drawing.Color.White}, Colori.ToArray())
            Assert.Equal(3, D.Messaggi.Count)
            Assert.Contains("Clienti" & vbCrLf & "Ordini", D.Messaggi(0))
            Assert.Equal("Campo CONTATORE non si puo modificare", D.Messaggi(1))
            Assert.StartsWith("Non hai ancora salvato", D.Messaggi(2))
        End Using
        Assert.False(Flag("Qta", "Visualizza"))
        Scegli(Frm, "Clienti")
        Assert.Equal({False, True}, {CBool(Frm.DataGridView1.Rows(0).Cells(3).Value), CBool(Frm.DataGridView1.Rows(1).Cells(3).Value)})
        Scegli(Frm, "Ordini")
        Assert.True(CBool(Frm.DataGridView1.Rows(0).Cells(3).Value))
    End Sub

    <Fact>
    Public Sub CreaSelect_ScriveLeOpzioniDellaTabellaELeMostra()
        Dim Db = NuovoDatabase()
        Dim Frm = Carica(Db)
        Scegli(Frm, "Clienti")
        ' Choosing index 0 and then 1 fills the value box with Id and the text box with Nome.
        Frm.List3.SelectedIndex = 0
        Frm.List3.SelectedIndex = 1
        Assert.Equal({"Id", "Nome"}, {Frm.Text2.Text, Frm.Text3.Text})
        Dim Combo = Path.Combine(Path.GetDirectoryName(Db), "Combo_Clienti.txt")
        Using D As New Dialoghi()
            Frm.ScriviCombo.PerformClick()
            Assert.True(Visto(Path.GetDirectoryName(Combo) & ".Combo_Clienti.txt"))
            Assert.StartsWith("Creazione ok !", D.Messaggi.Single())
        End Using
        Dim Righe = File.ReadAllLines(Combo)
        ' Each option takes Id as its value and Nome as its text, in the table's row order: 1
        ' Rossi, then 2 Bianchi.
        Assert.Contains("<select NAME= ""Clienti"" title=""Clienti"" required>", Righe)
        Assert.Equal({" <option value=""1"">Rossi</option>", " <option value=""2"">Bianchi</option>"}, Righe.Where(Function(R) R.Contains("<option")).ToArray())
        ' Command4 clears both boxes, as the following assert shows.
        Frm.Command4.PerformClick()
        Assert.Equal({"", ""}, {Frm.Text2.Text, Frm.Text3.Text})
    End Sub

    ''' <summary>Cancelling the save dialog of Voce writes nothing and shows nothing, not even the
    ''' suggested file Proposto.</summary>
    Private Shared Sub Annulla(Voce As ToolStripMenuItem, Proposto As String)
        ' The suggested file is deleted first, so the final Exists check reflects only this
        ' cancelled click.
        File.Delete(Path.Combine(Programma, Proposto))
        Using New Dialoghi()
            Voce.PerformClick()
        End Using
        Assert.False(Visto(Proposto))
        Assert.False(File.Exists(Path.Combine(Programma, Proposto)))
    End Sub

    <Fact>
    Public Sub DocumentaTesto_ElencaOgniTabellaConISuoiCampi()
        Dim Frm = Carica(NuovoDatabase())
        Dim Doc = Path.Combine(NuovaCartella(), "Doc.txt")
        Using New Dialoghi(Doc)
            Frm.DocumentaDatabaseInFormatoTestoToolStripMenuItem.PerformClick()
        End Using
        Assert.True(Visto(Doc))
        Dim Testo = File.ReadAllText(Doc)
        ' Splitting at the Ordini heading shows that each field is written under its own table
        ' only: Nome, with its padded type and size columns, comes before it, and Qta comes after.
        Dim Ordini = Testo.Substring(Testo.IndexOf("TABELLA Ordini"))
        Assert.Contains("'    Nome                          |Testo               |50", Testo.Substring(0, Testo.IndexOf("TABELLA Ordini")))
        Assert.Contains("'    Qta                           |Byte                |1", Ordini)
        Assert.DoesNotContain("Nome", Ordini)
        Annulla(Frm.DocumentaDatabaseInFormatoTestoToolStripMenuItem, "Docditta.txt")
    End Sub

    <Fact>
    Public Sub DocumentaHtml_PaginaDelleTabelleEDeiCampi()
        Dim Frm = Carica(NuovoDatabase())
        Dim Doc = Path.Combine(NuovaCartella(), "Doc.Html")
        Using New Dialoghi(Doc)
            Frm.DocumentaDatabaseInFormatoHTMLToolStripMenuItem.PerformClick()
        End Using
        Assert.True(Visto(Doc))
        Dim Testo = File.ReadAllText(Doc)
        ' (?s) lets the dot span lines, so the pattern checks order: Clienti with Fido, then
        ' Ordini with Numero and Qta.
        Assert.Matches("(?s)TABELLA Clienti.*>Fido</td>.*TABELLA Ordini.*>Numero</td>.*>Qta</td>", Testo)
        Assert.EndsWith("</html>", Testo.TrimEnd())
        ' each table is closed before the next one opens, and its header is a row
        Assert.All(Testo.Split({"<table"}, StringSplitOptions.None).Skip(1), Sub(T) Assert.Contains("</table>", T))
        Assert.Equal(2, Text.RegularExpressions.Regex.Matches(Testo, "<tr>\s*<td bgcolor=""#3366FF""").Count)
        Annulla(Frm.DocumentaDatabaseInFormatoHTMLToolStripMenuItem, "Docditta.Html")
    End Sub

    <Fact>
    Public Sub VerificheCampo_ContatoreChiavePrimariaEIndice()
        Dim Db = NuovoDatabase()
        ' Id is the counter and the key of Clienti, Numero the key of Ordini; VerificaIndex gives
        ' the index name for an indexed field and an empty string for Note and for Cliente.
        Assert.Equal({True, False}, {ExportASP.VerificaCampoAutoIncrement("Clienti", Db, "Id"), ExportASP.VerificaCampoAutoIncrement("Clienti", Db, "Nome")})
        Assert.Equal({True, True, False}, {ExportASP.VerificaCampoPrimaryKey("Clienti", Db, "Id"), ExportASP.VerificaCampoPrimaryKey("Ordini", Db, "Numero"), ExportASP.VerificaCampoPrimaryKey("Clienti", Db, "Nome")})
        Assert.Equal({"Nome", "", ""}, {ExportASP.VerificaIndex(Db, "Clienti", "Nome"), ExportASP.VerificaIndex(Db, "Clienti", "Note"), ExportASP.VerificaIndex(Db, "Ordini", "Cliente")})
    End Sub

    <Fact>
    Public Sub TipoCampo_EtichetteDeiTipi()
        Dim Frm = Carica(NuovoDatabase())
        Dim Tipi() As Short = {11, 17, 3, 6, 5, 7, 202, 203, 130}
        ' 130 is not among the codes handled, so it falls through to "Non Definito".
        Assert.Equal({"Boolean", "Byte", "Long", "Currency", "Double", "Date", "Testo", "Memo", "Non Definito"}, Tipi.Select(Function(T) Frm.TipoCampo(T)).ToArray())
    End Sub

    <Fact>
    Public Sub SalvaGriglia_ScriveSoloLeSpunteNellaStruttura()
        Carica(NuovoDatabase())
        Using G As New ExportASP.Griglia
            G.Show()
            G.DataGridView1.Rows(2).Cells(3).Value = True
            G.DataGridView1.Rows(6).Cells(9).Value = False
            G.DataGridView1.Rows(2).Cells(4).Value = "Altro"
            ' A tick in the new-row placeholder starts a row without Id: no field of the structure.
            G.DataGridView1.CurrentCell = G.DataGridView1.Rows(10).Cells(3) : G.DataGridView1.BeginEdit(False)
            CType(G.DataGridView1.CurrentCell, DataGridViewCheckBoxCell).EditingCellFormattedValue = True
            G.MySalva()
        End Using
        ' Only the ticks set above change (Note gains Ricerca, Numero loses Index); Id keeps
        ' PrimaryKey and Index and still has no Ricerca.
        Assert.Equal({True, False, True, True, False}, {Flag("Note", "Ricerca"), Flag("Numero", "Index"), Flag("Id", "PrimaryKey"), Flag("Id", "Index"), Flag("Id", "Ricerca")})

        ' A field gone from the structure since the grid was filled (another copy of the program
        ' loaded a database) is not saved: Salva shows no success and closing asks again.
        Using G As New ExportASP.Griglia, D As New Dialoghi(DialogResult.No)
            G.Show()
            Using Cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Struttura), Cmd = Cn.CreateCommand()
                Cn.Open()
                ' Qta, row 9 of the grid already filled, vanishes from Campi before the save.
                Cmd.CommandText = "DELETE FROM Campi WHERE Campo = 'Qta'"
                Cmd.ExecuteNonQuery()
            End Using
            G.DataGridView1.Rows(9).Cells(3).Value = True
            G.Button1.PerformClick()
            ' An empty Label1 means no success was shown; closing then asks once, and Dialoghi
            ' answers No.
            Assert.Equal("", G.Label1.Text)
            G.Close()
            Assert.StartsWith("Non hai ancora salvato", D.Messaggi.Single())
        End Using
    End Sub

    <Fact>
    Public Sub RicercaStruttura_ConESenzaCampiDiRicerca()
        Dim Frm = Carica(NuovoDatabase())
        ' No field has a search flag yet, so the check fails and ElencoStrutture lists every
        ' table, each followed by CrLf.
        Assert.False(Frm.RicercaStruttura())
        Assert.Equal("Clienti" & vbCrLf & "Ordini" & vbCrLf, Privato(Frm, "ElencoStrutture"))
        Ricerca("Nome")
        Assert.False(Frm.RicercaStruttura())
        ' After Nome becomes a search field, only Ordini is listed.
        Assert.Equal("Ordini" & vbCrLf, Privato(Frm, "ElencoStrutture"))
        Using G As New ExportASP.Griglia
            G.Show()
            Assert.False(G.RicercaStruttura())
            Ricerca("Qta")
            Assert.True(G.RicercaStruttura())
        End Using
        ' Both forms read the same structure file, so Qta's flag, set while the grid was open,
        ' also satisfies the main form.
        Assert.True(Frm.RicercaStruttura())
    End Sub
End Class
