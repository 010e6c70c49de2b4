Partial Friend Class FrmExportHtml
	Inherits System.Windows.Forms.Form
#Region "Scrive i Dati sul file Ric.ASP (Ricerca su campo)"
    ''' <summary>
    ''' Generates &lt;table&gt;Ric.Asp, the search page for the table selected in Combo1, in the
    ''' folder FileName, writing through file number 1. For example, FileName "C:\Out" and table
    ''' "Clienti" give "C:\Out\ClientiRic.Asp". The generated page has a script part and a form. The
    ''' script part only acts once the form has been submitted. It builds a parameterised query,
    ''' runs it and, on a hit, redirects to &lt;table&gt;mod.asp. The form lists the table's fields
    ''' and the allowed operators. FileOpen raises an error if file number 1 is already open, so no
    ''' other generator may hold it while this runs.
    ''' </summary>
    Sub Scrive_RIC_ASP()


        ' SE il File esiste lo cancella
        FileOpen(1, FileName & "\" & Combo1.Text & "Ric.Asp", OpenMode.Output)


        PrintLine(1, "<%@Language=VBScript %>  ")

        ScriviPragma()

        ' Lets the form process pending window messages during generation.
        Application.DoEvents()

        PrintLine(1, "<%   ")

        PrintLine(1, "   '**************************************************  ")
        PrintLine(1, "   '               Ricerca  ")
        PrintLine(1, "   '**************************************************  ")
        ' On a first visit there is no Campo in the query string, so the page skips straight to
        ' the HTML form. The search code only runs after a submit.
        PrintLine(1, "   if len(request.QueryString(""" & "Campo" & """)) > 0 then   ")

        PrintLine(1, "'         Response.Write(""Campo = "" & Request.QueryString(""CAMPO"") & ""<BR>"")  ")

        PrintLine(1, "       Dim Conn  ")
        PrintLine(1, "       Dim rs  ")
        PrintLine(1, "       Dim sql  ")
        PrintLine(1, "   '******************************** Apre la connessione *************************************** ")
        PrintLine(1, "       Set Conn = Server.CreateObject(""ADODB.Connection"")  ")
        PrintLine(1, "       Conn.open(Session(""StringaConnessione""))  ")
        PrintLine(1, "       Set rs = Server.CreateObject(""ADODB.Recordset"")   ")
        PrintLine(1, "       dim Stringa  ")
        PrintLine(1, "       dim Operazione, Valore, CmdRicerca  ")
        PrintLine(1, "       Operazione = request.QueryString(""" & "Operazione" & """)  ")
        ' Any operator outside the four listed becomes "=". For example, ">=" or an empty value
        ' turns into "=". The text that goes into the SQL statement is therefore always one of
        ' five operators.
        PrintLine(1, "       if Operazione <> "">"" and Operazione <> ""<"" and Operazione <> ""<>"" and Operazione <> ""Like"" then Operazione = ""=""  ")
        PrintLine(1, "       Valore = request.QueryString(""" & "MyValore" & """)  ")
        PrintLine(1, "   '******************************************************************************************** ")

        ' Apre il database principale
        RsDBStruttura = New ADODB.Recordset

        ' Takes the selected table's fields that are flagged as search, counter, primary key or
        ' index fields. Double quotes in the table name are doubled so that they stay inside the
        ' string literal of the structure query.
        RsDBStruttura.Open("SELECT Campi.Campo, Campi.Tipo, Campi.lungo, Campi.Contatore, Campi.PrimaryKey, Campi.Index, Campi.Ricerca " & _
            "FROM Tabelle INNER JOIN Campi ON Tabelle.id = Campi.IdTabella WHERE ((Tabelle.NomeTabella)=""" & Replace(Combo1.Text, """", """""") & """) AND (((Campi.Ricerca)=True) OR ((Campi.Contatore)=True) OR ((Campi.PrimaryKey)=True) OR ((Campi.Index)=True)) ORDER BY Tabelle.NomeTabella, Campi.Contatore, Campi.PrimaryKey, Campi.Index;", DBStruttura, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

        ' If no field carries any of those flags, the query is reopened for all fields of the
        ' table, so the page still gets a field list. The table must have at least one field,
        ' because the MoveFirst calls later expect a row.
        If RsDBStruttura.EOF = True Then
            RsDBStruttura.Close()
            RsDBStruttura.Open("SELECT Campi.Campo, Campi.Tipo, Campi.lungo, Campi.Contatore, Campi.PrimaryKey, Campi.Index, Campi.Ricerca " & _
             "FROM Tabelle INNER JOIN Campi ON Tabelle.id = Campi.IdTabella WHERE (((Tabelle.NomeTabella)=""" & Replace(Combo1.Text, """", """""") & """)) ORDER BY Tabelle.NomeTabella, Campi.Contatore, Campi.PrimaryKey, Campi.Index; ", DBStruttura, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        End If

        ' Primo makes the first emitted branch an "if" and every later one an "Elseif". Memo
        ' fields are skipped entirely, so they get no branch.
        Dim Primo As Boolean
        Primo = True
        While RsDBStruttura.EOF = False
            If LCase(RsDBStruttura.Fields("Tipo").Value) <> "memo" Then
                If Primo = True Then
                    PrintLine(1, "        if Request.QueryString(""" & "Campo" & """) = """ & RsDBStruttura.Fields("Campo").Value & """" & " then  ")
                    Primo = False
                Else
                    PrintLine(1, "        Elseif Request.QueryString(""" & "Campo" & """) = """ & RsDBStruttura.Fields("Campo").Value & """" & " then  ")
                End If

                ' Writes the field's type into the generated page as a VBScript comment.
                PrintLine(1, "    '    ******** il campo e' " & RsDBStruttura.Fields("Tipo").Value)

                ' In all three branches the command text is the same: "Select * from T where [F] "
                ' & Operazione & " ?". Only the sql text differs. Text values are wrapped in
                ' chr(34) and dates in chr(35) ("#"); other types are left bare. For example,
                ' field Nome, "=" and Rossi give stringa "Select * from T where [Nome] = ?" and
                ' sql "Nome =\"Rossi\"".
                If LCase(RsDBStruttura.Fields("Tipo").Value) = "testo" Then
                    PrintLine(1, "        stringa = ""Select * from " & Combo1.Text & " where [" & RsDBStruttura.Fields("Campo").Value & "] "" & Operazione & "" ?""")
                    PrintLine(1, "        sql =   request.QueryString(""" & "Campo" & """) & "" "" & request.QueryString(""" & "Operazione" & """) & chr(34) & request.QueryString(""" & "MyValore" & """) & chr(34)")
                Else
                    If LCase(RsDBStruttura.Fields("Tipo").Value) = "date" Then
                        PrintLine(1, "        stringa = ""Select * from " & Combo1.Text & " where [" & RsDBStruttura.Fields("Campo").Value & "] "" & Operazione & "" ?""")
                        PrintLine(1, "        sql =   request.QueryString(""" & "Campo" & """) & "" "" & request.QueryString(""" & "Operazione" & """)    & Chr(35)   &  request.QueryString(""" & "MyValore" & """) & Chr(35)")
                    Else
                        PrintLine(1, "        stringa = ""Select * from " & Combo1.Text & " where [" & RsDBStruttura.Fields("Campo").Value & "] "" & Operazione & "" ?""")
                        PrintLine(1, "        sql =   request.QueryString(""" & "Campo" & """) & "" "" & request.QueryString(""" & "Operazione" & """) & request.QueryString(""" & "MyValore" & """)")
                    End If
                End If
                PrintLine(1, "  ")
            End If
            RsDBStruttura.MoveNext()

        End While


        PrintLine(1, "        end if  ")
        PrintLine(1, "  ")
        ' For Like, a "%" is appended to the parameter value. In sql, the "%" is inserted before
        ' the last character, which is the closing delimiter. For example, "Nome Like\"Ros\""
        ' becomes "Nome Like\"Ros%\"".
        PrintLine(1, "           if request.QueryString(""" & "Operazione" & """) = ""Like"" then  ")
        PrintLine(1, "           Valore = Valore & ""%""  ")
        PrintLine(1, "           sql = Left(sql, Len(sql) - 1) & ""%"" & Right(sql, 1)  ")
        PrintLine(1, "           end if  ")
        PrintLine(1, "  ")
        PrintLine(1, "        'RESPONSE.Write(""Stringa 1 parte "" & STRINGA & ""<BR>"")  ")
        PrintLine(1, "        'response.end  ")

        PrintLine(1, "   '******************************** Apre recordset RS  ********************************************* ")
        ' Errors from here on do not stop the page. The Err.Number test after rs.open reports them
        ' instead.
        PrintLine(1, "       ON ERROR RESUME NEXT  ")
        ' stringa stays empty when Campo matches no generated branch, for example a memo field
        ' picked in the form. The page then selects the whole table, with no "?" and so no
        ' parameter.
        PrintLine(1, "      if len(stringa) = 0 then ")
        PrintLine(1, "         'response.write(""stringa vuota"" & ""<br>"") ")
        PrintLine(1, "          stringa = ""Select * from " & Combo1.Text & """ ")
        PrintLine(1, "       end if ")
        PrintLine(1, "   Set rs = Server.CreateObject(""ADODB.Recordset"")   ")
        PrintLine(1, "   Set CmdRicerca = Server.CreateObject(""ADODB.Command"")  ")
        PrintLine(1, "   Set CmdRicerca.ActiveConnection = Conn  ")
        PrintLine(1, "   CmdRicerca.CommandText = Stringa  ")
        ' The ADO constants are 200 = adVarChar and 1 = adParamInput, with a size of one more than
        ' the value's length. The searched value travels as a parameter, not as SQL text.
        PrintLine(1, "   if InStr(Stringa, ""?"") > 0 then CmdRicerca.Parameters.Append CmdRicerca.CreateParameter("""", 200, 1, Len(Valore) + 1, Valore)  ")
        ' The cursor and lock values 3, 3 are adOpenStatic and adLockOptimistic.
        PrintLine(1, "       rs.open CmdRicerca, , 3, 3  ")
        PrintLine(1, "       IF ERR.NUMBER > 0 or rs.eof then  ")
        PrintLine(1, "                    response.write(Err.description & ""<br>"")  ")
        PrintLine(1, "                    response.write(""Record Non Trovato"" & ""<br>"")  ")
        PrintLine(1, "         else  ")
        PrintLine(1, "         '**************   caricamento pagina Modifica.asp ************************* ")
        ' After the While loop the structure recordset sits at EOF. Rewinding gives the first
        ' field's name, which is used only by the commented-out redirect line below.
        RsDBStruttura.MoveFirst()
        PrintLine(1, "'         response.redirect(""" & Combo1.Text & "mod.asp?" & RsDBStruttura.Fields("Campo").Value & "=" & """" & " & rs.fields(""" & RsDBStruttura.Fields("Campo").Value & """" & ") )  ")
        ' On a hit, the page redirects to the table's mod.asp, passing the sql text built above
        ' (not stringa) in RicercaMod.
        PrintLine(1, "          response.redirect(""" & Combo1.Text & "mod.asp?RicercaMod=" & """ &  sql)")

        PrintLine(1, "         '**************   caricamento pagina Modifica.asp ************************* ")

        PrintLine(1, "      end if  ")
        PrintLine(1, "    End if  ")
        PrintLine(1, "    %>  ")
        PrintLine(1, "")
        PrintLine(1, "")
        PrintLine(1, "<head> ")
        PrintLine(1, "   <meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"" /> ")
        PrintLine(1, "   <title>Ricerca Record</title> ")
        PrintLine(1, "</head> ")
        PrintLine(1, "<body > ")
        PrintLine(1, "   <center> ")
        PrintLine(1, "   <hr> ")
        PrintLine(1, "   <a href=""Index.Html"" title=""Indietro alla pagina home"" target=""_parent"" ><img src=""Picture/home64.png"" width=""54"" height=""54""  align=""Left""></a> <br>    ")
        PrintLine(1, "   <a2><strong>Ricerca su Recordset</strong></a2> ")
        PrintLine(1, "   <br> <br>   ")
        PrintLine(1, "   <hr> ")
        PrintLine(1, "   <p>&nbsp;</p> ")
        PrintLine(1, "   <p>&nbsp;</p> ")
        PrintLine(1, "   <table align=""center"" width=""50%"" border=""1""> ")
        PrintLine(1, "      <tr> ")
        PrintLine(1, "         <td align=""center"">Nome Campo</td> ")
        PrintLine(1, "         <td align=""center"">Operazione</td> ")
        PrintLine(1, "         <td>Valore</td> ")
        PrintLine(1, "         <form action="""" method=""Get"" name=""Ricerca""> ")
        PrintLine(1, "      <tr><td align=""center"" width=""30%"">  ")
        PrintLine(1, "      <select NAME= ""Campo""  autofocus required>  ")


        ' This second pass lists every row of the structure recordset as an option, memo fields
        ' included, even though the search branches skip them.
        RsDBStruttura.MoveFirst()
        While RsDBStruttura.EOF = False
            PrintLine(1, "      <option value= """ & RsDBStruttura.Fields("Campo").Value & """" & " >" & RsDBStruttura.Fields("Campo").Value & " </option>      ")
            RsDBStruttura.MoveNext()
        End While

        PrintLine(1, "      </select>  ")
        PrintLine(1, "      </td>  ")
        PrintLine(1, "      <td width=""30%"" align=""center"">  ")
        ' These option values are exactly the operators that the whitelist in the generated script
        ' keeps.
        PrintLine(1, "      <select NAME= ""Operazione"" autofocus required>  ")
        PrintLine(1, "      <option value= ""="" alt=""Uguale a"" selected> = </option>      ")
        PrintLine(1, "      <option value= "">"" alt=""Superiore a""> > </option>    ")
        PrintLine(1, "      <option value= ""<""  alt=""Inferiore a""> < </option>    ")
        PrintLine(1, "      <option value= ""<>""  alt=""Diverso di""> <> </option>    ")
        PrintLine(1, "      <option value= ""Like""  alt=""Like""> Like  </option>                  ")
        PrintLine(1, "      </select>  ")
        PrintLine(1, "      </td>  ")
        PrintLine(1, "      <td align=""left"" width=""30%"">  <INPUT TYPE=TEXT NAME=""MyValore"" SIZE=""60"" VALUE="""" /> </td>  ")
        PrintLine(1, "      </tr>  ")
        PrintLine(1, "      <tr>  ")
        PrintLine(1, "      <td colspan=""3"" align=""center"">  ")
        PrintLine(1, "      <br /><br />  ")
        PrintLine(1, "      <INPUT TYPE=submit NAME=""Registra2"" align=""Center"" SIZE=""60"" VALUE=""CERCA"" >    ")
        PrintLine(1, "      <br><br />   ")
        PrintLine(1, "      </td>  ")
        PrintLine(1, "      </tr>  ")
        PrintLine(1, "      </form>  ")
        PrintLine(1, "      </form>  ")
        PrintLine(1, "   </table> ")
        PrintLine(1, "</body> ")
        PrintLine(1, "</html>  ")

        ' Releases file number 1 for the next generator routine.
        FileClose(1)

    End Sub
#End Region
End Class
