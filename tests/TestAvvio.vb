' The main window started and loaded on a database.
Public Class TestAvvio
    <Fact>
    Public Sub CaricaDatabase_LeggeTabelleCampiEFileDiRicognizione()
        Dim Db = NuovoDatabase()
        Dim Frm = Carica(Db)
        Assert.Equal({"Clienti", "Ordini"}, Frm.Combo1.Items.Cast(Of Object).Select(Function(I) I.ToString()).ToArray())
        Assert.Equal(2, Frm.List1.CheckedItems.Count)
        Assert.Equal(Path.GetDirectoryName(Db), Frm.Label2.Text)
        Assert.Equal(Path.GetDirectoryName(Db), File.ReadAllLines(Path.Combine(Programma, "PercorsoData.ini"))(0))
        Dim Righe = File.ReadAllLines(Path.Combine(Path.GetDirectoryName(Db), "Ditta.Txt"))
        ' Ditta.Txt takes the database's base name, and each line reads table>column>type, so the
        ' COUNTER key Id comes out as Long and BYTE as Byte.
        Assert.Contains("Clienti>Id>Long", Righe)
        Assert.Contains("Clienti>Note>Memo", Righe)
        Assert.Contains("Ordini>Qta>Byte", Righe)

        Scegli(Frm, "Clienti")
        ' Clienti has six columns (Id, Nome, Note, Attivo, Nato, Fido); the grid's blank new row
        ' is left out of the count.
        Assert.Equal(6, Frm.DataGridView1.Rows.Cast(Of DataGridViewRow).Count(Function(R) Not R.IsNewRow))
        ' Row 1 is Nome, declared TEXT(50), whose type the grid shows as Testo.
        Assert.Equal("Nome", Frm.DataGridView1.Rows(1).Cells(0).Value)
        Assert.Equal("Testo", Frm.DataGridView1.Rows(1).Cells(1).Value)
        Assert.Equal(6, Frm.List3.Items.Count)
    End Sub

    <Fact>
    Public Sub SceltaTabella_SenzaFileDiRicognizione_LoDice()
        Dim Db = NuovoDatabase()
        Dim Frm = Carica(Db)
        File.Delete(Path.Combine(Path.GetDirectoryName(Db), "Ditta.Txt"))
        ' Clearing the selection first makes the next assignment a real change, so the selection
        ' handler runs while Dialoghi is listening.
        Frm.Combo1.SelectedIndex = -1
        Using D As New Dialoghi()
            Frm.Combo1.SelectedIndex = 1
            ' Index 1 is Ordini; the message box is answered OK and its text kept in Messaggi.
            Assert.Contains("File di ricognizione inesistente", D.Messaggi)
        End Using
    End Sub
End Class
