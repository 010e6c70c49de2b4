Option Strict Off
Option Explicit On
''' <summary>
''' State shared by the Identa tool (SnapOK): the line being read, the options kept in Default.ini
''' and the values written into the HTML documentation pages.
''' </summary>
Module Module1
    ' Current line of the file being indented or documented, read with LineInput.
    Public TextLine As String
    ' Options of the panel, read from and written to Default.ini ("OK" = True, "KO" = False).
    Public TogliComm As Boolean 'Togli commenti
    Public Intestazione As Boolean 'Intestazione procedure (Check1)
    Public IntestazioneTesto As String 'Testo dell'intestazione (Text1)
    Public SelProgetto As Boolean 'Identa senza chiedere conferma (Check2)
    Public CopiaCodice As Boolean 'Check3
    ' Scripting.FileSystemObject and the text stream it opens on Default.ini, both late bound.
    Public fso As Object
    Public fDoc As Object
    ' Documentation page: position of the first space in the file's date and time, the date part
    ' before it, and the file's size in bytes (FileLen).
    Public G As Integer
    Public Mdata As String
    Public MySize As Long

    ''' <summary>
    ''' The short (8.3) form of a path where the file system keeps one, else the path as it is. The
    ''' program runs on Linux, whose file systems keep no short names: the path comes back as it is.
    ''' </summary>
    Public Function GetShortFileName(ByVal FileName As String) As String
        GetShortFileName = FileName
    End Function
End Module
