' Generates a frame-based static HTML front end in the folder held in FileName. ElencoTabelle
' builds IndiceTabella.Html, a side menu with one collapsible block per List1 entry, and each
' block links to four ASP pages named after that entry. ScriveFrame writes two framesets,
' Index.html and FrameOk.html, which load that menu into the "Laterale" frame and give the menu
' links their "Principale" target frame. Both methods write through file number 1 and close it
' before they return, so neither may run while another caller has number 1 open.
Option Strict Off
Option Explicit On

Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class FrmExportHtml
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Walks List1 twice over the same index range: once to emit the JavaScript toggle functions
    ''' and once to emit the matching menu blocks. An empty List1 still yields a valid page with an
    ''' empty script and no menu.
    ''' </summary>
    Private Sub ElencoTabelle()
        Dim Indice As Integer

        
        ' OpenMode.Output creates or truncates the file, so each run fully replaces the previous
        ' menu page; FileName is treated as a folder and the page name is appended to it.
        FileOpen(1, FileName & "\IndiceTabella.Html", OpenMode.Output)

        PrintLine(1, "")
        PrintLine(1, "<!--  *************************************************************************************  -->")
        PrintLine(1, "<!--  Questa procedura è stata scritta da : Mario Bianchi                                    -->")
        PrintLine(1, "<!--  Funzione : ElencoTabelle                                                               -->")
        ' The header comment is stamped with the current date on every generation.
        PrintLine(1, "<!--   Data    :  " & Today & "                                                                 -->")
        PrintLine(1, "<!--  *************************************************************************************  -->")
        PrintLine(1, "")

        PrintLine(1, "<HTML>")
        PrintLine(1, "<HEAD>")
        PrintLine(1, "<TITLE>Menu Procedura</TITLE>")
        PrintLine(1, "<style>")
        PrintLine(1, " a:visited{font-color:#000000;}")
        PrintLine(1, " a:{font-color:#000000;}")
        PrintLine(1, " a:hover{font-color:#ff0000;text-decoration:underline}")
        ' "chiudi" hides an element and "apri" shows it with default styling; the generated
        ' scripts swap an element's className between these two to collapse or expand a menu
        ' block.
        PrintLine(1, " .chiudi{display:none;}")
        PrintLine(1, " .apri{}")
        PrintLine(1, " .father{")
        PrintLine(1, "     font-family:Arial, trebuchet MS, Verdana;")
        PrintLine(1, "     font-size:16px;")
        PrintLine(1, "     font-color:#003399; ")
        PrintLine(1, "     cursor:hand;")
        PrintLine(1, "     font-weight: bold; ")
        PrintLine(1, "     color: #003399; ")
        PrintLine(1, " }")
        PrintLine(1, " .soon{")
        PrintLine(1, "     font-family:Arial, trebuchet MS, Verdana;")
        PrintLine(1, "     font-size:16px;")
        PrintLine(1, "     font-color:#ff0000;")
        PrintLine(1, "     cursor:hand;")
        PrintLine(1, "     font-weight: bold; ")
        PrintLine(1, "     color: #003399; ")
        PrintLine(1, " }")
        PrintLine(1, " .bordato{border:solid 1px #003399}")
        PrintLine(1, ".Stile1 {color: #000099}")
        PrintLine(1, "</style>")
        PrintLine(1, "<script>")
        ' One function per entry, named "apri" plus the item text, so an item "Clienti" at index 0
        ' produces apriClienti(), which toggles the element with id sHidden0.
        For Indice = 0 To List1.Items.Count - 1
            PrintLine(1, "function apri" & VB6.GetItemString(List1, Indice) & "(){")
            PrintLine(1, " //alert(""''''"");    ")
            ' The element is reached by its id as a bare script name, so the index written here
            ' must equal the index given to the div id in the body loop below.
            PrintLine(1, "         if (sHidden" & Indice & ".className==""apri""){")
            PrintLine(1, "             sHidden" & Indice & ".className=""chiudi"";")
            PrintLine(1, "             //alert(document.fileClosed.src);")
            PrintLine(1, "             //document.fileClosed.src=""chiusa.gif""")
            PrintLine(1, "         }else if (sHidden" & Indice & ".className=""chiudi"") {")
            PrintLine(1, "                 sHidden" & Indice & ".className=""apri"";")
            PrintLine(1, "             //    document.fileClosed.src=""aperta.gif""")
            PrintLine(1, "         }")
            PrintLine(1, " ")
            PrintLine(1, "}")
        Next
        PrintLine(1, "</script>")

        PrintLine(1, "</HEAD>")
        PrintLine(1, "<BODY >")

        PrintLine(1, "<p>&nbsp;</p>")
        PrintLine(1, "<p>&nbsp;</p>")
        PrintLine(1, "<p>&nbsp;</p>")
        ' This loop must cover the same items in the same order as the script loop, because the
        ' onclick handler name comes from the item text while the hidden div id comes from the
        ' position.
        For Indice = 0 To List1.Items.Count - 1
            PrintLine(1, "<table>")
            PrintLine(1, "<tr>")
            PrintLine(1, " <td >")
            ' Clicking the table name calls the toggle function for this entry, e.g. apriClienti()
            ' for the item "Clienti".
            PrintLine(1, "     <div onclick=""apri" & VB6.GetItemString(List1, Indice) & "();"">")
            PrintLine(1, " <!--        <img src=""picture/chiusa.gif"" name=""fileClosed"">   -->")
            PrintLine(1, "         <span class=""father""><strong><a href=""#"">" & VB6.GetItemString(List1, Indice) & "</a></strong></span>")
            PrintLine(1, "     </div>")
            ' Every block starts with class "chiudi", so all submenus are collapsed when the page
            ' loads.
            PrintLine(1, "         <div id=""sHidden" & Indice & """ class=""chiudi"">")
            PrintLine(1, "             <table border=""0"" cellspacing=""0"" cellpadding=""0"">")
            PrintLine(1, "                 <tr>")
            PrintLine(1, "                     <td width=""30"">&nbsp;</td>")
            PrintLine(1, "                     <td>")
            PrintLine(1, "                         <table border=""0"" cellspacing=""4"" cellpadding=""0"" class=""bordato"">")
            PrintLine(1, "                             <tr>")
            PrintLine(1, "                                 <!--<td width=""20"" align=""center""><img src=""Picture/aperta.gif""></td> -->")
            ' The four links are built as item text plus a fixed suffix: "Clienti" yields
            ' ClientiLst.Asp, ClientiIns.Asp, ClientiMod.Asp and ClientiRic.Asp. All of them open
            ' in the frame named "Principale" that ScriveFrame declares.
            PrintLine(1, "                                 <td class=""soon""><a href=""" & VB6.GetItemString(List1, Indice) & "Lst.Asp""  target=""Principale"">Lista</a></td>")
            PrintLine(1, "                             </tr>")
            PrintLine(1, "                             <tr>")
            PrintLine(1, "                                 <!--<td width=""20"" align=""center""><img src=""Picture/aperta.gif""></td>  -->")
            PrintLine(1, "                                 <td class=""soon""><a href=""" & VB6.GetItemString(List1, Indice) & "Ins.Asp""  target=""Principale"">Inserimento</a></td>")
            PrintLine(1, "                             </tr>")
            PrintLine(1, "                             <tr>")
            PrintLine(1, "                                 <!--<td width=""20"" align=""center""><img src=""Picture/aperta.gif""></td>  -->")
            PrintLine(1, "                                 <td class=""soon""><a href=""" & VB6.GetItemString(List1, Indice) & "Mod.Asp""  target=""Principale"">Modifica</a></td>")
            PrintLine(1, "                             </tr>")
            PrintLine(1, "                             <tr>")
            PrintLine(1, "                                 <!--<td width=""20"" align=""center""><img src=""Picture/aperta.gif""></td>  -->")
            PrintLine(1, "                                 <td class=""soon""><a href=""" & VB6.GetItemString(List1, Indice) & "Ric.Asp""  target=""Principale"">Ricerca</a></td>")
            PrintLine(1, "                             </tr>")
            PrintLine(1, "                         </table>")
            PrintLine(1, "                     </td>")
            PrintLine(1, "             </table>")
            PrintLine(1, " </div>  </td>   ")
            PrintLine(1, "</tr>")
            PrintLine(1, "</table>")

        Next
        PrintLine(1, "</BODY>")
        PrintLine(1, "</HTML>")

        ' Releases file number 1 so that ScriveFrame or any other writer can reuse it.
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Writes Index.html from the form's settings, then writes FrameOk.html with fixed sizes and
    ''' pages, reusing file number 1 for each in turn.
    ''' </summary>
    Private Sub ScriveFrame()

        FileOpen(1, FileName & "\Index.html", OpenMode.Output)

        PrintLine(1, "")
        PrintLine(1, "<!--  *************************************************************************************  -->")
        PrintLine(1, "<!--  Questa procedura è stata scritta da : Mario Bianchi                                    -->")
        PrintLine(1, "<!--  Funzione : ScriveFrame                                                                 -->")
        PrintLine(1, "<!--   Data    :  " & Today & "                                                                 -->")
        PrintLine(1, "<!--  *************************************************************************************  -->")
        PrintLine(1, "")

        PrintLine(1, "<HTML>")
        PrintLine(1, "<HEAD>")
        PrintLine(1, "  <TITLE>Programma " & NomeProgrammatore & "</TITLE>")
        PrintLine(1, "</HEAD>")
        ' Val yields 0 for empty or non-numeric text, which selects the 45-pixel default. The raw
        ' setting text, not the parsed number, is written into the attribute: "60" gives
        ' ROWS="60,*".
        If Val(AltezzaFrameTitolo) > 0 Then
            PrintLine(1, "<FRAMESET ROWS=""" & AltezzaFrameTitolo & ",*"" FRAMEBORDER=0 BORDER=0 FRAMESPACING=0>")
        Else
            PrintLine(1, "<FRAMESET ROWS=""45,*"" FRAMEBORDER=0 BORDER=0 FRAMESPACING=0>")
        End If
        PrintLine(1, "  <FRAME NAME=""up"" SRC=""Intesta.html"" MARGINWIDTH=0 MARGINHEIGHT=0 SCROLLING=NO NORESIZE>")
        ' The same rule applies to the side column: "200" gives COLS="200,*", while empty text or
        ' "0" falls back to 250.
        If Val(LarghezzaFrameLaterale) > 0 Then
            PrintLine(1, "  <FRAMESET COLS=""" & LarghezzaFrameLaterale & ",*"" FRAMEBORDER=1 BORDER=1 FRAMESPACING=0>")
        Else
            PrintLine(1, "  <FRAMESET COLS=""250,*"" FRAMEBORDER=1 BORDER=1 FRAMESPACING=0>")
        End If


        ' The side frame loads the menu page written by ElencoTabelle, so the file name here must
        ' match the one opened there.
        PrintLine(1, "     <FRAME NAME=""Laterale"" SRC=""IndiceTabella.Html"" MARGINWIDTH=1 MARGINHEIGHT=1 SCROLLING=YES RESIZE=yes>")
        ' Any non-empty login table name makes the main frame open login.html first. Otherwise it
        ' opens the list page of the start form, e.g. Sform_Avvio "Ordini" gives OrdiniLst.Asp.
        If Len(NomeTabellaLogin) > 0 Then
            PrintLine(1, "     <FRAME NAME=""Principale"" SRC=""login.html"" MARGINWIDTH=0 MARGINHEIGHT=0  SCROLLING=YES RESIZE=yes>")
        Else
            PrintLine(1, "     <FRAME NAME=""Principale"" SRC=""" & Sform_Avvio & "Lst.Asp"" MARGINWIDTH=0 MARGINHEIGHT=0  SCROLLING=YES RESIZE=yes>")
        End If
        PrintLine(1, "  </FRAMESET>")
        PrintLine(1, "</FRAMESET><noframes></noframes>")

        ' Fallback content for browsers without frame support, with a notice asking the user to
        ' install a frame-capable browser.
        PrintLine(1, "<NOFRAME>")
        PrintLine(1, "<BODY BGCOLOR=""FFFFFF"" TEXT=""000000"" LINK=""0022FF"" VLINK=""000088"">")
        PrintLine(1, "<H3>BETA - Frame View</H3>")
        PrintLine(1, "Questo settore utilizza i frame e richiede un browser compatibile come <A HREF=""http://home.netscape.com""> Netscape Navigator 2.0 </A> o successivo. ")
        PrintLine(1, "Si prega di installarlo e tornare in questo settore per visualizzare meglio i suoi contenuti. ")
        PrintLine(1, "<HR>")
        PrintLine(1, "</BODY>")
        PrintLine(1, "</NOFRAME>")
        PrintLine(1, "</HTML>")

        ' Index.html must be closed here because the next page is opened on the same file number
        ' 1.
        FileClose(1)

        ' FrameOk.html does not use the form's size or start-page settings: it always uses a
        ' 35-pixel title row, a 150-pixel side column and the Benvenuto.html welcome page.
        FileOpen(1, FileName & "\FrameOk.html", OpenMode.Output)

        PrintLine(1, "")
        PrintLine(1, "<!--  *************************************************************************************  -->")
        PrintLine(1, "<!--  Questa procedura è stata scritta da : Mario Bianchi                                    -->")
        PrintLine(1, "<!--  Funzione : ScriveFrame                                                                 -->")
        PrintLine(1, "<!--   Data    :  " & Today & "                                                                 -->")
        PrintLine(1, "<!--  *************************************************************************************  -->")
        PrintLine(1, "")

        PrintLine(1, "<HTML>")
        PrintLine(1, "<HEAD>")
        PrintLine(1, "  <TITLE>Programma by Mario Bianchi</TITLE>")
        PrintLine(1, "</HEAD>")

        PrintLine(1, "<FRAMESET ROWS=""35,*"" FRAMEBORDER=0 BORDER=0 FRAMESPACING=0>")
        PrintLine(1, "  <FRAME NAME=""up"" SRC=""Intesta.html"" MARGINWIDTH=0 MARGINHEIGHT=0 SCROLLING=NO NORESIZE>")
        PrintLine(1, "  <FRAMESET COLS=""150,*"" FRAMEBORDER=1 BORDER=1 FRAMESPACING=0>")
        PrintLine(1, "     <FRAME NAME=""Laterale"" SRC=""IndiceTabella.Html"" MARGINWIDTH=1 MARGINHEIGHT=1 SCROLLING=YES RESIZE=yes>")
        ' This frame keeps the name "Principale", so the menu links also open inside this
        ' frameset.
        PrintLine(1, "     <FRAME NAME=""Principale"" SRC=""Benvenuto.html"" MARGINWIDTH=0 MARGINHEIGHT=0  SCROLLING=YES RESIZE=yes>")
        PrintLine(1, "  </FRAMESET>")
        PrintLine(1, "</FRAMESET><noframes></noframes>")

        PrintLine(1, "<NOFRAME>")
        PrintLine(1, "<BODY BGCOLOR=""FFFFFF"" TEXT=""000000"" LINK=""0022FF"" VLINK=""000088"">")
        PrintLine(1, "<H3>BETA - Frame View</H3>")
        PrintLine(1, "This sector uses frames and requires a compatible browser such as <A HREF=""http://home.netscape.com"">Netscape Navigator 2.0</A> or higher.")
        PrintLine(1, "Please install it and return to this sector to best view its contents.")
        PrintLine(1, "<HR>")
        PrintLine(1, "</BODY>")
        PrintLine(1, "</NOFRAME>")
        PrintLine(1, "</HTML>")

        ' Closing here leaves file number 1 free once the method returns.
        FileClose(1)

    End Sub
End Class
