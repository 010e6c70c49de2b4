' Generates static web pages in the folder held in FileName: a "user not recognised" login error
' page, a header page showing the programmer credit and application title, and a help page for the
' item selected in Combo1. Each method opens file number 1 for output, writes fixed HTML line by
' line with PrintLine, fills in form values where needed, and closes the file. Because all three
' share file number 1, they must run one after another, and each must finish its FileClose before
' the next FileOpen. Opening in Output mode creates the file or overwrites any existing copy.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Friend Class FrmExportHtml
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Writes LoginNo.html, a fixed error page for rejected credentials. Its only dynamic content
    ''' is the current date in the leading HTML comment.
    ''' </summary>
    Public Sub ScriveLoginNo()
        FileOpen(1, FileName & "\" & "LoginNo.html", OpenMode.Output)
        PrintLine(1, "")
        PrintLine(1, " <!--  *************************************************************************************  -->")
        PrintLine(1, " <!--  Questa procedura è stata scritta da : Lorrovia Valvirex                                    -->")
        PrintLine(1, " <!--  Funzione : ScriveLoginNo                                                               -->")
        ' Today is evaluated at generation time, so the date line shows the day the page was
        ' written, not the day it is viewed.
        PrintLine(1, " <!--   Data    :  " & Today & "                                                                 -->")
        PrintLine(1, " <!--  *************************************************************************************  -->")

        PrintLine(1, "")

        PrintLine(1, "<html>")
        PrintLine(1, "<head>")
        PrintLine(1, "<title>Utente non riconosciuto</title>")
        PrintLine(1, "</style>")

        PrintLine(1, "<style type=""text/css"">")
        PrintLine(1, "<!--")
        PrintLine(1, ".Stile2 {font-weight: bold}")
        PrintLine(1, ".Stile3 {font-family: Arial, Helvetica, sans-serif}")
        PrintLine(1, "-->")
        PrintLine(1, "</style>")
        PrintLine(1, "</head>")
        PrintLine(1, "<body bgcolor=""#FF3300"">")
        PrintLine(1, "<span class=""Stile2""></span>")
        PrintLine(1, "<p>&nbsp;</p>")
        ' Three columns split 40/36/24 percent. The empty rows only pad the page vertically so the
        ' message and button sit in the middle column, a little below the top.
        PrintLine(1, "<table width=""100%"" border=""0"">")
        PrintLine(1, "  <tr>")
        PrintLine(1, "    <td width=""40%"">&nbsp;</td>")
        PrintLine(1, "    <td width=""36%"">&nbsp;</td>")
        PrintLine(1, "    <td width=""24%"">&nbsp;</td>")
        PrintLine(1, "  </tr>")
        PrintLine(1, "  <tr>")
        PrintLine(1, "    <td>&nbsp;</td>")
        PrintLine(1, "    <td>&nbsp;</td>")
        PrintLine(1, "    <td>&nbsp;</td>")
        PrintLine(1, "  </tr>")
        PrintLine(1, "  <tr>")
        PrintLine(1, "    <td>&nbsp;</td>")
        PrintLine(1, "    <td>&nbsp;</td>")
        PrintLine(1, "    <td>&nbsp;</td>")
        PrintLine(1, "  </tr>")
        PrintLine(1, "  <tr>")
        PrintLine(1, "    <td>&nbsp;</td>")
        PrintLine(1, "    <td><div align=""justify"" class=""Stile1 Stile3""><strong>PassWord o Login non validi - Utente non Identificato - Controllare se il tasto Maiuscola &egrave; stato attivato e riprovare </strong></div></td>")
        PrintLine(1, "    <td>&nbsp;</td>")
        PrintLine(1, "  </tr>")
        PrintLine(1, "  <tr>")
        PrintLine(1, "    <td>&nbsp;</td>")
        PrintLine(1, "    <td>&nbsp;</td>")
        PrintLine(1, "    <td>&nbsp;</td>")
        PrintLine(1, "  </tr>")
        PrintLine(1, "  <tr>")
        PrintLine(1, "    <td>&nbsp;</td>")
        ' The form's action runs history.back(), so pressing the button posts nothing and sends
        ' the browser back to the previous page, where the user can retry the login.
        PrintLine(1, "    <td><form name=""Splash"" method=""post"" action=""javascript:history.back();""><center>")
        PrintLine(1, " ")
        PrintLine(1, "      <input type=""submit"" name=""Submit"" value=""Invia"">")
        PrintLine(1, "   </center>")
        PrintLine(1, "    </form></td>")
        PrintLine(1, "    <td>&nbsp;</td>")
        PrintLine(1, "  </tr>")
        PrintLine(1, "  <tr>")
        PrintLine(1, "    <td>&nbsp;</td>")
        PrintLine(1, "    <td>&nbsp;</td>")
        PrintLine(1, "    <td>&nbsp;</td>")
        PrintLine(1, "  </tr>")
        PrintLine(1, "</table>")
        PrintLine(1, "<p>&nbsp; </p>")
        PrintLine(1, "</body>")
        PrintLine(1, "</html>")

        ' Releasing file number 1 here lets the other generators reuse the same number afterwards.
        FileClose(1)

    End Sub
    ''' <summary>
    ''' Writes Intesta.Html, a banner page on a dark blue background with yellow text. It shows a
    ''' programmer credit in the top-right corner and the application title, using fixed fallback
    ''' text when either form value is empty.
    ''' </summary>
    Public Sub ScriveInTesta()

        FileOpen(1, FileName & "\" & "Intesta.Html", OpenMode.Output)

        PrintLine(1, " <!--  *************************************************************************************  --> ")
        PrintLine(1, " <!--  Questa procedura è stata scritta da : Lorrovia Valvirex                                    --> ")
        PrintLine(1, " <!--  Funzione : ScriveInTesta                                                               --> ")
        PrintLine(1, " <!--   Data    :  19/01/2019                                                                 --> ")
        PrintLine(1, " <!--  *************************************************************************************  --> ")


        PrintLine(1, "<!DOCTYPE HTML PUBLIC ""-//W3C//DTD HTML 4.01 Transitional//EN"" ")
        PrintLine(1, """http://www.w3.org/TR/html4/loose.dtd""> ")
        PrintLine(1, "<html> ")
        PrintLine(1, "<head> ")
        PrintLine(1, "<title>Intesta.html</title> ")
        PrintLine(1, "<meta http-equiv=""Content-Type"" content=""text/html; charset=iso-8859-1""> ")
        PrintLine(1, "<style type=""text/css""> ")
        PrintLine(1, "<!-- ")
        PrintLine(1, "body  { ")
        PrintLine(1, " color: #FFFF66; ")
        PrintLine(1, " background-color: #000066; ")
        PrintLine(1, "} ")
        ' div6 is absolutely positioned 15px above the top edge and 20px from the right, which
        ' pins the credit to the corner. div1 is placed 270px from the left so the title does not
        ' start at the page edge.
        PrintLine(1, " #div6 { ")
        PrintLine(1, "  position: absolute; ")
        PrintLine(1, "  top: -15px; ")
        PrintLine(1, "  right:20px; ")
        PrintLine(1, "  text-align:right; ")
        PrintLine(1, "} ")
        PrintLine(1, " #div1 { ")
        PrintLine(1, "  position: absolute; ")
        PrintLine(1, "  top: 0px; ")
        PrintLine(1, "  left: 270px; ")
        PrintLine(1, "} ")
        PrintLine(1, "--> ")
        PrintLine(1, "</style></head> ")
        PrintLine(1, "<body style=""font-weight: bold;"">  ")

        PrintLine(1, "<div id=""div6"" > ")

        ' Len gives 0 for both an empty string and Nothing, so either case falls back to the fixed
        ' credit text.
        If Len(NomeProgrammatore) > 0 Then
            PrintLine(1, "<h3 >Programmazione by " & NomeProgrammatore & "</h3>   ")
        Else
            PrintLine(1, "<h3 >Programmazione by Lorrovia Valvirex </h3>   ")
        End If
        PrintLine(1, "</div> ")

        PrintLine(1, "     <center>  ")
        ' The same empty-or-Nothing test applies to the title. When it is empty, the literal
        ' placeholder "titolo applicazione" appears on the page.
        If Len(TitoloApplicazione) > 0 Then
            PrintLine(1, "  <h1  ><div id=""div1"">" & TitoloApplicazione & "</div></h1></center> ")

        Else
            PrintLine(1, "  <h1  ><div id=""div1"">titolo applicazione</div></h1></center> ")
        End If

        PrintLine(1, "</body> ")
        PrintLine(1, "</html> ")
        FileClose(1)

    End Sub
    ''' <summary>
    ''' Writes a help page whose file name comes from the current Combo1 text in upper case plus
    ''' "HLP.Asp". For example, "Clienti" produces CLIENTIHLP.Asp inside the FileName folder.
    ''' </summary>
    Public Sub Scrive_HLP_ASP()

        FileOpen(1, FileName & "\" & UCase(Combo1.Text) & "HLP.Asp", OpenMode.Output)

        PrintLine(1, "")
        PrintLine(1, " <!--  *************************************************************************************  -->")
        PrintLine(1, " <!--  Questa procedura è stata scritta da : Lorrovia Valvirex                                    -->")
        PrintLine(1, " <!--  Funzione : Scrive_HLP_ASP                                                               -->")
        PrintLine(1, " <!--   Data    :  " & Today & "                                                                 -->")
        PrintLine(1, " <!--  *************************************************************************************  -->")


        PrintLine(1, "")
        PrintLine(1, "<HTML>")
        PrintLine(1, "    <HEAD>")
        PrintLine(1, "         <META NAME=""GENERATOR"" Content=""Microsoft Visual Studio 6.0"">")
        ' The title uses Combo1.Text in its original case, so "Clienti" gives ClientiHlp.asp here
        ' even though the file on disk is named CLIENTIHLP.Asp.
        PrintLine(1, "         <TITLE>" & Combo1.Text & "Hlp.asp</TITLE>")
        PrintLine(1, "    </HEAD>")
        PrintLine(1, "    <BODY>")
        ' The body holds only a placeholder sentence that names the selected procedure, with no
        ' further help content.
        PrintLine(1, "          io sono l'help della procedura " & Combo1.Text)

        PrintLine(1, "    </BODY>")
        PrintLine(1, "</HTML>")


        FileClose(1)


    End Sub
End Class
