' Generates ASP pages for the tables checked in List1 and writes a plain-text description of every
' table's fields, with a shell folder picker and a field-type lookup in support. Combo1 is the
' shared selector: setting its text raises TextChanged, which reruns CommandOrdinaCampi_Click
' before the code reads DataGridView1 or calls the page generators. Command20 needs FileName set,
' or picked here, before ScriveUnici and the per-table generators run. TrovaValori reads List2 and
' DataGridView1 and leaves its results in MTipo and MLungo.
Option Strict Off
Option Explicit On

Imports ADODB
Imports System.IO
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports VB = Microsoft.VisualBasic
Imports VB_Style = Microsoft.VisualBasic.FileIO

Partial Friend Class FrmExportHtml
    Inherits System.Windows.Forms.Form

    Public WithEvents Label7 As Label
    Public WithEvents List4 As ListBox

    Const BFFM_SETSTATUSTEXT As Decimal = 1124
    Const BFFM_SETSELECTION As Decimal = 1126

    ''' <summary>
    ''' Returns the folder picked in the shell browse dialog, or an empty string when the dialog is
    ''' cancelled, because pathID is then zero.
    ''' </summary>
    Public Function BrowseForFolder(ByRef hWndOwner As Integer, ByRef sPrompt As String) As String
        Dim nullpos As Short
        Dim retVal As Integer
        Dim pathID As Integer
        Dim selectedPath As String = ""
        Dim BI As BrowseInfo

        BI.hWndOwner = hWndOwner
        BI.lpszTitle = lstrcat(sPrompt, "")
        ' The flags are combined by addition, which equals a bitwise Or only while each flag is a
        ' distinct bit.
        BI.ulFlags = BIF_BROWSEINCLUDEFILES + BIF_RETURNONLYFSDIRS + BIF_DONTGOBELOWDOMAIN
        pathID = SHBrowseForFolder(BI)

        If pathID Then
            ' The API writes into this buffer, so it must already hold MAX_PATH characters.
            selectedPath = New String(Chr(0), MAX_PATH)
            retVal = SHGetPathFromIDList(pathID, selectedPath)
            ' The item ID list from SHBrowseForFolder is freed only after SHGetPathFromIDList has
            ' copied the path out of it.
            CoTaskMemFree(pathID)
            ' The path ends at the first null; "C:\Out" followed by nulls gives nullpos 7 and Left
            ' 6. If the conversion fails, the buffer stays all nulls, so nullpos is 1 and the
            ' result is empty.
            nullpos = InStr(selectedPath, Chr(0))
            If nullpos Then
                selectedPath = VB.Left(selectedPath, nullpos - 1)
            End If
        End If
        BrowseForFolder = selectedPath
    End Function


    ''' <summary>
    ''' Returns True and fills MTipo and MLungo from the first grid row whose first cell equals
    ''' NomeList. The first List2 entry with that name decides: if it is unchecked, the result is
    ''' False. A name missing from List2 still goes on to the grid lookup.
    ''' </summary>
    Private Function TrovaValori(ByVal NomeList As String) As Boolean
        Dim I As Integer
        ' Cleared first, so a False result never leaves the values of an earlier call.
        MTipo = ""
        MLungo = ""
        TrovaValori = False
        For I = 0 To List2.Items.Count - 1
            If GetItemString(List2, I) = NomeList And List2.GetItemChecked(I) = False Then
                Exit Function
            End If
            If GetItemString(List2, I) = NomeList And List2.GetItemChecked(I) = True Then
                Exit For
            End If
        Next

        For I = 0 To DataGridView1.Rows.Count - 1
            If DataGridView1.Rows(I).Cells(0).Value = NomeList Then
                MTipo = DataGridView1.Rows(I).Cells(1).Value
                MLungo = DataGridView1.Rows(I).Cells(2).Value
                TrovaValori = True
                Exit Function
            End If
        Next
    End Function


    ''' <summary>
    ''' Both this handler and the next one run on typing and on picking. The tooltip shows the combo
    ''' file for the table; "Clienti" gives PercorsoAziendale &amp; "\Combo_Clienti.txt".
    ''' </summary>
    Private Sub Combo1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo1.TextChanged
        CommandOrdinaCampi_Click()
        ToolTip1.SetToolTip(ScriviCombo, PercorsoAziendale & "\Combo_" & Combo1.Text & ".txt")
    End Sub

    Private Sub Combo1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo1.SelectedIndexChanged
        CommandOrdinaCampi_Click()
        ToolTip1.SetToolTip(ScriviCombo, PercorsoAziendale & "\Combo_" & Combo1.Text & ".txt")
    End Sub

    ''' <summary>
    ''' Writes one block per table in Combo1, listing each grid row as fixed-width columns, then
    ''' opens the file in Notepad.
    ''' </summary>
    Private Sub DocumentaDatabaseInFormatoTesto()

        ' Failing steps are skipped silently, so the Err checks below are the only guards before
        ' writing.
        On Error Resume Next
        If Dir(My.Application.Info.DirectoryPath & "\Documenti", FileAttribute.Directory) = "" Then
            MkDir(My.Application.Info.DirectoryPath & "\Documenti")
        End If
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        With CommonDialog1Save
            .InitialDirectory = My.Application.Info.DirectoryPath & "\Documenti"
            ' Drops the first Len(NomeMDb)+1 characters of the database path. With NomeMDb
            ' "C:\Dati" and path "C:\Dati\Ditta.mdb", this leaves "Ditta.mdb", then "ditta", and
            ' the default name becomes "Docditta.txt".
            Stringa = Mid(MyPercorsoDatabase, Len(NomeMDb) + 2, Len(MyPercorsoDatabase))
            Stringa = Replace(LCase(Stringa), ".mdb", "")
            .FileName = "Doc" & Stringa & ".txt"

            .Filter = "Text Files|*.Txt"
            ' A cancelled dialog writes nothing.
            If .ShowDialog() <> DialogResult.OK Then
                System.Windows.Forms.Cursor.Current = Cursors.Default
                Exit Sub
            End If
            strDBLocation = .FileName
        End With

        If Err.Number Then
            System.Windows.Forms.Cursor.Current = Cursors.Default
            Exit Sub
        End If
        Dim k As Integer
        ' File number 1 stays open until FileClose(1), so no other code may use that number
        ' meanwhile. A file that cannot be opened is neither written nor shown.
        FileOpen(1, strDBLocation, OpenMode.Output)
        If Err.Number Then Exit Sub
        k = 1
        PrintLine(1, "DataBase   :   " & PathDataAziendale & Space(100))
        PrintLine(1, NomeMDb)
        For I = 0 To Combo1.Items.Count - 1
            ' Setting the text raises TextChanged, so the grid rows read next are whatever
            ' CommandOrdinaCampi_Click leaves for this table.
            Combo1.Text = Combo1.Items.Item(I).ToString()
            PrintLine(1, "")

            PrintLine(1, "' ********************************************************************")
            PrintLine(1, "'  TABELLA " & Combo1.Items.Item(I).ToString())
            PrintLine(1, "'  <script Command1_Click() frmExportHTML")
            PrintLine(1, "' ********************************************************************")
            For k = 0 To DataGridView1.Rows.Count - 1
                ' Name and type are padded and cut to 30 and 20 characters. The third column is
                ' padded by 15 but cut at 20, so "10" takes 17 characters.
                PrintLine(1, "'    " & Mid(DataGridView1.Rows(k).Cells(0).Value & Space(30), 1, 30) & "|" & Mid(DataGridView1.Rows(k).Cells(1).Value & Space(20), 1, 20) & "|" & Mid(DataGridView1.Rows(k).Cells(2).Value & Space(15), 1, 20))
            Next
        Next

        PrintLine(1, "")
        PrintLine(1, "")

        PrintLine(1, "Elaborazione database Aziendale " & PathDataAziendale & vbCrLf & "Applicazione by Mario Rossi " & vbCrLf & "Email: mario.rossi@mail.example")
        ' The file is closed before Notepad opens it, so the viewer sees all the written lines.
        FileClose(1)

        ' The path is quoted so that folders with spaces reach Notepad as one argument.
        Shell("Notepad.exe """ & strDBLocation & """", AppWinStyle.MaximizedFocus)
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub
    Private Sub Command20_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command20.Click
        Dim NumeroCampi As Integer
        Dim Errore As String = ""
        ' The folder is asked for only once; later clicks reuse FileName. If the browse is
        ' cancelled, FileName stays empty and nothing is generated.
        If FileName = "" Then
            FileName = Me.BrowseForFolder(Me.Handle.ToInt32, "Scegli directory destinazione")
        End If


        If Len(FileName) > 0 Then
            ' During ScriveUnici, the bar's range covers the List1 entries plus Unici.
            ProgressBar2.Maximum = List1.Items.Count + Unici
            ProgressBar2.Value = 0
            ScriveUnici()
            ProgressBar2.Value = 0
            ProgressBar2.Maximum = List1.Items.Count + 50

            ' From here on a failure in one generator does not stop the remaining pages or tables;
            ' the error is kept and shown instead of the success message.
            On Error GoTo ErroreScrittura
            ' Each checked table advances the bar six steps around its five generators.
            For NumeroCampi = 0 To List1.Items.Count - 1
                If List1.GetItemChecked(NumeroCampi) Then
                    ' The lists are emptied so that each table's generators start without entries
                    ' left from the previous table.
                    Me.List2.Items.Clear()
                    Me.List3.Items.Clear()
                    ' The generators work on the table named in Combo1, and setting it also
                    ' triggers the field reordering.
                    Combo1.Text = GetItemString(List1, NumeroCampi)
                    ProgressBar2.Value = ProgressBar2.Value + 1
                    Me.ScriveAsp()
                    ProgressBar2.Value = ProgressBar2.Value + 1
                    Me.Scrive_HLP_ASP()
                    ProgressBar2.Value = ProgressBar2.Value + 1
                    Me.Scrive_LST_ASP()
                    ProgressBar2.Value = ProgressBar2.Value + 1
                    ProgressBar2.Value = ProgressBar2.Value + 1
                    Me.Scrive_MOD_ASP()
                    ProgressBar2.Value = ProgressBar2.Value + 1
                    Me.Scrive_RIC_ASP()
                End If
            Next NumeroCampi
            ProgressBar2.Value = 0

            If Errore <> "" Then
                MsgBox(Errore, MsgBoxStyle.Critical, "KO")
            Else
                MsgBox("Scrittura eseguita con successo", MsgBoxStyle.Information, "OK!")
            End If
        End If
        Exit Sub
ErroreScrittura:
        ' Each error overwrites Errore, so only the last failure is reported.
        Errore = Err.Number & " / " & Err.Description
        ' Execution continues after the failing statement, so the remaining generators and tables
        ' still run.
        Resume Next
    End Sub

    ''' <summary>
    ''' Enables the project menu, copies every table name into both MyLogin combos, shows MyLogin
    ''' modally, and then drops the reference.
    ''' </summary>
    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        MnuScriviProgetto.Enabled = True
        mnuScriviUnici.Visible = True
        For I = 0 To Combo1.Items.Count - 1
            MyLogin.Combo1.Items.Add(GetItemString(Combo1, I))
            MyLogin.Combo5.Items.Add(GetItemString(Combo1, I))
        Next
        MyLogin.Text = MyPercorsoDatabase
        MyLogin.ShowDialog()
        MyLogin = Nothing
    End Sub

    Private Sub Command20_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Command20.MouseMove

        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)

        Label2.Text = "Esporta in ASP tutte le tabelle e tutti i campi (nell'ordine in cui sono stati inseriti i campi stessi)"
        Label2.Refresh()

    End Sub

    Private Sub Command6_Click()
        ' The Boolean result is discarded, so the only effect is on MTipo and MLungo for the third
        ' List2 entry.
        TrovaValori(GetItemString(List2, 2))
    End Sub

    Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
        Text2.Text = ""
        Text3.Text = ""
    End Sub

    Private Sub Command7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command7.Click

    End Sub

End Class
