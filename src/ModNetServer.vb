' Holds the program's shared settings and offers helpers that read a Jet database's structure and
' write a fixed VBScript include file for ASP pages. The settings are module-level globals: paths,
' colours, login table and field names, titles, frame sizes and a default ADO connection with its
' recordset. VerificaCampoAutoIncrement, VerificaCampoPrimaryKey and VerificaIndex each open their
' own Jet 4.0 connection to the file they are given and close it before returning. On any error
' they return False or an empty string, write one line to file number 55, and the last two also
' beep, so file 55 must already be open when a check can fail. ScriviFunzioni does not use the
' database helpers or any global; it only writes MyFunction.Asp into the folder passed to it.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Module ModNetServer
    Public MyPercorsoScrittura As String
    Public MyPercorsoDatabase As String
    Public CommandScriveAsp As Boolean ' Se v temporizzo il salvataggio
    Public MyColor As String
    Public ColoreAlternativo As String
    Public ColorR As String
    Public ColorB As String
    Public ColorG As String
    ' Folder resources for json (monitor system)
    Public ServerMapPath As String
    ' Settaggio dei dati dal database di configurazione ccmappa.mdb
    '--- Web Project parameters - default from database ccmappa.mdb -------------------------
    Public NomeTabellaLogin As String 'Tabella di Login
    Public CampoNomeUser As String 'Campo Nome Utente
    Public CampoNomePassword As String 'Campo Nome Password
    Public LivelloNomePassword As String 'Campo Livello User Password
    Public Sform_Avvio As String 'Form di avvio di default - vuoto "default.asp" man form con
    '"Monitor.htm" con monitor di default
    Public DBStruttura As ADODB.Connection 'Variabile Connessione database di Default ccmappa
    Public RsDBStruttura As ADODB.Recordset   'Recordset puntante a Dati Struttura
    '------------ Benvenuto ----------------
    Public TitoloApplicazione As String
    Public NomeProgrammatore As String
    Public AltezzaFrameTitolo As String
    Public LarghezzaFrameLaterale As String
    ''' <summary>
    ''' VerificaCampoPrimaryKey and VerificaIndex both clear this to an empty string on entry, and
    ''' neither gives it any other value.
    ''' </summary>
    Public IndexName As String
    '----------------------------------------------------
    Function VerificaCampoAutoIncrement(ByVal Tabella As String, ByVal NomeDatabase As String, ByVal Campo As String) As Boolean

        ' Any error jumps to the handler, which returns False, so a False result can mean either
        ' that the field is not autoincrement or that the database or table could not be opened.
        On Error GoTo ErroreCampoAutoIncrement

        Dim Stringa As String
        Dim cn As ADODB.Connection
        Dim rs As ADODB.Recordset
        Dim K As Integer

        ' The Jet 4.0 OLE DB provider is used, so NomeDatabase must be the path of a Jet database
        ' file.
        Stringa = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & NomeDatabase
        cn = New ADODB.Connection
        cn.ConnectionString = Stringa
        'apre la connessione
        cn.Open()
        'crea il record set
        rs = New ADODB.Recordset
        'stabilisce la connessione del record set
        rs.let_ActiveConnection(cn)
        'crea un lato client del recordset
        rs.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        'setta il cursore in scrittura lettura
        rs.CursorType = ADODB.CursorTypeEnum.adOpenDynamic
        'crea il record set
        rs.Open(Tabella)
        ' The loop walks the fields in table order and stops at the first field whose name equals
        ' Campo. The result is True only if that field's ISAUTOINCREMENT provider property is
        ' True. With fields ID (autoincrement) and Nome and Campo = "Nome", the first If fails at
        ' K = 0 because the name differs, and at K = 1 the second If exits, leaving False. If no
        ' field is named Campo, every field is visited and the result stays False.
        VerificaCampoAutoIncrement = False
        For K = 0 To rs.Fields.Count - 1
            ' VB's And does not short-circuit, so ISAUTOINCREMENT is read for every field the loop
            ' visits, not only for Campo. A provider that lacks this property raises an error,
            ' which sends control to the handler. Names are compared case-sensitively because
            ' Option Compare defaults to Binary.
            If rs.Fields(K).Properties("ISAUTOINCREMENT").Value = True And rs.Fields(K).Name = Campo Then
                VerificaCampoAutoIncrement = True
                Exit For
            End If
            ' This exit is reached when the field matches by name but is not autoincrement, so
            ' later fields are not examined.
            If rs.Fields(K).Name = Campo Then
                Exit For
            End If
        Next
        ' On the success path the recordset is closed before its connection.
        rs.Close()
        cn.Close()

        Exit Function
ErroreCampoAutoIncrement:
        VerificaCampoAutoIncrement = False
        ' Closing the connection, when it was opened, also closes the recordset on it.
        If cn.State = ADODB.ObjectStateEnum.adStateOpen Then cn.Close()
        ' Logs the table and field of the failed check to file number 55, which must already be
        ' open or this call raises an error of its own.
        PrintLine(55, "VerificaCampoAutoIncrement" & " - " & "Tabella =  " & Tabella & " - " & "Campo = " & Campo)

    End Function
    ''' <summary>
    ''' Reads the provider's index schema instead of opening the table. It returns True only when
    ''' the table has an index that is both primary key and unique and that covers column Campo.
    ''' </summary>
    Function VerificaCampoPrimaryKey(ByVal Tabella As String, ByVal NomeDatabase As String, ByVal Campo As String) As Boolean
        Dim cn As ADODB.Connection
        Dim rs As ADODB.Recordset

        ' Istruzione di errore
        On Error GoTo ErroreCampoPrimaryKey

        Err.Clear()
        ' IndexName is cleared here and is not set again in this function.
        IndexName = ""
        'Crea l'oggetto
        cn = New ADODB.Connection
        cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & NomeDatabase & ";Persist Security Info=False"
        cn.Open()
        rs = New ADODB.Recordset
        ' The adSchemaIndexes rowset holds one row per column of each index, for every table in
        ' the database. For a composite key, each of its columns gets its own row and so each
        ' returns True.
        rs = cn.OpenSchema(ADODB.SchemaEnum.adSchemaIndexes)
        rs.Filter = ""
        ' Tabella and Campo are placed inside single-quoted literals of the filter text. A name
        ' that contains a single quote makes the filter invalid, which sends control to the
        ' handler and returns False. For table Clienti with a primary key on ID, Campo = "ID"
        ' leaves one row and the function returns True.
        rs.Filter = "TABLE_NAME='" & Tabella & "' and PRIMARY_KEY = True  and Unique = True and COLUMN_NAME = '" & Campo & "'"
        VerificaCampoPrimaryKey = False
        ' Only the first matching row is read. PRIMARY_KEY is already True by the filter, so any
        ' row that passes gives True.
        If Not rs.EOF Then VerificaCampoPrimaryKey = CBool(rs.Fields("PRIMARY_KEY").Value)
        ' Closing the connection also ends the schema recordset opened on it.
        cn.Close()
        Exit Function
ErroreCampoPrimaryKey:
        VerificaCampoPrimaryKey = False
        If cn.State = ADODB.ObjectStateEnum.adStateOpen Then cn.Close()
        PrintLine(55, "VerificaCampoPrimaryKey" & "    - " & "Tabella =  " & Tabella & " - " & "Campo = " & Campo)
        ' An audible beep accompanies the log line, in addition to the False result.
        Beep()
        Exit Function

    End Function
    ''' <summary>
    ''' Returns the COLUMN_NAME of the first index row for this table and column, which by the
    ''' filter is the column Campo, or an empty string if no index covers it. It does not return the
    ''' index's name. For example, with any index on Clienti.Nome, VerificaIndex(db, "Clienti",
    ''' "Nome") returns "Nome"; callers should test the result for being non-empty.
    ''' </summary>
    Function VerificaIndex(ByVal NomeDb As String, ByVal Tabella As String, ByVal Campo As String) As String
        On Error GoTo VerificaIndexErrore
        Dim cn As ADODB.Connection
        Dim rs As ADODB.Recordset

        ' IndexName is cleared here and is not set again in this function.
        IndexName = ""
        cn = New ADODB.Connection
        cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & NomeDb & ";Persist Security Info=False"
        cn.Open()
        rs = New ADODB.Recordset
        rs = cn.OpenSchema(ADODB.SchemaEnum.adSchemaIndexes)
        rs.Filter = ""
        ' The doubled quotes inside the VB literal put INDEX_NAME <> "" into the filter text,
        ' which skips schema rows with an empty index name. Unlike VerificaCampoPrimaryKey, this
        ' check accepts any index, unique or not.
        rs.Filter = "TABLE_NAME='" & Tabella & "' and INDEX_NAME <> """" and COLUMN_NAME = '" & Campo & "'"
        VerificaIndex = ""
        If Not rs.EOF Then
            VerificaIndex = rs.Fields("COLUMN_NAME").Value
            cn.Close()
            Exit Function
        End If
        cn.Close()
        Exit Function
VerificaIndexErrore:
        ' The error is cleared before logging, so callers see no pending Err after a failure.
        Err.Clear()
        VerificaIndex = ""
        If cn.State = ADODB.ObjectStateEnum.adStateOpen Then cn.Close()
        PrintLine(55, "VerificaIndex" & "              - " & "Tabella =  " & Tabella & " - " & "Campo = " & Campo)
        Beep()
        Exit Function
    End Function
    ''' <summary>
    ''' Writes a VBScript include file named MyFunction.Asp into folder Percorso. Its content is
    ''' fixed; Percorso only chooses where the file goes. OpenMode.Output replaces any existing
    ''' file. The function has no error handler, so a failure to open or write the file propagates
    ''' to the caller.
    ''' </summary>
    Sub ScriviFunzioni(ByVal Percorso As String)

        ' File number 1 is hard-coded. FileOpen raises an error if number 1 is already open
        ' elsewhere in the program.
        FileOpen(1, Percorso & "\MyFunction.Asp", OpenMode.Output)
        PrintLine(1, "<%  ")
        PrintLine(1, "'------------------------------------------------------------------------------- ")
        PrintLine(1, "' Functions for default date format ")
        PrintLine(1, "' ANamedFormat = 0-7, where 0-4 same as VBScript ")
        ' Each doubled quote in these VB literals becomes one quote character in the output, so
        ' this line writes ' 5 = "yyyy/mm/dd" into the ASP file.
        PrintLine(1, "' 5 = ""yyyy/mm/dd"" ")
        PrintLine(1, "' 6 = ""mm/dd/yyyy"" ")
        PrintLine(1, "' 7 = ""dd/mm/yyyy"" ")
        PrintLine(1, "Const EW_DATE_SEPARATOR = ""/"" ")
        ' In the generated EW_FormatDateTime, formats 0 to 4 are passed to VBScript
        ' FormatDateTime. Formats 5 to 7 join Year, Month and Day with "/" and no zero padding, so
        ' day 5 and month 3 in format 7 give "5/3/" followed by the year. Any other format number,
        ' and any input that is not a date, is returned unchanged.
        PrintLine(1, "Function EW_FormatDateTime(ADate, ANamedFormat)")
        PrintLine(1, "  If IsDate(ADate) Then ")
        PrintLine(1, "     If ANamedFormat >= 0 And ANamedFormat <= 4 Then ")
        PrintLine(1, "         EW_FormatDateTime = FormatDateTime(ADate, ANamedFormat)")
        PrintLine(1, "     ElseIf ANamedFormat = 5 Then ")
        PrintLine(1, "         EW_FormatDateTime = Year(ADate) & EW_DATE_SEPARATOR & Month(ADate) & EW_DATE_SEPARATOR & Day(ADate)")
        PrintLine(1, "     ElseIf ANamedFormat = 6 Then ")
        PrintLine(1, "         EW_FormatDateTime = Month(ADate) & EW_DATE_SEPARATOR & Day(ADate) & EW_DATE_SEPARATOR & Year(ADate)")
        PrintLine(1, "     ElseIf ANamedFormat = 7 Then ")
        PrintLine(1, "         EW_FormatDateTime = Day(ADate) & EW_DATE_SEPARATOR & Month(ADate) & EW_DATE_SEPARATOR & Year(ADate)")
        PrintLine(1, "     Else ")
        PrintLine(1, "         EW_FormatDateTime = ADate")
        PrintLine(1, "     End If ")
        PrintLine(1, " Else ")
        PrintLine(1, "     EW_FormatDateTime = ADate")
        PrintLine(1, "  End If ")
        PrintLine(1, "End Function ")

        ' In the generated EW_UnFormatDateTime, the text is trimmed, repeated spaces are
        ' collapsed, and it is split into a date part and a time part. A date in format 6 or 7 is
        ' rewritten in year-first order with " / " between the parts, so "a/b/c" in format 7
        ' becomes "c / b / a". A date that does not split into exactly three pieces is returned as
        ' it is. Because VBScript parameters are ByRef by default, the caller's variable also
        ' receives the trimmed text.
        PrintLine(1, "Function EW_UnFormatDateTime(ADate, ANamedFormat)")
        PrintLine(1, " Dim arDateTime, arDate, AYear, AMonth, ADay ")
        PrintLine(1, " ADate = Trim(ADate) ")
        PrintLine(1, " While Instr(ADate, ""  "") > 0 ")
        PrintLine(1, "     ADate = Replace(ADate, ""  "", "" "") ")
        PrintLine(1, " Wend ")
        PrintLine(1, " arDateTime = Split(ADate, "" "") ")
        PrintLine(1, " If UBound(arDateTime) < 0 Then ")
        PrintLine(1, "     EW_UnFormatDateTime = ADate")
        PrintLine(1, "     Exit Function ")
        PrintLine(1, " End If ")
        PrintLine(1, " arDate = Split(arDateTime(0), EW_DATE_SEPARATOR) ")
        PrintLine(1, " If UBound(arDate) = 2 Then ")
        PrintLine(1, "     If ANamedFormat = 6 Then ")
        PrintLine(1, "         EW_UnFormatDateTime = arDate(2) & "" / "" & arDate(0) & "" / "" & arDate(1)")
        PrintLine(1, "     ElseIf ANamedFormat = 7 Then ")
        PrintLine(1, "         EW_UnFormatDateTime = arDate(2) & "" / "" & arDate(1) & "" / "" & arDate(0)")
        PrintLine(1, "     Else ' ANamedFormat = 5 or other ")
        PrintLine(1, "         EW_UnFormatDateTime = arDateTime(0)")
        PrintLine(1, "     End If ")
        ' A trailing time part is appended only when VBScript's IsDate accepts it; otherwise it is
        ' dropped.
        PrintLine(1, "     If UBound(arDateTime) > 0 Then ")
        PrintLine(1, "         If IsDate(arDateTime(1)) Then ' Is time ")
        PrintLine(1, "             EW_UnFormatDateTime = EW_UnFormatDateTime & "" "" & arDateTime(1) ")
        PrintLine(1, "         End If ")
        PrintLine(1, "     End If ")
        PrintLine(1, " Else ")
        PrintLine(1, "     EW_UnFormatDateTime = ADate")
        PrintLine(1, " End If ")
        PrintLine(1, "End Function ")

        PrintLine(1, "'------------------------------------------------------------------------------- ")
        PrintLine(1, "' Function for debug ")
        ' The generated Trace appends each message to debug.txt in the calling page's folder. Mode
        ' 8 means append and True creates the file if needed. On Error Resume Next makes a failure
        ' to write produce no error.
        PrintLine(1, "Sub Trace(aMsg) ")
        PrintLine(1, " On Error Resume Next ")
        PrintLine(1, " Dim fso, ts ")
        PrintLine(1, " Set fso = Server.Createobject(""Scripting.FileSystemObject"") ")
        PrintLine(1, " Set ts = fso.OpenTextFile(Server.MapPath(""debug.txt""), 8, True) ")
        PrintLine(1, " ts.writeline(aMsg) ")
        PrintLine(1, " ts.Close ")
        PrintLine(1, " Set ts = Nothing ")
        PrintLine(1, " Set fso = Nothing ")
        PrintLine(1, "End Sub ")
        PrintLine(1, "%> ")

        PrintLine(1, "<% ")
        PrintLine(1, "'------------------------------------------------------------------------------- ")
        PrintLine(1, "' Functions for file upload ")
        ' The generated stringToByte keeps one byte per character, the one AscB returns, so the
        ' result's byte length equals the input's character count.
        PrintLine(1, "Function stringToByte(toConv) ")
        PrintLine(1, " Dim i, tempChar ")
        PrintLine(1, "  For i = 1 to Len(toConv) ")
        PrintLine(1, "     tempChar = Mid(toConv, i, 1) ")
        PrintLine(1, "     stringToByte = stringToByte & chrB(AscB(tempChar)) ")
        PrintLine(1, "  Next ")
        PrintLine(1, "   ")
        PrintLine(1, "End Function ")

        ' The generated byteToString turns each byte below &H80 into one character. A higher byte
        ' is joined with the byte after it into a double-byte code. If Chr rejects that code, the
        ' two bytes are added as separate characters instead. A high byte in the last position is
        ' added alone.
        PrintLine(1, "Function byteToString(toConv) ")
        PrintLine(1, " Dim i, byteord, nextbyteord ")
        PrintLine(1, " For i = 1 to LenB(toConv) ")
        PrintLine(1, "     byteord = AscB(MidB(toConv, i, 1)) ")
        PrintLine(1, "     If byteord < &H80 Then ' Ascii ")
        PrintLine(1, "         byteToString = byteToString & Chr(byteord) ")
        PrintLine(1, "     Else ' Double-byte characters? ")
        PrintLine(1, "         If i < LenB(toConv) Then ")
        PrintLine(1, "             nextbyteord = AscB(MidB(toConv, i+1, 1)) ")
        PrintLine(1, "             On Error Resume Next ")
        PrintLine(1, "             ' Note: This line does NOT work on all systems due to limitation of the ")
        PrintLine(1, "             ' Chr() function ")
        PrintLine(1, "       byteToString = byteToString & Chr(CInt(byteord) * &H100 + CInt(nextbyteord)) ")
        PrintLine(1, "             If Err.Number <> 0 Then ")
        PrintLine(1, "                 On Error GoTo 0 ")
        PrintLine(1, "                 byteToString = byteToString & Chr(byteord) & Chr(nextbyteord) ")
        PrintLine(1, "             End If ")
        ' Skips the second byte of the pair just consumed, so it is not read again as a character
        ' of its own.
        PrintLine(1, "             i = i + 1 ")
        PrintLine(1, "         ElseIf i = LenB(toConv) Then ")
        PrintLine(1, "             byteToString = byteToString & Chr(byteord) ")
        PrintLine(1, "         End If ")
        PrintLine(1, "     End If ")
        PrintLine(1, " Next ")
        PrintLine(1, "End Function ")

        ' The generated ConvertToBinary creates an empty in-memory recordset with one long binary
        ' field sized to the input. It appends the bytes plus one ChrB(0), then reads back exactly
        ' LenB(rawData) bytes, so the extra byte is not part of the result.
        PrintLine(1, "Function ConvertToBinary(ByRef rawData) ")
        PrintLine(1, " Dim oRs ")
        PrintLine(1, " Set oRs = Server.CreateObject(""ADODB.Recordset"") ")
        PrintLine(1, "      ")
        PrintLine(1, " ' Create field in an empty RecordSet ")
        PrintLine(1, " Call oRs.Fields.Append(""Blob"", 205, LenB(rawData)) ' Add field with type adLongVarBinary ")
        PrintLine(1, " Call oRs.Open() ")
        PrintLine(1, " Call oRs.AddNew() ")
        PrintLine(1, " Call oRs.Fields(""Blob"").AppendChunk(rawData & ChrB(0)) ")
        PrintLine(1, " Call oRs.Update() ")
        PrintLine(1, "      ")
        PrintLine(1, " ' Save Blob Data ")
        PrintLine(1, " ConvertToBinary = oRs.Fields(""Blob"").GetChunk(LenB(rawData)) ")
        PrintLine(1, "      ")
        PrintLine(1, " ' Close RecordSet ")
        PrintLine(1, " Call oRs.Close() ")
        PrintLine(1, " Set oRs = Nothing ")
        PrintLine(1, "      ")
        PrintLine(1, "End Function ")

        ' The generated ConvertToUnicode uses the same in-memory recordset steps with a long
        ' character field, and returns the field's Value as text.
        PrintLine(1, "Function ConvertToUnicode(ByRef rawData) ")
        PrintLine(1, " Dim oRs ")
        PrintLine(1, "      ")
        PrintLine(1, " Set oRs = Server.CreateObject(""ADODB.Recordset"") ")
        PrintLine(1, "      ")
        PrintLine(1, " ' Create field in an empty recordset ")
        PrintLine(1, " Call oRs.Fields.Append(""Text"", 201, LenB(rawData)) ' Add field with type adLongVarChar ")
        PrintLine(1, " Call oRs.Open() ")
        PrintLine(1, " Call oRs.AddNew() ")
        PrintLine(1, " Call oRs.Fields(""Text"").AppendChunk(rawData & ChrB(0)) ")
        PrintLine(1, " Call oRs.Update() ")
        PrintLine(1, "      ")
        PrintLine(1, " ' Save Unicode Data ")
        PrintLine(1, " ConvertToUnicode = oRs.Fields(""Text"").Value ")
        PrintLine(1, "      ")
        PrintLine(1, " ' Close recordset ")
        PrintLine(1, " Call oRs.Close() ")
        PrintLine(1, " Set oRs = Nothing ")
        PrintLine(1, "      ")
        PrintLine(1, "End Function ")

        ' The generated ewUploadPath returns "/" when parm is 0. Otherwise it returns the site
        ' root's physical path from Server.MapPath("/") with a backslash ensured at the end. Both
        ' branches add the separator only if it is not already there.
        PrintLine(1, "Function ewUploadPath(parm) ")
        PrintLine(1, " If parm = 0 Then ")
        PrintLine(1, "     ewUploadPath = """" ")
        PrintLine(1, " Else ")
        PrintLine(1, "     ewUploadPath = Server.MapPath(""/"") ")
        PrintLine(1, " End If ")
        PrintLine(1, " ' Customize the upload path here ")
        PrintLine(1, " ' Check the last delimiter ")
        PrintLine(1, " If parm = 0 Then ")
        PrintLine(1, "     If Right(ewUploadPath, 1) <> ""/"" Then ewUploadPath = ewUploadPath & ""/"" ")
        PrintLine(1, " Else ")
        PrintLine(1, "     If Right(ewUploadPath, 1) <> ""\"" Then ewUploadPath = ewUploadPath & ""\"" ")
        PrintLine(1, " End If ")
        PrintLine(1, "End Function  ")

        ' The generated ewUploadFileName returns the name unchanged; the body is where renaming
        ' logic goes.
        PrintLine(1, "Function ewUploadFileName(sFileName) ")
        PrintLine(1, " Dim sOutFileName ")
        PrintLine(1, " ' Amend your logic here ")
        PrintLine(1, " sOutFileName = sFileName ")
        PrintLine(1, " ' Return computed output file name ")
        PrintLine(1, " ewUploadFileName = sOutFileName ")
        PrintLine(1, "End Function ")

        ' The generated getValue and the other get* functions expect dict to map each field name
        ' to an object whose Item holds Value, FileName and ContentType. A name that is missing
        ' gives an empty string, or 0 for the size.
        PrintLine(1, "Function getValue(dict, name) ")
        PrintLine(1, " Dim gv ")
        PrintLine(1, " If dict.Exists(name) Then ")
        PrintLine(1, "     gv = CStr(dict(name).Item(""Value""))  ")
        ' Removes the last two characters of the value. A value shorter than two characters gives
        ' Left a negative length, which raises a VBScript error.
        PrintLine(1, "     gv = Left(gv,Len(gv)-2) ")
        PrintLine(1, "     getValue = gv ")
        PrintLine(1, " Else ")
        PrintLine(1, "     getValue = """" ")
        PrintLine(1, " End If ")
        PrintLine(1, "End Function ")

        ' The generated getFileData pads data of odd byte length with one ChrB(0), so the returned
        ' byte length is always even.
        PrintLine(1, "Function getFileData(dict, name) ")
        PrintLine(1, " If dict.Exists(name) Then ")
        PrintLine(1, "     getFileData = dict(name).Item(""Value"") ")
        PrintLine(1, "     If LenB(getFileData) Mod 2 = 1 Then ")
        PrintLine(1, "         getFileData = getfileData & ChrB(0) ")
        PrintLine(1, "     End If ")
        PrintLine(1, " Else ")
        PrintLine(1, "     getFileData = """" ")
        PrintLine(1, " End If ")
        PrintLine(1, "End Function ")

        PrintLine(1, "Function getFileName(dict, name) ")
        PrintLine(1, " Dim temp, tempPos ")
        PrintLine(1, " If dict.Exists(name) Then ")
        PrintLine(1, "     temp = dict(name).Item(""FileName"") ")
        ' The generated getFileName keeps the text after whichever is later, the last backslash or
        ' the last slash. "C:\a\b.txt" gives "b.txt". For "x/y/z.png" there is no backslash, so
        ' tempPos starts at 1 and the slash moves it to 5, giving "z.png".
        PrintLine(1, "     tempPos = 1 + InStrRev(temp, ""\"") ")
        PrintLine(1, "     If InStrRev(temp, ""/"") >= tempPos Then tempPos = 1 + InStrRev(temp, ""/"") ")
        PrintLine(1, "     getFileName = Mid(temp, tempPos) ")
        PrintLine(1, " Else ")
        PrintLine(1, "     getFileName = """" ")
        PrintLine(1, " End If ")
        PrintLine(1, "End Function ")

        PrintLine(1, "Function getFileSize(dict, name) ")
        PrintLine(1, " If dict.Exists(name) Then ")
        PrintLine(1, "     getFileSize = LenB(dict(name).Item(""Value"")) ")
        PrintLine(1, " Else ")
        PrintLine(1, "     getFileSize = 0 ")
        PrintLine(1, " End If ")
        PrintLine(1, "End Function ")

        PrintLine(1, "Function getFileContentType(dict, name) ")
        PrintLine(1, " If dict.Exists(name) Then ")
        PrintLine(1, "     getFileContentType = dict(name).Item(""ContentType"") ")
        PrintLine(1, " Else ")
        PrintLine(1, "     getFileContentType = """" ")
        PrintLine(1, " End If ")
        PrintLine(1, "End Function ")
        PrintLine(1, "%> ")

        PrintLine(1, "<% ")
        PrintLine(1, "' Function to Adjust SQL ")
        ' The generated AdjustSql appends "" so that Null becomes an empty string, trims the text,
        ' doubles each single quote, and writes "[" as "[[]". For example, it's becomes it''s.
        PrintLine(1, "Function AdjustSql(str) ")
        PrintLine(1, " Dim sWrk ")
        PrintLine(1, " sWrk = Trim(str&"""") ")
        PrintLine(1, " sWrk = Replace(sWrk, ""'"", ""''"") ' Adjust for Single Quote ")
        PrintLine(1, " sWrk = Replace(sWrk, ""["", ""[[]"") ' Adjust for Open Square Bracket ")
        PrintLine(1, " AdjustSql = sWrk ")
        PrintLine(1, "End Function ")
        PrintLine(1, "%> ")

        PrintLine(1, "<% ")
        PrintLine(1, "' Function to Load Email Content from input file name ")
        PrintLine(1, "' - Content Loaded to the following variables ")
        PrintLine(1, "' - Subject: sEmailSubject ")
        PrintLine(1, "' - From: sEmailFrom ")
        PrintLine(1, "' - To: sEmailTo ")
        PrintLine(1, "' - Cc: sEmailCc ")
        PrintLine(1, "' - Bcc: sEmailBcc ")
        PrintLine(1, "' - Format: sEmailFormat ")
        PrintLine(1, "' - Content: sEmailContent ")
        PrintLine(1, "' ")
        ' The generated LoadEmail splits the file at its first blank line into headers and body.
        ' Each header line is split at its first colon, so "Subject: a: b" gives "a: b". Header
        ' names are matched case-insensitively, unknown names and lines without a colon are
        ' ignored, and the results go to the variables named above. A file with no blank line sets
        ' nothing.
        PrintLine(1, "Sub LoadEmail(fn) ")
        PrintLine(1, " Dim sWrk, sHeader, arrHeader ")
        PrintLine(1, " Dim sName, sValue ")
        PrintLine(1, " Dim i, j ")
        PrintLine(1, " sWrk = LoadTxt(fn) ' Load text file content ")
        PrintLine(1, " If sWrk <> """" Then ")
        PrintLine(1, "     ' Locate Header & Mail Content ")
        PrintLine(1, "     i = InStr(sWrk, vbCrLf&vbCrLf) ")
        PrintLine(1, "     If i > 0 Then ")
        PrintLine(1, "         sHeader = Mid(sWrk, 1, i) ")
        ' Adding 4 skips the two CRLF pairs, so the body starts just after the blank line.
        PrintLine(1, "         sEmailContent = Mid(sWrk, i+4) ")
        PrintLine(1, "         arrHeader = Split(sHeader, vbCrLf) ")
        PrintLine(1, "         For j = 0 to UBound(arrHeader) ")
        PrintLine(1, "             i = InStr(arrHeader(j), "":"") ")
        PrintLine(1, "             If i > 0 Then ")
        PrintLine(1, "                 sName = Trim(Mid(arrHeader(j), 1, i-1)) ")
        PrintLine(1, "                 sValue = Trim(Mid(arrHeader(j), i+1)) ")
        PrintLine(1, "                 Select Case LCase(sName) ")
        PrintLine(1, "                     Case ""subject"": sEmailSubject = sValue ")
        PrintLine(1, "                     Case ""from"": sEmailFrom = sValue ")
        PrintLine(1, "                     Case ""to"": sEmailTo = sValue ")
        PrintLine(1, "                     Case ""cc"": sEmailCc = sValue ")
        PrintLine(1, "                     Case ""bcc"": sEmailBcc = sValue ")
        PrintLine(1, "                     Case ""format"": sEmailFormat = sValue ")
        PrintLine(1, "                 End Select ")
        PrintLine(1, "             End If ")
        PrintLine(1, "         Next  ")
        PrintLine(1, "     End If ")
        PrintLine(1, " End If ")
        PrintLine(1, "End Sub ")

        PrintLine(1, "' Function to Load a Text File ")
        ' The generated LoadTxt resolves fn relative to the current page through Server.MapPath
        ' and returns the whole file as one string.
        PrintLine(1, "Function LoadTxt(fn) ")
        PrintLine(1, " Dim fso, fobj ")
        PrintLine(1, " ' Get text file content ")
        PrintLine(1, " Set fso = Server.CreateObject(""Scripting.FileSystemObject"") ")
        PrintLine(1, " Set fobj = fso.OpenTextFile(Server.MapPath(fn)) ")
        PrintLine(1, " LoadTxt = fobj.ReadAll ' Read all Content ")
        PrintLine(1, " fobj.Close ")
        PrintLine(1, " Set fobj = Nothing ")
        PrintLine(1, "End Function ")

        PrintLine(1, "' Function to Send out Email ")
        ' The generated Send_Email reads the IIS version from SERVER_SOFTWARE as the text after
        ' the first "/", for example "6.0". This version decides which mail component sends the
        ' message.
        PrintLine(1, "Sub Send_Email(sFrEmail, sToEmail, sCcEmail, sBccEmail, sSubject, sMail, sFormat)")
        PrintLine(1, " Dim objMail, objConfig, sServerVersion, i, sIISVer ")
        PrintLine(1, " Dim sSmtpServer, iSmtpServerPort ")
        PrintLine(1, " sServerVersion = Request.ServerVariables(""SERVER_SOFTWARE"") ")
        PrintLine(1, " If InStr(sServerVersion, ""Microsoft-IIS"") > 0 Then ")
        PrintLine(1, "     i = InStr(sServerVersion, ""/"") ")
        PrintLine(1, "     If i > 0 Then ")
        PrintLine(1, "         sIISVer = Trim(Mid(sServerVersion, i+1)) ")
        PrintLine(1, "     End If ")
        PrintLine(1, " End If ")
        ' Version is compared as text padded to a two-digit major, so "10.0" sorts after "5.0";
        ' an empty sIISVer, from a non-IIS server or no slash in the string, also takes the CDONTS
        ' branch.
        PrintLine(1, " If Right(""0"" & sIISVer, 4) <= ""05.0"" Then ")
        ' In this branch the HTML body and MIME format are set only when sFormat is "html",
        ' compared case-insensitively; any other value leaves the component's defaults.
        PrintLine(1, "     ' NT / 2000 using CDONTS ")
        PrintLine(1, "     Set objMail = Server.CreateObject(""CDONTS.NewMail"") ")
        PrintLine(1, "     objMail.From = sFrEmail ")
        PrintLine(1, "     objMail.To = sToEmail ")
        PrintLine(1, "     If sCcEmail <> """" Then ")
        PrintLine(1, "         objMail.Cc = sCcEmail ")
        PrintLine(1, "     End If ")
        PrintLine(1, "     If sBccEmail <> """" Then ")
        PrintLine(1, "         objMail.Bcc = sBccEmail ")
        PrintLine(1, "     End If ")
        PrintLine(1, "     If LCase(sFormat) = ""html"" Then ")
        PrintLine(1, "         objMail.BodyFormat = 0  ' 0 means HTML format, 1 means text ")
        PrintLine(1, "         objMail.MailFormat = 0  ' 0 means MIME, 1 means text ")
        PrintLine(1, "     End If ")
        PrintLine(1, "     objMail.Subject = sSubject ")
        PrintLine(1, "     objMail.Body = sMail ")
        PrintLine(1, "     objMail.Send ")
        PrintLine(1, "     Set objMail = Nothing ")
        PrintLine(1, " Else ")
        PrintLine(1, "     ' XP / 2003 using CDO ")
        PrintLine(1, "     ' Set up Mail ")
        PrintLine(1, "     Set objMail = Server.CreateObject(""CDO.Message"") ")
        PrintLine(1, "     sSmtpServer = ""localhost"" ")
        PrintLine(1, "     iSmtpServerPort = 25 ")
        ' A CDO configuration that sends through an SMTP port is created when the padded version
        ' text sorts before "06.0", or when sSmtpServer is not localhost. Since sSmtpServer is set
        ' to localhost just above, only the version test decides here. "5.1" becomes "05.1" and
        ' gets the configuration; "6.0" becomes "06.0" and uses CDO's defaults.
        PrintLine(1, "     If (Right(""0"" & sIISVer, 4) < ""06.0"") Or (sSmtpServer <> """" And LCase(sSmtpServer) <> ""localhost"") Then ' XP or not localhost ")
        PrintLine(1, "         ' Set up Configuration ")
        PrintLine(1, "         Set objConfig = CreateObject(""CDO.Configuration"") ")
        PrintLine(1, "         objConfig.Fields(""http://schemas.microsoft.com/cdo/configuration/sendusing"") = 2 ' cdoSendUsingMethod = cdoSendUsingPort ")
        PrintLine(1, "         objConfig.Fields(""http://schemas.microsoft.com/cdo/configuration/smtpserver"")  = sSmtpServer ' cdoSMTPServer ")
        PrintLine(1, "         objConfig.Fields(""http://schemas.microsoft.com/cdo/configuration/smtpserverport"") = iSmtpServerPort ' cdoSMTPServerPort ")
        PrintLine(1, "         objConfig.Fields.Update ")
        PrintLine(1, "         Set objMail.Configuration = objConfig ' Use Configuration ")
        PrintLine(1, "     End If ")
        PrintLine(1, "     objMail.From = sFrEmail ")
        PrintLine(1, "     objMail.To = sToEmail ")
        PrintLine(1, "     If sCcEmail <> """" Then ")
        PrintLine(1, "         objMail.Cc = sCcEmail ")
        PrintLine(1, "     End If ")
        PrintLine(1, "     If sBccEmail <> """" Then ")
        PrintLine(1, "         objMail.Bcc = sBccEmail ")
        PrintLine(1, "     End If ")
        PrintLine(1, "     If LCase(sFormat) = ""html"" Then ")
        PrintLine(1, "         objMail.HtmlBody = sMail ")
        PrintLine(1, "     Else ")
        PrintLine(1, "         objMail.TextBody = sMail ")
        PrintLine(1, "     End If ")
        PrintLine(1, "     objMail.Subject = sSubject ")
        PrintLine(1, "     objMail.Send ")
        PrintLine(1, "     Set objMail = Nothing ")
        PrintLine(1, "     Set objConfig = Nothing ")
        PrintLine(1, " End If ")
        PrintLine(1, "End Sub ")
        PrintLine(1, "%> ")

        PrintLine(1, "<% ")
        PrintLine(1, "' Function to generate Value Separator based on current row count ")
        PrintLine(1, "' rowcnt - zero based row count ")
        PrintLine(1, "' ")
        ' The generated separator functions return a fixed string whatever rowcnt is: ", " for
        ' values and options when viewing, and &nbsp; between edit options.
        PrintLine(1, "Function ValueSeparator(rowcnt) ")
        PrintLine(1, " ValueSeparator = "", "" ")
        PrintLine(1, "End Function ")

        PrintLine(1, "' Function to generate View Option Separator based on current row count (Multi-Select / CheckBox) ")
        PrintLine(1, "' rowcnt - zero based row count ")
        PrintLine(1, "' ")
        PrintLine(1, "Function ViewOptionSeparator(rowcnt) ")
        PrintLine(1, " ViewOptionSeparator = "", "" ")
        PrintLine(1, " ' Sample code to adjust 2 options per row ")
        PrintLine(1, " 'If ((rowcnt + 1) Mod 2 = 0) Then ' 2 options per row ")
        PrintLine(1, "     'ViewOptionSeparator = ViewOptionSeparator & ""<br>"" ")
        PrintLine(1, " 'End If ")
        PrintLine(1, "End Function ")

        PrintLine(1, "' Function to generate Edit Option Separator based on current row count (Radio / CheckBox) ")
        PrintLine(1, "' rowcnt - zero based row count ")
        PrintLine(1, "' ")
        PrintLine(1, "Function EditOptionSeparator(rowcnt) ")
        PrintLine(1, " EditOptionSeparator = ""&nbsp;"" ")
        PrintLine(1, " ' Sample code to adjust 2 options per row ")
        PrintLine(1, " 'If ((rowcnt + 1) Mod 2 = 0) Then ' 2 options per row ")
        PrintLine(1, "     'EditOptionSeparator = EditOptionSeparator & ""<br>"" ")
        PrintLine(1, " 'End If ")
        PrintLine(1, "End Function ")

        PrintLine(1, "' Function to truncate Memo Field based on specified length, string truncated to nearest space or CrLf ")
        PrintLine(1, "' ")
        ' The generated TruncateMemo returns str unchanged unless it is longer than ln. Otherwise
        ' it jumps through space and CrLf positions and cuts before the first break at or beyond
        ' position ln, then adds " ...". With "aa bb cc" and ln 4, the break at 3 is too early and
        ' the break at 6 gives "aa bb ...".
        PrintLine(1, "Function TruncateMemo(str, ln) ")
        PrintLine(1, " Dim i, j, k ")
        PrintLine(1, " If Len(str) > 0 And Len(str) > ln Then ")
        PrintLine(1, "     k = 1 ")
        PrintLine(1, "     Do While k > 0 And k < Len(str) ")
        PrintLine(1, "         i = InStr(k, str, "" "", 1) ")
        PrintLine(1, "         j = InStr(k, str, vbCrLf, 1) ")
        PrintLine(1, "         If i < 0 And j < 0 Then ' Not able to truncate ")
        PrintLine(1, "             TruncateMemo = str ")
        PrintLine(1, "             Exit Function ")
        PrintLine(1, "         Else ")
        PrintLine(1, "             ' Get nearest space or CrLf ")
        PrintLine(1, "             If i > 0 And j > 0 Then ")
        PrintLine(1, "                 If i < j Then ")
        PrintLine(1, "                     k = i ")
        PrintLine(1, "                 Else ")
        PrintLine(1, "                     k = j ")
        PrintLine(1, "                 End If ")
        PrintLine(1, "             ElseIf i > 0 Then ")
        PrintLine(1, "                 k = i ")
        PrintLine(1, "             ElseIf j > 0 Then ")
        PrintLine(1, "                 k = j ")
        PrintLine(1, "             End If ")
        PrintLine(1, "             ' Get truncated text ")
        ' When no space or CrLf lies ahead, k keeps its value and grows by one each pass until it
        ' reaches ln. So "abcdefgh" with ln 4 returns the first three characters plus " ...",
        ' which is "abc ...".
        PrintLine(1, "             If k >= ln Then ")
        PrintLine(1, "                 TruncateMemo = Mid(str, 1, k-1) & "" ..."" ")
        PrintLine(1, "                 Exit Function ")
        PrintLine(1, "             Else ")
        PrintLine(1, "                 k = k + 1 ")
        PrintLine(1, "             End If ")
        PrintLine(1, "         End If ")
        PrintLine(1, "     Loop ")
        PrintLine(1, " Else ")
        PrintLine(1, "     TruncateMemo = str ")
        PrintLine(1, " End If ")
        PrintLine(1, "End Function ")

        PrintLine(1, "%> ")
        ' Closes file number 1, which writes out the file and frees the number for later FileOpen
        ' calls.
        FileClose(1)
    End Sub
End Module
