Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility.VB6
Partial Friend Class SnapOK
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Source path of the file being copied in Copia_Click, built from the Appoggio folder and the
	''' item name.
	''' </summary>
	Dim Sorgente As Object
	''' <summary>
	''' Late-bound value shared by handlers, used both as the MsgBox answer and as the loop counter
	''' over File1; Option Strict Off lets it compare against MsgBoxResult and index the list.
	''' </summary>
	Dim I As Object
	
	Private Sub Check1_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Check1.CheckStateChanged
		' The text box is editable only while the box is ticked.
		If Check1.CheckState = CheckState.Checked Then
			' Enabling comes before Focus because a disabled control cannot take the focus.
			Text1.Enabled = True
			Text1.Focus()
		Else
			Text1.Enabled = False
		End If
	End Sub
	
	''' <summary>
	''' Leaving this check box saves the defaults, so an edit of the option is stored even without a
	''' click elsewhere.
	''' </summary>
	Private Sub Check1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Check1.Leave
		ScriviDefault()
	End Sub
	
	''' <summary>
	''' Same saving rule as Check1: the defaults are written when the focus leaves the box.
	''' </summary>
	Private Sub Check2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Check2.Leave
		ScriviDefault()
	End Sub
	
	''' <summary>
	''' Unlike the other two boxes, this one saves on every change of state rather than on losing
	''' focus.
	''' </summary>
	Private Sub Check3_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Check3.CheckStateChanged
		ScriviDefault()
	End Sub
	
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		' When SelProgetto is set, the confirmation is skipped and the answer is taken as Yes.
		If SelProgetto = False Then
			I = MsgBox("Vuoi riordinare il Codice di tutti i form, moduli e classi presenti nel progetto" & Chr(13) & File1Leggi.Items(File1Leggi.SelectedIndex), MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Identazione")
		Else
			I = MsgBoxResult.Yes
		End If
		If I = MsgBoxResult.Yes Then
			' Order matters: mnuRiordina runs before mnusnap, and both share the current selection
			' in File1.
			mnuRiordina_Click(mnuRiordina, New System.EventArgs())
			mnusnap_Click(mnusnap, New System.EventArgs())
		End If
	End Sub
	
	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
		CreaDefault()
	End Sub
	
	''' <summary>
	''' Rewrites the Id column of Tabella in Vocabolario.mdb, in the application folder, to steps of
	''' ten in the current Id order; for example, ids 3, 7 and 8 become 10, 20 and 30.
	''' </summary>
	Private Sub Command3_Click()
		Dim Cn0asp As New ADODB.Connection
		Dim rs As New ADODB.Recordset
		Dim I As Integer
		
		Cn0asp.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & My.Application.Info.DirectoryPath & "\Vocabolario.mdb;Mode=ReadWrite|Share Deny None;Persist Security Info=False"
		Cn0asp.Open()
		
		' The static cursor with optimistic locking lets each row be updated in place while the
		' loop walks the set in the order fixed when it was opened.
		rs.Open("Select * from Tabella order by Id", Cn0asp, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
		
		I = 10
		Do While Not rs.EOF
			rs.Fields.Item("id").Value = I
			rs.Update()
			I = I + 10
			rs.MoveNext()
		Loop 
		
		rs.Close()
		Cn0asp.Close()
	End Sub
	
	Private Sub Copia_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Copia.Click
		' An empty File1 means no project has been loaded, so there is nothing to copy.
		If File1.Items.Count = 0 Then
			MsgBox("Devi prima selezionare il progetto", MsgBoxStyle.Critical, "Nessun progetto selezionato")
			Exit Sub
		End If
		I = MsgBox("Confermi l'importazione e copia " & Chr(13) & "dei nuovi Form/moduli/Classi appena rigenerati ed identati?", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Conferma la sovrapposizione sugli originali?")
		If I <> MsgBoxResult.Yes Then Exit Sub
		' Creates the working folder if missing; a new, empty one gives nothing to copy.
		If Dir(Dir1.Path & "\Appoggio", FileAttribute.Directory) = "" Then MkDir(Dir1.Path & "\Appoggio")
		Progress.Visible = True
		Progress.Value = 0
		ProgressBar1.Value = 0
		ProgressBar1.Visible = True
		' Max is one more than the item count, so the bars stop one short of full; with 5 files
		' Max is 6 and the value ends at 5 before the bars are hidden.
		Progress.Max = File1.Items.Count + 1
		ProgressBar1.Max = File1.Items.Count + 1
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		For I = 0 To File1.Items.Count - 1
			Progress.Value = Progress.Value + 1
			ProgressBar1.Value = ProgressBar1.Value + 1
			If File1.GetSelected(I) = True Then
				' Each selected item is deselected as it is handled, whether or not a regenerated
				' copy is found, so the list ends with nothing selected.
				File1.SetSelected(I, False)
				' A file is copied only when its regenerated copy is in Appoggio, and that copy
				' replaces the original.
				If Dir(Dir1.Path & "\Appoggio\" & GetItemString(File1, I)) <> "" Then
					' The destination is the original file in the project folder, next to the
					' Appoggio subfolder.
					Destinazione = Dir1.Path & "\" & GetItemString(File1, I)
					Sorgente = Dir1.Path & "\Appoggio\" & GetItemString(File1, I)
					' FileCopy writes over the existing original with the regenerated version.
					FileCopy(Sorgente, Destinazione)
				End If
			End If
		Next I
		Progress.Visible = False
		Progress.Value = 0
		ProgressBar1.Value = 0
		ProgressBar1.Visible = False
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	Private Sub File1Leggi_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles File1Leggi.SelectedIndexChanged
		Dim I As Integer
		' File1 is rebuilt with every item of File1Leggi, not only the selected one.
		File1.Items.Clear()
		For I = 0 To File1Leggi.Items.Count - 1
			File1.Items.Add(File1Leggi.Items(I))
		Next I
		' The caption is reset before mnuSeleziona_Click is called, so the handler starts from
		' this caption whatever state it was in before.
		mnuSeleziona.Text = "Seleziona tutto"
		mnuSeleziona_Click(mnuSeleziona, New System.EventArgs())
	End Sub
	
	Private Sub SnapOK_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
		' Esc (character code 27) closes the form.
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 27 Then Me.Close()
		' The character is written back, and a code of zero marks the key as handled, so a zeroed
		' key is swallowed.
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then eventArgs.Handled = True
	End Sub
	
	Private Sub SnapOK_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		Me.Close()
	End Sub
	
	Public Sub MnuHelpHtml_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuHelpHtml.Click
' Target of the jump after the help page is written, so the existence test runs again.
Inizio: 
		' The page is written only when it is missing; an existing vb6access.htm is opened as it
		' is, never rewritten.
		If Dir(My.Application.Info.DirectoryPath & "\vb6access.htm") = "" Then
			'Il file va creato.
			FileOpen(1, My.Application.Info.DirectoryPath & "\vb6access.htm", OpenMode.Output)
			PrintLine(1, "<html>")
			PrintLine(1, "<html>")
			PrintLine(1, "<head>")
			PrintLine(1, "<meta http-equiv=""Content-Type"" content=""text/html; charset=windows-1252"">")
			PrintLine(1, "<meta name=""GENERATOR"" content=""Microsoft FrontPage 4.0"">")
			PrintLine(1, "<meta name=""ProgId"" content=""FrontPage.Editor.Document"">")
			PrintLine(1, "<title>vb6access</title>")
			PrintLine(1, "</head>")
			PrintLine(1, "<body>")
			PrintLine(1, "<table border=""0"" width=""100%"">")
			PrintLine(1, "  <tr>")
			PrintLine(1, "<div align=""center"">")
			PrintLine(1, "  <center>")
			PrintLine(1, "<table border=""0"" width=""96%"">")
			PrintLine(1, "  <tr>")
			PrintLine(1, "    <td width=""42%"" bgcolor=""#FFFF00"" align=""left""><a href=""mailto:autore@posta.example"">&nbsp;autore@posta.example</a></td>")
			PrintLine(1, "    <td width=""58%"" bgcolor=""#FFFF00"" align=""left"">")
			PrintLine(1, "      <p align=""right"">Programma by Mario Bianchi - Roma 2003</td>")
			PrintLine(1, "  </tr>")
			PrintLine(1, "  <tr>")
			PrintLine(1, "    <td width=""100%"" bgcolor=""#99CCFF"" colspan=""2"" valign=""top"" align=""left"">")
			PrintLine(1, "      <p align=""center"">&nbsp;<b><font size=""4"" face=""Tahoma"">Programma : Identa")
			PrintLine(1, "      codice di Visual Basic")
			PrintLine(1, "      </font></b>")
			PrintLine(1, "      </p>")
			PrintLine(1, "      <p align=""center"">&nbsp;</p>")
			PrintLine(1, "    </td>")
			PrintLine(1, "  </tr>")
			PrintLine(1, "  <tr>")
			PrintLine(1, "    <td width=""42%"" bgcolor=""#99CCFF"" valign=""middle"" align=""left"">")
			PrintLine(1, "      <p align=""center""><font size=""4"" face=""Tahoma""><b><img border=""0"" src=""A01.jpg"" width=""333"" height=""201"">")
			PrintLine(1, "      <br>")
			PrintLine(1, "      </b>")
			PrintLine(1, "      </font><font face=""Tahoma"" size=""1""><b><br>")
			PrintLine(1, "      (Prima di eseguire IdentaVb.exe)</b></font>")
			PrintLine(1, "    </td>")
			PrintLine(1, "    <td width=""58%"" bgcolor=""#99CCFF"" valign=""middle"" align=""left"">")
			PrintLine(1, "      <p align=""center""><font size=""4"" face=""Tahoma""><b><img border=""0"" src=""A02.jpg"" width=""398"" height=""278"">")
			PrintLine(1, "      <br>")
			PrintLine(1, "      </b>")
			PrintLine(1, "      </font><font face=""Tahoma"" size=""1""><b>(Dopo aver eseguito IdentaVb.Exe)<br>")
			PrintLine(1, "      </b></font>")
			PrintLine(1, "    </td>")
			PrintLine(1, "  </tr>")
			PrintLine(1, "  <tr>")
			PrintLine(1, "    <td width=""100%"" bgcolor=""#99CCFF"" colspan=""2"" valign=""top"" align=""left"">")
			PrintLine(1, "      <font face=""Arial""><br>")
			PrintLine(1, "      Dopo aver selezionato un progetto da identare, questo programma legge il")
			PrintLine(1, "      codice dei form, Moduli e classi contenuti nel progetto stesso ed esegue")
			PrintLine(1, "      una corretta identazione, comunicando inoltre se in un form manca un")
			PrintLine(1, "      codice di chiusura (End if, Next ect) che causa un errore alla procedura")
			PrintLine(1, "      stessa.<br>")
			PrintLine(1, "      <img border=""0"" src=""A03.jpg"" align=""right"" width=""205"" height=""238""><br>")
			PrintLine(1, "      Oltre a riscrivere completamente il codice dei form, classi e moduli, è")
			PrintLine(1, "      possibile, dopo aver letto il codice contenuto dell'intero progetto, poter")
			PrintLine(1, "      visualizzare il codice con righe numerate e con i blocchi IF, DO, FOR,")
			PrintLine(1, "      SELECT ect.<br>")
			PrintLine(1, "      <br>")
			PrintLine(1, "      La procedura inoltre genera una documentazione on line in codice Html,")
			PrintLine(1, "      elencando per ogni form, le varie Sub e Function esistenti nelle prcedure")
			PrintLine(1, "      stesse.<br>")
			PrintLine(1, "      <br>")
			PrintLine(1, "      Si avvale di un pannello di opzioni dal quale la procedura attinge notizie")
			PrintLine(1, "      utili per la compilazione dei moduli stessi. I moduli vengono formati")
			PrintLine(1, "      all'interno della directory del progetto, creando un'apposita directory <b>&quot;..\Appoggio&quot;")
			PrintLine(1, "      </b>nella quale scrive tanti file Txt e Log. Dopo la completa elaborazione,")
			PrintLine(1, "      la procedura copia il file progetto dalla directory sorgente a quella")
			PrintLine(1, "      nuova dove vi sono i files rigenerati e identati. Pertanto non si")
			PrintLine(1, "      modificano assolutamente gli originali ma si crea un progetto parallelo in")
			PrintLine(1, "      una nuova directory. Questo dà modo al programmatore di verificare")
			PrintLine(1, "      l'esattezza del codice, dopo di che lo stesso, trasferirà il codice")
			PrintLine(1, "      rigenerato nella directory originale. Il programma è stato attentamente")
			PrintLine(1, "      testato e riscrive tutte le righe di codice presenti in ogni modulo,")
			PrintLine(1, "      classe, form ed ha la possibilità di poter inserire in ogni testa una")
			PrintLine(1, "      intestazione precedentemente inserita dal programmatore nel pannello")
			PrintLine(1, "      opzioni, oppure può eliminare nella trascrizione, tutte le righe di")
			PrintLine(1, "      commento e tutti i commenti superflui scritti sulle righe stesse di")
			PrintLine(1, "      codice.</font>")
			PrintLine(1, "      <p>&nbsp;</p>")
			PrintLine(1, "    </td>")
			PrintLine(1, "  </tr>")
			PrintLine(1, "  <tr>")
			PrintLine(1, "    <td width=""100%"" bgcolor=""#FFFF00"" colspan=""2"" align=""left"">&nbsp;</td>")
			PrintLine(1, "  </tr>")
			PrintLine(1, "  <tr>")
			PrintLine(1, "    <td width=""100%"" bgcolor=""#99CCFF"" colspan=""2"" align=""left"">&nbsp;</td>")
			PrintLine(1, "  </tr>")
			PrintLine(1, "</table>")
			PrintLine(1, "  </center>")
			PrintLine(1, "</div>")
			PrintLine(1, "  </tr>")
			PrintLine(1, "</table>")
			PrintLine(1, "</body>")
			PrintLine(1, "</html>")
			FileClose(1)
			' After writing, control returns to the test, which now finds the file and takes the
			' branch that opens it.
			GoTo Inizio
		Else
			' The path is quoted so that a folder with spaces reaches Explorer as one argument;
			' the call does not wait for Explorer.
			Shell("Explorer """ & My.Application.Info.DirectoryPath & "\vb6access.htm""", AppWinStyle.MaximizedFocus, False)
			Exit Sub
		End If
	End Sub
	
	Public Sub MnuLettura_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuLettura.Click
		Dim Registro As String
Inizio: 
		' Cleared on every pass, including each restart through Inizio.
		Destinazione = ""
		MsgBox("Per visualizzare l'Identazione in maniera ottimizzata" & Chr(13) & "Selezionare il carattere TERMINAL - Normale", MsgBoxStyle.Information, "Lettura Ottimizzata")
		' The loop visits only the selected items in File1.
		For I = 0 To File1.Items.Count - 1
			If File1.GetSelected(I) = True Then
				' Drops the last four characters and appends ".log", so "Form1.frm" becomes
				' "Form1.log"; this assumes a three-letter extension.
				Destinazione = Module1.GetShortFileName(Dir1.Path & "\Appoggio\" & Mid(GetItemString(File1, I), 1, Len(GetItemString(File1, I)) - 4) & ".log")
				' An existing log is opened in Notepad without waiting, and the loop goes on to
				' the next selected item.
				If Dir(Destinazione) <> "" Then
					Shell("Notepad.exe """ & Destinazione & """", AppWinStyle.MaximizedFocus, False)
				Else
					' Regeneration is attempted only when the original file still exists in the
					' project folder; when neither the log nor the original exists, the item is
					' skipped without a message.
					If Dir(Dir1.Path & "\" & GetItemString(File1, I)) <> "" Then
						' Registro keeps the expected log path in a local variable, separate from
						' the shared Destinazione, for the check after mnusnap returns.
						Registro = Destinazione
						mnusnap_Click(mnusnap, New System.EventArgs())
						' Restarts the whole scan after regenerating, which shows the message
						' again and reopens every selected log found on the way. When mnusnap
						' could not write the log (it has shown why), the reading stops here.
						If Dir(Registro) = "" Then Exit Sub
						GoTo Inizio
					End If
				End If
			End If
		Next I
	End Sub
End Class
