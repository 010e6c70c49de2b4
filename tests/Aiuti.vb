' Test helpers: a database in the ADO stand-in's format, the program's main form loaded on it,
' and an answerer that plays the user at the program's modal dialogs.
Imports Mono.Data.Sqlite

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module Aiuti
    ''' <summary>A new folder holding Ditta.MDB: two tables, a counter key, a text, a memo, a
    ''' yes/no, a date, a currency, a plain key and an index, with two rows in Clienti.</summary>
    Public Function NuovoDatabase() As String
        Dim Cartella = NuovaCartella()
        Dim Nome = Path.Combine(Cartella, "Ditta.MDB")
        Using Cn As New SqliteConnection("Data Source=" & Nome)
            Cn.Open()
            Using Cmd = Cn.CreateCommand()
                Cmd.CommandText = "CREATE TABLE Clienti (Id COUNTER PRIMARY KEY, Nome TEXT(50), Note MEMO, Attivo YESNO, Nato DATETIME, Fido CURRENCY);" &
                    "CREATE INDEX ixNome ON Clienti(Nome);" &
                    "CREATE TABLE Ordini (Numero LONG PRIMARY KEY, Cliente LONG, Importo DOUBLE, Qta BYTE);" &
                    "INSERT INTO Clienti (Id, Nome, Note, Attivo, Nato, Fido) VALUES (1, 'Rossi', 'n1', -1, '2000-01-02', 10.5), (2, 'Bianchi', 'n2', 0, '1990-03-04', 20);"
                Cmd.ExecuteNonQuery()
            End Using
        End Using
        Return Nome
    End Function

    Public Function NuovaCartella() As String
        Dim Cartella = Path.Combine(Path.GetTempPath(), "exportasp-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Cartella)
        Return Cartella
    End Function

    ''' <summary>The viewer stand-ins' folder (Notepad.exe, explorer.exe, Explorer), first on PATH
    ''' as the README's start command puts it, so the program's Shell calls reach them.</summary>
    Public ReadOnly Visori As String = VisoriSuPath()

    Private Function VisoriSuPath() As String
        Dim Cartella = Path.GetFullPath(Path.Combine(ExportASP.My.Application.Info.DirectoryPath, "..", "..", "..", "..", "stubs", "Viewer", "bin", "Debug", "net48"))
        Environment.SetEnvironmentVariable("PATH", Cartella & ":" & Environment.GetEnvironmentVariable("PATH"))
        Return Cartella
    End Function

    Public ReadOnly Property Programma As String
        Get
            Return ExportASP.My.Application.Info.DirectoryPath
        End Get
    End Property

    ''' <summary>The main form as the program starts it, with the database chosen in its open
    ''' dialog: the first call shows the form (its Load runs "Carica Database"), later ones run
    ''' the menu again.</summary>
    Public Function Carica(Database As String) As ExportASP.FrmExportHtml
        Dim Frm = ExportASP.My.MyProject.Forms.FrmExportHtml
        Using New Dialoghi(Database)
            If Frm.Visible Then Frm.mnuLoad_Click(Frm.mnuLoad, EventArgs.Empty) Else Frm.Show()
        End Using
        Return Frm
    End Function

    ''' <summary>Answers the folder chooser (a FolderBrowserDialog) with Percorso.</summary>
    Public Function Cartella(Percorso As String) As Action(Of Form)
        Return Sub(F)
                   CType(F.GetType().GetField("owner", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(F), FolderBrowserDialog).SelectedPath = Percorso
                   F.Controls.OfType(Of Button)().First(Function(B) B.Text = "OK").PerformClick()
               End Sub
    End Function

    ''' <summary>Ticks Ricerca for the named fields in the structure, as Griglia saves it.</summary>
    Public Sub Ricerca(ParamArray Campi() As String)
        Using Cn As New SqliteConnection("Data Source=" & Path.Combine(Programma, "DataBase", "Struttura.mdb"))
            Cn.Open()
            For Each C In Campi
                Using Cmd As New SqliteCommand("UPDATE Campi SET Ricerca = -1 WHERE Campo = @c", Cn)
                    Cmd.Parameters.AddWithValue("@c", C)
                    Cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    ''' <summary>True when a viewer was started on a file whose path matches Parte (a pattern:
    ''' "." stands for either separator); then ends it.</summary>
    Public Function Visto(Parte As String) As Boolean
        Threading.Thread.Sleep(500)
        Dim Cerca = Process.Start(New ProcessStartInfo("pgrep", "-f " & Parte) With {.UseShellExecute = False})
        Cerca.WaitForExit()
        Process.Start(New ProcessStartInfo("pkill", "-f " & Parte) With {.UseShellExecute = False}).WaitForExit()
        Return Cerca.ExitCode = 0
    End Function

    ''' <summary>Selects a table in Combo1, as the user does.</summary>
    Public Sub Scegli(Frm As ExportASP.FrmExportHtml, Tabella As String)
        Using New Dialoghi()
            Frm.Combo1.SelectedIndex = Frm.Combo1.Items.IndexOf(Tabella)
        End Using
    End Sub
End Module

''' <summary>While alive, answers each modal dialog the program opens, in order: a DialogResult
''' for a message box (OK when none is queued), a path for a file dialog (typed into its name box
''' and confirmed), Nothing to cancel a file dialog. Every message box's text is kept.</summary>
Public Class Dialoghi
    Implements IDisposable
    Public ReadOnly Messaggi As New List(Of String)
    Private ReadOnly Risposte As New Queue(Of Object)
    Private WithEvents Orologio As New Timer With {.Interval = 150}
    Private ReadOnly Visti As New HashSet(Of Form)

    Public Sub New(ParamArray Risposte() As Object)
        For Each R In Risposte
            Me.Risposte.Enqueue(R)
        Next
        Orologio.Start()
    End Sub

    Private Sub Orologio_Tick(sender As Object, e As EventArgs) Handles Orologio.Tick
        For Each F As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form)())
            If Not F.Modal OrElse Visti.Contains(F) Then Continue For
            Dim Risposta = If(Risposte.Count > 0, Risposte.Dequeue(), Nothing)
            If F.GetType().Name = "MessageBoxForm" Then
                Messaggi.Add(CStr(F.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(F)))
                F.DialogResult = If(TypeOf Risposta Is DialogResult, Risposta, DialogResult.OK)
            ElseIf Risposta Is Nothing Then
                F.DialogResult = DialogResult.Cancel
            ElseIf TypeOf Risposta Is String Then
                Visti.Add(F)
                Dim Nome = Controlli(F).OfType(Of ComboBox)().First(Function(C) C.DropDownStyle = ComboBoxStyle.DropDown)
                Nome.Text = Risposta
                Controlli(F).OfType(Of Button)().First(Function(B) B.Text = "Open" OrElse B.Text = "Save" OrElse B.Text = "OK").PerformClick()
            Else
                CType(Risposta, Action(Of Form))(F)
                Visti.Add(F)
            End If
            Exit For
        Next
    End Sub

    Private Shared Iterator Function Controlli(C As Control) As IEnumerable(Of Control)
        For Each Figlio As Control In C.Controls
            Yield Figlio
            For Each Nipote In Controlli(Figlio)
                Yield Nipote
            Next
        Next
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Orologio.Stop()
        Orologio.Dispose()
    End Sub
End Class
