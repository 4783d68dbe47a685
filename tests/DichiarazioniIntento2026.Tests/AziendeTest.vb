Imports DevExpress.XtraScheduler.UI

''' <summary>Opening, creating and deleting a company, the company data form, and their rules.</summary>
Public Class AziendeTest

    ''' <summary>
    ''' Shorthand for fetching a named TextBox from a form.
    ''' </summary>
    Private Shared Function Testo(ByVal Modulo As Form, ByVal Nome As String) As TextBox
        Return CType(Membro(Modulo, Nome), TextBox)
    End Function

    <Fact>
    Public Sub GestioneDichiarazione_ApreLAziendaScelta()
        SuUi(Sub()
                 Using D As New Dialoghi()
                     NuovoArchivio()
                     NuovaAzienda("01234567897", Denominazione:="ALFA SRL")
                     ' The generated code of the second company is kept so it can be compared with
                     ' the company that gets opened.
                     Dim Codice = NuovaAzienda("RSSMRA85T10A562S", "ROSSI", "MARIO")
                     ' A company with no ABACO flag stored (NULL) opens as one without it.
                     basModulo.Base.Execute("UPDATE AB_AZIENDE SET ABACO = NULL WHERE CodiceAz = '" & Codice & "'")
                     Dim Elenco = Mostra(Of frmInputAzienda)()
                     ' Row 1 is that company, since the list is sorted by CF and the numeric code
                     ' comes first.
                     Seleziona(CType(Membro(Elenco, "GridControlAziende"), DataGridView), 1)

                     ' Opening a company closes the list, makes that company the current one and
                     ' loads its data into the company form.
                     Clicca(Elenco, "cmdGestioneModello")

                     Assert.True(Elenco.IsDisposed)
                     Dim Dati = Aperto(Of frmGestioneModello)()
                     Assert.Equal(Codice, basModulo.CodAnaAzienda)
                     ' The stored NULL must read as False.
                     Assert.False(basModulo.AziendaAbaco)
                     Assert.Equal("RSSMRA85T10A562S", Testo(Dati, "txtCF").Text)
                     Assert.Equal("ROSSI", Testo(Dati, "txtCOGNOME").Text)
                     ' optPersona1 marks a natural person, matching a company stored with a
                     ' surname and a first name.
                     Assert.True(CType(Membro(Dati, "optPersona1"), RadioButton).Checked)
                     Assert.Empty(D.Errori)
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub DoppioClicSullElenco_ApreLAzienda()
        SuUi(Sub()
                 NuovoArchivio()
                 NuovaAzienda("01234567897", Denominazione:="ALFA SRL")
                 Dim Elenco = Mostra(Of frmInputAzienda)()

                 ' The double-click handling is run directly on the grid. With a single company,
                 ' the current row is the only row.
                 Chiama(Membro(Elenco, "GridControlAziende"), "OnDoubleClick", EventArgs.Empty)

                 Assert.Equal("ALFA SRL", Testo(Aperto(Of frmGestioneModello)(), "txtDENOMINAZIONE").Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub CreaNuova_PrimaAziendaSalvataAllaChiusuraConNuovoCodice()
        SuUi(Sub()
                 Using D As New Dialoghi("Yes")
                     NuovoArchivio()
                     Dim Elenco = Mostra(Of frmInputAzienda)()
                     ' The first company is created without the multi-company refusal, so creation
                     ' opens an empty company form.
                     Clicca(Elenco, "cmdCreaNuova")
                     Dim Dati = Aperto(Of frmGestioneModello)()
                     Assert.Equal("", Testo(Dati, "txtCF").Text)

                     Testo(Dati, "txtCF").Text = "01234567897"
                     Testo(Dati, "txtDENOMINAZIONE").Text = "ALFA SRL"
                     ' Closing with data entered saves it after the queued Yes. The first code is
                     ' 000001, and it becomes the current company.
                     Dati.Close()

                     Assert.Equal("000001", basModulo.CodAnaAzienda)
                     Dim Azienda = Righe("SELECT * FROM AB_AZIENDE").Single()
                     Assert.Equal("000001", Azienda("CodiceAz"))
                     Assert.Equal("ALFA SRL", Azienda("DENOMINAZIONE"))
                     ' A company given only a denomination is stored as not a person.
                     Assert.False(CBool(Azienda("Persona")))
                     ' Closing the form brings back a new list that shows the saved company.
                     Dim NuovoElenco = Aperto(Of frmInputAzienda)()
                     Assert.Equal(1, CType(Membro(NuovoElenco, "GridControlAziende"), DataGridView).Rows.Count)
                     Assert.Empty(D.Errori)
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub CreaNuova_SecondaAziendaRifiutataSenzaLicenzaMultiaziendale()
        SuUi(Sub()
                 Using D As New Dialoghi()
                     NuovoArchivio()
                     NuovaAzienda("01234567897", Denominazione:="ALFA SRL")
                     Dim Elenco = Mostra(Of frmInputAzienda)()

                     ' A second company is refused with the multi-company message: no form opens,
                     ' the list stays open and the table keeps one row.
                     Clicca(Elenco, "cmdCreaNuova")

                     Assert.Contains(D.Messaggi, Function(m) m.Contains("versione multiaziendale"))
                     Assert.Null(Aperto(Of frmGestioneModello)())
                     Assert.False(Elenco.IsDisposed)
                     Assert.Single(Righe("SELECT * FROM AB_AZIENDE"))
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub EliminaAzienda_ConLeSueDichiarazioni()
        SuUi(Sub()
                 Using D As New Dialoghi("Yes")
                     NuovoArchivio()
                     Dim Codice = NuovaAzienda("01234567897", Denominazione:="ALFA SRL")
                     Dim Altra = NuovaAzienda("RSSMRA85T10A562S", "ROSSI", "MARIO")
                     basModulo.Base.Execute("INSERT INTO AB_MODELLO (CodiceAz, NUMERO) VALUES ('" & Codice & "', '1')")
                     basModulo.Base.Execute("INSERT INTO AB_MODELLO (CodiceAz, NUMERO) VALUES ('" & Altra & "', '1')")
                     Dim Elenco = Mostra(Of frmInputAzienda)()

                     ' No row is selected, so the current one is the first by CF, the ALFA SRL
                     ' company. The prompt names it and the queued Yes confirms.
                     Clicca(Elenco, "cmdEliminaAzienda")

                     Assert.Contains(D.Messaggi, Function(m) m.Contains("ALFA SRL"))
                     ' Its declaration rows in AB_MODELLO go with it, while the other company and
                     ' its declaration stay, and the grid reloads to one row.
                     Assert.Equal(Altra, Righe("SELECT CodiceAz FROM AB_AZIENDE").Single()("CodiceAz"))
                     Assert.Equal(Altra, Righe("SELECT CodiceAz FROM AB_MODELLO").Single()("CodiceAz"))
                     Assert.Equal(1, CType(Membro(Elenco, "GridControlAziende"), DataGridView).Rows.Count)
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub CambioAzienda_SalvaLeModificheETornaAllElenco()
        SuUi(Sub()
                 NuovoArchivio()
                 ' The test starts with no current company and saves one directly through
                 ' SalvaAB_AZIENDE. Its positional arguments include the charge code 02 and the
                 ' sex M checked below.
                 basModulo.CodAnaAzienda = ""
                 SalvaAB_AZIENDE("01234567897", "01234567897", False, "", "", "ALFA SRL", "", "", "", "", "", "", "RSSMRA85T10A562S", "02", "ROSSI", "MARIO", "M", "", "", "", "", "", False, "")
                 Dim Dati = Mostra(Of frmGestioneModello)()
                 Dim Carica = CType(Membro(Dati, "cmbRCODICECARICA"), ResourcesComboBoxControl)
                 Assert.Equal("02", Carica.EditValue)
                 ' The combo shows code 02 as a description starting with 2, without the leading
                 ' zero.
                 Assert.StartsWith("2 Rappresentante di minore", Carica.Text)

                 Carica.EditValue = "05"
                 Testo(Dati, "txtTEL").Text = "0511234567"
                 ' Changing company saves both the combo value and the phone, keeps the stored sex
                 ' and reopens the list.
                 Clicca(Dati, "cmdCambioAzienda")

                 Dim Azienda = Righe("SELECT * FROM AB_AZIENDE").Single()
                 Assert.Equal("05", Azienda("RCODICECARICA"))
                 Assert.Equal("0511234567", Azienda("TEL"))
                 Assert.Equal("M", Azienda("RSESSO"))
                 Assert.NotNull(Aperto(Of frmInputAzienda)())
             End Sub)
    End Sub

    <Fact>
    Public Sub Persona_IlCambioSvuotaEBloccaICampiDellAltroTipo()
        SuUi(Sub()
                 NuovoArchivio()
                 Dim Dati = Mostra(Of frmGestioneModello)()
                 CType(Membro(Dati, "optPersona1"), RadioButton).Checked = True
                 Testo(Dati, "txtCOGNOME").Text = "ROSSI"
                 Testo(Dati, "txtNOME").Text = "MARIO"
                 CType(Membro(Dati, "optSessoM"), RadioButton).Checked = True
                 Assert.False(Testo(Dati, "txtDENOMINAZIONE").Enabled)

                 ' Switching to optPersona2 clears surname, name and sex, disables the person
                 ' fields and enables the denomination.
                 CType(Membro(Dati, "optPersona2"), RadioButton).Checked = True

                 Assert.Equal("", Testo(Dati, "txtCOGNOME").Text)
                 Assert.Equal("", Testo(Dati, "txtNOME").Text)
                 Assert.False(CType(Membro(Dati, "optSessoM"), RadioButton).Checked)
                 Assert.False(Testo(Dati, "txtCOGNOME").Enabled)
                 Assert.True(Testo(Dati, "txtDENOMINAZIONE").Enabled)

                 Testo(Dati, "txtDENOMINAZIONE").Text = "ALFA SRL"
                 CType(Membro(Dati, "optPersona1"), RadioButton).Checked = True
                 ' Switching back clears the denomination in the same way.
                 Assert.Equal("", Testo(Dati, "txtDENOMINAZIONE").Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub ControllaDati_CodiceErratoSiFermaSenzaForzaturaEPassaConForzatura()
        SuUi(Sub()
                 Using D As New Dialoghi("No", "Yes")
                     NuovoArchivio()
                     Dim Dati = Mostra(Of frmGestioneModello)()
                     Testo(Dati, "txtDENOMINAZIONE").Text = "ALFA SRL"
                     ' The last digit is wrong, since 7 is the correct check digit as worked out
                     ' in the VAT test. ControllaDati therefore asks whether to force the value.
                     Testo(Dati, "txtCF").Text = "01234567890"

                     ' The queued answers are taken in order: No makes the first check fail and
                     ' Yes makes the second pass. Both questions are counted below.
                     Assert.False(CBool(Chiama(Dati, "ControllaDati")))
                     Assert.True(CBool(Chiama(Dati, "ControllaDati")))

                     Assert.Equal(2, D.Messaggi.Where(Function(m) m.Contains("formalmente errato. Forzatura?")).Count())
                     ' An empty code fails on the mandatory-field rule instead of reaching the
                     ' forcing question.
                     Testo(Dati, "txtCF").Text = ""
                     Assert.False(CBool(Chiama(Dati, "ControllaDati")))
                     Assert.Contains(D.Messaggi, Function(m) m.Contains("Campo codice fiscale obbligatorio."))
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub CodiceFiscale_CarattereDiControlloEOmocodia()
        ' Lower case is accepted, and so is the omocodic form in which trailing digits are
        ' replaced by letters, as the Italian fiscal code standard allows.
        Assert.True(CheckCodFiscale("RSSMRA85T10A562S"))
        Assert.True(CheckCodFiscale("rssmra85t10a562s"))
        Assert.True(CheckCodFiscale("RSSMRA85T10A56NH"))
        ' A wrong check letter, a Z in the month position and a 15-character code are each
        ' rejected.
        Assert.False(CheckCodFiscale("RSSMRA85T10A562T"))
        Assert.False(CheckCodFiscale("RSSMRA85Z10A562S"))
        Assert.False(CheckCodFiscale("RSSMRA85T10A562"))
    End Sub

    <Fact>
    Public Sub PartitaIva_CifraDiControllo()
        ' Under the standard check-digit rule, the odd positions of 0123456789 sum to 20. The even
        ' positions, doubled with digits summed, give 23, for a total of 43, so the check digit is
        ' 10 minus 3, which is 7.
        Assert.True(CheckPartitaIVA("01234567897", "IT"))
        Assert.False(CheckPartitaIVA("01234567890", "IT"))
        ' Ten digits, or a letter in place of the check digit, are rejected.
        Assert.False(CheckPartitaIVA("0123456789", "IT"))
        Assert.False(CheckPartitaIVA("0123456789A", "IT"))
    End Sub

    <Fact>
    Public Sub NuovaAzienda_CodiceSuccessivoAlMaggiore()
        SuUi(Sub()
                 NuovoArchivio()
                 Assert.Equal("000001", NuovaAzienda("01234567897", Denominazione:="ALFA SRL"))
                 ' Raising the only code to 000041 shows that the next code is the highest plus
                 ' one, padded to six digits, and not a count of companies.
                 basModulo.Base.Execute("UPDATE AB_AZIENDE SET CodiceAz='000041'")
                 Assert.Equal("000042", NuovaAzienda("RSSMRA85T10A562S", "ROSSI", "MARIO"))
             End Sub)
    End Sub

End Class
