' Generates ASP pages for a chosen database table and manages the export form around that work.
' Choosing a table reads its field lines from a text description file into two lists, then loads
' the field grid from the structure database. The write command checks for a table and an output
' folder, then calls the page writers in a fixed order; they share file number 1 and advance
' ProgressBar2. Key, resize, mouse and menu handlers close the form, set the caption, raise stop
' requests and show the database path. The load handler sets the working folder and clears the
' login settings that decide whether login pages are written.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports Microsoft.VisualBasic.Compatibility
Imports VB = Microsoft.VisualBasic
Partial Friend Class FrmExportHtml
	Inherits System.Windows.Forms.Form
	
#Region "Windows Form Designer generated code "
#End Region 
	
	''' <summary>
	''' Refreshes the field lists and grid for the table in Combo1; with a blank selection it only
	''' clears the two lists.
	''' </summary>
	Private Sub CommandOrdinaCampi_Click()
		Dim ContaCampo As Integer
		Dim stmtSQL As String
		Dim rstTable As ADODB.Recordset
		
		Dim InId As Short
        Dim NomeCampo, DescCampo As Object
        Dim InPrimaryKey As Object
        Dim InTipoCampo As Object
		Dim InUpdate As Object
		Dim InRicerca As Object
		Dim InVisualizza As Object
		Dim InRaggruppa As Object
		Dim InFormato As String
		Dim InLookup As Object
		Dim InLookupRiceca As Object
		Dim InDescLookupRiceca As Object
		Dim InTrovato As Boolean
		Dim InTabella As String
		Dim InDescrizione As String
		Dim InNomeProgetto As String
		Dim NumeroTabella As Integer
        Dim y As Object
		Dim intNumCampi As Integer
		Dim intCampoInserito As Integer
		Dim NomeCampoInserito As String
		Dim StrLookupRecordSource, StrLookupDescCampo As String
		Dim sTemp, StrFrmCaption As String
        Dim i As Integer
		Dim db As ADODB.Connection
		Dim Dbapp As ADODB.Connection
		Dim dbaccess As ADODB.Connection
        Dim m_Update As ADODB.Recordset
		Dim m_Table As ADODB.Recordset
		Dim rst_Table As ADODB.Recordset
		Dim m_rstTabella As ADODB.Recordset
		Dim m_rstCampi As ADODB.Recordset
		Dim i_Prova As Integer
		Dim Colore As System.Drawing.Color
		
		If Len(Trim(Combo1.Text)) = 0 Then
			List2.Items.Clear()
			List3.Items.Clear()
			Exit Sub
		End If
		
		' AndAlso short-circuits, so the file name is built only when both values are set. Mid
		' drops the last four characters of the data file name, so "Ditta.mdb" becomes "Ditta.Txt"
		' in the company folder. Sincronizza.Txt in the program folder is the fallback.
		If DataAziendale <> "" AndAlso PercorsoAziendale <> "" AndAlso Dir(PercorsoAziendale & "\" & Mid(DataAziendale, 1, Len(DataAziendale) - 4) & ".Txt") <> "" Then
			FileClose(35)
			FileOpen(35, PercorsoAziendale & "\" & Mid(DataAziendale, 1, Len(DataAziendale) - 4) & ".Txt", OpenMode.Input)
		ElseIf Dir(My.Application.Info.DirectoryPath & "\Sincronizza.Txt") <> "" Then 
			FileOpen(35, My.Application.Info.DirectoryPath & "\Sincronizza.Txt", OpenMode.Input)
		Else
			MsgBox("File di ricognizione inesistente", MsgBoxStyle.Critical, "Non esiste file di Lettura Campi")
            Exit Sub
		End If
		
		ListView1.Items.Clear()
		List2.Items.Clear()
		List3.Items.Clear()
		
        y = 1
        ListView1.View = View.List
        ' Resume Next stays active for the rest of the procedure, so errors in parsing, the query
        ' and the grid fill are all skipped.
        On Error Resume Next
		DataGridView1.Rows.Clear()
		While Not EOF(35)
			
			sTemp = LineInput(35)
				
			' On a line without ">" the Mid below fails and is skipped, so the name is cleared first
			' and the previous line's name is not reused.
			NomeCampo = ""
			' Each line is split on ">" as table>field>format; for example "Clienti>Nome>Text"
			' gives the table name "Clienti".
			ContaCampo = InStr(1, sTemp, ">")
			NomeCampo = Mid(sTemp, 1, ContaCampo - 1)
			
			' Lines whose first part begins with "VERSIONE" in any case are skipped, and only
			' lines for the chosen table are used.
			If Not UCase(Mid(NomeCampo, 1, 8)) = "VERSIONE" And NomeCampo = Combo1.Text Then
				
				' With "Clienti>Nome>Text", the second segment "Nome" goes into both lists and the
				' remainder "Text" is the format.
				sTemp = Mid(sTemp, ContaCampo + 1, Len(sTemp))
				ContaCampo = InStr(1, sTemp, ">")
				DescCampo = Mid(sTemp, 1, ContaCampo - 1)
				sTemp = Mid(sTemp, ContaCampo + 1, Len(sTemp))
				List2.Items.Add(DescCampo)
				List3.Items.Add(DescCampo)
				InFormato = sTemp
                InDescrizione = DescCampo
			End If
			
		End While
		FileClose(35)
		
		'Carico la Griglia
		m_Update = New ADODB.Recordset
		rst_Table = New ADODB.Recordset
	
        ' The table name is put in a double-quoted literal, and any embedded double quote is
        ' doubled so the literal stays closed. Ordering by Campi.id keeps the grid rows in the
        ' fields' stored order.
        stmtSQL = "SELECT Tabelle.NomeTabella, Campi.Campo, Campi.Tipo, Campi.lungo, Campi.PrimaryKey, Campi.Ricerca, Campi.visualizza FROM Tabelle INNER JOIN Campi ON Tabelle.id = Campi.IdTabella WHERE (((Tabelle.NomeTabella)=" & Chr(34) & Replace(Combo1.Text, Chr(34), Chr(34) & Chr(34)) & Chr(34) & ")) ORDER BY Tabelle.NomeTabella, Campi.id;"

        rst_Table.Open(stmtSQL, ModNetServer.DBStruttura, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        DataGridView1.Rows.Clear()
        With DataGridView1.ColumnHeadersDefaultCellStyle
            .BackColor = Color.Navy
            .ForeColor = Color.White
            .Font = New Font("Ariel", 12, FontStyle.Bold)
        End With

        Colore = Color.PaleGoldenrod
        While Not rst_Table.EOF
            i = DataGridView1.Rows.Add()

            ' The colour flips before it is assigned, so the first row is White, the second
            ' PaleGoldenrod, and so on.
            If Colore = Color.PaleGoldenrod Then
                Colore = Color.White
            Else
                Colore = Color.PaleGoldenrod
            End If

            DataGridView1.Rows(i).DefaultCellStyle.BackColor = Colore

            ' Grid columns 0 to 4 hold the field name, type, length, search flag and display flag.
            DataGridView1.Rows(i).Cells(0).Value = rst_Table.Fields("campo").Value
            DataGridView1.Rows(i).Cells(1).Value = rst_Table.Fields("Tipo").Value
            DataGridView1.Rows(i).Cells(2).Value = rst_Table.Fields("Lungo").Value
            DataGridView1.Rows(i).Cells(3).Value = rst_Table.Fields("Ricerca").Value
            DataGridView1.Rows(i).Cells(4).Value = rst_Table.Fields("Visualizza").Value
            DataGridView1.Rows(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            rst_Table.MoveNext()

        End While
        rst_Table.Close()
		
		' Every field in List2 starts out checked.
		For i = 0 To List2.Items.Count - 1
			List2.SetItemChecked(i, True)
		Next 
		
	End Sub
	
	''' <summary>
	''' Checks for a table and a destination folder, then runs the page writers. Once the flag
	''' CommandScriveAsp is set, later clicks skip all of these checks and prompts.
	''' </summary>
	Private Sub CommandScriveAsp_Click()
		
		If Not CommandScriveAsp Then
			If Len(Trim(Combo1.Text)) = 0 Then
				MsgBox("Selezionare dal Combo una tabella", MsgBoxStyle.Critical, "Tabella NON presente")
				Combo1.Focus()
				Exit Sub
			End If
			' When neither a file name nor a project path is known, the chosen folder becomes
			' both.
			If (Len(FileName) = 0) And (Len(PercorsoProgetto) = 0) Then
				
				
				FileName = fnShellBrowseForFolderVB()
                PercorsoProgetto = FileName
					
				If Len(FileName) = 0 Then
					Exit Sub
				End If
					
			Else
				' ScriviTutt marks batch mode: the path confirmation here and the success message
				' at the end are both skipped.
				If Not ScriviTutt Then
					Dim A As Integer
					A = MsgBox("Confermi percorso scrittura progetto" & Chr(13) & Chr(10) & PercorsoProgetto, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Conferma percorso")
					
					If A <> MsgBoxResult.Yes Then
                        FileName = fnShellBrowseForFolderVB()
                    End If
					CommandScriveAsp = True
				End If
			End If
			' Falls back to the project path when answering No left the file name empty.
			If Len(FileName) = 0 And Len(PercorsoProgetto) > 0 Then
                FileName = PercorsoProgetto
            End If
		End If
		
		' File number 1 is closed after the writers so that number is free for the next one.
		If Len(PercorsoProgetto) > 0 Then
			ProgressBar2.Maximum = List1.Items.Count + Unici
			ProgressBar2.Value = 0
			
			ScriveUnici()
			System.Windows.Forms.Application.DoEvents()
			ProgressBar2.Value = ProgressBar2.Value + 1
			
			ScriveAsp()
			System.Windows.Forms.Application.DoEvents()
			
			FileClose(1)
			
            ProgressBar2.Value = ProgressBar2.Value + 1
						
			Scrive_HLP_ASP()
			System.Windows.Forms.Application.DoEvents()
			
			Scrive_LST_ASP()
			FileClose(1)
			ProgressBar2.Value = ProgressBar2.Value + 1
			
			ProgressBar2.Value = ProgressBar2.Value + 1
			Scrive_MOD_ASP()
			System.Windows.Forms.Application.DoEvents()
			FileClose(1)
			
			ScriviFunzioni(FileName)
			System.Windows.Forms.Application.DoEvents()
			
			ProgressBar1.Value = 0
				
			Scrive_RIC_ASP()
				
			If Not ScriviTutt Then
				MsgBox(Combo1.Text & Chr(13) & Chr(10) & "Scrittura eseguita con successo", MsgBoxStyle.Information, Combo1.Text & " OK!")
			End If
		End If
		
        ' Copies the field description file into the output folder; errors, such as a missing
        ' source file, are ignored.
        On Error Resume Next
        FileCopy(PercorsoAziendale & "\" & Mid(DataAziendale, 1, Len(DataAziendale) - 4) & ".Txt", FileName & "\" & Mid(DataAziendale, 1, Len(DataAziendale) - 4) & ".Txt")

        ProgressBar1.Value = 0
			
    End Sub
	
	''' <summary>
	''' Writes the pages that do not depend on a single table, after a confirmation that batch mode
	''' answers Yes to automatically. A folder is requested only if FileName is still empty.
	''' </summary>
	Sub ScriveUnici()
		Dim RISP As Integer
		
        On Error Resume Next
        If Not ScriviTutt Then
            RISP = MsgBox("Vuoi scrivere anche i form generici " & Chr(13) & Chr(10) & "per il funzionamento della procedura?", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Scrittura file necessari per la procedura")
        Else
            RISP = MsgBoxResult.Yes
        End If

        If RISP = MsgBoxResult.Yes Then
            If FileName = "" Then
                FileName = BrowseForFolder(Me.Handle.ToInt32, "Scegli directory destinazione")
            End If
            If Len(FileName) > 0 Then
                ' A generated Copia.bat copies the data file from the company folder to the
                ' destination, with both paths quoted so spaces survive. The batch file runs in a
                ' hidden window.
                FileOpen(99, My.Application.Info.DirectoryPath & "\Copia.bat", OpenMode.Output)
                PrintLine(99, "Copy " & Chr(34) & PercorsoAziendale & "\" & DataAziendale & Chr(34) & " " & Chr(34) & FileName & "\" & DataAziendale & Chr(34))
                FileClose(99)
                Call Shell(My.Application.Info.DirectoryPath & "\Copia.bat", AppWinStyle.Hide)
                Do While Dir(My.Application.Info.DirectoryPath & "\Copia.bat") = ""
                    'aspetta fine copia
                Loop
                ' Clears any error left by the copy steps before the writers run.
                Err.Clear()

                ScriveGlobalAsa(FileName)
                FileClose(1)

                ProgressBar2.Value = ProgressBar2.Value + 1
                ScriveKO()
                FileClose(1)
                ProgressBar2.Value = ProgressBar2.Value + 1
                ScriveOK()
                FileClose(1)
                ' Login pages are written only when the login table, user field and password field
                ' are all set; the load handler clears them.
                If Not NomeTabellaLogin = "" And Not CampoNomeUser = "" And Not CampoNomePassword = "" Then
                    ProgressBar2.Value = ProgressBar2.Value + 1
                    ScriveLogin()
                    FileClose(1)
                    ProgressBar2.Value = ProgressBar2.Value + 1
                    ScriveLoginNo()
                    FileClose(1)
                    ProgressBar2.Value = ProgressBar2.Value + 1
                    ScriveVerificaLogin()
                    FileClose(1)
                End If
                ProgressBar2.Value = ProgressBar2.Value + 1
                ScriveInTesta()
                FileClose(1)
                ProgressBar2.Value = ProgressBar2.Value + 1
                ElencoTabelle()
                FileClose(1)
                ProgressBar2.Value = ProgressBar2.Value + 1
                ScriveFrame()
                FileClose(1)

                ' The bar restarts at zero, and the calling click handler keeps adding to it from
                ' there.
                ProgressBar2.Value = 0
            End If
        End If
		
		
	End Sub
	
	
	
    ''' <summary>
    ''' Passes the key code on as a character, so Esc (27) also closes the form from a KeyDown.
    ''' </summary>
    Private Sub FrmExportHtml_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        FrmExportHtml_KeyPress(Me, New System.Windows.Forms.KeyPressEventArgs(Chr(KeyCode)))
    End Sub
	
	Private Sub FrmExportHtml_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 27 Then
			Me.Close()
            End
        End If
		' While Arresta is set, any other key raises SStop to request a stop.
		If Arresta = True Then SStop = True
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
	End Sub
	
    ''' <summary>
    ''' Runs on every resize: it hides and drops the splash form, then puts the executable's build
    ''' time and version in the caption. Len(Dir(...)) is nonzero only when ExportASP.exe exists.
    ''' </summary>
    Private Sub FrmExportHtml_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
        System.Windows.Forms.Cursor.Current = Cursors.Default
        My.Forms.Splash.Hide()
        My.Forms.Splash = Nothing
        If Len(Dir(My.Application.Info.DirectoryPath & "\ExportASP.exe")) Then
            Text = "By Nome Autore autore@mail.example  Compilato il  " & FileDateTime(My.Application.Info.DirectoryPath & "\ExportASP.exe") & " - Vers. " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Revision
        End If
		
		
    End Sub
	
	Private Sub Frame1_DblClick()
		Frame1.Visible = False
	End Sub
	
	''' <summary>
	''' Shows the current database path when the mouse moves over the frame.
	''' </summary>
	Private Sub Frame1_MouseMove(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single)
		
		Label2.Text = MyPercorsoDatabase
		Label2.Refresh()
	End Sub
	
    Private Sub Label2_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Label2.MouseMove
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)

        Label2.Text = MyPercorsoDatabase
    End Sub
	
    ''' <summary>
    ''' Copies the first selected List3 item into Text2 if it is blank, otherwise into Text3 if it
    ''' is blank. Starting with both blank, the first pick fills Text2, the second fills Text3, and
    ''' later picks change nothing.
    ''' </summary>
    Private Sub List3_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List3.SelectedIndexChanged
        Dim i As Integer
        Dim valore As String
        valore = ""
        For i = 0 To List3.Items.Count - 1
            If List3.GetSelected(i) = True Then
                valore = VB6.GetItemString(List3, i)
                Exit For
            End If
        Next

        If Trim(Text2.Text) = "" Then
            Text2.Text = valore
        ElseIf Trim(Text3.Text) = "" Then
            Text3.Text = valore
        End If
    End Sub
	
    ''' <summary>
    ''' End stops the program at once.
    ''' </summary>
    Sub mnuEsci_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEsci.Click
        End
        Close()
    End Sub


    ''' <summary>
    ''' Maps ADO column type codes to Access-style type names. Any code not listed, such as 0,
    ''' returns "Unknown".
    ''' </summary>
    Private Function GetType_Renamed(ByRef intType As Short) As String

		
		Select Case intType
			Case 2 ' integer
				GetType_Renamed = "Integer"
			Case 3 ' long
				GetType_Renamed = "Long Integer"
			Case 4 ' single
				GetType_Renamed = "Single"
			Case 5 ' double
				GetType_Renamed = "Double"
			Case 6 ' currency
				GetType_Renamed = "Currency"
			Case 7 ' date
				GetType_Renamed = "Date/Time"
			Case 11 ' Yes/No
				GetType_Renamed = "Yes/No"
			Case 17 ' Byte
				GetType_Renamed = "Byte"
			Case 72 ' Replication ID
				GetType_Renamed = "Replication ID"
			Case 202 ' Text
				GetType_Renamed = "Text"
			Case 203 ' Memo
				GetType_Renamed = "Memo"
			Case 205 ' OLE object
				GetType_Renamed = "OLE Object"
			Case Else
				GetType_Renamed = "Unknown"
		End Select
	End Function
	
	
    Private Sub FrmExportHtml_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' Relative file operations now resolve in the program folder.
        ChDir(My.Application.Info.DirectoryPath)

        ' Creates the Documenti folder on first run.
        If Dir(My.Application.Info.DirectoryPath & "\Documenti", FileAttribute.Directory) = "" Then MkDir(My.Application.Info.DirectoryPath & "\Documenti")

        Call mnuLoad_Click(mnuLoad, New System.EventArgs())
        ' The database path comes from PathDataAziendale, which is used after mnuLoad_Click has
        ' run.
        NomeMDb = PathDataAziendale
        strDBLocation = PathDataAziendale
        C = 1
        NomeTabellaLogin = ""
        CampoNomeUser = ""
        CampoNomePassword = ""
        LivelloNomePassword = ""
    End Sub
	
    ''' <summary>
    ''' Releases the ADO objects, then ends the program.
    ''' </summary>
    Private Sub FrmExportHtml_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        rstTable = Nothing
        catDB = Nothing
        dbConnect = Nothing


        End

    End Sub
	
End Class
