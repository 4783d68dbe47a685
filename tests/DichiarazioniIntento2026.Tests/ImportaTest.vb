Imports System.IO

''' <summary>The sample CSV, the CSV import, generation from the registry, and their rules.</summary>
Public Class ImportaTest

    ''' <summary>
    ''' Looks up the named member through Membro and casts it to Control, so the same field names
    ''' work on the import form and on the generation form.
    ''' </summary>
    Private Shared Function Testo(ByVal Modulo As Form, ByVal Nome As String) As Control
        Return CType(Membro(Modulo, Nome), Control)
    End Function

    ''' <summary>The declaration data that the forms share: signature date, amount, an A2 option.</summary>
    Private Shared Sub DatiDichiarazione(ByVal Modulo As Form)
        ' Each generated row must carry these same values, as the import and generation tests
        ' check. Change the values and those assertions together.
        Testo(Modulo, "txtDATAFIRMA").Text = "15/12/2026"
        Testo(Modulo, "txtIMPFINOACONCORRENZA").Text = "5.000,00"
        Testo(Modulo, "txtDESCRIZIONEMERCE").Text = "ACCIAIO"
        CType(Membro(Modulo, "chkESPORTAZIONI"), CheckBox).Checked = True
    End Sub

    Private Shared Function FileCsv(ByVal ParamArray Righe As String()) As String
        ' A GUID in the file name keeps concurrent runs from sharing a file. Each caller deletes
        ' the file in its Finally block.
        Dim Percorso = Path.Combine(Path.GetTempPath(), "anagrafiche-" & Guid.NewGuid().ToString("N") & ".csv")
        File.WriteAllLines(Percorso, Righe)
        Return Percorso
    End Function

    <Fact>
    Public Sub FileDiEsempio_IntestazioneDiSeiColonne()
        ' The path goes to the save dialog through ScegliFile. The Finally block deletes the file
        ' even when an assertion fails.
        Dim Percorso = Path.Combine(Path.GetTempPath(), "esempio-" & Guid.NewGuid().ToString("N") & ".csv")
        Try
            SuUi(Sub()
                     Using D As New Dialoghi()
                         NuovoArchivio()
                         NuovaAzienda("01234567897", Denominazione:="ALFA SRL")
                         D.Quando(Function(f) f.Text = "Crea file CSV", Sub(f) ScegliFile(f, Percorso))
                         Dim Importa = Mostra(Of frmImportaCSV)()

                         Clicca(Importa, "cmdGeneraFileEsempio")

                         ' ReadAllText must match exactly: one header line of six
                         ' semicolon-separated columns, with no trailing newline.
                         Assert.Equal("1CodiceFiscale;2PartitaIVA;3Denominazione;4Cognome;5SNome;6Sesso(M/F)", File.ReadAllText(Percorso))
                         Assert.Contains(D.Messaggi, Function(t) t.Contains("Creazione file ultimata."))
                     End Using
                 End Sub)
        Finally
            File.Delete(Percorso)
        End Try
    End Sub

    <Fact>
    Public Sub ImportaAnagrafiche_DallElencoAziendeConIntestazioneUltimaRigaVince()
        ' After the header, the rows mix dots, dashes, lower case and mixed case. The import must
        ' strip the punctuation and upper-case the text. A later row with the same fiscal code
        ' replaces the earlier one, so MARIO becomes MARIONE.
        Dim Percorso = FileCsv("1CodiceFiscale;2PartitaIVA;3Denominazione;4Cognome;5SNome;6Sesso(M/F)",
                               "RSS.MRA-85T10A562S;012.345.678-97;;Rossi;Mario;m",
                               "01234567897;01234567897;Alfa Srl;;;",
                               "RSSMRA85T10A562S;01234567897;;Rossi;Marione;M")
        Try
            SuUi(Sub()
                     Using D As New Dialoghi()
                         NuovoArchivio()
                         NuovaAzienda("01234567897", Denominazione:="ALFA SRL")
                         D.Quando(Of frmImportaCSV)(Sub(f)
                                                        ' optTipoImport1 with the header box ticked imports
                                                        ' recipients only. The header line is skipped and
                                                        ' AB_MODELLO stays empty.
                                                        CType(Membro(f, "optTipoImport1"), RadioButton).Checked = True
                                                        CType(Membro(f, "chkIntestazioneSuPrimaRigaCSV"), CheckBox).Checked = True
                                                        Clicca(f, "cmdImporta")
                                                    End Sub)
                         D.Quando(Function(f) f.Text = "Seleziona file CSV", Sub(f) ScegliFile(f, Percorso))
                         Dim Elenco = Mostra(Of frmInputAzienda)()

                         ' cmdImport opens frmImportaCSV, and the handler registered above runs
                         ' the import on it.
                         Clicca(Elenco, "cmdImport")

                         Dim Destinatari = Righe("SELECT * FROM ANA_DESTINATARI ORDER BY DESTCF")
                         Assert.Equal({"01234567897", "RSSMRA85T10A562S"}, Destinatari.Select(Function(r) CStr(r("DESTCF"))))
                         Assert.Equal("ALFA SRL", Destinatari(0)("DESTDENOMINAZIONE"))
                         Assert.Equal("MARIONE", Destinatari(1)("DESTNOME"))
                         Assert.Empty(Righe("SELECT * FROM AB_MODELLO"))
                         Assert.Contains(D.Messaggi, Function(t) t.Contains("Import terminato."))
                         Assert.NotNull(Aperto(Of frmGestioneModello)())
                         Assert.Empty(D.Errori)
                     End Using
                 End Sub)
        Finally
            File.Delete(Percorso)
        End Try
    End Sub

    <Fact>
    Public Sub ImportaEGenera_DichiarazioniNumerateConAnomaliePerRiga()
        ' The rows are comma-separated with no header. Only the first is complete: the second has
        ' a malformed fiscal code, the third has no partita IVA, and the fourth has no fiscal
        ' code.
        Dim Percorso = FileCsv("RSSMRA85T10A562S,01234567897,,ROSSI,MARIO,M",
                               "RSSMRA85T10A562T,01234567897,,ROSSI,MARIA,F",
                               "01234567897,,ALFA SRL,,,",
                               ",01234567897,BETA SPA,,,")
        Try
            SuUi(Sub()
                     Using D As New Dialoghi()
                         NuovoArchivio()
                         Dim Codice = NuovaAzienda("01234567897", Denominazione:="ALFA SRL")
                         NuovaDichiarazione(Codice, "5")
                         D.Quando(Function(f) f.Text = "Seleziona file CSV", Sub(f) ScegliFile(f, Percorso))
                         Dim Dati = Mostra(Of frmGestioneModello)()
                         D.Quando(Of frmImportaCSV)(Sub(f)
                                                        ' The proposed number is 6, one past the existing 5.
                                                        Assert.Equal("6", Testo(f, "txtNUMERO").Text)
                                                        DatiDichiarazione(f)
                                                        Clicca(f, "cmdImporta")
                                                    End Sub)
                         D.Quando(Of frmSceltaModello)(Sub(f) f.Close())

                         Clicca(Dati, "cmdImport")

                         Dim Generate = Righe("SELECT * FROM AB_MODELLO WHERE NUMERO<>'5' ORDER BY ID")
                         ' One declaration is made per CSV row, numbered on from 6 in file order.
                         ' Only the first row has no anomaly.
                         Assert.Equal({"6", "7", "8", "9"}, Generate.Select(Function(r) CStr(r("NUMERO"))))
                         Assert.Equal({False, True, True, True}, Generate.Select(Function(r) CBool(r("Anomalia"))))
                         Assert.All(Generate, Sub(r)
                                                  Assert.Equal(Codice, r("CodiceAz"))
                                                  Assert.Equal(5000.0, r("IMPFINOACONCORRENZA"))
                                                  Assert.Equal("ACCIAIO", r("DESCRIZIONEMERCE"))
                                                  Assert.Equal("15/12/2026", r("DATAFIRMA"))
                                                  Assert.True(CBool(r("ESPORTAZIONI")))
                                              End Sub)
                         ' Four rows give three recipients, and the fourth row is the one with an
                         ' empty fiscal code.
                         Assert.Equal(3, Righe("SELECT * FROM ANA_DESTINATARI").Count)
                         Assert.Empty(D.Errori)
                     End Using
                 End Sub)
        Finally
            File.Delete(Percorso)
        End Try
    End Sub

    <Fact>
    Public Sub Importa_FileDiCinqueColonneRifiutato()
        ' The file has only five columns. The import must stop with a message, store nothing and
        ' leave the form enabled for another try.
        Dim Percorso = FileCsv("RSSMRA85T10A562S;01234567897;;ROSSI;MARIO")
        Try
            SuUi(Sub()
                     Using D As New Dialoghi()
                         NuovoArchivio()
                         NuovaAzienda("01234567897", Denominazione:="ALFA SRL")
                         D.Quando(Function(f) f.Text = "Seleziona file CSV", Sub(f) ScegliFile(f, Percorso))
                         Dim Importa = Mostra(Of frmImportaCSV)()
                         DatiDichiarazione(Importa)

                         Clicca(Importa, "cmdImporta")

                         Assert.Contains(D.Messaggi, Function(t) t.Contains("5 colonne invece che le 6 richieste"))
                         Assert.Empty(Righe("SELECT * FROM ANA_DESTINATARI"))
                         Assert.True(Importa.Enabled)
                     End Using
                 End Sub)
        Finally
            File.Delete(Percorso)
        End Try
    End Sub

    <Fact>
    Public Sub Importa_SenzaDataFirmaNonParte()
        SuUi(Sub()
                 Using D As New Dialoghi()
                     NuovoArchivio()
                     NuovaAzienda("01234567897", Denominazione:="ALFA SRL")
                     Dim Importa = Mostra(Of frmImportaCSV)()

                     ' The signature date is checked before anything else, so the file dialog
                     ' never opens.
                     Clicca(Importa, "cmdImporta")

                     Assert.Contains(D.Messaggi, Function(t) t.Contains("Data firma dichiarante obbligatoria"))
                     Assert.DoesNotContain(Application.OpenForms.Cast(Of Form), Function(f) f.Text = "Seleziona file CSV")
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub GeneraDaAnagrafiche_SoloLeRigheSpuntate()
        SuUi(Sub()
                 Using D As New Dialoghi()
                     NuovoArchivio()
                     Dim Codice = NuovaAzienda("01234567897", Denominazione:="ALFA SRL")
                     ' The values fill ANA_DESTINATARI by position: fiscal code, partita IVA,
                     ' surname, name, company name, sex.
                     basModulo.Base.Execute("INSERT INTO ANA_DESTINATARI VALUES ('01234567897', '01234567897', '', '', 'ALFA SRL', '')")
                     basModulo.Base.Execute("INSERT INTO ANA_DESTINATARI VALUES ('RSSMRA85T10A562S', '', 'ROSSI', 'MARIO', '', 'M')")
                     basModulo.Base.Execute("INSERT INTO ANA_DESTINATARI VALUES ('VRDGPP80A01F205X', '01234567897', 'VERDI', 'GIUSEPPE', '', 'M')")
                     ' A recipient with no partita IVA, company name or sex stored (NULL) is generated with an anomaly.
                     basModulo.Base.Execute("INSERT INTO ANA_DESTINATARI (DESTCF, DESTCOGNOME, DESTNOME) VALUES ('VRDLCU85A41F205Z', 'VERDI', 'LUCIA')")
                     D.Quando(Of frmGeneraModelliDaAnag)(Sub(f)
                                                             Dim Griglia = CType(Membro(f, "GridControlAnagrafiche"), DataGridView)
                                                             Assert.Equal(4, Griglia.Rows.Count)
                                                             ' Rows 1 to 3 are ticked. The expected DESTCF list
                                                             ' shows that row 0, ALFA SRL, is not generated.
                                                             Griglia.Rows(1).Cells(0).Value = True
                                                             Griglia.Rows(2).Cells(0).Value = True
                                                             Griglia.Rows(3).Cells(0).Value = True
                                                             ' cmdModello must come before the data is filled in.
                                                             ' After it, the proposed number is 1.
                                                             Clicca(f, "cmdModello")
                                                             Assert.Equal("1", Testo(f, "txtNUMERO").Text)
                                                             DatiDichiarazione(f)
                                                             Clicca(f, "cmdGenera")
                                                         End Sub)
                     D.Quando(Of frmSceltaModello)(Sub(f) f.Close())
                     Dim Elenco = Mostra(Of frmInputAzienda)()

                     Clicca(Elenco, "cmdModAutom")

                     Dim Generate = Righe("SELECT * FROM AB_MODELLO ORDER BY ID")
                     Assert.Equal({"RSSMRA85T10A562S", "VRDGPP80A01F205X", "VRDLCU85A41F205Z"}, Generate.Select(Function(r) CStr(r("DESTCF"))))
                     Assert.Equal({"1", "2", "3"}, Generate.Select(Function(r) CStr(r("NUMERO"))))
                     ' ROSSI, who has no partita IVA, gets an anomaly. LUCIA's NULL partita IVA is
                     ' stored as an empty string, again with an anomaly.
                     Assert.Equal({True, False, True}, Generate.Select(Function(r) CBool(r("Anomalia"))))
                     Assert.Equal("", Generate(2)("DESTPIVA"))
                     Assert.Equal(5000.0, Generate(0)("IMPFINOACONCORRENZA"))
                     Assert.Contains(D.Messaggi, Function(t) t.Contains("Generazione dichiarazioni terminata."))
                     Assert.NotNull(Aperto(Of frmGestioneModello)())
                     Assert.Empty(D.Errori)
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub Importi_LOpzioneSceltaAzzeraLAltro()
        SuUi(Sub()
                 NuovoArchivio()
                 NuovaAzienda("01234567897", Denominazione:="ALFA SRL")
                 ' Both forms must behave the same way: optDicRif1 resets the amount to "0,00",
                 ' disables it and enables the amount for a single operation.
                 For Each Modulo As Form In {Mostra(Of frmImportaCSV)(), Mostra(Of frmGeneraModelliDaAnag)()}
                     Testo(Modulo, "txtIMPFINOACONCORRENZA").Text = "10,00"
                     CType(Membro(Modulo, "optDicRif1"), RadioButton).Checked = True
                     Assert.Equal("0,00", Testo(Modulo, "txtIMPFINOACONCORRENZA").Text)
                     Assert.False(Testo(Modulo, "txtIMPFINOACONCORRENZA").Enabled)
                     Assert.True(Testo(Modulo, "txtIMPOPERAZIONE").Enabled)
                 Next
             End Sub)
    End Sub

End Class
