' Generates a classic ASP page as a text file for the table named in Combo1, using the field names
' held in List3. Brogliaccio writes every line in order through file number 1. The sections are:
' variable declarations, reads from Request.Form and Request.QueryString, commented-out debug
' writes, an ADODB connection and recordset over the table, insert or update logic chosen by the
' sTipoOperazione query parameter, and an HTML form with one text input per field. Each field name
' is pasted verbatim into the generated code, and each run rewrites
' PercorsoAziendale\Tabella_<table>.txt.
Imports system.io
Imports system.IO.File
Imports ADODB
Imports ADOX
Imports DAO
Imports Microsoft.VisualBasic.compatibility
Partial Friend Class FrmExportHtml
	Inherits System.Windows.Forms.Form
	
	Private Sub Brogliaccio()
		Dim i As Integer
		' OpenMode.Output creates the file or truncates an existing one, and file number 1 stays
		' open until FileClose at the end.
		FileOpen(1, PercorsoAziendale & "\Tabella_" & Combo1.Text & ".txt", OpenMode.Output)
		PrintLine(1, Space(10) & "<%")
		PrintLine(1, Space(10) & "'<!-- ********************************************  -->")
		' Today is converted to text with the current culture, so the date format in the header
		' depends on the machine running the export.
		PrintLine(1, Space(10) & "'<!-- Scritto da Mario Rossi in data " & Today & " -->")
		PrintLine(1, Space(10) & "'<!--   <script Brogliaccio() frmExportHTML>  -->")
		PrintLine(1, Space(10) & "'<!-- ********************************************  -->")
		PrintLine(1, Space(10) & "")
		PrintLine(1, Space(10) & "'<!-- ********************************************  -->")
		PrintLine(1, Space(10) & "' Dichiarazione Variabili")
		PrintLine(1, Space(10) & "'<!-- ********************************************  -->")
		' Writes one Dim per List3 item. An empty List3 leaves this section, and every later
		' per-field section, without entries.
		For i = 0 To List3.Items.Count - 1
			PrintLine(1, Space(10) & " Dim " & VB6.GetItemString(List3, i))
		Next 
		PrintLine(1, Space(10) & "")
		PrintLine(1, Space(10) & "'<!-- ********************************************  -->")
		PrintLine(1, Space(10) & "' Request.Form(xxxxxxx) ")
		PrintLine(1, Space(10) & "'<!-- ********************************************  -->")
		For i = 0 To List3.Items.Count - 1
			' Doubled quotes emit a single quote character, so item Nome produces Nome =
			' Request.Form("Nome").
			PrintLine(1, Space(10) & VB6.GetItemString(List3, i) & " = Request.Form(""" & VB6.GetItemString(List3, i) & """)")
		Next 
		PrintLine(1, Space(10) & "")
		PrintLine(1, Space(10) & "'<!-- ********************************************  -->")
		PrintLine(1, Space(10) & "' Request.QueryString( xxxxxxx ) ")
		PrintLine(1, Space(10) & "'<!-- ********************************************  -->")
		For i = 0 To List3.Items.Count - 1
			' This read comes after the Form read in the generated page, so for each field a
			' QueryString value overwrites the Form value.
			PrintLine(1, Space(10) & VB6.GetItemString(List3, i) & " = Request.QueryString(""" & VB6.GetItemString(List3, i) & """)")
		Next 
		PrintLine(1, Space(10) & "")
		PrintLine(1, Space(10) & "'<!-- ********************************************  -->")
		PrintLine(1, Space(10) & "' response.write(  NumeroSocio =   NumeroSocio  < BR >  ) ")
		PrintLine(1, Space(10) & "'<!-- ********************************************  -->")
		For i = 0 To List3.Items.Count - 1
			' Emitted as comments in the page. For Nome the line is ' response.write("Nome = " &
			' Nome & "<br>" ).
			PrintLine(1, Space(10) & "' response.write(""" & VB6.GetItemString(List3, i) & " = "" & " & VB6.GetItemString(List3, i) & " & ""<br>"" )")
		Next 
		PrintLine(1, Space(10) & "")
		PrintLine(1, Space(10) & "'<!-- ********************************************  -->")
		PrintLine(1, Space(10) & "' Connessione e Recordset ")
		PrintLine(1, Space(10) & "'<!-- ********************************************  -->")
		PrintLine(1, Space(10) & "")
		PrintLine(1, Space(10) & "Dim sc, cn, rs  ")
		' The connection string is only a driver prefix here. The generated page appends
		' Server.MapPath of the database path at run time.
		PrintLine(1, Space(10) & "     sc = ""driver={Microsoft Access Driver (*.mdb)};dbq=""  ")
		PrintLine(1, Space(10) & "    Set cn = Server.CreateObject(""ADODB.Connection"")  ")
		PrintLine(1, Space(10) & "'    cn.Open sc & Server.MapPath(""" & PercorsoAziendale & "\" & DataAziendale & """)  ")
		' ServerMapPath is placed between quotes, so it becomes a literal path in the generated
		' page.
		PrintLine(1, Space(10) & "     cn.Open sc & Server.MapPath(""" & ServerMapPath & """)  ")
		PrintLine(1, Space(10) & "'###############  percorso da cambiare secondo il percorso del server ################ ")
		PrintLine(1, Space(10) & "     Set rs = Server.CreateObject(""ADODB.Recordset"")  ")
		' The generated page uses numeric ADO values because the page has no type-library
		' constants available; the trailing comments name them.
		PrintLine(1, Space(10) & "     rs.CursorLocation = 3  'adUseClient  ")
		PrintLine(1, Space(10) & "     rs.CursorType = 1 ' adOpenKeyset  ")
		PrintLine(1, Space(10) & "     rs.LockType = 3 'adLockOptimistic  ")
		' The table name from Combo1 is inserted directly into the SELECT text of the generated
		' page.
		PrintLine(1, Space(10) & "     rs.open ""SELECT  * FROM " & Combo1.Text & ";"", Cn, 3   ")
		PrintLine(1, Space(10) & "")
		PrintLine(1, Space(10) & "'<!-- ********************************************  -->")
		PrintLine(1, Space(10) & "' Inserimento")
		PrintLine(1, Space(10) & "'<!-- ********************************************  -->")
		PrintLine(1, Space(10) & "")
		PrintLine(1, Space(10) & " If Request.QueryString(""sTipoOperazione"") = ""Inserimento"" Then")
		PrintLine(1, Space(10) & " Rs.AddNew")
		PrintLine(1, Space(10) & "")
		For i = 0 To List3.Items.Count - 1
			' On insert, every field is assigned, including blank ones.
			PrintLine(1, Space(10) & "    Rs(""" & VB6.GetItemString(List3, i) & """) =  " & VB6.GetItemString(List3, i))
		Next 
		PrintLine(1, Space(10) & "")
		PrintLine(1, Space(10) & "")
		PrintLine(1, Space(10) & "'<!-- ********************************************  -->")
		PrintLine(1, Space(10) & "'  modifica dati ")
		PrintLine(1, Space(10) & "'<!-- ********************************************  -->")
		PrintLine(1, Space(10) & "")
		PrintLine(1, Space(10) & "")
		PrintLine(1, Space(10) & " ElseIf Request.QueryString(""sTipoOperazione"") = ""Modifica"" Then")
		' The page inserts only for sTipoOperazione=Inserimento; for Modifica this block writes the
		' non-empty values into the current record instead. The single Rs.Update in the closing
		' section commits either, and runs only when an operation was asked for.
		For i = 0 To List3.Items.Count - 1
			' For field Nome this emits "if len(trim(Nome)) > 0 then", Rs("Nome") = Nome, and End
			' If. A blank input therefore leaves the stored value unchanged.
			PrintLine(1, Space(10) & "    if len(trim(" & VB6.GetItemString(List3, i) & ")) > 0 then ")
			PrintLine(1, Space(10) & "    Rs(""" & VB6.GetItemString(List3, i) & """) =  " & VB6.GetItemString(List3, i))
			PrintLine(1, Space(10) & "'        Rs.Update")
			PrintLine(1, Space(10) & "    End If")
		Next 
		PrintLine(1, Space(10) & " End If")
		PrintLine(1, Space(10) & "")
		PrintLine(1, Space(10) & "")
		PrintLine(1, Space(10) & "'<!-- ********************************************  -->")
		PrintLine(1, Space(10) & "' Chiusura Recordset e Connessione ")
		PrintLine(1, Space(10) & "'<!-- ********************************************  -->")
		PrintLine(1, Space(10) & "")
		PrintLine(1, Space(10) & "  If Request.QueryString(""sTipoOperazione"") <> """" Then Rs.Update")
		' The recordset and connection close before the form is written, so the form shows the
		' request variables, not values read from the table.
		PrintLine(1, Space(10) & "  Rs.Close    ' Chiusura Recordset")
		PrintLine(1, Space(10) & "  Cn.Close    ' chiusura Connessione ")
		PrintLine(1, Space(10) & "")
		PrintLine(1, Space(10) & "")
		PrintLine(1, Space(10) & "")
		PrintLine(1, Space(10) & "'<!-- ********************************************  -->")
		PrintLine(1, Space(10) & "'  Form Dati ")
		PrintLine(1, Space(10) & "'<!-- ********************************************  -->")
		PrintLine(1, Space(10) & "%>")
		' The form submits with GET, and the hidden sTipoOperazione is Modifica. Its values
		' therefore come back through QueryString into the Modifica branch.
		PrintLine(1, Space(10) & "<form  method=""GET"" name=""...FormModifica..."" action=""...ModificaSocio.asp...""  > ")
		PrintLine(1, Space(10) & "<input type=""hidden"" name=""sTipoOperazione"" value=""Modifica""> ")
		PrintLine(1, Space(10) & "")
		PrintLine(1, Space(10) & "    <Center> ")
		PrintLine(1, Space(10) & "  <TABLE BORDER=""1""  align=""center"" > ")
		PrintLine(1, Space(10) & "   <tr> ")
		' All label and input cells go into one table row, two cells per field.
		For i = 0 To List3.Items.Count - 1
			PrintLine(1, Space(10) & "    <td align=""left"">&nbsp;" & VB6.GetItemString(List3, i) & "</td> <!-- Label -->")
			' Concatenating "" turns a Null or Empty variable into a string before
			' Server.HTMLEncode runs in the generated page.
			PrintLine(1, Space(10) & "    <td align=""left"">&nbsp; <INPUT TYPE=TEXT NAME=""" & VB6.GetItemString(List3, i) & """ VALUE=""<%=Server.HTMLEncode(" & VB6.GetItemString(List3, i) & " & """")%>"">  </td> ")
		Next 
		PrintLine(1, Space(10) & "   </tr> ")
		PrintLine(1, Space(10) & "  </TABLE> ")
		PrintLine(1, Space(10) & "  </center>  ")
		PrintLine(1, Space(10) & "</FORM> ")
		' Reopens a server-script block only to hold a comment trailer stamped with Now at
		' generation time.
		PrintLine(1, Space(10) & "<%")
		PrintLine(1, Space(10) & "")
		PrintLine(1, Space(10) & "'*********************************************************************************")
		PrintLine(1, Space(10) & "'                                                                                '")
		PrintLine(1, Space(10) & "'            Procedura By Mario Rossi del 11 dicembre 2018                       '")
		PrintLine(1, Space(10) & "'                                                                                '")
		PrintLine(1, Space(10) & "'            Generato il " & Now & "                                     '")
		PrintLine(1, Space(10) & "'                                                                                '")
		PrintLine(1, Space(10) & "'*********************************************************************************")
		PrintLine(1, Space(10) & "%>")
		' Closes file number 1 so the written text is flushed and the number can be reused.
		FileClose(1)
	End Sub
End Class
