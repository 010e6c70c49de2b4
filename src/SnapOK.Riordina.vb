Imports Microsoft.VisualBasic.Compatibility.VB6.Support

Partial Friend Class SnapOK
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
#End Region 
	
	Sub mnuRiordina_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRiordina.Click
		' Any error jumps to Fine, which skips the remaining files and the completion message,
		' closes the files and shows the error.
		On Error GoTo Fine
		Dim BaseDati As ADODB.Connection
		BaseDati = New ADODB.Connection
		BaseDati.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & My.Application.Info.DirectoryPath & "\Vocabolario.mdb;Mode=ReadWrite|Share Deny None;Persist Security Info=False"
		BaseDati.Open()
		Dim ParolaChiave As String
		Dim T As Object
		Dim Db2 As ADODB.Recordset
		Dim Cerca2, NomeSrc As String
		Db2 = New ADODB.Recordset
		Db2.Open("Select * from Tabella order by Id", BaseDati, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
		mnuLettura.Enabled = True
		ScriviDir(Dir1.Path & "\Appoggio")
		ChDir(Dir1.Path)
		
		ProgressBar1.Max = File1.Items.Count
		ProgressBar1.Visible = True
		For I = 0 To File1.Items.Count - 1
			
			' This keeps Value from going past Max, which is the file count.
			If ProgressBar1.Value + 1 <= ProgressBar1.Max Then
				ProgressBar1.Value = ProgressBar1.Value + 1
			End If
			Me.Text = I & "/" & File1.Items.Count - 1 & GetItemString(File1, I)
			If File1.GetSelected(I) = True Then
				Dim EsisteFile As Boolean
				'UPGRADE_WARNING: Couldn't resolve default property of object I. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				File1.SetSelected(I, False)
				
				NomeSrc = Dir1.Path & "\" & GetItemString(File1, I) & ".Old"
				Destinazione = MiaDir & "\" & LCase(GetItemString(File1, I))
				Sorgente = Dir1.Path & "\" & GetItemString(File1, I)
				
				Label2.Text = I & "/" & File1.Items.Count - 1 & Sorgente
				Label2.Refresh()
				EsisteFile = False
				FileOpen(1, Sorgente, OpenMode.Input)
				FileOpen(2, Destinazione, OpenMode.Output)
				
				Cerca2 = ""
				Dim Rientro As Object
				Rientro = 0
				Dim Trovato As Boolean
				Dim Indice, RientroAssoluto As Integer
				Indice = 0
				Do Until EOF(1)
					System.Windows.Forms.Application.DoEvents()
					TextLine = LineInput(1)
					' The original indentation is dropped before the new one is applied.
					TextLine = Trim(TextLine)
					
					If Len(Trim(TextLine)) > 0 Then
						' The cursor is rewound so the whole table is scanned for each line.
						Db2.MoveFirst()
						Trovato = False
						' Every row is tested, so when several keywords match, the last one in Id
						' order decides. A positive posiziona gives an absolute column; otherwise
						' segno shifts the indent by 3 from the previous line.
						Do While Db2.EOF = False
							System.Windows.Forms.Application.DoEvents()
							'UPGRADE_WARNING: Couldn't resolve default property of object TextLine. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
							T = InStr(LCase(TextLine), LCase(Db2.Fields("Myitem").Value))
							' A word inside a longer one ("next" in "rs.MoveNext", "if " in "ElseIf") is
							' no keyword, and a single-line If opens no block.
							If T > 1 AndAlso Mid(LCase(TextLine), T - 1, 1) Like "[a-z0-9_]" AndAlso LCase(Db2.Fields("Myitem").Value) Like "[a-z]*" Then T = 0
							If T > 0 And LCase(Db2.Fields("Myitem").Value) = "if " And IfSuUnaRiga(TextLine) Then T = 0
							If T > 0 Then
								Trovato = True
								If Db2.Fields("posiziona").Value > 0 Then
									Rientro = Db2.Fields("posiziona").Value
									ParolaChiave = LCase(Db2.Fields("Myitem").Value)
									RientroAssoluto = Rientro
								Else
									
									
									If Db2.Fields("segno").Value = "+" Then
										Rientro = Indice + 3
										
									ElseIf Db2.Fields("segno").Value = "-" Then 
										Rientro = Indice - 3
									End If
								End If
							End If
							Db2.MoveNext()
						Loop 
						If Not Trovato Then
							Indice = RientroAssoluto + 5
						End If
						
						If Indice < 3 Then
							Indice = 3
						End If
						
						If Rientro < 3 Then
							Rientro = 3
						End If
						
						' The final indent always comes from Rientro, at least 3 spaces. Rientro
						' carries over between lines, so an unmatched line keeps the previous
						' line's indent. For example, if the previous line is at 6 and a "+" entry
						' matches, the line goes to 9.
						Indice = Rientro
						PrintLine(2, Space(Indice) & TextLine)
						
					Else
						PrintLine(2, "")
					End If
				Loop 
				FileClose(2)
				FileClose(1)
				
				
				
			End If
		Next 
		Db2.Close()
		BaseDati.Close()
		mnuSeleziona_Click(mnuSeleziona, New System.EventArgs())
		MsgBox("Lavoro Terminato", MsgBoxStyle.Information, "OK!")
		Exit Sub
Fine: 
		FileClose(1)
		FileClose(2)
		' Closing the connection, when it is still open, also closes the recordset on it.
		If BaseDati.State = ADODB.ObjectStateEnum.adStateOpen Then BaseDati.Close()
		MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "Errore")
	End Sub
End Class
