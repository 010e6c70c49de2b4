' Generates web material from Access tables with ADO and sequential file I/O. ScriviCombo turns
' two columns of a chosen table into an HTML select fragment. ScriviTutto first checks, through
' RicercaStruttura, that each table listed in Combo1 has search fields. It then settles the
' project folder from PercorsoProgetto.ini or a folder dialog and writes Menu.Asp, calling the
' per-table generation once for each table. Combo1.Text, FileName and ElencoStrutture are the
' state these methods share, and ScriveAsp relies on FileName already being set and on Combo1.Text
' naming the current table.
Imports ADODB
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class FrmExportHtml
    Inherits System.Windows.Forms.Form



    'Variabili di scrittura ................


#Region "Scrive Combo"



    ''' <summary>
    ''' Text2 names the value column, Text3 the label column and Combo1 the table; for example Id,
    ''' Nome and Clienti give "Select Id, Nome from Clienti" and the file Combo_Clienti.txt.
    ''' </summary>
    Private Sub ScriviCombo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ScriviCombo.Click

        'Modifica 13/02/2014
        dbConnect = New ADODB.Connection
        dbConnect.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0"

        dbConnect.Open(MyPercorsoDatabase)
        'fine modifica

        Dim DbCombo As New ADODB.Recordset

        With DbCombo
            'Modifica 13/02/2014
            .Open("Select " & Text2.Text & ", " & Text3.Text & " from " & Combo1.Text, dbConnect, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            'fine modifica
            ' Output mode truncates any existing Combo_ file for this table. It is opened only
            ' once the query has run, so a failed query leaves no file open.
            FileOpen(1, PercorsoAziendale & "\Combo_" & Combo1.Text & ".txt", OpenMode.Output)
            PrintLine(1, "<!-- ********************************************  -->")
            PrintLine(1, "<!-- Scritto da Luca Bianchi in data " & Today & " -->")
            PrintLine(1, "'<!--   <script ScriviCombo() frmExportHTML>  -->")
            PrintLine(1, "<!-- ********************************************  -->")
            PrintLine(1, "")
            ' The select is named and titled after the table, and "required" makes the browser
            ' insist on a choice.
            PrintLine(1, "<select NAME= """ & Combo1.Text & """ title=""" & Combo1.Text & """ required>")
            While (Not .EOF)
                ' Fields(0) is the Text2 column and Fields(1) the Text3 column, so the row (5,
                ' Rossi) becomes <option value="5">Rossi</option>.
                PrintLine(1, " " & "<option value=""" & .Fields(0).Value & """" & ">" & .Fields(1).Value & "</option>")
                .MoveNext()
            End While
            .Close()
            dbConnect.Close()
            PrintLine(1, " </select>")
            ' Closing the file before Shell flushes every line, so Notepad opens the finished
            ' fragment.
            FileClose(1)
            Shell("Notepad.exe " & PercorsoAziendale & "\Combo_" & Combo1.Text & ".txt", vbMaximizedFocus)

            MsgBox("Creazione ok ! " & vbCrLf & "Lo troverai nella directory " & vbCrLf & PercorsoAziendale & "\Combo_" & Combo1.Text & ".txt", MsgBoxStyle.Information, "OK")
        End With
    End Sub

#End Region
    ''' <summary>
    ''' Opens Struttura.mdb and queries once per table name in Combo1, keeping only its Campi rows
    ''' flagged Ricerca. Tables with no such row are added to ElencoStrutture, one per line. With
    ''' Clienti and Ordini listed and only Clienti flagged, the list holds "Ordini" and the result
    ''' is False; an empty Combo1 gives True.
    ''' </summary>
    Public Function RicercaStruttura() As Boolean
        Dim DbRecordset As ADODB.Recordset
        Dim S As Long

        Dim MyConnect As String
        MyConnect = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & My.Application.Info.DirectoryPath & "\DataBase\Struttura.mdb;Persist Security Info=False"

        Dim DbConnectStruttura As New ADODB.Connection
        With DbConnectStruttura
            .ConnectionString = MyConnect
            .Open()
        End With

        ' The reset keeps names from an earlier call from piling up.
        ElencoStrutture = ""


        For S = 0 To Combo1.Items.Count - 1

            DbRecordset = New ADODB.Recordset
            With DbRecordset
                .ActiveConnection = DbConnectStruttura
                .CursorLocation = CursorLocationEnum.adUseServer
                .CursorType = CursorTypeEnum.adOpenStatic

                ' Replace doubles any double quote in the table name, so Ab"c is sent as "Ab""c"
                ' and stays within one Jet literal.
                .Open("SELECT Campi.Ricerca, Campi.Campo FROM Tabelle INNER JOIN Campi ON Tabelle.id = Campi.IdTabella WHERE (((Tabelle.NomeTabella)=" & """" & Replace(CStr(Combo1.Items.Item(S)), """", """""") & """" & ") AND ((Campi.Ricerca)=True)) ORDER BY Tabelle.NomeTabella, Campi.Ricerca;")

                ' A static cursor gives a real RecordCount; zero means the table has no search
                ' field.
                If .RecordCount = 0 Then
                    ElencoStrutture = ElencoStrutture & Combo1.Items.Item(S) & vbCrLf
                    RicercaStruttura = False
                End If
                .Close()
            End With

        Next S
        ' Only the collected list decides the result, whatever was assigned inside the loop.
        If Len(ElencoStrutture) = 0 Then
            RicercaStruttura = True
        Else
            RicercaStruttura = False
        End If
    End Function
#Region "Scrive Tutto"
    Sub ScriviTutto_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ScriviTutto.Click
        ' DefaultButton2 makes No the default, so pressing Enter on the warning stops generation.
        If RicercaStruttura() = False Then

            Dim Ris As Long

            Ris = MsgBox("Attenzione le seguenti tabelle Non contengono campi di ricerca" & vbCrLf & ElencoStrutture & vbCrLf & _
                         " Premi Campi di ricerca e inserisci almenu un campo" & vbCrLf & "Vuoi continuare lo stesso?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "KO")
            If Ris <> vbYes Then
                Exit Sub
            End If

        End If

        Dim i As Integer
        Dim Errore As String = ""

        ' ScriviTutt stays True while all tables are generated and is reset once Menu.Asp is
        ' closed.
        ScriviTutt = True
        ' Only the first line of PercorsoProgetto.ini is read, as the remembered project folder.
        If Dir(My.Application.Info.DirectoryPath & "\PercorsoProgetto.ini") <> "" Then
            FileOpen(4, My.Application.Info.DirectoryPath & "\PercorsoProgetto.ini", OpenMode.Input)
            FileName = LineInput(4)

            PercorsoProgetto = FileName
            MyPercorsoScrittura = FileName

            FileClose(4)
        End If

        ' A chosen path is saved to the ini file even when it is empty, and the length check below
        ' then stops before anything is written.
        If PercorsoProgetto = "" Then
            FileName = fnShellBrowseForFolderVB()

            PercorsoProgetto = FileName
            MyPercorsoScrittura = FileName

            FileOpen(4, My.Application.Info.DirectoryPath & "\PercorsoProgetto.ini", OpenMode.Output)
            PrintLine(4, MyPercorsoScrittura)
            FileClose(4)
        Else

            ' Answering No deletes the ini and clears the path, so the recursive call takes the
            ' folder-dialog branch, after running the search-field check again.
            i = MsgBox("Vuoi riscrivere progetto in " & vbCrLf & PercorsoProgetto, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "OK")
            If i <> MsgBoxResult.Yes Then
                FileName = ""
                PercorsoProgetto = ""

                Kill(My.Application.Info.DirectoryPath & "\PercorsoProgetto.ini")
                ScriviTutto_Click(ScriviTutto, New System.EventArgs)
                Exit Sub
            End If

        End If
        If Len(FileName) = 0 Then Exit Sub

        ' File number 4 stays open across the whole table loop, so nothing called inside it may
        ' reuse that number.
        FileOpen(4, FileName & "\Menu.Asp", OpenMode.Output)

        PrintLine(4, "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd""> ")
        PrintLine(4, "<html xmlns=""http://www.w3.org/1999/xhtml""> ")
        PrintLine(4, Space(10) & "<!--*****************************************-->")
        PrintLine(4, Space(10) & "<!--   <script ScriviTutto() frmExportHTML>  -->")
        PrintLine(4, Space(10) & "<!--*****************************************-->")
        PrintLine(4, "<head> ")
        PrintLine(4, "<meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"" /> ")
        PrintLine(4, "<title>MENU APPLICAZIONE</title> ")
        PrintLine(4, "</head> ")
        PrintLine(4, "<body> ")
        PrintLine(4, "<h1 align=""Center"">Procedura automatizzata by Luca Bianchi</h1> ")
        PrintLine(4, "<h2 align=""Center""> Tabelle </h2> ")
        PrintLine(4, "<table width=""200"" border=""1"" align=""Center""> ")
        Dim DbTabella As ADODB.Recordset
        DbTabella = New ADODB.Recordset

        ' From here on a failure in one table's pages does not stop the other tables; the error is
        ' kept and shown instead of the success message.
        On Error GoTo ErroreScrittura
        For i = 0 To Combo1.Items.Count - 1
            ' Later per-table code, such as ScriveAsp, reads the current table from Combo1.Text,
            ' so it must be set before each table is processed.
            Combo1.Text = Support.GetItemString(Combo1, i)
            ' DbTabella is one recordset reopened per table, so it has to be closed at the end of
            ' each pass before the next Open.
            DbTabella.Open("SELECT Campi.* FROM Tabelle INNER JOIN Campi ON Tabelle.id=Campi.IdTabella WHERE (((Tabelle.NomeTabella)=" & """" & Replace(Combo1.Text, """", """""") & """" & "));", DBStruttura, ADODB.CursorTypeEnum.adOpenStatic,
                                                             ADODB.LockTypeEnum.adLockOptimistic)

            ' CommandScriveAsp is set True around the direct handler call and reset to False after
            ' the loop.
            CommandScriveAsp = True

            CommandScriveAsp_Click()
            PrintLine(4, "  <tr> ")
            ' The links are relative, so the four pages must sit beside Menu.Asp; Clienti gives
            ' ClientiLst, ClientiMod, ClientiIns and ClientiRic.Asp.
            PrintLine(4, "    <td><a href=""" & Combo1.Text & "Lst.Asp"" target=""_blank"">" & Combo1.Text & "Lst.Asp</a></td> ")
            PrintLine(4, "    <td><a href=""" & Combo1.Text & "Mod.Asp"" target=""_blank"">" & Combo1.Text & "Mod.Asp</a></td> ")
            PrintLine(4, "    <td><a href=""" & Combo1.Text & "Ins.Asp"" target=""_blank"">" & Combo1.Text & "Ins.Asp</a></td> ")
            PrintLine(4, "    <td><a href=""" & Combo1.Text & "Ric.Asp"" target=""_blank"">" & Combo1.Text & "Ric.Asp</a></td> ")
            PrintLine(4, "  </tr> ")
            DbTabella.Close()
        Next i
        CommandScriveAsp = False
        PrintLine(4, "</table> ")
        PrintLine(4, "</body> ")
        PrintLine(4, "</html> ")
        FileClose(4)
        ScriviTutt = False
        ' The company database is copied only when missing, so an existing copy in the project
        ' folder is kept.
        If Dir(FileName & "\" & DataAziendale) = "" Then

            FileCopy(PathDataAziendale & "\" & DataAziendale, FileName & "\" & DataAziendale)
        End If
        ProgressBar2.Value = 0
        If Errore <> "" Then
            MsgBox(Errore, MsgBoxStyle.Critical, "KO")
        Else
            MsgBox("Tutte le funzioni e procedure sono state create con successo", MsgBoxStyle.Information, "OK")
        End If
        Exit Sub
' Each error overwrites Errore as "number / description", so only the last one is shown; Resume
' Next continues with the following statement.
ErroreScrittura:
        Errore = Err.Number & " / " & Err.Description
        Resume Next
    End Sub
#End Region

#Region "Gestione_Barra"
    ''' <summary>
    ''' Val of empty or non-numeric text is 0, so such input becomes 3 when the box loses focus.
    ''' </summary>
    Private Sub Text1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.Leave
        If Val(Text1.Text) = 0 Then
            Text1.Text = 3
        End If
    End Sub


#End Region
    ''' <summary>
    ''' NomeNodo gets the top-level node name: "Clienti\Nome" gives "Clienti", and a root node gives
    ''' its own Text.
    ''' </summary>
    Private Sub TreeView1_NodeClick(ByVal eventSender As System.Object, ByVal eventArgs As AxComctlLib.ITreeViewEvents_NodeClickEvent)
        I = InStr(eventArgs.node.FullPath, "\")

        If I = 0 Then
            NomeNodo = eventArgs.node.Text
        Else
            NomeNodo = Mid(eventArgs.node.FullPath, 1, I - 1)
        End If
    End Sub
    ''' <summary>
    ''' Maps an ADO DataTypeEnum code to an Italian label, for example adInteger to "Long", with any
    ''' other code giving "Non Definito".
    ''' </summary>
    Public Function TipoCampo(ByRef intType As Short) As String
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        'Visualizza il tipo campo
        On Error GoTo ERRORE
        Select Case intType
            Case DataTypeEnum.adBoolean
                TipoCampo = "Boolean"
            Case DataTypeEnum.adUnsignedTinyInt
                TipoCampo = "Byte"
            Case DataTypeEnum.adInteger
                TipoCampo = "Long"
            Case DataTypeEnum.adCurrency
                TipoCampo = "Currency"
            Case DataTypeEnum.adDouble
                TipoCampo = "Double"
            Case DataTypeEnum.adDate
                TipoCampo = "Date"
            Case DataTypeEnum.adVarWChar
                TipoCampo = "Testo"
            Case DataTypeEnum.adLongVarWChar
                TipoCampo = "Memo"
            Case DataTypeEnum.adVarWChar
                TipoCampo = "testo"
            Case Else
                TipoCampo = "Non Definito"
        End Select

        Exit Function
ERRORE:
        TipoCampo = "Non Definito"
    End Function
    ''' <summary>
    ''' Keeps only the checked items of List2, then reorders them to follow List3 and checks them
    ''' all, using List4 as scratch. For List3 = A,B,C and List2 = C and X checked, A unchecked,
    ''' List2 ends as C alone. X is dropped because List3 lacks it, and a name repeated in List3
    ''' appears twice.
    ''' </summary>
    Private Sub OrdinaLista()
        Dim Pippo As Integer
        Dim Pluto
        List4.Items.Clear()

        For Pluto = 0 To List2.Items.Count - 1
            If List2.GetItemChecked(Pluto) = True Then List4.Items.Add(Support.GetItemString(List2, Pluto))
        Next

        List2.Items.Clear()
        For Pluto = 0 To List4.Items.Count - 1
            List2.Items.Add(Support.GetItemString(List4, Pluto))
        Next Pluto
        List4.Items.Clear()
        For Pluto = 0 To List3.Items.Count - 1
            For Pippo = 0 To List2.Items.Count - 1
                If Support.GetItemString(List2, Pippo) = Support.GetItemString(List3, Pluto) Then List4.Items.Add(Support.GetItemString(List3, Pluto)) : Exit For
            Next Pippo

        Next
        List2.Items.Clear()

        For Pluto = 0 To List4.Items.Count - 1
            List2.Items.Add(Support.GetItemString(List4, Pluto))
            List2.SetItemChecked(Pluto, 1)
        Next Pluto

    End Sub

    ''' <summary>
    ''' Copies the application's Picture files into the project's Picture folder, overwriting
    ''' same-named files, and also copies the company text file. It then orders List2 and builds the
    ''' INSERT column list from the fields TrovaValori accepts. That list and its field count go to
    ''' Scrive_INS_ASP.
    ''' </summary>
    Private Sub ScriveAsp()
        If Dir(FileName & "\" & "Picture", FileAttribute.Directory) = "" Then
            MkDir(FileName & "\" & "Picture")
        End If

        File1.Path = My.Application.Info.DirectoryPath & "\Picture"


        File1.Refresh()

        Dim I As Integer
        Dim k
        Dim Lng As Integer

        Dim Strasp As String
        For I = 0 To File1.Items.Count - 1
            FileCopy(My.Application.Info.DirectoryPath & "\Picture" & "\" & File1.Items(I), FileName & "\" & "Picture" & "\" & File1.Items(I))

        Next I

        ' Up to the Ins page, errors are ignored, including a missing .Txt file.
        On Error Resume Next

        ' The last four characters of DataAziendale are replaced with .Txt, so Ditta.mdb becomes
        ' Ditta.Txt.
        FileCopy(PercorsoAziendale & "\" & Mid(DataAziendale, 1, Len(DataAziendale) - 4) & ".Txt", FileName & "\" & Mid(DataAziendale, 1, Len(DataAziendale) - 4) & ".Txt")

        OrdinaLista()

        For I = 0 To List2.Items.Count - 1
            If List2.GetItemChecked(I) = True Then
                k = k + 1
            End If

        Next I
        k = 0
        Strasp = "INSERT INTO " & Combo1.Text & " ("

        For I = 0 To List2.Items.Count - 1
            If TrovaValori(Support.GetItemString(List2, I)) = True Then
                Combo1.Text = Combo1.Text
                ' List3 is overwritten from index 0, so its first entries end up as the accepted
                ' fields in statement order.
                Support.SetItemString(List3, k, Support.GetItemString(List2, I))

                MTipo = MTipo
                MLungo = MLungo
                k = k + 1

                Strasp = Strasp & " " & Support.GetItemString(List2, I) & ","
            End If
        Next I
        ' Drops the trailing comma, so "INSERT INTO Clienti ( Nome, Citta," becomes "INSERT INTO
        ' Clienti ( Nome, Citta"; with no accepted field the "(" is removed instead.
        Strasp = Mid(Strasp, 1, Len(Strasp) - 1)
        ' Lng is the number of fields placed in Strasp.
        Lng = k
        FileClose(1)
        ' A failure of the Ins page reaches the caller, which shows it instead of success.
        On Error GoTo 0
        Scrive_INS_ASP(Strasp, Lng)


    End Sub
#Region "Form_Unload"


#End Region
End Class
