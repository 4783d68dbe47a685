Imports System.IO

''' <summary>The telematic file written and read back, and the file's rules.</summary>
Public Class TelematicoTest

    ''' <summary>
    ''' Names of the layout fields that TracciatoB maps to AB_MODELLO, computed once; only these
    ''' columns are compared after re-import, so columns outside the layout may differ.
    ''' </summary>
    Private Shared ReadOnly CampiDichiarazione As String() = basTelematico.TracciatoB.Where(Function(c) c.Tabella = "AB_MODELLO").Select(Function(c) c.Nome).ToArray()

    ''' <summary>
    ''' Both handlers are registered before the click, since the import form and the file dialog
    ''' open modally from it; the first clicks import and the second picks Percorso.
    ''' </summary>
    Private Shared Sub ImportaFile(ByVal D As Dialoghi, ByVal Percorso As String)
        D.Quando(Of frmImportaFile)(Sub(f) Clicca(f, "cmdImporta"))
        D.Quando(Function(f) f.Text = "Seleziona file telematico", Sub(f) ScegliFile(f, Percorso))
        Clicca(Aperto(Of frmInputAzienda)(), "cmdImportaFile")
    End Sub

    <Fact>
    Public Sub FileTelematico_CreatoDaDueAziendeERilettoInUnAltroArchivio()
        ' A unique temp name per run; Finally deletes the file even when an assertion fails.
        Dim Percorso = Path.Combine(Path.GetTempPath(), "telematico-" & Guid.NewGuid().ToString("N") & ".txt")
        Try
            SuUi(Sub()
                     Dim Origine As List(Of Dictionary(Of String, Object))
                     Dim Azienda As Dictionary(Of String, Object)
                     Using D As New Dialoghi()
                         NuovoArchivio()
                         Dim Alfa = NuovaAzienda("01234567897", Denominazione:="ALFA SRL", INTCF:="VRDGPP80A01F205X")
                         Dim Rossi = NuovaAzienda("RSSMRA85T10A562S", "ROSSI", "MARIO")
                         NuovaDichiarazione(Alfa, "1", Cognome:="", Denominazione:="BETA SPA", Importo:=1234.56)
                         ' The first declaration is marked sent before the other two are added, so
                         ' only two are pending and the send grid must list two rows.
                         basModulo.Base.Execute("UPDATE AB_MODELLO SET INVIATO=1")
                         NuovaDichiarazione(Alfa, "2", Dogana:=True)
                         NuovaDichiarazione(Rossi, "1")
                         ' Origine holds the two pending rows in ID order, the first company's
                         ' before the second's; Azienda keeps the first company's row for
                         ' comparison after import.
                         Origine = Righe("SELECT * FROM AB_MODELLO WHERE INVIATO=0 ORDER BY ID")
                         Azienda = Righe("SELECT * FROM AB_AZIENDE WHERE CodiceAz='" & Alfa & "'").Single()
                         D.Quando(Function(f) f.Text = "Crea file telematico", Sub(f) ScegliFile(f, Percorso))

                         Clicca(Mostra(Of frmInputAzienda)(), "cmdTelematico")
                         Dim Invio = Aperto(Of frmInvioTelematico)()
                         Dim Griglia = CType(Membro(Invio, "GridControlInvio"), DataGridView)
                         Assert.Equal(2, Griglia.Rows.Count)
                         Clicca(Invio, "cmdSelezionaTutto")
                         Clicca(Invio, "cmdCrea")

                         ' Records are split on CRLF: four records of exactly 1900 characters in
                         ' basTelematico.Codifica, then an empty piece after the final line break.
                         Dim Record = File.ReadAllText(Percorso, basTelematico.Codifica).Split({vbCrLf}, StringSplitOptions.None)
                         Assert.Equal(5, Record.Length)
                         Assert.Equal("", Record(4))
                         Assert.All(Record.Take(4), Sub(r) Assert.Equal(1900, r.Length))
                         Assert.StartsWith("ADIN26VRDGPP80A01F205X", Record(0))
                         Assert.StartsWith("B01234567897", Record(1))
                         Assert.StartsWith("BRSSMRA85T10A562S", Record(2))
                         Assert.StartsWith("Z000000002", Record(3))
                         ' Creating the file marks every declaration sent, so the grid empties,
                         ' and closing it leaves the company form open.
                         Assert.All(Righe("SELECT INVIATO FROM AB_MODELLO"), Sub(r) Assert.True(CBool(r("INVIATO"))))
                         Assert.Equal(0, Griglia.Rows.Count)
                         Invio.Close()
                         Assert.NotNull(Aperto(Of frmInputAzienda)())
                         Assert.Empty(D.Errori)
                     End Using

                     ' ToList copies the open forms first, because disposing a form changes
                     ' Application.OpenForms during the loop.
                     For Each Modulo In Application.OpenForms.Cast(Of Form)().ToList()
                         Modulo.Dispose()
                     Next
                     Using D As New Dialoghi()
                         NuovoArchivio()
                         Mostra(Of frmInputAzienda)()

                         ImportaFile(D, Percorso)

                         ' This import keeps one company only: the first company's declaration,
                         ' Origine(0) by ID, is imported and the other excluded.
                         Assert.Contains(D.Messaggi, Function(t) t.Contains("versione multiaziendale"))
                         Assert.Contains(D.Messaggi, Function(t) t.Contains("1 dichiarazioni importate, 1 escluse"))
                         Dim Importata = Righe("SELECT * FROM AB_AZIENDE").Single()
                         ' CodiceAz is left out of the comparison; every other company field must
                         ' match, and the declaration must arrive as not sent.
                         For Each Campo In Azienda.Keys.Where(Function(k) k <> "CodiceAz")
                             Assert.Equal(Azienda(Campo), Importata(Campo))
                         Next
                         Dim Dichiarazione = Righe("SELECT * FROM AB_MODELLO").Single()
                         For Each Campo In CampiDichiarazione
                             Assert.Equal(Origine(0)(Campo), Dichiarazione(Campo))
                         Next
                         Assert.False(CBool(Dichiarazione("INVIATO")))
                         Assert.Equal(1, CType(Membro(Aperto(Of frmInputAzienda)(), "GridControlAziende"), DataGridView).Rows.Count)
                     End Using

                     Using D As New Dialoghi()
                         ' Importing the same file again adds no second company; the repeated
                         ' declaration gets number 3 next to the existing 2.
                         ImportaFile(D, Percorso)

                         Assert.Single(Righe("SELECT * FROM AB_AZIENDE"))
                         Assert.Equal({"2", "3"}, Righe("SELECT NUMERO FROM AB_MODELLO ORDER BY ID").Select(Function(r) CStr(r("NUMERO"))))
                         Assert.Empty(D.Errori)
                     End Using
                 End Sub)
        Finally
            File.Delete(Percorso)
        End Try
    End Sub

    <Fact>
    Public Sub Importa_RecordDiLunghezzaErrataRifiutato()
        Dim Percorso = Path.Combine(Path.GetTempPath(), "telematico-" & Guid.NewGuid().ToString("N") & ".txt")
        ' A valid header and trailer surround a B record one character short, which the import
        ' must reject by length.
        File.WriteAllText(Percorso, basTelematico.RecordA("01234567897") & vbCrLf & "B".PadRight(1899) & vbCrLf & basTelematico.RecordZ(1) & vbCrLf)
        Try
            SuUi(Sub()
                     Using D As New Dialoghi()
                         NuovoArchivio()
                         Mostra(Of frmInputAzienda)()
                         D.Quando(Of frmImportaFile)(Sub(f)
                                                         Clicca(f, "cmdImporta")
                                                         ' Cancel follows the import click, closing the
                                                         ' import form after the rejection.
                                                         Clicca(f, "cmdAnnulla")
                                                     End Sub)
                         D.Quando(Function(f) f.Text = "Seleziona file telematico", Sub(f) ScegliFile(f, Percorso))

                         Clicca(Aperto(Of frmInputAzienda)(), "cmdImportaFile")

                         ' Records are counted from 1 in the message, and nothing is written to
                         ' AB_AZIENDE.
                         Assert.Contains(D.Messaggi, Function(t) t.Contains("File non conforme: il record 2 è di 1899 caratteri invece di 1900"))
                         Assert.Empty(Righe("SELECT * FROM AB_AZIENDE"))
                     End Using
                 End Sub)
        Finally
            File.Delete(Percorso)
        End Try
    End Sub

    <Fact>
    Public Sub CreaFileTelematico_DallaDichiarazioneDopoIlSalvataggio()
        SuUi(Sub()
                 Using D As New Dialoghi("No")
                     NuovoArchivio()
                     Dim Codice = NuovaAzienda("01234567897", Denominazione:="ALFA SRL")
                     Dim M = ApriDichiarazione(NuovaDichiarazione(Codice, "1"))

                     ' The send button asks "Salvo le modifiche?" before opening the send form,
                     ' which must then list the one pending declaration.
                     ClicRibbon(M, "BarButtonItemTelematico")

                     Assert.Contains(D.Messaggi, Function(t) t.Contains("Salvo le modifiche?"))
                     Assert.Equal(1, CType(Membro(Aperto(Of frmInvioTelematico)(), "GridControlInvio"), DataGridView).Rows.Count)
                 End Using
             End Sub)
    End Sub

End Class
