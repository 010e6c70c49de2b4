Option Strict Off
Option Explicit On
Imports ADODB
Partial Friend Class FrmExportHtml
	Inherits System.Windows.Forms.Form
	
	
    ''' <summary>
    ''' Writes an ASP page that inserts one new record into the table selected in Combo1. The page
    ''' is named after the table plus "Ins.Asp" and is placed in the folder held by FileName. The
    ''' field list comes from Campi joined to Tabelle in DBStruttura, which Populate_TreeView fills,
    ''' so that routine must have run for the current database. One recordset of fields is walked
    ''' three times, each pass starting with MoveFirst: to read the request variables, to copy them
    ''' into the new record and to build the input form. File number 1 stays open throughout, so
    ''' mnuEsporta, which also writes to it, must not run in between.
    ''' </summary>
    Public Sub Scrive_INS_ASP(ByVal sSql As String, ByVal QuantiCampi As Integer)
        '**********************************************************
        'Scrive il file asp per l'inserimento dei dati di Tabella1
        '***********************************************************

        FileOpen(1, FileName & "\" & Combo1.Text & "Ins.Asp", OpenMode.Output)

        ' The language directive goes out first, ahead of whatever ScriviPragma adds, because ASP
        ' expects @ directives at the very top of the page.
        PrintLine(1, "<%@language=""VBscript"" %>")
        ScriviPragma()
        ' Errors from here on go to ERR_INSASP. A failure in FileOpen or ScriviPragma above is not
        ' caught by this handler.
        On Error GoTo ERR_INSASP
        Dim Rs As New ADODB.Recordset
        Rs = New ADODB.Recordset
        ' Selects the fields of the chosen table, ordered by Campi.id so that the generated code
        ' follows the order in which the rows were stored. The table name is placed between double
        ' quotes as a Jet text literal.
        Stringa = "SELECT Campi.Campo, Campi.Contatore,  Campi.Tipo, Campi.PrimaryKey, Campi.Index, Campi.ricerca FROM Tabelle INNER JOIN Campi ON Tabelle.id = Campi.IdTabella WHERE (((Tabelle.NomeTabella)=""" & Combo1.Text & """)) ORDER BY campi.id;"
        Rs.Open(Stringa, DBStruttura, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

        ' When the ordered query returns nothing, it is run again with Campi.* and no ORDER BY.
        ' The later loops read only contatore, campo and Tipo, which both queries supply.
        If Rs.EOF Then
            Rs.Close()
            Rs.Open("SELECT Campi.* FROM Tabelle INNER JOIN Campi ON Tabelle.id = Campi.IdTabella WHERE (((Tabelle.NomeTabella)=""" & Combo1.Text & """));", DBStruttura, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        End If


        PrintLine(1, "<!--  *************************************************************************************  --> ")

        PrintLine(1, "<!--  Questa procedura è stata scritta da : Mario Bianchi                                    --> ")


        PrintLine(1, "<!--  Funzione : Scrive_INS_Asp  Inserimento Nuovo Record                                                                 --> ")
        ' Today puts the generation date into the page's header comment, so each regenerated page
        ' differs on this line.
        PrintLine(1, "<!--   Data    : " & Today & "                                                                 -->")

        PrintLine(1, "<!--  *************************************************************************************  --> ")
        PrintLine(1, "<html> ")
        PrintLine(1, "    <head> ")

        PrintLine(1, "        <TITLE>" & Combo1.Text & "</TITLE> ")
        PrintLine(1, "        <Style> ")
        PrintLine(1, "            A:{font-family:arial;color:#003399; text-decoration:none;font-style:normal;font-weight:bold;font-size:12px;} ")
        PrintLine(1, "            A:visited{font-family:arial;color:#003399; text-decoration:none;font-style:normal;font-weight:bold;font-size:12px;} ")
        PrintLine(1, "            A:hover{font-family:arial;color:#FFFFCC;text-decoration:none;font-style:normal;font-weight:bold;font-size:12px;background:#336699} ")
        PrintLine(1, "            .MiniBlu{font-family:arial;color:#006699;text-decoration:none;font-style:normal;font-weight:bold;font-size:12px} ")
        PrintLine(1, "            .flat { ")
        PrintLine(1, "            font-family:arial; ")
        PrintLine(1, "            color:#003399;  ")
        PrintLine(1, "            text-decoration:none; ")
        PrintLine(1, "            font-style:normal; ")
        PrintLine(1, "            font-size:14px; ")
        PrintLine(1, "            border:solid 1px #000000; ")
        PrintLine(1, "            letter-spacing:1px; ")
        PrintLine(1, "            vertical-align: middle; ")
        PrintLine(1, "            } ")
        PrintLine(1, "            .Stile1 { ")
        PrintLine(1, "            font-size: 16px; ")
        PrintLine(1, "            font-weight: bold; ")
        PrintLine(1, "            font-family: Arial, Helvetica, sans-serif; ")
        PrintLine(1, "            color:#006699; ")
        PrintLine(1, "            } ")
        PrintLine(1, "            .chiudi{display:none;}  ")
        PrintLine(1, "            .apri{}  ")
        PrintLine(1, "            .father{   ")
        PrintLine(1, "            font-family:Arial, ""trebuchet MS"", Verdana;   ")
        PrintLine(1, "            font-size:16px;   ")
        PrintLine(1, "            font-color:#003399;   ")
        PrintLine(1, "            cursor:hand;   ")
        PrintLine(1, "            font-weight: bold;   ")
        PrintLine(1, "            color: #003399;   ")
        PrintLine(1, "            }   ")
        PrintLine(1, "            .soon{   ")
        PrintLine(1, "            font-family:Arial, ""trebuchet MS"", Verdana;   ")
        PrintLine(1, "            font-size:16px;   ")
        PrintLine(1, "            font-color:#003399;   ")
        PrintLine(1, "            cursor:hand;   ")
        PrintLine(1, "            font-weight: bold;   ")
        PrintLine(1, "            color: #003399;   ")

        PrintLine(1, "            }   ")
        PrintLine(1, "            .bordato{border:solid 1px #003399}    ")

        PrintLine(1, "        </style> ")


        ' ApriHidden switches the element sHidden0 between the chiudi class, which is hidden by
        ' display:none, and the empty apri class. This shows or hides the box with the file path
        ' further down the page.
        PrintLine(1, "        <script>  ")

        PrintLine(1, "            function ApriHidden(){  ")
        PrintLine(1, "             //alert(""''''"");      ")
        PrintLine(1, "                     if (sHidden0.className==""apri""){  ")
        PrintLine(1, "                         sHidden0.className=""chiudi"";  ")
        PrintLine(1, "                         //alert(document.fileClosed.src);  ")
        PrintLine(1, "                        // document.fileClosed.src=""chiusa.gif""  ")
        PrintLine(1, "                     }else if (sHidden0.className=""chiudi"") {  ")
        PrintLine(1, "                             sHidden0.className=""apri"";  ")
        PrintLine(1, "                       //      document.fileClosed.src=""aperta.gif""  ")
        PrintLine(1, "                     }  ")
        PrintLine(1, "            }  ")
        PrintLine(1, "        </script>  ")
        '*********************************************************
        'Se esiste un campo Login viene controllata l'autorizzazione
        '*********************************************************
        If Len(Trim(CampoNomeUser)) > 0 And Len(Trim(CampoNomePassword)) > 0 Then
            ' The login check is emitted only when both the user field name and the password field
            ' name are set. The generated Identifica stores the table name plus ".asp" in
            ' Session("FormChiama") and redirects to Login.html while Session("Identificato") is
            ' "False" or empty.
            PrintLine(1, "<%")
            PrintLine(1, " Function Identifica()")
            PrintLine(1, " If Session(""Identificato"") = ""False"" or Session(""Identificato"") = """" then")
            PrintLine(1, " Session(""FormChiama"") = """ & Combo1.Text & ".asp""")
            PrintLine(1, "     response.redirect(""Login.html"")")
            PrintLine(1, " else")
            PrintLine(1, " response.write(Session(""Identificato""))")
            PrintLine(1, " end if")
            PrintLine(1, "    end Function")
            PrintLine(1, " ")
            PrintLine(1, "%>")
        Else
            ' Without login fields, the generated page marks the session as identified straight
            ' away.
            PrintLine(1, "<%")
            PrintLine(1, "    Session(""Identificato"") = ""True""")
            PrintLine(1, "%>")
        End If
        PrintLine(1, "        <% ")

        PrintLine(1, "            '*********************************************************** ")
        ' Inserisci is the server-side routine that does the insert. It is only declared here and
        ' is called further down, when the page is requested with a non-empty sTipoOperazione.
        PrintLine(1, "             Sub Inserisci ")
        PrintLine(1, "            '********************************************************** ")
        PrintLine(1, "            ' inserisce i dati inseriti dentro il form ")
        PrintLine(1, "            ' Il campo contatore non lo inserisce perchè  ")
        PrintLine(1, "            ' ci penserà automaticamente il database ")
        PrintLine(1, "            ' se volete gestirlo togliete i commenti sul ")
        PrintLine(1, "            ' blocco ""'// ricerca Numero Max + 1 per il campo ID""        ")
        PrintLine(1, "            ' qui sotto ")
        PrintLine(1, "            '********************************************************** ")
        PrintLine(1, "                 " & vbTab & " ")
        PrintLine(1, "                       Dim objConn ")
        PrintLine(1, "                       Dim objRs ")
        PrintLine(1, "                       Dim RsId ")
        PrintLine(1, "                       Dim Rs ")
        PrintLine(1, "                       Dim sSql ")
        ' First pass: one VBScript variable for each non-counter field, named "s" plus the field
        ' name with its spaces removed, and loaded from the query-string key of the same name. A
        ' field "Data Nascita" gives sDataNascita, read from Request.querystring("sDataNascita"),
        ' which matches the input name that the form loop writes.
        Rs.MoveFirst()
        While Not Rs.EOF
            If Rs.Fields("contatore").Value = False Then
                PrintLine(1, "         Dim s" & Replace(Rs.Fields("campo").Value, " ", ""))

                PrintLine(1, "          s" & Replace(Rs.Fields("campo").Value, " ", "") & "= Request.querystring(""s" & Replace(Rs.Fields("campo").Value, " ", "") & """)")
                PrintLine(1, "'      response.write(s" & Replace(Rs.Fields("campo").Value, " ", "") & """<BR>)")
            End If


            Rs.MoveNext()
        End While
        ' Server.MapPath resolves ServerMapPath, the database file name that mnuLoad_Click splits
        ' off the chosen path. It resolves relative to the page, so the .mdb is expected in the
        ' same web folder as the generated page.
        PrintLine(1, "                       Set objConn = Server.CreateObject(""ADODB.Connection"") ")
        PrintLine(1, "                           objConn.Open(""Provider = Microsoft.Jet.OLEDB.4.0; Data Source ="" &  Server.MapPath(""" & ServerMapPath & """)) ")
        ' The lines that look up Max + 1 for an ID are written as VBScript comments. They take
        ' effect only if someone uncomments them by hand in the generated page.
        PrintLine(1, "                                   '// ricerca Numero Max + 1 per il campo ID ")
        PrintLine(1, "                                   'Set RsId = Server.CreateObject(""ADODB.Recordset"") ")
        PrintLine(1, "                                   'set RsId = objConn.Execute(""SELECT Max(([Telefoni].[ID])) AS Id FROM Telefoni;"") ")
        PrintLine(1, "                                    'dim Contatore ")
        PrintLine(1, "                                   'contatore = Rsid.fields(""Id"") + 1 ")
        PrintLine(1, "                                  ' response.write(""Contatore = "" & contatore & ""<br>"") ")
        PrintLine(1, "                       Set objRs = Server.CreateObject(""ADODB.Recordset"") ")
        PrintLine(1, "                       set Rs = Server.CreateObject(""ADODB.Recordset"") ")
        ' Cursor type 3 and lock type 3 are adOpenStatic and adLockOptimistic, which allow the
        ' AddNew and Update that follow. The table name is bracketed so that names with spaces
        ' still open.
        PrintLine(1, "                       rs.open(""Select * from [" & Combo1.Text & "]""), objConn,3,3 ")
        PrintLine(1, "                       rs.addnew ")
        PrintLine(1, "")

        ' Second pass: each non-counter field is set only when its request value is non-empty, so
        ' blank inputs leave the column at its database default. A Boolean field gets True
        ' whenever anything was sent: a ticked checkbox sends "1" and an unticked one sends
        ' nothing. The record field keeps its real name, spaces included, while the variable uses
        ' the stripped name.
        Rs.MoveFirst()
        While Not Rs.EOF
            If Rs.Fields("contatore").Value = False Then
                If Rs.Fields("Tipo").Value <> "Boolean" Then
                    PrintLine(1, "                         if len(s" & Replace(Rs.Fields("Campo").Value, " ", "") & ") > 0 then ")
                    PrintLine(1, "                         rs.fields(""" & Rs.Fields("Campo").Value & Chr(34) & ").value =  s" & Replace(Rs.Fields("Campo").Value, " ", "") & "  ")
                    PrintLine(1, "                         end if ")
                Else
                    PrintLine(1, "                         if len(s" & Replace(Rs.Fields("Campo").Value, " ", "") & ") > 0 then    ' nel caso di check / boolean ")
                    PrintLine(1, "                         rs.fields(""" & Rs.Fields("Campo").Value & Chr(34) & ").value =  true ")
                    PrintLine(1, "                         end if ")
                End If
            Else
                ' Counter fields are written as commented-out assignments because the database
                ' fills them. Here their name is used as it stands, without removing spaces.
                PrintLine(1, "  '  ************** campo contatore *********************************************************************************  ")
                PrintLine(1, "'                         if len(s" & Rs.Fields("Campo").Value & ") > 0 then ")
                PrintLine(1, "'                         rs.fields(""" & Rs.Fields("Campo").Value & Chr(34) & ").value =  s" & Rs.Fields("Campo").Value & "  ")
                PrintLine(1, "'                         end if ")
            End If

            Rs.MoveNext()
        End While
        Rs.MoveFirst()
        PrintLine(1, "                         rs.update ")
        PrintLine(1, "                         rs.close ")

        PrintLine(1, "             end sub  ")
        PrintLine(1, "            %> ")
        PrintLine(1, "    </head> ")

        ' This is the same test as the Identifica block above, and it decides whether onLoad calls
        ' Identifica. The two tests must stay identical, or the page would call a function it
        ' never defines.
        If Len(Trim(CampoNomeUser)) > 0 And Len(Trim(CampoNomePassword)) > 0 Then
            PrintLine(1, "<body bgcolor=#f7f4f4 onLoad=""<%Identifica%>"">")
        Else
            PrintLine(1, "<body bgcolor=#f7f4f4>")
        End If
        ' Index.Html and Picture/home64.png are relative links, so the generated page expects them
        ' in its own web folder.
        PrintLine(1, "        <a href=""Index.Html"" title=""Indietro alla pagina home"" target=""_parent"" ><img src=""Picture/home64.png"" width=""54"" height=""54""></a>    ")
        PrintLine(1, "        <Center> ")
        PrintLine(1, "            <table> ")
        PrintLine(1, "                <tr> ")
        PrintLine(1, "                    <td > ")
        PrintLine(1, "                        <div onClick=""ApriHidden();"" align=""center"">  ")
        PrintLine(1, "                            <span class=""father""><a href=""#"">Percorso File</a></span>  ")
        PrintLine(1, "                        </div> ")
        PrintLine(1, "                        <div id=""sHidden0"" class=""chiudi""> ")
        PrintLine(1, "                            <table border=""0"" cellspacing=""4"" cellpadding=""0"" class=""bordato""> ")
        PrintLine(1, "                                <tr> ")
        PrintLine(1, "                                    <td width=""20"" align=""center"">&nbsp</td> ")
        ' The link text shows the local path where this page was written, built the same way as
        ' the FileOpen path. It stays hidden until ApriHidden opens the box.
        PrintLine(1, "                                    <td class=""soon""><a href=""#""  target=""Principale"" onClick=""ApriHidden();"">" & FileName & "\" & Combo1.Text & "Ins.Asp</a></td> ")
        PrintLine(1, "                                </tr> ")
        PrintLine(1, "                            </table> ")
        PrintLine(1, "                        </div> ")
        PrintLine(1, "                    </td> ")
        PrintLine(1, "                </tr> ")
        PrintLine(1, "            </table> ")
        PrintLine(1, "        </center> ")
        PrintLine(1, "        <Center> ")
        PrintLine(1, "            <table border=""0"" width=""70%"" align=""Center""> ")
        PrintLine(1, "                <tr> ")
        PrintLine(1, "                    <div align=""left""> ")
        PrintLine(1, "                        <td width=""60%""><span class=""Stile1"">Inserimento Nuovo Record</span></td> ")
        PrintLine(1, "                    </div> ")
        PrintLine(1, "                    <td width=""30%""> ")
        ' The help link opens, in a small new window, a page named after the table in upper case
        ' followed by "HLP.Asp".
        PrintLine(1, "                        <div align=""Left""><a href=""#"" style=""cursor:help"" onClick=""window.open('" & UCase(Combo1.Text) & "HLP.Asp','','width=250, height=200;toolbar=no,fullscreen=2')"">help</a></div> ")
        PrintLine(1, "                    </td> ")
        PrintLine(1, "                </tr> ")
        PrintLine(1, "            </table> ")
        ' The demo paragraph receives the success message that script sets after an insert. In the
        ' form branch it is emptied instead.
        PrintLine(1, "            <p id=""demo""></p> ")

        PrintLine(1, "            <hr> ")
        PrintLine(1, "            <% ")
        PrintLine(1, "                Dim sTipoOperazione ")
        PrintLine(1, "                sTipoOperazione = Request.QueryString(""sTipoOperazione"") ")
        PrintLine(1, "                %> ")
        ' The request value sTipoOperazione decides which half of the page is sent. With a value,
        ' Inserisci runs, then a success message and a button back to the empty form appear.
        ' Without one, the input form is shown. The matching end if is written near the end, so
        ' the footer links appear only with the form.
        PrintLine(1, "            <%if not isnull(sTipoOperazione) and (sTipoOperazione <> """") then  ")
        PrintLine(1, "                '************************************ ")
        PrintLine(1, "                ' entra nella SUB e inserisce i dati ")
        PrintLine(1, "                '************************************ ")
        PrintLine(1, "                         Inserisci ")
        PrintLine(1, "                '*************************************   ")
        PrintLine(1, "                %> ")
        PrintLine(1, "            <script> ")
        PrintLine(1, "                document.getElementById(""demo"").innerHTML = ""<strong>Record inserito con successo!!</strong>"" // <br><br><a href='" & Combo1.Text & "Ins.Asp'>Continua Inserimento</a>""; ")
        PrintLine(1, "            </script> ")
        PrintLine(1, "            <button name=""nome"" onclick=""location.href='" & Combo1.Text & "Ins.Asp'"">Continua Inserimento</button> ")
        PrintLine(1, "            <%else%> ")
        PrintLine(1, "            </div> ")

        PrintLine(1, "            <script> ")
        PrintLine(1, "                document.getElementById(""demo"").innerHTML = """"; ")
        PrintLine(1, "            </script> ")
        PrintLine(1, "            <% ")
        PrintLine(1, "                %> ")
        PrintLine(1, "            <center> ")
        ' With method="get", the browser replaces the query string in the action with the form
        ' fields, so the "Ok" written here is not sent. The hidden sTipoOperazione field, filled
        ' by sSottometti, is what triggers the insert.
        PrintLine(1, "                <form name=""pageForm"" action=""" & Combo1.Text & "Ins.Asp?sTipoOperazione=Ok"" method=""get""> ")
        PrintLine(1, "                    <table width=""70%"" height=""157"" border=""0"" align=""Center""> ")

        ' Third pass: one table row for each field. Boolean fields get a checkbox with value 1,
        ' Memo fields a 150 by 20 textarea, and all others a text input, each named with the same
        ' stripped "s" name that Inserisci reads. The type test here ignores case.
        Rs.MoveFirst()
        While Not Rs.EOF
            If Rs.Fields("contatore").Value = False Then
                If LCase(Rs.Fields("tipo").Value) = "boolean" Then
                    PrintLine(1, "                        <tr> ")
                    PrintLine(1, "                        <td claSS=""MiniBlu""  width=""50%""> ")
                    PrintLine(1, "                            " & Rs.Fields("campo").Value & "&nbsp; ")
                    PrintLine(1, "                        </td> ")
                    PrintLine(1, "                        <td claSS=""MiniBlu""  width=""50%""> ")
                    PrintLine(1, "                            <input name=""s" & Replace(Rs.Fields("campo").Value, " ", "") & Chr(34) & " type=" & Chr(34) & "checkbox" & Chr(34) & "  value=" & Chr(34) & "1" & Chr(34) & "> ")
                    PrintLine(1, "                        </td> ")
                    PrintLine(1, "                        </tr> ")
                ElseIf LCase(Rs.Fields("tipo").Value) = "memo" Then
                    PrintLine(1, "                        <tr> ")
                    PrintLine(1, "                          <td claSS=""MiniBlu""  width=""50%""> ")
                    PrintLine(1, "                            " & Rs.Fields("campo").Value & "&nbsp; ")
                    PrintLine(1, "                          </td> ")
                    PrintLine(1, "                          <td claSS=""MiniBlu""  width=""50%""> ")
                    PrintLine(1, "                            <textarea name=" & Chr(34) & "s" & Replace(Rs.Fields("campo").Value, " ", "") & Chr(34) & " cols=" & Chr(34) & "150" & Chr(34) & " rows=" & Chr(34) & "20" & Chr(34) & "></textarea> ")
                    PrintLine(1, "                          </td> ")
                    PrintLine(1, "                        </tr> ")
                Else
                    PrintLine(1, "                        <tr> ")
                    PrintLine(1, "                            <td claSS=""MiniBlu""  width=""50%""> ")
                    PrintLine(1, "                                " & Rs.Fields("campo").Value & "&nbsp; ")
                    PrintLine(1, "                            </td> ")
                    PrintLine(1, "                            <td claSS=""MiniBlu""  width=""50%""> ")
                    PrintLine(1, "                                <input class=""flat"" type=""text"" value="""" name=""s" & Replace(Rs.Fields("campo").Value, " ", "") & Chr(34) & "> ")
                    PrintLine(1, "                            </td> ")
                    PrintLine(1, "                        </tr> ")
                End If
            Else
                ' Counter fields show a disabled ID box. Browsers do not submit disabled inputs,
                ' so no value for it reaches Inserisci. The field name is used as it stands,
                ' without removing spaces.
                PrintLine(1, "<!-- '  ************** campo contatore ********************************************************************************* -->")
                PrintLine(1, "                        <tr> ")
                PrintLine(1, "                            <td claSS=""MiniBlu""  width=""50%""> ")
                PrintLine(1, "                                ID&nbsp; ")
                PrintLine(1, "                            </td> ")
                PrintLine(1, "                            <td claSS=""MiniBlu""  width=""50%""> ")
                PrintLine(1, "                                <input class=""flat"" type=""text"" value="""" name=""s" & Rs.Fields("campo").Value & Chr(34) & " Disabled> ")
                PrintLine(1, "                            </td> ")
                PrintLine(1, "                        </tr> ")
            End If
            Rs.MoveNext()

        End While

        ' sSottometti stores its second argument in the hidden sTipoOperazione field and submits
        ' the form only if the user confirms. The Inserisci button passes 'insert'.
        PrintLine(1, "                        <script language=""JavaScript""> ")
        PrintLine(1, "                            function sSottometti(myForm,val){ ")
        PrintLine(1, "                                // alert(document.pageForm.stelefono.value); ")
        PrintLine(1, "                               //  alert(myForm.name); confirm ")
        PrintLine(1, "                               myForm.sTipoOperazione.value=val;  ")
        PrintLine(1, "                                // alert(pageForm.sTipoOperazione.value); ")
        PrintLine(1, "                                //and = && ")
        PrintLine(1, "                                //or = || ")
        PrintLine(1, "                                var k = window.confirm('sei sicuro di modificare i valori in base dati'); ")
        PrintLine(1, "                                if (k) { ")
        PrintLine(1, "                                    //if (myForm.s.value=="""")  { ")
        PrintLine(1, "                                       // alert(""il campo  deve essere valorizzati""); ")
        PrintLine(1, "                                        //myForm.s.focus(); ")
        PrintLine(1, "                                        //document.pageForm.s.focus();   ")
        PrintLine(1, "                                        //} ")
        PrintLine(1, "                                            myForm.submit();             ")
        PrintLine(1, "                                } ")
        PrintLine(1, "                            } ")
        PrintLine(1, "                        </script> ")
        ' This hidden field must keep the name sTipoOperazione, because both sSottometti and the
        ' server-side test at the top of the body read it by that name.
        PrintLine(1, "                        <input type=""hidden"" name=""sTipoOperazione"" value=""""> ")

        PrintLine(1, "                        <tr> ")
        PrintLine(1, "                            <td width=""100%"" height=""69"" colspan=""6"" bgcolor=""#f7f4f4""> ")
        PrintLine(1, "                                <Hr> ")
        PrintLine(1, "                            </td> ")
        PrintLine(1, "                        </tr> ")
        PrintLine(1, "                        <tr> ")
        PrintLine(1, "                            <td width=""100%"" height=""37"" colspan=""6"" bgcolor=""#f7f4f4""> ")
        PrintLine(1, "                                <div align=""center""> ")
        PrintLine(1, "                                    <p> ")
        PrintLine(1, " <!--                                       <input type=""submit"" value=""Inserisci submit"">     -->                     ")
        PrintLine(1, "                                        <input  name=""Inserisci"" type=""button"" value=""Inserisci submit"" onclick=""javaScript:sSottometti(this.form,'insert');"">  ")
        PrintLine(1, " <!--                                        <input class=""mioBottone"" type=""button"" value=""inserisci"" name=""button1"" onclick=""javaScript:sSottometti(this.form,'insert');"">")
        PrintLine(1, "&nbsp;&nbsp;&nbsp;   -->")
        PrintLine(1, "                                    </p> ")
        PrintLine(1, "                                </div> ")
        PrintLine(1, "                            </td> ")
        PrintLine(1, "                        </tr> ")
        PrintLine(1, "                    </table> ")
        PrintLine(1, "                </form> ")
        PrintLine(1, "            </Center> ")

        PrintLine(1, "        </Center> ")
        PrintLine(1, "        <hr> ")
        PrintLine(1, "        <A HREF=""mailto:autore@esempio.example"">E-Mail: Mario Bianchi</A> ")
        PrintLine(1, "        <center><a href=""javascript:history.back()"">TORNA INDIETRO</a></center> ")
        ' Closes the server-side if that was opened before the form. Everything from the else
        ' branch down to here is sent only when no insert was requested.
        PrintLine(1, "        <%end if%> ")
        PrintLine(1, "    </body> ")
        PrintLine(1, "</html> ")

        ' Closing file 1 flushes the page to disk and frees the number for other writers such as
        ' mnuEsporta.
        FileClose(1)
        Exit Sub

' The message shows the error number and description. File 1 is then closed so the number is free
' again, and the partly written page stays on disk.
ERR_INSASP:
        MsgBox(Err.Number & " / " & Err.Description, MsgBoxStyle.Critical, "KO")

        FileClose(1)
        ' The error is handed on, so the caller shows no success message.
        Err.Raise(Err.Number, , Err.Description)
    End Sub
End Class
