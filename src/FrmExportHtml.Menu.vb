' The form loads a chosen Access database, records its tables and fields in a structure database,
' and writes them out as an HTML documentation page. mnuLoad_Click runs first: it shows the splash
' progress loop and asks for the .mdb file. It remembers that file's folder in PercorsoData.ini,
' splits the path into folder and file name, then calls Populate_TreeView, which fills
' Struttura.mdb and hands off to PopolaListComnbo to fill List1 and Combo1. mnuEsporta and the
' other menu handlers then walk the table names in Combo1. All of them share class- or
' module-level state such as strDBLocation, NomeMDb, PercorsoAziendale, DataAziendale, Stringa and
' the counter I.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System.IO
Partial Friend Class FrmExportHtml
    Inherits System.Windows.Forms.Form
#Region "Codice eseguito in modalitÓ positiva (running)"
    '19/12/2003 SCrivo
    ' Esportazione documentazione database
    '*********************************************************************************************
    '*                                                                                           *
    '* FrmExportHTML.frm                                                                         *
    '*                                                                                           *
    '*                                                                                           *
    '*                                                                                           *
    '*            Scrive in html il database aziendale    (during runtime MODE)                                                               *
    '*                                                                                           *
    '*                                                                                           *
    '*                                                                                           *
    '*                                                                                           *
    '*********************************************************************************************
    '********************************************************************************************
    Private Sub mnuEsporta()
        'Esporta I DATI sulla tabella thati n tabella
        Dim Ar(2) As Object
        Dim A As Integer
        Dim i1 As Long
        With CommonDialog1Save
            ' Dir with the Directory attribute returns an empty string when the Documenti folder
            ' is missing, so it is created before the save dialog is pointed at it.
            If Dir(My.Application.Info.DirectoryPath & "\Documenti", FileAttribute.Directory) = "" Then
                MkDir(My.Application.Info.DirectoryPath & "\Documenti") 'creo la directory
            End If
            ' The wait cursor is put back both on the cancel path and after the browser is
            ' launched at the end.
            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            .InitialDirectory = My.Application.Info.DirectoryPath & "\Documenti"
            Stringa = Mid(MyPercorsoDatabase, Len(NomeMDb) + 2, Len(MyPercorsoDatabase))
            ' The name is lowercased before ".mdb" is removed, so the extension is stripped
            ' whatever its case.
            Stringa = Replace(LCase(Stringa), ".mdb", "")
            .FileName = "Doc" & Stringa & ".Html"
            .Filter = "*.Html|"
            ' A cancelled dialog writes nothing.
            If .ShowDialog() <> DialogResult.OK Then
                Cursor.Current = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If
            ' From here on, strDBLocation holds the HTML path used by FileOpen and by the Shell
            ' call.
            strDBLocation = .FileName
        End With
        ' Output mode creates the file or truncates an existing one, so each export replaces the
        ' previous page.
        FileOpen(1, strDBLocation, OpenMode.Output)
        ' Only slots 1 and 2 are used as row colours; A selects between them.
        Ar(1) = "#F4E8FF"
        Ar(2) = "#FFFFCC"
        A = 1
        PrintLine(1, "<html>")
        PrintLine(1, "<head>")
        PrintLine(1, "<meta http-equiv=""Content-Language"" content=""it"">")
        PrintLine(1, "<meta http-equiv=""Content-Type"" content=""text/html; charset=windows-1252"">")
        PrintLine(1, "<title>DataBase   :   " & PathDataAziendale & Space(100) & "</title>")
        PrintLine(1, "</head>")
        PrintLine(1, "<body bgcolor=#f7f4f4 lang=""it"">")
        PrintLine(1, "<hr>")
        PrintLine(1, "     <p align=""center"">")
        PrintLine(1, "     <b><font size=""4"">" & NomeMDb & "</font></b></p>")
        PrintLine(1, "<hr>")
        PrintLine(1, "     <div align=""center"">")
        For I = 0 To Combo1.Items.Count - 1
            ' Each table name is put into Combo1.Text before its rows are read, and the rows
            ' written below come from DataGridView1 as it stands after this assignment.
            Combo1.Text = Combo1.Items(I).ToString
            '****************************************+++ intestazione tabella  ************************************************************************************************'
            PrintLine(1, "<!-- ######## INTESTAZIONE TABELLA   #############-->")
            PrintLine(1, "<table border=""0"" width=""45%"">")
            PrintLine(1, " <tr>")
            PrintLine(1, "     <td bgcolor=""#00FFFF"" align=""center""><font face=""Arial Black"">TABELLA " & Combo1.Items(I).ToString & "</font></td>")
            PrintLine(1, " </tr>")
            PrintLine(1, "</table>")
            PrintLine(1, "<!-- ######## INTESTAZIONE COLONNE   #############-->")
            PrintLine(1, "<table border=""0"" width=""45%"">")
            'intestazione colonne
            PrintLine(1, " <tr>")
            PrintLine(1, "     <td bgcolor=""#3366FF"" width=""269"">")
            PrintLine(1, "     <font face=""Arial Black"" color=""#FFFF00"" align=""Center"">NOME CAMPO</font></td>")
            PrintLine(1, "     <td bgcolor=""#3366FF"" align=""center"" width=""126"">")
            PrintLine(1, "     <font face=""Arial Black"" color=""#FFFF00"">LUNGO</font></td>")
            PrintLine(1, "     <td bgcolor=""#3366FF"" align=""Center"">")
            PrintLine(1, "     <font face=""Arial Black"" color=""#FFFF00"">SIZE</font></td>")
            PrintLine(1, " </tr>")
            'RIGHE CAMPI
            For i1 = 0 To DataGridView1.Rows.Count - 1
                PrintLine(1, " <tr>")
                ' With Option Strict Off, the cell value (an Object) is assigned to the string
                ' Stringa by late conversion.
                Stringa = DataGridView1.Rows(i1).Cells(0).Value
                PrintLine(1, "     <td bgcolor=""" & Ar(A) & """" & " width=" & Chr(34) & "269" & Chr(34) & ">" & Stringa & "</td>")
                Stringa = DataGridView1.Rows(i1).Cells(1).Value
                Stringa = DataGridView1.Rows(i1).Cells(1).Value
                PrintLine(1, "     <td bgcolor=""" & Ar(A) & """" & " align=" & Chr(34) & "Center" & Chr(34) & ">" & Trim(Stringa) & "</td>")
                Stringa = DataGridView1.Rows(i1).Cells(2).Value
                PrintLine(1, "     <td bgcolor=""" & Ar(A) & """" & " width=" & Chr(34) & "269" & Chr(34) & " align=" & Chr(34) & "Center" & Chr(34) & ">" & Stringa & "</td>")
                PrintLine(1, " </tr>")
                ' A cycles 1, 2, 1, 2, so rows 1, 3 and 5 get #F4E8FF and rows 2 and 4 get
                ' #FFFFCC; A is not reset per table, so the striping carries on across tables.
                A = A + 1
                If A = 3 Then A = 1
            Next i1
            ' Each table gets its own closing tag, while the centred div opened above wraps all
            ' the tables.
            PrintLine(1, "     </table>")
        Next I 'Ciclo tutta la collection nella tabella      
        PrintLine(1, "</div>")
        PrintLine(1, "<br><hr>")
        PrintLine(1, "<p><br> Elaborazione database Aziendale<br>Applicazione by Mario Rossi <br> Email: mario.rossi@mail.example</p>")
        PrintLine(1, " <br>   script MnuEsporta_Click() frmExportHTML")
        '*********************************************************************************************************************************************************************'
        PrintLine(1, "  </body>")
        PrintLine(1, "</html>")
        ' The file is closed before explorer.exe is started, so the page is fully written when it
        ' is opened.
        FileClose(1)
        Shell("explorer.exe """ & strDBLocation & """", AppWinStyle.MaximizedFocus)
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
    '*********************************************************************************************
    Private Sub mnuExit_Click()
        ' There is no Handles clause, so this closes the form only when called from other code.
        Close()
    End Sub
    Public Sub MnuIdenta_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuIdenta.Click
        ' The form stays hidden while SnapOK is shown modally and reappears once that dialog
        ' returns.
        Me.Hide()
        SnapOK.ShowDialog()
        Me.Visible = True
    End Sub
    Public Sub mnuLoad_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuLoad.Click
        '*************************************** barra di avanzamento *******************************************************
        'la barra corre dopo tot secondi la interrompe
        Dim ProgProgressBar As Integer
        ' Any error in the method jumps to ErrOpen, including those from the dialog, the ini file
        ' and Populate_TreeView.
        On Error GoTo ErrOpen 'Intercetta Errori di Caricamento
        ' The loop below counts up to 1000 and calls DoEvents on each step; if SStop becomes True
        ' meanwhile (say at step 400), the loop ends early and SStop is reset so the next load
        ' runs the full count.
        Arresta = True
        SStop = False
        Splash.Show()
        Splash.ProgressBar1.Value = 0
        Splash.ProgressBar1.Max = 1000
        Splash.Refresh()
        Do While ProgProgressBar < Splash.ProgressBar1.Max
            ProgProgressBar = ProgProgressBar + 1
            Splash.ProgressBar1.Value = ProgProgressBar
            Application.DoEvents()
            If SStop = True Then
                SStop = False
                Exit Do
            End If
        Loop
        Arresta = False
        '*********************************************************************************************************************
        'Qui carichiamo i dati

        With CommonDialog1Open
            ' The ini file's first line is taken as the last used folder; if the file or that
            ' folder is missing, the dialog starts in the executable's folder.
            If Dir(My.Application.Info.DirectoryPath & "\PercorsoData.ini", FileAttribute.Directory) <> "" Then
                FileOpen(15, My.Application.Info.DirectoryPath & "\PercorsoData.ini", OpenMode.Input)
                Stringa = LineInput(15)
                FileClose(15)
                If Dir(Stringa, FileAttribute.Directory) <> "" Then 'Se Esiste il Percorso di Default
                    .InitialDirectory = Stringa
                Else 'Se il Percorso di Default non esiste carica quello dell'Exe
                    .InitialDirectory = My.Application.Info.DirectoryPath
                End If
            Else   'Se non Esiste il File Ini carica la Directory dell'Exe
                .InitialDirectory = My.Application.Info.DirectoryPath
            End If
            .Title = "Apri il Database *.Mdb da elaborare"
            .Filter = "File MDB Access|*.MDB"
            ' The dialog result is not checked; cancelling is seen only through an empty FileName
            ' in the test below.
            .ShowDialog()
            strDBLocation = .FileName
            Tag = strDBLocation
        End With
        NomeMDb = strDBLocation
        If Len(strDBLocation) > 0 Then
            FileOpen(15, My.Application.Info.DirectoryPath & "\PercorsoData.ini", OpenMode.Output)
            ' The file name is cut off the path: for "C:\Dati\Ditta.mdb" (17 characters), Dir
            ' returns "Ditta.mdb" (9), so 17 - 9 - 1 = 7 characters, "C:\Dati", are saved as the
            ' next starting folder.
            PrintLine(15, Mid(strDBLocation, 1, Len(strDBLocation) - Len(Dir(strDBLocation, FileAttribute.Directory)) - 1))
            FileClose(15)
        Else
            ' With no file chosen, End terminates the whole application after the message.
            MsgBox("Nessun Database selezionato.... bye bye...", MsgBoxStyle.Information, "OK")
            End
        End If

        'Qui carichiamo i dati
        '*********************************************************************************************************************

        For I = Len(NomeMDb) To 1 Step -1
            ' The scan runs from the right to the last "\" or "/", so "C:\Dati\Ditta.mdb" gives
            ' PathDataAziendale "C:\Dati" and DataAziendale "Ditta.mdb"; Populate_TreeView needs
            ' these values, so they must be set before it is called.
            If Chr(Asc(Mid(NomeMDb, I, 1))) = "\" Or Mid(NomeMDb, I, 1) = "/" Then
                PathDataAziendale = Mid(NomeMDb, 1, I - 1)
                'Imposto il PATHDATA aziendale in un Variabile
                PercorsoAziendale = PathDataAziendale
                DataAziendale = Mid(NomeMDb, I + 1, Len(NomeMDb))

                ServerMapPath = DataAziendale
                Tag = (DataAziendale)
                Exit For
            End If
        Next I
        '
        '***********************************************************************************************************************************************************************
        'Creo l'Elenco delle Tabella e dei Campi
        'ELENCO DELLE TABELLE
        '***********************************************################*************************************************************************
        'Carica la ListBox dell'elenco delle tabelle
        Populate_TreeView()


        '***********************************************################*************************************************************************
        ProgProgressBar = 1
        'DATI AZIENDALE
        Splash = Nothing
        ' The label shows the database folder found by the scan above.
        Label2.Text = PathDataAziendale
        Exit Sub ' Se tutto filia liscio in quale istruzione eseguita prima della ErrOpen
ErrOpen:

        ' Error 32755 with an empty database name ends the program with a message; with a name
        ' set, the handler falls through to End Sub.
        If VB.Err.Number = 32755 Then
            If Len(Trim(NomeMDb)) = 0 Then

                MsgBox("Non hai selezionato alcun file" & vbCrLf & "La procedura termina. Bye!", MsgBoxStyle.Information)
                End

            End If
        Else 'Qualsiasi altro errore riproponi la VB.Err e poi uccidi il programma
            'ATTENTO DEVE CANCELLARE SOLO IL FILE INI PRIMA.
            VB.Err.Raise(VB.Err.Number, VB.Err.Source, VB.Err.Description, VB.Err.HelpFile, VB.Err.HelpContext)   'riproponiamo l'errore
            If Dir(My.Application.Info.DirectoryPath & "\PercorsoData.ini", FileAttribute.Directory) <> "" Then
                FileClose(15)
                Kill(My.Application.Info.DirectoryPath & "\PercorsoData.ini")

                Resume Next
            End If
            Exit Sub


        End If
    End Sub
    ''' <summary>
    ''' Reads the chosen database's user tables and their fields, in definition order, into Tabelle
    ''' and Campi of DataBase\Struttura.mdb, writes the layout file "table>field>type" beside the
    ''' database when there is none, then fills List1 and Combo1.
    ''' </summary>
    Public Sub Populate_TreeView()
        Dim Tabella As ADOX.Table
        Dim Colonna As ADOX.Column
        Dim RsTabelle, RsCampi As ADODB.Recordset
        Dim NomeLayout As String
        Dim ScriviLayout As Boolean

        ' The connection takes its path from strDBLocation, so this method must run while
        ' strDBLocation still holds the .mdb path rather than an export path.
        MyPercorsoDatabase = strDBLocation
        dbConnect = New ADODB.Connection
        dbConnect.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & MyPercorsoDatabase
        dbConnect.Open()
        ' The ADOX catalog bound to this connection is what supplies the tables and columns
        ' enumerated below.
        catDB.ActiveConnection = dbConnect ' Collega il Catalog al database scelto

        DBStruttura = New ADODB.Connection
        DBStruttura.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & My.Application.Info.DirectoryPath & "\DataBase\Struttura.mdb"
        DBStruttura.Open()
        ' Both structure tables are emptied, so each load rebuilds Struttura.mdb from scratch for
        ' the chosen database.
        DBStruttura.Execute("DELETE FROM Campi")
        DBStruttura.Execute("DELETE FROM Tabelle")
        RsTabelle = New ADODB.Recordset
        RsTabelle.Open("Tabelle", DBStruttura, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        RsCampi = New ADODB.Recordset
        RsCampi.Open("Campi", DBStruttura, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

        ' The last four characters (".mdb") are dropped, so "C:\Dati" plus "Ditta.mdb" gives the
        ' layout file "C:\Dati\Ditta.Txt".
        NomeLayout = PercorsoAziendale & "\" & Mid(DataAziendale, 1, Len(DataAziendale) - 4) & ".Txt"
        ' The layout file is written only when it does not exist yet; an existing one is left
        ' untouched.
        ScriviLayout = Dir(NomeLayout) = ""
        If ScriviLayout Then FileOpen(36, NomeLayout, OpenMode.Output)
        FileOpen(55, My.Application.Info.DirectoryPath & "\Verifiche.Log", OpenMode.Output)
        For Each Tabella In catDB.Tables
            ' Only catalog entries of type "TABLE" are recorded, so system tables, views and other
            ' types are skipped.
            If Tabella.Type = "TABLE" Then
                RsTabelle.AddNew()
                RsTabelle.Fields("NomeTabella").Value = Tabella.Name
                ' The Tabelle row is saved first so its id can be read and stored as IdTabella on
                ' each Campi row below.
                RsTabelle.Update()
                For Each Colonna In Tabella.Columns
                    RsCampi.AddNew()
                    RsCampi.Fields("IdTabella").Value = RsTabelle.Fields("id").Value
                    RsCampi.Fields("Campo").Value = Colonna.Name
                    RsCampi.Fields("Tipo").Value = TipoCampo(Colonna.Type)
                    RsCampi.Fields("Lungo").Value = Colonna.DefinedSize
                    RsCampi.Fields("Ricerca").Value = False
                    ' Each flag is computed by a separate call that receives the database path and
                    ' the table and column names; Index is True whenever VerificaIndex returns a
                    ' non-empty string.
                    RsCampi.Fields("Contatore").Value = VerificaCampoAutoIncrement(Tabella.Name, MyPercorsoDatabase, Colonna.Name)
                    RsCampi.Fields("PrimaryKey").Value = VerificaCampoPrimaryKey(Tabella.Name, MyPercorsoDatabase, Colonna.Name)
                    RsCampi.Fields("Index").Value = VerificaIndex(MyPercorsoDatabase, Tabella.Name, Colonna.Name) <> ""
                    RsCampi.Fields("Visualizza").Value = True
                    RsCampi.Update()
                    ' Each line has the form table>field>type, using the same TipoCampo text that
                    ' is stored in Campi.
                    If ScriviLayout Then PrintLine(36, Tabella.Name & ">" & Colonna.Name & ">" & TipoCampo(Colonna.Type))
                Next Colonna
            End If
        Next Tabella
        FileClose(55)
        If ScriviLayout Then FileClose(36)
        RsCampi.Close()
        RsTabelle.Close()
        ' The lists are refilled from the Tabelle rows just saved, not from the catalog directly.
        PopolaListComnbo()
    End Sub
    Public Sub PopolaListComnbo()
        Dim I As Long 'Seleziono Tutte le voci

        ' Both lists are cleared first, so loading another database does not leave old table names
        ' behind.
        List1.Items.Clear()
        Combo1.Items.Clear()
        Dim RsV As New ADODB.Recordset
        RsV = New ADODB.Recordset
        ' Sorting by NomeTabella makes Combo1, and so the export and the other loops, follow
        ' alphabetical order rather than catalog order.
        Call RsV.Open("SELECT * from Tabelle order by NomeTabella;", DBStruttura, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        Do While RsV.EOF = False
            List1.Items.Add(RsV.Fields("NomeTabella").Value)
            Combo1.Items.Add(RsV.Fields("NomeTabella").Value)
            RsV.MoveNext()
        Loop
        ' Every table starts checked in List1.
        For I = 0 To List1.Items.Count - 1
            List1.SetItemChecked(I, True)
        Next I


    End Sub
    Public Sub MnuMyLogin_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuMyLogin.Click
        ' Each table name is added to both MyLogin combos without clearing them first.
        For I = 0 To Combo1.Items.Count - 1
            MyLogin.Combo1.Items.Add(VB6.GetItemString(Combo1, I))
            MyLogin.Combo5.Items.Add(VB6.GetItemString(Combo1, I))
        Next I
        MyLogin.ShowDialog()
        ' The dialog is modal, so the form reference is released only after the user closes it.
        MyLogin = Nothing
    End Sub
    Public Sub mnuScriviUnici_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuScriviUnici.Click
        ' The message appears once ScriveUnici returns, with no check of what it did.
        ScriveUnici()
        MsgBox("Scrittura eseguita con successo", MsgBoxStyle.Information, "OK!!")
    End Sub
    ''' <summary>
    ''' Without Option Strict, the Shell.Application object is late bound; if the browse dialog is
    ''' cancelled, the function value is never assigned and stays Nothing.
    ''' </summary>
    Public Function fnShellBrowseForFolderVB() As String
        Dim oShell, oFolder 'Object
        oShell = CreateObject("Shell.Application")
        oFolder = oShell.BrowseForFolder(0, "Scegli una directory", 0, 0)
        If Not (oFolder Is Nothing) Then
            ' ParseName on the parent folder, using the chosen folder's title, gives an item whose
            ' Path is the full path of the chosen folder.
            fnShellBrowseForFolderVB = oFolder.ParentFolder.ParseName(oFolder.Title).Path
        End If
        oFolder = Nothing
        oShell = Nothing
    End Function
    Public Sub mnuTabInAsp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTabInAsp.Click
        Dim I As Integer
        ' Each table name is put into Combo1.Text before Brogliaccio runs, so Brogliaccio is
        ' called once per table in Combo1's order.
        For I = 0 To Combo1.Items.Count - 1
            Combo1.Text = VB6.GetItemString(Combo1, I)
            Brogliaccio()
        Next I
        ' The message shows the file name pattern and the database folder where the per-table
        ' files are expected.
        MsgBox("Creazione ok ! " & vbCrLf & "Lo troverai nella directory " & vbCrLf & PercorsoAziendale & "\Tabella_XXXXXXXXXXX.txt", MsgBoxStyle.Information, "OK")
    End Sub
#End Region
End Class
