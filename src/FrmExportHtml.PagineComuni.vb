Imports ADODB

Partial Friend Class FrmExportHtml
    Inherits System.Windows.Forms.Form

#Region "Procedure Specifiche per HTML"

    ''' <summary>
    ''' Writes the menu page NomeProc &amp; "Left.Asp". It links to the table's list, insert, modify
    ''' and search pages and opens each in the frame main_frame. The file name keeps NomeProc's
    ''' original case. Everything written after the next line uses the upper-cased name. For
    ''' example, "Clienti" gives the file ClientiLeft.Asp but links such as CLIENTILst.Asp.
    ''' </summary>
    Public Sub ScriveLeftMenu(ByVal NomeProc As String)

        FileOpen(1, FileName & "\" & NomeProc & "Left.Asp", OpenMode.Output)
        NomeProc = UCase(NomeProc)

        PrintLine(1, "")
        PrintLine(1, " <!--  *************************************************************************************  -->")
        PrintLine(1, " <!--  Questa procedura è stata scritta da : Paolo Valvirex                                    -->")
        PrintLine(1, " <!--  Funzione : ScriveLeftMenu                                                              -->")
        ' Stamps the generation date, taken from Today, into the page header.
        PrintLine(1, " <!--   Data    :  " & Today & "                                                                 -->")
        PrintLine(1, " <!--  *************************************************************************************  -->")
        PrintLine(1, "")
        PrintLine(1, "<html>")
        PrintLine(1, "<head>")
        PrintLine(1, "<title>Applicazione Valvirex</title>")

        ' The login check is only emitted when both the user and password field names are
        ' non-blank after trimming. Otherwise the page simply marks the session as identified.
        If Len(Trim(CampoNomeUser)) > 0 And Len(Trim(CampoNomePassword)) > 0 Then
            PrintLine(1, "<%")
            PrintLine(1, " Function Identifica()")
            ' A session value of "False" or empty counts as not logged in. The page then stores
            ' its own name in FormChiama and redirects to Login.html. Any other value is written
            ' out as is.
            PrintLine(1, " If Session(" & Chr(34) & "Identificato" & Chr(34) & ") = " & Chr(34) & "False" & Chr(34) & " or Session(" & Chr(34) & "Identificato" & Chr(34) & ") = " & Chr(34) & Chr(34) & " then")
            PrintLine(1, " Session(" & Chr(34) & "FormChiama" & Chr(34) & ") = " & Chr(34) & NomeProc & "Left.asp" & Chr(34))
            PrintLine(1, "     response.redirect(" & Chr(34) & "Login.html" & Chr(34) & ")")
            PrintLine(1, " else")
            PrintLine(1, " response.write(Session(" & Chr(34) & "Identificato" & Chr(34) & "))")
            PrintLine(1, " end if")
            PrintLine(1, "    end Function")
            PrintLine(1, " ")
            PrintLine(1, "%>")
        Else
            PrintLine(1, "<%")
            ' The same session key and value are what the generated VerificaLogin.Asp sets (in
            ' lowercase) after a successful login.
            PrintLine(1, "    Session(" & Chr(34) & "Identificato" & Chr(34) & ") = " & Chr(34) & "True" & Chr(34))
            PrintLine(1, "%>")
        End If

        PrintLine(1, "</head>")

        If Len(Trim(CampoNomeUser)) > 0 And Len(Trim(CampoNomePassword)) > 0 Then
            ' The <%Identifica%> block runs on the server while the body tag is written, not in
            ' the browser's onLoad event. The attribute receives whatever Identifica writes.
            PrintLine(1, "<body onLoad=" & Chr(34) & "<%Identifica%>" & Chr(34) & ">")
        Else
            PrintLine(1, "<body>")
        End If

        PrintLine(1, "<p>&nbsp;</p>")
        ' Shows the full output path of this file on the page itself.
        PrintLine(1, "<p align=" & Chr(34) & "Center" & Chr(34) & ">&nbsp;file " & FileName & "\" & NomeProc & "Left.Asp </p>")
        PrintLine(1, "<br>")
        PrintLine(1, "<FIELDSET>")
        PrintLine(1, "<LEGEND><B>" & NomeProc & " </B></LEGEND>")
        PrintLine(1, "<A HREF=" & Chr(34) & NomeProc & "Lst.Asp" & Chr(34) & " target=" & Chr(34) & "main_frame" & Chr(34) & ">Lista</A>")
        PrintLine(1, "<A HREF=" & Chr(34) & NomeProc & "Ins.Asp" & Chr(34) & " target=" & Chr(34) & "main_frame" & Chr(34) & ">Inserimento </A><br>")
        PrintLine(1, "<A HREF=" & Chr(34) & NomeProc & "Mod.Asp" & Chr(34) & " target=" & Chr(34) & "main_frame" & Chr(34) & ">Modifica </A><br>")
        PrintLine(1, "<A HREF=" & Chr(34) & NomeProc & "Ric.Asp" & Chr(34) & " target=" & Chr(34) & "main_frame" & Chr(34) & ">Ricerca </A><br>")
        PrintLine(1, "</FIELDSET>")
        PrintLine(1, "<br>")
        PrintLine(1, "<a href=" & Chr(34) & "javascript:history.back()" & Chr(34) & ">Indietro</a>")
        PrintLine(1, "</body>")
        PrintLine(1, "</html>")

        FileClose(1)

    End Sub

    ''' <summary>
    ''' Writes KO.asp, a failure page that builds all of its HTML with response.Write calls. It
    ''' displays the Errore value from the query string.
    ''' </summary>
    Public Sub ScriveKO()

        FileOpen(1, FileName & "\KO.asp", OpenMode.Output)

        PrintLine(1, "<%@language=" & Chr(34) & "VBscript" & Chr(34) & " %>")
        PrintLine(1, " <!--  *************************************************************************************  -->")
        PrintLine(1, " <!--  Questa procedura è stata scritta da : Paolo Valvirex                                    -->")
        PrintLine(1, " <!--  Funzione : ScriveKO                                                                    -->")
        PrintLine(1, " <!--   Data    :  " & Today & "                                                                 -->")
        PrintLine(1, " <!--  *************************************************************************************  -->")
        PrintLine(1, "")
        PrintLine(1, "<%")
        PrintLine(1, "response.Write(" & Chr(34) & "<Html>" & Chr(34) & ")")
        PrintLine(1, "response.Write(" & Chr(34) & "<head>" & Chr(34) & ")")
        PrintLine(1, "response.Write(" & Chr(34) & "<Title>Errore di inserimento Dati: **.. Fare Attenzione ..**</title>" & Chr(34) & ")")
        PrintLine(1, "response.Write(" & Chr(34) & "</head>" & Chr(34) & ")")
        PrintLine(1, "response.Write(" & Chr(34) & "<body>" & Chr(34) & ")")
        PrintLine(1, "response.Write(" & Chr(34) & "<hr>" & Chr(34) & ")")
        PrintLine(1, "response.Write(" & Chr(34) & "<h1><center>" & Chr(34) & ")")
        PrintLine(1, "response.Write(" & Chr(34) & "<p>KO! Salvataggio record non effettuato !!" & Chr(34) & ")")
        PrintLine(1, "response.Write(" & Chr(34) & "</p>" & Chr(34) & ")")
        PrintLine(1, "response.Write(" & Chr(34) & "<p>&nbsp;  </p>" & Chr(34) & ")")
        PrintLine(1, "response.Write(" & Chr(34) & "</center></h1>" & Chr(34) & ")")
        PrintLine(1, "response.Write(" & Chr(34) & "<br>" & Chr(34) & ")")
        PrintLine(1, "response.Write(" & Chr(34) & "<hr>" & Chr(34) & ")")
        PrintLine(1, "response.Write(" & Chr(34) & "<h1><center>" & Chr(34) & ")")
        ' Appending "" makes the argument a string even when Errore is absent. HTMLEncode then
        ' escapes any markup in the message before it is shown.
        PrintLine(1, "response.Write(Server.HTMLEncode(request.QueryString(" & Chr(34) & "Errore" & Chr(34) & ") & " & Chr(34) & Chr(34) & "))")
        PrintLine(1, "response.Write(" & Chr(34) & "</center></h1>" & Chr(34) & ")")
        PrintLine(1, "response.Write(" & Chr(34) & "<hr>" & Chr(34) & ")")
        ' The doubled Chr(34) yields "" inside the VBScript string literal, which outputs one
        ' quote character around the href value.
        PrintLine(1, "response.Write(" & Chr(34) & "<center><a href=" & Chr(34) & Chr(34) & "javascript:history.back()" & Chr(34) & Chr(34) & ">TORNA INDIETRO</a></center>" & Chr(34) & ")")
        PrintLine(1, "response.Write(" & Chr(34) & "</body>" & Chr(34) & ")")
        PrintLine(1, "response.Write(" & Chr(34) & "</Html>" & Chr(34) & ")")
        PrintLine(1, "%>")

        FileClose(1)

    End Sub

    ''' <summary>
    ''' Writes Ok.asp, a static success page with the iso-8859-1 charset and a back link. It
    ''' contains no server script.
    ''' </summary>
    Public Sub ScriveOK()

        FileOpen(1, FileName & "\Ok.asp", OpenMode.Output)

        PrintLine(1, "")
        PrintLine(1, " <!--  *************************************************************************************  -->")
        PrintLine(1, " <!--  Questa procedura è stata scritta da : Paolo Valvirex                                    -->")
        PrintLine(1, " <!--  Funzione : ScriveOK                                                                    -->")
        PrintLine(1, " <!--   Data    :  " & Today & "                                                                 -->")
        PrintLine(1, " <!--  *************************************************************************************  -->")
        PrintLine(1, "")

        PrintLine(1, "<html>")
        PrintLine(1, "<head>")
        PrintLine(1, "<title>OK.asp</title>")
        PrintLine(1, "<meta http-equiv=" & Chr(34) & "Content-Type" & Chr(34) & " content=" & Chr(34) & "text/html; charset=iso-8859-1" & Chr(34) & ">")
        PrintLine(1, "</head>")
        PrintLine(1, "<body>")

        PrintLine(1, "<h1><center>")
        PrintLine(1, "OK! Salvataggio record effettuato con successo !!")
        PrintLine(1, "</center></h1>")
        PrintLine(1, "<br>")
        PrintLine(1, " <center><a href=" & Chr(34) & "javascript:history.back()" & Chr(34) & ">TORNA INDIETRO</a></center>")

        PrintLine(1, "</body>")
        PrintLine(1, "</html>")

        FileClose(1)

    End Sub

    ''' <summary>
    ''' Closing file number 1 first means an earlier routine's open handle cannot make the FileOpen
    ''' below fail. The generated page checks the posted Login and Password against the login table,
    ''' fills the session values and redirects.
    ''' </summary>
    Public Sub ScriveVerificaLogin()

        FileClose(1)

        FileOpen(1, FileName & "\VerificaLogin.Asp", OpenMode.Output)

        PrintLine(1, "<%@LANGUAGE=" & Chr(34) & "VBSCRIPT" & Chr(34) & " CODEPAGE=" & Chr(34) & "1252" & Chr(34) & "%>")

        PrintLine(1, "<% ")
        PrintLine(1, "'*****************************************************")
        PrintLine(1, "'")
        PrintLine(1, "'  Tabella: Login")
        PrintLine(1, "'   Campi:    ID        Contatore")
        PrintLine(1, "'             Login      Testo")
        PrintLine(1, "'             PassWord    testo")
        PrintLine(1, "'             Livello     Numerico")
        PrintLine(1, "'")
        PrintLine(1, "'****************************************************")
        PrintLine(1, "")
        PrintLine(1, " '  *************************************************************************************  ")
        PrintLine(1, " '  Questa procedura è stata scritta da : Paolo Valvirex                                    ")
        PrintLine(1, " '  Funzione : ScriveVerificaLogin                                                         ")
        PrintLine(1, " '   Data    :  " & Today & "                                                                 ")
        PrintLine(1, " '  *************************************************************************************  ")
        PrintLine(1, "")
        PrintLine(1, "Dim sLogin")
        PrintLine(1, "Dim sPassword")
        PrintLine(1, "Dim sForm")
        ' After a successful login the user is sent to the list page of the start table,
        ' Sform_Avvio.
        PrintLine(1, "sForm = " & Chr(34) & Sform_Avvio & "Lst.Asp" & Chr(34))

        PrintLine(1, "sLogin = request.form(" & Chr(34) & "Login" & Chr(34) & ")")
        PrintLine(1, "sPassword = request.form(" & Chr(34) & "Password" & Chr(34) & ")")
        ' Single quotes are doubled because both values are placed inside single-quoted SQL
        ' literals below. For example, O'Neil becomes O''Neil.
        PrintLine(1, "sLogin = Replace(sLogin, " & Chr(34) & "'" & Chr(34) & ", " & Chr(34) & "''" & Chr(34) & ")")
        PrintLine(1, "sPassword = Replace(sPassword, " & Chr(34) & "'" & Chr(34) & ", " & Chr(34) & "''" & Chr(34) & ")")
        PrintLine(1, " ")
        ' An empty login or password goes straight to LoginNo.html without opening the database.
        PrintLine(1, " if sLogin <> " & Chr(34) & Chr(34) & " and sPassword <> " & Chr(34) & Chr(34) & " then")
        PrintLine(1, "     dim Conn")
        PrintLine(1, "     dim Rs")
        PrintLine(1, "     ")
        PrintLine(1, "     set Conn = server.createobject(" & Chr(34) & "ADODB.Connection" & Chr(34) & ")")
        ' Closes the script block, includes Db.asp, and reopens the script. The Else branch below
        ' uses a StringaConnessione variable that this page does not define itself, so it has to
        ' come from the include.
        PrintLine(1, "     %>" & "<!--" & "#include file=" & Chr(34) & "Db.asp" & Chr(34) & "--><%")
        PrintLine(1, "      if Session(" & Chr(34) & "StringaConnessione" & Chr(34) & ") <> " & Chr(34) & Chr(34) & " then")
        PrintLine(1, "        Conn.Open Session(" & Chr(34) & "StringaConnessione" & Chr(34) & ")")
        PrintLine(1, "      Else")
        PrintLine(1, "        Conn.Open StringaConnessione")
        PrintLine(1, "      End If")
        PrintLine(1, "     ")
        ' With no login table configured, the SQL uses the table _Login with columns Login and
        ' Password. Otherwise the configured table, user column and password column names are
        ' written straight into the SQL text.
        If Len(NomeTabellaLogin) = 0 Then
            PrintLine(1, "     sql = " & Chr(34) & "SELECT * FROM _Login where Login = '" & Chr(34) & " & sLogin & " & Chr(34) & "' and Password = '" & Chr(34) & " & sPassWord & " & Chr(34) & "'" & Chr(34))
        Else
            PrintLine(1, "     sql = " & Chr(34) & "SELECT * FROM " & NomeTabellaLogin & " where " & CampoNomeUser & " = '" & Chr(34) & " & sLogin & " & Chr(34) & "' and " & CampoNomePassword & " = '" & Chr(34) & " & sPassWord & " & Chr(34) & "'" & Chr(34))
        End If


        PrintLine(1, "        set Rs = server.CreateObject(" & Chr(34) & "ADODB.Recordset" & Chr(34) & ")")
        ' With the static cursor (3, 3), RecordCount is reliable. A count of 0 means no row
        ' matched the credentials.
        PrintLine(1, "     Rs.Open sql, conn, 3, 3")
        PrintLine(1, "         If rs.recordcount = 0 then")
        PrintLine(1, "         ")
        PrintLine(1, "         response.Redirect(" & Chr(34) & "LoginNo.html" & Chr(34) & ")")
        PrintLine(1, "         end if")
        ' The user's level is read from the column named by LivelloNomePassword. The Nominativo
        ' shown later comes from the user-name column.
        PrintLine(1, "     Session(" & Chr(34) & "Livello" & Chr(34) & ") = rs(" & Chr(34) & LivelloNomePassword & Chr(34) & ")")


        ' Setting "true" here is what lets the Identifica function in the menu pages stop
        ' redirecting to Login.html.
        PrintLine(1, "     Session(" & Chr(34) & "Identificato" & Chr(34) & ") = " & Chr(34) & "true" & Chr(34))

        PrintLine(1, "        Session(" & Chr(34) & "Nominativo" & Chr(34) & ") = rs(" & Chr(34) & CampoNomeUser & Chr(34) & ")")

        PrintLine(1, "     rs.close()")
        PrintLine(1, "     conn.close()")
        ' The FrameOK.html branch is taken only when sForm is empty. Otherwise the user goes to
        ' the page chosen above.
        PrintLine(1, "                         If (Sform) = " & Chr(34) & Chr(34) & " Then")
        PrintLine(1, "                                      Response.Redirect(" & Chr(34) & "FrameOK.html" & Chr(34) & ")")
        PrintLine(1, "                         Else")
        PrintLine(1, "                                      Response.Redirect(Sform)")
        PrintLine(1, "                         End If")
        PrintLine(1, " else")
        PrintLine(1, "'    #########################")
        PrintLine(1, "'    Passord o Login vuote")
        PrintLine(1, "'    #########################")
        PrintLine(1, " response.Redirect(" & Chr(34) & "LoginNo.html" & Chr(34) & ")")
        PrintLine(1, " end if")
        PrintLine(1, "%>")
        ' Releases file number 1 once the login page is complete.
        FileClose(1)

    End Sub
#End Region

End Class
