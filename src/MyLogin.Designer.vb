<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class MyLogin
    Inherits System.Windows.Forms.Form
#Region "Codice generato da Progettazione Windows Form "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
    End Sub
    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Combo1 As System.Windows.Forms.ComboBox
    Friend WithEvents Combo2 As System.Windows.Forms.ComboBox
    Friend WithEvents Combo3 As System.Windows.Forms.ComboBox
    Friend WithEvents Combo4 As System.Windows.Forms.ComboBox
    Friend WithEvents Combo5 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents ButtonAnnulla As System.Windows.Forms.Button
    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Combo1 = New System.Windows.Forms.ComboBox
        Me.Combo2 = New System.Windows.Forms.ComboBox
        Me.Combo3 = New System.Windows.Forms.ComboBox
        Me.Combo4 = New System.Windows.Forms.ComboBox
        Me.Combo5 = New System.Windows.Forms.ComboBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.ButtonOK = New System.Windows.Forms.Button
        Me.ButtonAnnulla = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1 .. Label9 a sinistra, Combo1 .. Combo5 e TextBox1 .. TextBox4 a destra, una riga ciascuno
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Size = New System.Drawing.Size(170, 18)
        Me.Label1.Text = "Tabella di Login:"
        Me.Combo1.Location = New System.Drawing.Point(190, 12)
        Me.Combo1.Size = New System.Drawing.Size(214, 21)
        Me.Combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo1.Name = "Combo1"
        Me.Label2.Location = New System.Drawing.Point(12, 43)
        Me.Label2.Size = New System.Drawing.Size(170, 18)
        Me.Label2.Text = "Campo Nome Utente:"
        Me.Combo2.Location = New System.Drawing.Point(190, 40)
        Me.Combo2.Size = New System.Drawing.Size(214, 21)
        Me.Combo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo2.Name = "Combo2"
        Me.Label3.Location = New System.Drawing.Point(12, 71)
        Me.Label3.Size = New System.Drawing.Size(170, 18)
        Me.Label3.Text = "Campo Password:"
        Me.Combo3.Location = New System.Drawing.Point(190, 68)
        Me.Combo3.Size = New System.Drawing.Size(214, 21)
        Me.Combo3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo3.Name = "Combo3"
        Me.Label4.Location = New System.Drawing.Point(12, 99)
        Me.Label4.Size = New System.Drawing.Size(170, 18)
        Me.Label4.Text = "Campo Livello Utente:"
        Me.Combo4.Location = New System.Drawing.Point(190, 96)
        Me.Combo4.Size = New System.Drawing.Size(214, 21)
        Me.Combo4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo4.Name = "Combo4"
        Me.Label5.Location = New System.Drawing.Point(12, 127)
        Me.Label5.Size = New System.Drawing.Size(170, 18)
        Me.Label5.Text = "Tabella di avvio (Default):"
        Me.Combo5.Location = New System.Drawing.Point(190, 124)
        Me.Combo5.Size = New System.Drawing.Size(214, 21)
        Me.Combo5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo5.Name = "Combo5"
        Me.Label6.Location = New System.Drawing.Point(12, 155)
        Me.Label6.Size = New System.Drawing.Size(170, 18)
        Me.Label6.Text = "Titolo Applicazione:"
        Me.TextBox1.Location = New System.Drawing.Point(190, 152)
        Me.TextBox1.Size = New System.Drawing.Size(214, 20)
        Me.TextBox1.Name = "TextBox1"
        Me.Label7.Location = New System.Drawing.Point(12, 183)
        Me.Label7.Size = New System.Drawing.Size(170, 18)
        Me.Label7.Text = "Programmatore:"
        Me.TextBox2.Location = New System.Drawing.Point(190, 180)
        Me.TextBox2.Size = New System.Drawing.Size(214, 20)
        Me.TextBox2.Name = "TextBox2"
        Me.Label8.Location = New System.Drawing.Point(12, 211)
        Me.Label8.Size = New System.Drawing.Size(170, 18)
        Me.Label8.Text = "Altezza Frame Titolo:"
        Me.TextBox3.Location = New System.Drawing.Point(190, 208)
        Me.TextBox3.Size = New System.Drawing.Size(60, 20)
        Me.TextBox3.Name = "TextBox3"
        Me.Label9.Location = New System.Drawing.Point(12, 239)
        Me.Label9.Size = New System.Drawing.Size(170, 18)
        Me.Label9.Text = "Larghezza Frame Laterale:"
        Me.TextBox4.Location = New System.Drawing.Point(190, 236)
        Me.TextBox4.Size = New System.Drawing.Size(60, 20)
        Me.TextBox4.Name = "TextBox4"
        '
        'Button1 apre ColoriNew, che scrive in TextBox6 (esadecimale e colore) e in TextBox7 .. TextBox9 (rosso, verde, blu)
        '
        Me.Button1.Location = New System.Drawing.Point(12, 262)
        Me.Button1.Size = New System.Drawing.Size(170, 24)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Colore righe alternate..."
        Me.TextBox6.Location = New System.Drawing.Point(190, 264)
        Me.TextBox6.Size = New System.Drawing.Size(80, 20)
        Me.TextBox6.ReadOnly = True
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox7.Location = New System.Drawing.Point(276, 264)
        Me.TextBox7.Size = New System.Drawing.Size(40, 20)
        Me.TextBox7.ReadOnly = True
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox8.Location = New System.Drawing.Point(320, 264)
        Me.TextBox8.Size = New System.Drawing.Size(40, 20)
        Me.TextBox8.ReadOnly = True
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox9.Location = New System.Drawing.Point(364, 264)
        Me.TextBox9.Size = New System.Drawing.Size(40, 20)
        Me.TextBox9.ReadOnly = True
        Me.TextBox9.Name = "TextBox9"
        Me.ButtonOK.Location = New System.Drawing.Point(224, 302)
        Me.ButtonOK.Size = New System.Drawing.Size(86, 26)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.Text = "OK"
        Me.ButtonAnnulla.Location = New System.Drawing.Point(318, 302)
        Me.ButtonAnnulla.Size = New System.Drawing.Size(86, 26)
        Me.ButtonAnnulla.Name = "ButtonAnnulla"
        Me.ButtonAnnulla.Text = "Annulla"
        '
        'MyLogin
        '
        Me.ClientSize = New System.Drawing.Size(416, 340)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.Combo1, Me.Label2, Me.Combo2, Me.Label3, Me.Combo3, Me.Label4, Me.Combo4, Me.Label5, Me.Combo5, Me.Label6, Me.TextBox1, Me.Label7, Me.TextBox2, Me.Label8, Me.TextBox3, Me.Label9, Me.TextBox4, Me.Button1, Me.TextBox6, Me.TextBox7, Me.TextBox8, Me.TextBox9, Me.ButtonOK, Me.ButtonAnnulla})
        Me.AcceptButton = Me.ButtonOK
        Me.CancelButton = Me.ButtonAnnulla
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "MyLogin"
        Me.Text = "PAGINA Login e PAGINA Default"
        Me.ResumeLayout(False)
    End Sub
#End Region
End Class
