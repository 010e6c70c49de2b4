' Part of the export form: it writes a no-cache ASP header into the output file and wires buttons
' and menu items to the form's export, documentation, filter and help routines. The grid cannot be
' edited in place. A content click is refused and focus moves to the filter button, whose dialog
' is followed by a re-sort of the grid. ScriviPragma writes to file number 1, which the caller
' must have opened first.
Partial Friend Class FrmExportHtml
    Inherits System.Windows.Forms.Form

#Region "FrmExportHtml"

#Region "SCRIVI PRAGMA E RESPONSE"

    Sub ScriviPragma()
        ' Each line goes to file number 1, so the export file must already be open under that
        ' number or PrintLine fails.
        PrintLine(1, "<% ")
        PrintLine(1, "Response.Expires = 0 ")
        ' Subtracting 1 from Now() gives the same time one day earlier, so the page is already
        ' expired when served.
        PrintLine(1, "Response.ExpiresAbsolute = Now() - 1 ")
        PrintLine(1, "Response.AddHeader ""pragma"", ""no-cache"" ")
        PrintLine(1, "Response.AddHeader ""cache-control"", ""private, no-cache, no-store, must-revalidate"" ")
        PrintLine(1, "%>  ")
    End Sub

#End Region

#Region "CHIAMATA FORM FILTRI"

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' ShowDialog blocks until the filter form closes, so the re-sort below runs only after the
        ' user has finished.
        Griglia.ShowDialog()
        Griglia = Nothing

        ' per aggiornare il datagrid dopo la modofica dei dati 
        CommandOrdinaCampi_Click()

    End Sub

#End Region

#Region "FINE PRIBCIPALE LETTURA CAMPI NO MODIFICA GRID"

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        ' Content clicks get this message instead of an edit, and changes go through the filter
        ' dialog behind Button1.
        MsgBox("Per la modificare clicca sul Bottone CAMPI RICERCA", MsgBoxStyle.Critical, "Non si puo modificare dati")
        Button1.Focus()
    End Sub


#End Region

#Region "MENU DOCUMENTA TESTO -STRUTTURA DATABASE - DOC ACCESS"
    Private Sub DocumentaDatabaseInFormatoTestoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DocumentaDatabaseInFormatoTestoToolStripMenuItem.Click
        DocumentaDatabaseInFormatoTesto()
    End Sub

    Private Sub DocumentaDatabaseInFormatoHTMLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DocumentaDatabaseInFormatoHTMLToolStripMenuItem.Click
        mnuEsporta()
    End Sub

#End Region

#Region "BOTTONE ESPORTA HTML"
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ScriviTutto_Click(eventSender, eventArgs)
    End Sub

#End Region

#Region "AJUTO ON LINE"
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' It opens Explorer maximized with focus on Help.html in the application folder.
        Call Shell("explorer.exe " & My.Application.Info.DirectoryPath & "\Help.html", AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub Label7_Click(sender As System.Object, e As System.EventArgs) Handles Label7.Click

    End Sub
#End Region

#Region "TIPI PER CERCARE E CREARE DIRECTYORY"

    '*********************tipi per cercare nuove direcory cartelle*******************************

    Private Structure BrowseInfo

        ''' <summary>
        ''' Every member is a 32-bit Integer, so the structure is eight consecutive Integers.
        ''' </summary>
        Dim hWndOwner As Integer
        Dim pIDLRoot As Integer
        Dim pszDisplayName As Integer
        Dim lpszTitle As Integer
        Dim ulFlags As Integer
        Dim lpfnCallback As Integer
        Dim lParam As Integer
        Dim iImage As Integer   'immagine della cartella

    End Structure

#End Region

#End Region

End Class
