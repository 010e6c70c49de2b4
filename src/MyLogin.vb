Option Strict Off
Option Explicit On
''' <summary>
''' Chooses the login table and its user, password and level fields, the start table, the title,
''' the programmer, the frame sizes and the alternate row colour. The caller fills Combo1 and
''' Combo5 with the table names before showing it; OK stores the choices in ModNetServer, Annulla
''' stores nothing.
''' </summary>
Partial Friend Class MyLogin
    Inherits System.Windows.Forms.Form

    ' Shows what is already stored, so OK without changes keeps it.
    Private Sub MyLogin_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Combo1.SelectedIndex = Combo1.FindStringExact(NomeTabellaLogin)
        Combo2.SelectedIndex = Combo2.FindStringExact(CampoNomeUser)
        Combo3.SelectedIndex = Combo3.FindStringExact(CampoNomePassword)
        Combo4.SelectedIndex = Combo4.FindStringExact(LivelloNomePassword)
        Combo5.SelectedIndex = Combo5.FindStringExact(Sform_Avvio)
        TextBox1.Text = TitoloApplicazione
        TextBox2.Text = NomeProgrammatore
        TextBox3.Text = AltezzaFrameTitolo
        TextBox4.Text = LarghezzaFrameLaterale
        If Len(ColoreAlternativo) > 0 Then
            TextBox6.Text = ColoreAlternativo
            TextBox6.BackColor = System.Drawing.ColorTranslator.FromHtml(ColoreAlternativo)
        End If
    End Sub

    ' The fields of the login table, in the order the structure lists them, fill the user,
    ' password and level choices. The SQL is fixed: the table is matched here, not in the query.
    Private Sub Combo1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo1.SelectedIndexChanged
        Dim Rs As New ADODB.Recordset
        Combo2.Items.Clear()
        Combo3.Items.Clear()
        Combo4.Items.Clear()
        Rs.Open("SELECT Tabelle.NomeTabella, Campi.Campo FROM Tabelle INNER JOIN Campi ON Tabelle.id = Campi.IdTabella ORDER BY Campi.ID;", DBStruttura, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        While Not Rs.EOF
            If Rs.Fields("NomeTabella").Value = Combo1.Text Then
                Combo2.Items.Add(Rs.Fields("Campo").Value)
                Combo3.Items.Add(Rs.Fields("Campo").Value)
                Combo4.Items.Add(Rs.Fields("Campo").Value)
            End If
            Rs.MoveNext()
        End While
        Rs.Close()
    End Sub

    ' ColoriNew writes TextBox6 to TextBox9 when a colour is confirmed; a new picker each time.
    Private Sub Button1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click
        ColoriNew.ShowDialog()
        ColoriNew = Nothing
    End Sub

    Private Sub ButtonOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ButtonOK.Click
        NomeTabellaLogin = Combo1.Text
        CampoNomeUser = Combo2.Text
        CampoNomePassword = Combo3.Text
        LivelloNomePassword = Combo4.Text
        Sform_Avvio = Combo5.Text
        TitoloApplicazione = TextBox1.Text
        NomeProgrammatore = TextBox2.Text
        AltezzaFrameTitolo = TextBox3.Text
        LarghezzaFrameLaterale = TextBox4.Text
        ' The pages take it as an HTML colour, "#RRGGBB", built from the colour TextBox6 shows.
        If Len(TextBox6.Text) > 0 Then
            ColoreAlternativo = "#" & Microsoft.VisualBasic.Right("00000" & Hex(TextBox6.BackColor.ToArgb() And &HFFFFFF), 6)
        Else
            ColoreAlternativo = ""
        End If
        Me.Close()
    End Sub

    Private Sub ButtonAnnulla_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ButtonAnnulla.Click
        Me.Close()
    End Sub
End Class
