' The login settings (MyLogin), the colour picker (ColoriNew) and the pages
' "Scrivi File Complementari" writes with them.
Public Class TestLogin
    ''' <summary>Answers MyLogin: the login table, its user / password / level fields, the start
    ''' table and the texts, then OK.</summary>
    Private Shared Function Impostazioni(Login As String, Utente As String, Parola As String, Livello As String, Avvio As String) As Action(Of Form)
        ' Each combo is set by the exact item text; FindStringExact returns -1 for an empty or
        ' unknown name, and that index clears the selection, as the test without a login table
        ' relies on.
        Return Sub(F)
                   Dim L As ExportASP.MyLogin = F
                   L.Combo1.SelectedIndex = L.Combo1.FindStringExact(Login)
                   L.Combo2.SelectedIndex = L.Combo2.FindStringExact(Utente)
                   L.Combo3.SelectedIndex = L.Combo3.FindStringExact(Parola)
                   L.Combo4.SelectedIndex = L.Combo4.FindStringExact(Livello)
                   L.Combo5.SelectedIndex = L.Combo5.FindStringExact(Avvio)
                   ' The pages carry these texts: the header title, the name in the frame title,
                   ' and 90 and 180 as the frame's row and column sizes.
                   L.TextBox1.Text = "Gestione Ditta" : L.TextBox2.Text = "Mario Verdi" : L.TextBox3.Text = "90" : L.TextBox4.Text = "180"
                   L.ButtonOK.PerformClick()
               End Sub
    End Function

    ''' <summary>The main form loaded, with no output folder chosen yet, as after a start.</summary>
    Private Shared Function Avvia() As ExportASP.FrmExportHtml
        Dim Frm = Carica(NuovoDatabase())
        ' FileName is a private field and is reached by reflection; clearing it makes the next
        ' write ask for a folder, which Scrivi answers.
        GetType(ExportASP.FrmExportHtml).GetField("FileName", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(Frm, "")
        Return Frm
    End Function

    Private Shared Function Scrivi(Frm As ExportASP.FrmExportHtml) As String
        Dim Uscita = NuovaCartella()
        ' The answers in order: Yes to the generic-forms question, Uscita for the folder dialog,
        ' then OK for the success box.
        Using D As New Dialoghi(DialogResult.Yes, Cartella(Uscita), DialogResult.OK)
            Frm.mnuScriviUnici_Click(Frm.mnuScriviUnici, EventArgs.Empty)
            Assert.Equal({"Vuoi scrivere anche i form generici " & vbCrLf & "per il funzionamento della procedura?", "Scrittura eseguita con successo"}, D.Messaggi)
        End Using
        Return Uscita
    End Function

    <Fact>
    Public Sub MyLogin_LeImpostazioniArrivanoAllePagineDiLogin()
        Dim Frm = Avvia()
        ' MyLogin is answered with table Clienti, user field Nome, password field Note, level
        ' field Id and start table Ordini.
        Using New Dialoghi(Impostazioni("Clienti", "Nome", "Note", "Id", "Ordini"))
            Frm.MnuMyLogin_Click(Frm.MnuMyLogin, EventArgs.Empty)
        End Using
        Dim Uscita = Scrivi(Frm)
        Dim Verifica = File.ReadAllText(Path.Combine(Uscita, "VerificaLogin.Asp"))
        ' The start table gives the page opened after login: Ordini becomes OrdiniLst.Asp.
        Assert.Contains("sForm = ""OrdiniLst.Asp""", Verifica)
        ' The user field and the password field become the WHERE clause on the login table.
        Assert.Contains("sql = ""SELECT * FROM Clienti where Nome = '"" & sLogin & ""' and Note = '""", Verifica)
        Assert.Contains("Session(""Livello"") = rs(""Id"")", Verifica)
        Assert.Contains("Session(""Nominativo"") = rs(""Nome"")", Verifica)
        Assert.Contains("%><!--#include file=""Db.asp""--><%", Verifica)
        Assert.Contains("action=""VerificaLogin.Asp""", File.ReadAllText(Path.Combine(Uscita, "Login.html")))
        Assert.True(File.Exists(Path.Combine(Uscita, "LoginNo.html")))
        Dim Frame = File.ReadAllText(Path.Combine(Uscita, "Index.html"))
        Assert.Contains("<TITLE>Programma Mario Verdi</TITLE>", Frame)
        Assert.Contains("ROWS=""90,*""", Frame)
        Assert.Contains("COLS=""180,*""", Frame)
        ' With a login table set, the frame opens login.html first.
        Assert.Contains("SRC=""login.html""", Frame)
        Assert.Contains("Gestione Ditta", File.ReadAllText(Path.Combine(Uscita, "Intesta.Html")))
    End Sub

    <Fact>
    Public Sub FileComplementari_SenzaTabellaDiLogin_AprePaginaDellaTabellaDiAvvio()
        Dim Frm = Avvia()
        ' Only the start table is given; the empty names clear the other four combos.
        Using New Dialoghi(Impostazioni("", "", "", "", "Clienti"))
            Frm.MnuMyLogin_Click(Frm.MnuMyLogin, EventArgs.Empty)
        End Using
        Dim Uscita = Scrivi(Frm)
        ' Neither of the two login pages is written.
        Assert.False(File.Exists(Path.Combine(Uscita, "VerificaLogin.Asp")) Or File.Exists(Path.Combine(Uscita, "LoginNo.html")))
        ' Without a login table the frame opens the start table's list page directly.
        Assert.Contains("SRC=""ClientiLst.Asp""", File.ReadAllText(Path.Combine(Uscita, "Index.html")))
        Assert.Contains("Ditta.MDB", File.ReadAllText(Path.Combine(Uscita, "Global.Asa")))
        Assert.Contains("ClientiLst.Asp", File.ReadAllText(Path.Combine(Uscita, "IndiceTabella.Html")))
        ' the login page Global.Asa's writer leaves when no login table is set
        Dim Login = File.ReadAllText(Path.Combine(Uscita, "Login.html"))
        Assert.Contains(Space(10) & "'<!--   <script ScriviGlobalAsa() frmExportHTML>  -->", Login)
        Assert.Contains("cn.Open Session(""StringaConnessione"") ", Login)
        Assert.Contains("session(""PercorsoDatabase"") =  Server.MapPath(""Ditta.MDB"") ", Login)
        Assert.Contains("= nome_ut and pass = rs(", Login)
        ' KO.asp opens with the language directive and holds a link back to the previous page.
        Dim KO = File.ReadAllLines(Path.Combine(Uscita, "KO.asp"))
        Assert.Equal("<%@language=""VBscript"" %>", KO(0))
        Assert.Contains("<%", KO)
        Assert.Contains("response.Write(""<center><a href=""""javascript:history.back()"""">TORNA INDIETRO</a></center>"")", KO)
        Assert.True(File.Exists(Path.Combine(Uscita, "Ok.asp")))
    End Sub
    ''' <summary>Opens MyLogin from the menu and there the colour picker (Button1); Colori answers
    ''' the picker; then MyLogin's TextBox6 .. TextBox9 are read and Bottone closes MyLogin.</summary>
    Private Shared Function Colore(Frm As ExportASP.FrmExportHtml, Colori As Action(Of ExportASP.ColoriNew), Bottone As String, ParamArray Risposte() As Object) As TextBox()
        ' Filled inside the posted callback and returned once the Using block has ended.
        Dim Caselle As TextBox() = Nothing
        ' BeginInvoke posts the work to MyLogin's message loop, so it runs after MyLogin is shown,
        ' and Button1 opens the picker while MyLogin stays open.
        Dim Login As Action(Of Form) = Sub(F) F.BeginInvoke(Sub()
                                                                 Dim L As ExportASP.MyLogin = F
                                                                 L.Button1.PerformClick()
                                                                 ' The boxes are taken after the picker has returned,
                                                                 ' so they hold what it passed back.
                                                                 Caselle = {L.TextBox6, L.TextBox7, L.TextBox8, L.TextBox9}
                                                                 ' Bottone is found by control name: ButtonOK keeps
                                                                 ' the settings, ButtonAnnulla is used by the cancel
                                                                 ' test.
                                                                 CType(F.Controls(Bottone), Button).PerformClick()
                                                             End Sub)
        Dim Picker As Action(Of Form) = Sub(F)
                                            ' The picker is moved to the corner and activated, so
                                            ' the pointer position the callback sets falls on the
                                            ' intended swatch.
                                            F.Location = New Drawing.Point(0, 0)
                                            F.Activate()
                                            Colori(F)
                                        End Sub
        ' The answers are used in order: Login for MyLogin, Picker for ColoriNew, then Risposte
        ' for the message boxes that follow.
        Using New Dialoghi(New Object() {Login, Picker}.Concat(Risposte).ToArray())
            Frm.MnuMyLogin_Click(Frm.MnuMyLogin, EventArgs.Empty)
        End Using
        Return Caselle
    End Function

    <Fact>
    Public Sub ColoriNew_ConfermaDelCampione_ArrivaAMyLoginEAlleRigheAlternate()
        Dim Frm = Avvia()
        Dim Tinta As Drawing.Color
        ' Label3 shows the code of the timer's sample, then of one swatch of each group of handlers,
        ' answered No.
        Dim Campioni = {"_Colori_1", "_Colori_7", "_Colori_26", "_Colori_45", "_Colori_64", "_Colori_100", "_Colori_120", "_Colori_121", "_Colori_140", "_Colori_159", "_Colori_178", "_Colori_197", "_Colori_216", "_Colori_235", "_Grigio_0", "_Grigio_16"}
        Dim Codici As New List(Of String), Attesi As New List(Of String)
        ' The pointer rests on the swatch, so the timer samples it, then the swatch is clicked.
        Dim Caselle = Colore(Frm, Sub(C)
                                      ' The colour of _Colori_239 is the one expected at the end.
                                      Tinta = C._Colori_239.BackColor
                                      ' Ten pixels inside the swatch, converted to screen
                                      ' coordinates.
                                      Cursor.Position = C._Colori_239.PointToScreen(New Drawing.Point(10, 10))
                                      ' The 700 ms wait lets the picker's own timer sample the
                                      ' pointer before Label3 and Label9 are read.
                                      Dim Attesa As New Timer With {.Interval = 700, .Enabled = True}
                                      AddHandler Attesa.Tick, Sub()
                                                                  Attesa.Stop()
                                                                  Codici.Add(C.Label3.Text)
                                                                  Codici.Add(C.Label9.Text)
                                                                  ' Label3 holds #RRGGBB in two-digit upper-case hex:
                                                                  ' R=255, G=128, B=0 gives #FF8000.
                                                                  Attesi.Add(String.Format("#{0:X2}{1:X2}{2:X2}", Tinta.R, Tinta.G, Tinta.B))
                                                                  ' Label9 adds the decimal values to the same code:
                                                                  ' RGB(255, 128, 0) - Hex #FF8000.
                                                                  Attesi.Add(String.Format("RGB({0}, {1}, {2}) - Hex #{0:X2}{1:X2}{2:X2}", Tinta.R, Tinta.G, Tinta.B))
                                                                  For Each Nome In Campioni
                                                                      Dim B = CType(C.Controls.Find(Nome, True)(0), Button)
                                                                      ' Each click raises a question that is answered No,
                                                                      ' so the picker stays open and Label3 shows the
                                                                      ' swatch just clicked.
                                                                      B.PerformClick()
                                                                      Codici.Add(C.Label3.Text)
                                                                      Attesi.Add(String.Format("#{0:X2}{1:X2}{2:X2}", B.BackColor.R, B.BackColor.G, B.BackColor.B))
                                                                  Next
                                                                  ' This last click is answered Yes, which confirms
                                                                  ' _Colori_239 and closes the picker.
                                                                  C._Colori_239.PerformClick()
                                                              End Sub
                                  End Sub, "ButtonOK", Enumerable.Repeat(Of Object)(DialogResult.No, Campioni.Length).Concat(New Object() {DialogResult.Yes}).ToArray())
        Dim Html = String.Format("#{0:X2}{1:X2}{2:X2}", Tinta.R, Tinta.G, Tinta.B)
        Assert.Equal(Attesi, Codici)
        Assert.Equal(Html, Caselle(0).Text)
        Assert.Equal(Tinta.ToArgb(), Caselle(0).BackColor.ToArgb())
        ' TextBox6 gets the hex code as text and the colour as background, and TextBox7 to
        ' TextBox9 get R, G and B in decimal.
        Assert.Equal({CStr(Tinta.R), CStr(Tinta.G), CStr(Tinta.B)}, Caselle.Skip(1).Select(Function(T) T.Text).ToArray())
        Assert.Equal(Html, ExportASP.ColoreAlternativo)

        Dim Uscita = NuovaCartella()
        ' With FileName set to Uscita, Scrive_LST_ASP writes there without asking for a folder.
        GetType(ExportASP.FrmExportHtml).GetField("FileName", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(Frm, Uscita)
        Scegli(Frm, "Clienti")
        Frm.Scrive_LST_ASP()
        ' The list page's alternate rows take the confirmed colour; its file name is written in
        ' capitals.
        Assert.Contains("<tr bgcolor=""" & Html & """>", File.ReadAllText(Path.Combine(Uscita, "CLIENTILst.Asp")))
    End Sub

    <Fact>
    Public Sub ColoriNew_ScriveComandiEAnnullaNonPassaColori()
        Dim Frm = Avvia()
        ' MyColor starts non-empty, so the cancel can be seen to clear it.
        ExportASP.MyColor = "#FFFFFF"
        Try
            Dim Caselle = Colore(Frm, Sub(C)
                                          C.Button1.PerformClick()
                                          C.ButtonAnnulla.PerformClick()
                                      End Sub, "ButtonAnnulla")
            ' After the cancel TextBox7 is still empty.
            Assert.Equal("", Caselle(1).Text)
            Assert.Equal("", ExportASP.MyColor)
            Dim Comandi = File.ReadAllText(Path.Combine(Programma, "Comandi.txt"))
            Assert.Contains("Handles _Grigio_24.Click", Comandi)
            ' Splitting on End Sub gives one piece more than there are matches, so 26 pieces mean
            ' 25 handlers.
            Assert.Equal(25, Comandi.Split({"End Sub"}, StringSplitOptions.None).Length - 1)
        Finally
            Assert.True(Visto(Programma & ".Comandi.txt"))
        End Try
    End Sub
End Class
