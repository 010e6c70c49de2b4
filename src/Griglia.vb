' Shows the field definitions of the structure database in a grid and writes back the four
' editable flags: Ricerca, primary key, index and Visualizza. Loading reads every field of every
' table through DBStruttura. Picking a table in ComboBox1 first saves the grid, then reloads it
' for that table only, and Button2 saves and returns to the full list. MySalva is the only writer
' here, and it sets the two flags that FormClosed and Button1 read to decide whether edits are
' still pending. RicercaStruttura checks, on its own connection, that each listed table has at
' least one search field.
Option Explicit On
Imports ADODB

Public Class Griglia
    ''' <summary>
    ''' Set to True only by a MySalva run without errors, by a Yes on closing, or by Button1 when
    ''' saving succeeds.
    ''' </summary>
    Dim RecordsetSalvato As Boolean = False
    ''' <summary>
    ''' Raised by any cell click, even without a real change, and cleared again by a MySalva run
    ''' without errors.
    ''' </summary>
    Dim CellaModificata As Boolean = False
    ''' <summary>
    ''' Shared by Griglia_Load and ComboBox1_Click, which each replace it with a fresh recordset
    ''' before reading.
    ''' </summary>
    Dim Rs As New Recordset
    Dim ElencoStrutture As String = ""

    ''' <summary>
    ''' Runs after the form has already closed, so the prompt can only offer to save, not cancel the
    ''' closing.
    ''' </summary>
    Private Sub Griglia_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If RecordsetSalvato = False And CellaModificata = True Then

            Const MESSAGE = "Non hai ancora salvato le variazioni, vuoi procedere al salvataggio dei dati?"
            Const TITLE = "Salvo i record modificati?"

            If MsgBox(MESSAGE, MsgBoxStyle.YesNo + MsgBoxStyle.Information, TITLE) = MsgBoxResult.Yes Then
                Call MySalva()
                RecordsetSalvato = True
            End If
        End If
    End Sub

    Private Sub Griglia_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The table list is copied from FrmExportHtml.Combo1, so that form must already be filled
        ' before this one loads. When Button2 loads it again, the names already listed are not
        ' added twice.
        For I = Me.ComboBox1.Items.Count To FrmExportHtml.Combo1.Items.Count - 1
            Me.ComboBox1.Items.Add(FrmExportHtml.Combo1.Items.Item(I))
        Next

        On Error GoTo Errore1

        Rs = New Recordset
        ' The rows come sorted by table name, so each table's fields are contiguous and the colour
        ' banding below works.
        Rs.Open("SELECT Tabelle.NomeTabella, Campi.* FROM Tabelle INNER JOIN Campi ON Tabelle.id = Campi.IdTabella  ORDER BY Tabelle.NomeTabella, Campi.PrimaryKey;", DBStruttura, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

        DataGridView1.Rows.Clear()

        Dim Tabella As String = Rs.Fields("Nometabella").Value

        Dim ColoreBas As Color = Color.PaleGoldenrod
        Dim riga As Integer
        While Not Rs.EOF
            riga = DataGridView1.Rows.Add

            ' The background changes each time the table name changes. For example, tables A, A,
            ' B, C get the colours PaleGoldenrod, PaleGoldenrod, White, PaleGoldenrod.
            If Tabella <> Rs.Fields("Nometabella").Value Then
                If ColoreBas = Color.PaleGoldenrod Then
                    ColoreBas = Color.White
                Else
                    ColoreBas = Color.PaleGoldenrod
                End If
                Tabella = Rs.Fields("Nometabella").Value
            End If

            DataGridView1.Rows(riga).DefaultCellStyle.BackColor = ColoreBas
            DataGridView1.Rows(riga).Cells(0).Value = Rs.Fields("Nometabella").Value
            DataGridView1.Rows(riga).Cells(1).Value = Rs.Fields("id").Value
            DataGridView1.Rows(riga).Cells(2).Value = Rs.Fields("idTabella").Value
            DataGridView1.Rows(riga).Cells(3).Value = Rs.Fields("Ricerca").Value
            DataGridView1.Rows(riga).Cells(3).Style.BackColor = Color.Wheat
            DataGridView1.Rows(riga).Cells(4).Value = Rs.Fields("campo").Value
            DataGridView1.Rows(riga).Cells(5).Value = Rs.Fields("tipo").Value
            DataGridView1.Rows(riga).Cells(6).Value = Rs.Fields("lungo").Value
            DataGridView1.Rows(riga).Cells(7).Value = Rs.Fields("contatore").Value
            DataGridView1.Rows(riga).Cells(8).Value = Rs.Fields("primarykey").Value
            DataGridView1.Rows(riga).Cells(9).Value = Rs.Fields("index").Value
            DataGridView1.Rows(riga).Cells(10).Value = Rs.Fields("Visualizza").Value
            Rs.MoveNext()
        End While

        Exit Sub
Errore1:
        ' Shows the error together with the expected path of Struttura.mdb. Resume Next then
        ' continues with the statement after the one that failed.
        MsgBox(Err.Number & " / " & Err.Description & vbCrLf & My.Application.Info.DirectoryPath & "\DataBase\Struttura.mdb")
        Resume Next
    End Sub

    Private Sub ComboBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.Click
        DataGridView1.Rows.Clear()

        Rs = New Recordset

        ' Double quotes in the chosen name are doubled so the name stays one string literal. For
        ' example, Ab"c becomes "Ab""c" in the WHERE clause.
        Rs.Open("SELECT Tabelle.NomeTabella, Campi.* FROM Tabelle INNER JOIN Campi ON Tabelle.id = Campi.IdTabella WHERE (((Tabelle.NomeTabella)=" & """" & Replace(Me.ComboBox1.Text, """", """""") & """" & "))  ORDER BY Tabelle.NomeTabella, Campi.PrimaryKey;", DBStruttura, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)


        While Not Rs.EOF
            Dim riga As Integer = DataGridView1.Rows.Add
            DataGridView1.Rows(riga).Cells(0).Value = Rs.Fields("Nometabella").Value
            DataGridView1.Rows(riga).Cells(1).Value = Rs.Fields("id").Value
            DataGridView1.Rows(riga).Cells(2).Value = Rs.Fields("idTabella").Value
            DataGridView1.Rows(riga).Cells(3).Value = Rs.Fields("Ricerca").Value
            DataGridView1.Rows(riga).Cells(3).Style.BackColor = Color.Wheat
            DataGridView1.Rows(riga).Cells(4).Value = Rs.Fields("campo").Value
            DataGridView1.Rows(riga).Cells(5).Value = Rs.Fields("tipo").Value
            DataGridView1.Rows(riga).Cells(6).Value = Rs.Fields("lungo").Value
            DataGridView1.Rows(riga).Cells(7).Value = Rs.Fields("contatore").Value
            DataGridView1.Rows(riga).Cells(8).Value = Rs.Fields("primarykey").Value
            DataGridView1.Rows(riga).Cells(9).Value = Rs.Fields("index").Value
            DataGridView1.Rows(riga).Cells(10).Value = Rs.Fields("Visualizza").Value
            Rs.MoveNext()
        End While


    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Button2 is shown because the grid now holds a single table, and Button2 brings back the
        ' full list.
        Button2.Visible = True
        ' The edits shown for the previous table are saved before the grid is cleared and
        ' refilled.
        MySalva()
        DataGridView1.Rows.Clear()
        Call ComboBox1_Click(sender, e)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Button2.Visible = False
        MySalva()
        ' Reloading keeps the combo list intact, because Griglia_Load only adds items past the
        ' current count.
        Call Griglia_Load(sender, e)
    End Sub

    Public Sub MySalva()
        Dim Fallito As Boolean = False
        On Error GoTo errore
        ' A cell still in edit, such as a tick just clicked, is committed before the cells are read.
        DataGridView1.EndEdit()

        ' Nothing is saved unless the grid has more than one row and the first row has an Id. When
        ' this block is skipped, both flags keep their previous values.
        If DataGridView1.Rows.Count > 1 And (System.DBNull.Value.Equals(DataGridView1.Rows(0).Cells(1).Value) = False) Then
            Dim RstStruttura As New Recordset

            Dim Criterio As String

            RstStruttura.Open("SELECT Campi.* FROM Campi ORDER BY Campi.ID;", DBStruttura, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            For I = 0 To DataGridView1.Rows.Count - 1
                RstStruttura.MoveFirst()

                ' A row the user started in the new-row placeholder has no Id (Nothing): it is no
                ' field of the structure.
                If Not DataGridView1.Rows(I).IsNewRow And Not IsNothing(DataGridView1.Rows(I).Cells(1).Value) And (System.DBNull.Value.Equals(DataGridView1.Rows(I).Cells(1).Value) = False) Then
                    ' The criterion matches the row's Id, for example "Id = 42". MoveFirst above
                    ' makes each Find search the whole recordset.
                    Criterio = "Id = " & DataGridView1.Rows(I).Cells(1).Value

                    ' If no record matches, the cursor ends at EOF. The field writes below then
                    ' raise an error, which the handler records in Fallito.
                    RstStruttura.Find(Criterio, 0, SearchDirectionEnum.adSearchForward)

                    ' Only columns 3, 8, 9 and 10 are written back; the table name, Ids, field
                    ' name, type, length and counter shown in the grid stay read-only as far as
                    ' saving goes.
                    RstStruttura.Fields("Ricerca").Value = DataGridView1.Rows(I).Cells(3).Value
                    RstStruttura.Fields("primarykey").Value = DataGridView1.Rows(I).Cells(8).Value
                    RstStruttura.Fields("index").Value = DataGridView1.Rows(I).Cells(9).Value
                    RstStruttura.Fields("Visualizza").Value = DataGridView1.Rows(I).Cells(10).Value
                    RstStruttura.Update()
                End If
                If (I = DataGridView1.Rows.Count - 1) Then Exit For
            Next
            RstStruttura.Close()


            ' One error anywhere in the loop leaves the grid marked as modified and not saved.
            RecordsetSalvato = Not Fallito
            CellaModificata = Fallito
        End If

        Exit Sub
errore:
        ' A failing statement is skipped and saving carries on, so one bad row does not stop the
        ' rows after it; the edits then count as not saved.
        Fallito = True
        Resume Next

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        MySalva()
        ' Edits still unsaved mean a row could not be written: no success is shown.
        If CellaModificata Then Label1.Text = "" : Exit Sub
        RecordsetSalvato = True
        Label1.Text = "SALVATAGGIO DATI EFFETTUATO CON SUCCESSO"
        Label1.Refresh()
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' Any click, even one that changes nothing, counts as a pending edit and clears the
        ' success message.
        CellaModificata = True : RecordsetSalvato = False
        Label1.Text = ""
        Label1.Refresh()
    End Sub

    Private Sub DataGridView1_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseMove
        Label1.Text = ""
        Label1.Refresh()
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        Dim Colonna As Integer
        Colonna = DataGridView1.CurrentCell.ColumnIndex

        ' Column 7 holds the counter flag. The message only warns; MySalva never writes that
        ' column back.
        If Colonna = 7 Then
            MsgBox("Campo CONTATORE non si puo modificare", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, ".......eeeee")
        End If

    End Sub
    Private Sub ControllaLaRicercaMancanteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControllaLaRicercaMancanteToolStripMenuItem.Click

        ' On failure, ElencoStrutture already holds the names collected by RicercaStruttura, one
        ' per line.
        If RicercaStruttura() = False Then
            MsgBox("Attenzione le seguenti tabelle Non contengono campi di ricerca" & vbCrLf & ElencoStrutture & vbCrLf & " Premi Campi di ricerca e inserisci almenu un campo", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "KO")
        Else
            MsgBox("Tutto ok! Controllo su tutte le tabelle e risultano avere almeno un campo e piu di ricerca", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "OK")
        End If

    End Sub

    Public Function RicercaStruttura() As Boolean

        ' Opens a separate Jet connection to Struttura.mdb in the DataBase folder under the
        ' application directory, instead of using DBStruttura.
        Dim connStructure As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & My.Application.Info.DirectoryPath & "\DataBase\Struttura.mdb;Persist Security Info=False"

        Dim connsql As New Connection

        With connsql
            .ConnectionString = connStructure
            .Open()
        End With

        ' Cleared on each call, so the list reflects only the tables checked by this run.
        ElencoStrutture = ""

        Dim Ritorno As Boolean
        Dim i As Long

        For i = 0 To Me.ComboBox1.Items.Count - 1
            Dim Rs As New Recordset

            With Rs
                .ActiveConnection = connsql
                ' A client-side static cursor gives RecordCount a real count, which the empty test
                ' below depends on.
                .CursorLocation = ADODB.CursorLocationEnum.adUseClient
                .CursorType = ADODB.CursorTypeEnum.adOpenStatic
                ' Selects only fields with Ricerca set to True, so an empty result means the table
                ' has no search field.
                .Open("SELECT Campi.Ricerca, Campi.Campo FROM Tabelle INNER JOIN Campi ON Tabelle.id = Campi.IdTabella WHERE (((Tabelle.NomeTabella)=" & """" & Replace(CStr(Me.ComboBox1.Items(i)), """", """""") & """" & ") AND ((Campi.Ricerca)=True)) ORDER BY Tabelle.NomeTabella, Campi.Ricerca;")

                If .RecordCount = 0 Then
                    ElencoStrutture = ElencoStrutture & Me.ComboBox1.Items(i) & vbCrLf
                    Ritorno = False
                End If

                .Close()
            End With
        Next

        ' The result depends only on whether any table name was collected, so an empty combo list
        ' returns True.
        If Len(ElencoStrutture) = 0 Then
            Ritorno = True
        Else
            Ritorno = False
        End If

        Return Ritorno

    End Function
End Class
