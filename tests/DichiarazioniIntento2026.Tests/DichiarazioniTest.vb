''' <summary>The declarations list, the declaration form, and their rules.</summary>
Public Class DichiarazioniTest

    ''' <summary>
    ''' Looks up the named member through Membro and casts it to Control, so a test can read or set
    ''' Text, Enabled or Visible on any kind of field by name. If the member has another type, the
    ''' cast raises an InvalidCastException.
    ''' </summary>
    Private Shared Function Testo(ByVal Modulo As Form, ByVal Nome As String) As Control
        Return CType(Membro(Modulo, Nome), Control)
    End Function

    ''' <summary>
    ''' Works like Testo but casts to CheckBox, so a test can read or set Checked directly.
    ''' </summary>
    Private Shared Function Spunta(ByVal Modulo As Form, ByVal Nome As String) As CheckBox
        Return CType(Membro(Modulo, Nome), CheckBox)
    End Function

    ''' <summary>Fills a declaration that passes every check.</summary>
    Private Shared Sub Compila(ByVal M As frmModello)
        ' Each rejection case in ControllaDati_OgniRifiutoFermaSullaSuaPagina starts from these
        ' values and breaks exactly one of them. Changing any value here can change which check
        ' fires first.
        Testo(M, "txtDESTCF").Text = "RSSMRA85T10A562S"
        Testo(M, "txtDESTPIVA").Text = "01234567897"
        Testo(M, "txtDESTCOGNOME").Text = "ROSSI"
        Testo(M, "txtDESTNOME").Text = "MARIO"
        ' The sex comes from the radio button. Salva_ConDenominazioneIlSessoNonSiRegistra expects
        ' it to be stored empty once a company name is also set.
        CType(Membro(M, "optSessoM"), RadioButton).Checked = True
        Testo(M, "txtDATAFIRMA").Text = "15/12/2026"
        ' The amount uses Italian format, with a dot for thousands and a comma for decimals. The
        ' first test expects "1.500,50" to be stored as the number 1500.5.
        Testo(M, "txtIMPFINOACONCORRENZA").Text = "1.500,50"
        ' An A2 option must be ticked for the form to be valid. With chkESPORTAZIONI unticked,
        ' ControllaDati stops on UiTabPageQuadroA with a "quadro A2" message, as the last
        ' rejection case shows.
        Spunta(M, "chkESPORTAZIONI").Checked = True
    End Sub

    Private Shared Function Pagina(ByVal M As frmModello) As String
        ' Returns the name of the tab page now selected in tabModello. The rejection test compares
        ' it with the page that ControllaDati should switch to.
        Return CType(Membro(M, "tabModello"), TabControl).SelectedTab.Name
    End Function

    <Fact>
    Public Sub Dichiarazione_NuovaDallAziendaSalvataDueVolteNellaStessaRiga()
        SuUi(Sub()
                 Using D As New Dialoghi()
                     NuovoArchivio()
                     NuovaAzienda("01234567897", Denominazione:="ALFA SRL")
                     ' The test expects this click to open a frmModello for the company just
                     ' created.
                     Clicca(Mostra(Of frmGestioneModello)(), "cmdGestioneModello")

                     ' The new form's header must show the company's code and name. The proposed
                     ' number is 1 because the archive has no declarations yet.
                     Dim M = Aperto(Of frmModello)()
                     Assert.Equal("01234567897", Testo(M, "lblCF").Text)
                     Assert.Equal("ALFA SRL", Testo(M, "lblDenominazione").Text)
                     Assert.Equal("ALFA SRL", CType(Membro(M, "BarStaticItemAzienda"), DevExpress.XtraBars.BarItem).Caption)
                     Assert.Equal("1", Testo(M, "txtNUMERO").Text)
                     Compila(M)

                     ' The first save inserts the only row. From then on lblID must hold that
                     ' row's ID, so the following saves update the row instead of adding one.
                     ClicRibbon(M, "BarButtonItemSalva")
                     Dim Riga = Righe("SELECT * FROM AB_MODELLO").Single()
                     Assert.Equal(CStr(Riga("ID")), Testo(M, "lblID").Text)
                     Assert.Equal("1", Riga("NUMERO"))
                     ' The text "1.500,50" is stored as 1500.5. IMPOPERAZIONE, which was never
                     ' filled in, is stored as 0.
                     Assert.Equal(1500.5, Riga("IMPFINOACONCORRENZA"))
                     Assert.Equal(0.0, Riga("IMPOPERAZIONE"))
                     Assert.Equal("M", Riga("DESTSESSO"))
                     Assert.True(CBool(Riga("ESPORTAZIONI")))
                     ' Valid data saves with Anomalia false. The forcing test checks the true
                     ' case.
                     Assert.False(CBool(Riga("Anomalia")))
                     ' Saving a declaration also writes its recipient to ANA_DESTINATARI.
                     Assert.Equal("ROSSI", Righe("SELECT * FROM ANA_DESTINATARI").Single()("DESTCOGNOME"))

                     ' The number is changed and saved again. Single() would fail if this save had
                     ' added a second row instead of updating the first.
                     Testo(M, "txtNUMERO").Text = "7"
                     ClicRibbon(M, "BarButtonItemSalva")
                     Assert.Equal("7", Righe("SELECT NUMERO FROM AB_MODELLO").Single()("NUMERO"))

                     ' The stored row is gone: the next save adds one row, and the one after updates it.
                     basModulo.Base.Execute("DELETE FROM AB_MODELLO")
                     ClicRibbon(M, "BarButtonItemSalva")
                     ClicRibbon(M, "BarButtonItemSalva")
                     ' After the row is deleted and saved twice, the single remaining row must be
                     ' the one lblID points at.
                     Assert.Equal(CStr(Righe("SELECT * FROM AB_MODELLO").Single()("ID")), Testo(M, "lblID").Text)

                     ' The queued No answers the "Salvo le modifiche?" prompt. The Aziende button
                     ' must still close the form and reach the company management form without an
                     ' error.
                     D.Rispondi("No")
                     ClicRibbon(M, "BarButtonItemAziende")
                     Assert.Contains(D.Messaggi, Function(t) t.Contains("Salvo le modifiche?"))
                     Assert.NotNull(Aperto(Of frmGestioneModello)())
                     Assert.Empty(D.Errori)
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub Chiusura_ConSalvataggioRegistraEApreLAzienda()
        SuUi(Sub()
                 ' The single Yes answers the save prompt shown when the form is closed with
                 ' unsaved data.
                 Using D As New Dialoghi("Yes")
                     NuovoArchivio()
                     NuovaAzienda("01234567897", Denominazione:="ALFA SRL")
                     ' ID 0 opens a new, unsaved declaration. The form for a new declaration shows
                     ' lblID "0", as ElencoDichiarazioni_NuovoApreUnaDichiarazioneVuota checks.
                     Dim M = ApriDichiarazione(0)
                     Compila(M)
                     ' Closing must save exactly one row and then open frmGestioneModello.
                     M.Close()
                     Assert.Single(Righe("SELECT * FROM AB_MODELLO"))
                     Assert.NotNull(Aperto(Of frmGestioneModello)())
                     Assert.Empty(D.Errori)
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub Dichiarazione_RichiamataDallArchivio()
        SuUi(Sub()
                 NuovoArchivio()
                 Dim Codice = NuovaAzienda("01234567897", Denominazione:="ALFA SRL")
                 ' The declaration is stored with an empty surname, the company name BETA SPA and
                 ' an amount of 2500.
                 Dim ID = NuovaDichiarazione(Codice, "12", Cognome:="", Denominazione:="BETA SPA", Importo:=2500)
                 Dim M = ApriDichiarazione(ID)

                 Assert.Equal(CStr(ID), Testo(M, "lblID").Text)
                 Assert.Equal("12", Testo(M, "txtNUMERO").Text)
                 Assert.Equal("BETA SPA", Testo(M, "txtDESTDENOMINAZIONE").Text)
                 ' The stored 2500 reloads as "2.500,00", with dot thousands and two decimals.
                 Assert.Equal("2.500,00", Testo(M, "txtIMPFINOACONCORRENZA").Text)
                 ' For this stored declaration with an amount up to concurrence, the test expects
                 ' optDicRif2 to be selected on load.
                 Assert.True(CType(Membro(M, "optDicRif2"), RadioButton).Checked)
             End Sub)
    End Sub

    <Fact>
    Public Sub NumeroProposto_IlMaggioreNumericoPiuUno()
        SuUi(Sub()
                 NuovoArchivio()
                 Dim Codice = NuovaAzienda("01234567897", Denominazione:="ALFA SRL")
                 ' With no declarations stored, the proposed number is 1.
                 Assert.Equal("1", Testo(ApriDichiarazione(0), "txtNUMERO").Text)
                 ' The numbers are 3, 7 and the non-numeric "A". Only numeric values count toward
                 ' the highest number, so "A" does not interfere.
                 For Each Numero In {"3", "7", "A"}
                     NuovaDichiarazione(Codice, Numero)
                 Next
                 ' The number 20 belongs to a second company. The test resets CodAnaAzienda on the
                 ' next line so that the proposal is computed for the first company only.
                 NuovaDichiarazione(NuovaAzienda("RSSMRA85T10A562S", "ROSSI", "MARIO"), "20")
                 basModulo.CodAnaAzienda = Codice
                 ' The highest numeric number for this company is 7, plus one gives 8. The 20
                 ' belongs to the other company and "A" is skipped.
                 Assert.Equal("8", Testo(ApriDichiarazione(0), "txtNUMERO").Text)

                 Dim M = ApriDichiarazione(0)
                 Compila(M)
                 ' A blank number is not a rejection. ControllaDati passes and writes the proposed
                 ' 8 back into the field.
                 Testo(M, "txtNUMERO").Text = ""
                 Assert.True(CBool(Chiama(M, "ControllaDati")))
                 Assert.Equal("8", Testo(M, "txtNUMERO").Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub ControllaDati_OgniRifiutoFermaSullaSuaPagina()
        ' Each case holds three things: the change applied to a form filled by Compila, a fragment
        ' the message must contain, and the tab page ControllaDati must select when it refuses.
        Dim Casi As New List(Of Tuple(Of Action(Of frmModello), String, String)) From {
            Tuple.Create(Of Action(Of frmModello), String, String)(Sub(m) Testo(m, "lblINTCF").Text = "RSSMRA85T10A562S", "impegno a trasmettere obbligatoria", "UiTabPageDati"),
            Tuple.Create(Of Action(Of frmModello), String, String)(Sub(m)
                                                                       ' Filling the intermediary fiscal code makes the
                                                                       ' commitment date required. The next case shows that
                                                                       ' a date that does not exist, 31/02, is also
                                                                       ' rejected.
                                                                       Testo(m, "lblINTCF").Text = "RSSMRA85T10A562S"
                                                                       Testo(m, "txtDATAIMPEGNO").Text = "31/02/2026"
                                                                   End Sub, "impegno a trasmettere non corretta", "UiTabPageDati"),
            Tuple.Create(Of Action(Of frmModello), String, String)(Sub(m) Testo(m, "txtDATAFIRMA").Text = "", "Data firma dichiarante obbligatoria", "UiTabPageDati"),
            Tuple.Create(Of Action(Of frmModello), String, String)(Sub(m) Testo(m, "txtDATAFIRMA").Text = "99/99/2026", "Data firma dichiarante non valida", "UiTabPageDati"),
            Tuple.Create(Of Action(Of frmModello), String, String)(Sub(m) Spunta(m, "chkDOGANA").Checked = True, "solo in caso di importazioni", "UiTabPageDichiarazione"),
            Tuple.Create(Of Action(Of frmModello), String, String)(Sub(m) Testo(m, "txtDESTCF").Text = "", "Codice fiscale destinatario obbligatorio", "UiTabPageDichiarazione"),
            Tuple.Create(Of Action(Of frmModello), String, String)(Sub(m) Testo(m, "txtDESTCF").Text = "RSSMRA85T10A562T", "'codice fiscale destinatario' formalmente errato", "UiTabPageDichiarazione"),
            Tuple.Create(Of Action(Of frmModello), String, String)(Sub(m) Testo(m, "txtDESTPIVA").Text = "", "Partita IVA destinatario obbligatorio", "UiTabPageDichiarazione"),
            Tuple.Create(Of Action(Of frmModello), String, String)(Sub(m) Testo(m, "txtDESTPIVA").Text = "01234567890", "Partita IVA destinatario formalmente errato", "UiTabPageDichiarazione"),
            Tuple.Create(Of Action(Of frmModello), String, String)(Sub(m) Testo(m, "txtDESTNOME").Text = "", "Nome destinatario obbligatorio", "UiTabPageDichiarazione"),
            Tuple.Create(Of Action(Of frmModello), String, String)(Sub(m) Testo(m, "txtDESTCOGNOME").Text = "", "cognome o la denominazione", "UiTabPageDichiarazione"),
            Tuple.Create(Of Action(Of frmModello), String, String)(Sub(m) CType(Membro(m, "optSessoM"), RadioButton).Checked = False, "Sesso destinatario obbligatorio", "UiTabPageDichiarazione"),
            Tuple.Create(Of Action(Of frmModello), String, String)(Sub(m) Spunta(m, "chkINTEGRATIVA").Checked = True, "prima parte", "UiTabPageDichiarazione"),
            Tuple.Create(Of Action(Of frmModello), String, String)(Sub(m)
                                                                       ' In a supplementary declaration, giving only the
                                                                       ' first protocol part is rejected with a message
                                                                       ' about the second part.
                                                                       Spunta(m, "chkINTEGRATIVA").Checked = True
                                                                       Testo(m, "txtPROTOCOLLO1").Text = "12345678901234567"
                                                                   End Sub, "seconda parte", "UiTabPageDichiarazione"),
            Tuple.Create(Of Action(Of frmModello), String, String)(Sub(m) Testo(m, "txtIMPFINOACONCORRENZA").Text = "0", "Indicare un valore", "UiTabPageDichiarazione"),
            Tuple.Create(Of Action(Of frmModello), String, String)(Sub(m) CType(Membro(m, "optDicRif1"), RadioButton).Checked = True, "Indicare un valore", "UiTabPageDichiarazione"),
            Tuple.Create(Of Action(Of frmModello), String, String)(Sub(m) Spunta(m, "chkESPORTAZIONI").Checked = False, "quadro A2", "UiTabPageQuadroA")}
        SuUi(Sub()
                 NuovoArchivio()
                 NuovaAzienda("01234567897", Denominazione:="ALFA SRL")
                 ' Every case uses a fresh form and a Dialoghi that answers No. Any offer to force
                 ' the data is therefore declined, and ControllaDati must return False.
                 For Each Caso In Casi
                     Using D As New Dialoghi("No")
                         Dim M = ApriDichiarazione(0)
                         Compila(M)
                         Caso.Item1.Invoke(M)
                         ' The message fragment is passed as the assertion text so a failure names
                         ' the case.
                         Assert.False(CBool(Chiama(M, "ControllaDati")), Caso.Item2)
                         Assert.Contains(D.Messaggi, Function(t) t.Contains(Caso.Item2))
                         Assert.Equal(Caso.Item3, Pagina(M))
                         ' Each case's form is disposed before the next case runs, so every case
                         ' starts from one fresh form.
                         M.Dispose()
                     End Using
                 Next
             End Sub)
    End Sub

    <Fact>
    Public Sub ControllaDati_LaForzaturaSegnaLAnomalia()
        SuUi(Sub()
                 ' The two Yes answers match the two problems introduced below, a malformed fiscal
                 ' code and no A2 option. With them, ControllaDati accepts the forced data.
                 Using D As New Dialoghi("Yes", "Yes")
                     NuovoArchivio()
                     NuovaAzienda("01234567897", Denominazione:="ALFA SRL")
                     Dim M = ApriDichiarazione(0)
                     Compila(M)
                     Testo(M, "txtDESTCF").Text = "RSSMRA85T10A562T"
                     Spunta(M, "chkESPORTAZIONI").Checked = False

                     ' The check is forced through. lblAnomalia shows, and Salva must store
                     ' Anomalia as true.
                     Assert.True(CBool(Chiama(M, "ControllaDati")))
                     Assert.True(Testo(M, "lblAnomalia").Visible)
                     Chiama(M, "Salva")
                     Assert.True(CBool(Righe("SELECT Anomalia FROM AB_MODELLO").Single()("Anomalia")))

                     ' After valid data is filled in again, the same check must hide the label.
                     ' The anomaly state is therefore worked out again on each check, not carried
                     ' over.
                     Compila(M)
                     Assert.True(CBool(Chiama(M, "ControllaDati")))
                     Assert.False(Testo(M, "lblAnomalia").Visible)
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub Salva_ConDenominazioneIlSessoNonSiRegistra()
        SuUi(Sub()
                 NuovoArchivio()
                 NuovaAzienda("01234567897", Denominazione:="ALFA SRL")
                 Dim M = ApriDichiarazione(0)
                 Compila(M)
                 ' With a company name present, the sex chosen by Compila must be stored empty in
                 ' both AB_MODELLO and ANA_DESTINATARI.
                 Testo(M, "txtDESTDENOMINAZIONE").Text = "BETA SPA"
                 Chiama(M, "Salva")
                 Assert.Equal("", Righe("SELECT DESTSESSO FROM AB_MODELLO").Single()("DESTSESSO"))
                 Assert.Equal("", Righe("SELECT DESTSESSO FROM ANA_DESTINATARI").Single()("DESTSESSO"))
             End Sub)
    End Sub

    <Fact>
    Public Sub Destinatario_RichiamatoSoloSuUnaNuovaDichiarazione()
        SuUi(Sub()
                 NuovoArchivio()
                 Dim Codice = NuovaAzienda("01234567897", Denominazione:="ALFA SRL")
                 ' The values fill the columns by position. The assertions below rely on the
                 ' second value being the partita IVA, the third the surname and the sixth the
                 ' sex.
                 basModulo.Base.Execute("INSERT INTO ANA_DESTINATARI VALUES ('VRDGPP80A01F205X', '01234567897', 'VERDI', 'GIUSEPPE', '', 'M')")

                 Dim M = ApriDichiarazione(0)
                 Testo(M, "txtDESTCF").Text = "VRDGPP80A01F205X"
                 ' OnLostFocus is called directly because no real focus change happens in a test.
                 ' On a new declaration, leaving the field copies the recipient's data from the
                 ' registry.
                 Chiama(Testo(M, "txtDESTCF"), "OnLostFocus", EventArgs.Empty)
                 Assert.Equal("VERDI", Testo(M, "txtDESTCOGNOME").Text)
                 Assert.Equal("01234567897", Testo(M, "txtDESTPIVA").Text)
                 Assert.True(CType(Membro(M, "optSessoM"), RadioButton).Checked)

                 ' The same lookup on a declaration that is already saved must keep its stored
                 ' surname, ROSSI, and not take VERDI from the registry.
                 Dim Salvata = ApriDichiarazione(NuovaDichiarazione(Codice, "1"))
                 Testo(Salvata, "txtDESTCF").Text = "VRDGPP80A01F205X"
                 Chiama(Testo(Salvata, "txtDESTCF"), "OnLostFocus", EventArgs.Empty)
                 Assert.Equal("ROSSI", Testo(Salvata, "txtDESTCOGNOME").Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub Campi_DoganaImportiEProtocollo()
        SuUi(Sub()
                 NuovoArchivio()
                 NuovaAzienda("01234567897", Denominazione:="ALFA SRL")
                 Dim M = ApriDichiarazione(0)
                 Compila(M)

                 ' Choosing imports ticks chkDOGANA and clears and disables the recipient fiscal
                 ' code. Choosing purchases unticks it and enables the field again.
                 CType(Membro(M, "optIMPORTAZIONI"), RadioButton).Checked = True
                 Assert.True(Spunta(M, "chkDOGANA").Checked)
                 Assert.Equal("", Testo(M, "txtDESTCF").Text)
                 Assert.False(Testo(M, "txtDESTCF").Enabled)
                 CType(Membro(M, "optACQUISTI"), RadioButton).Checked = True
                 Assert.False(Spunta(M, "chkDOGANA").Checked)
                 Assert.True(Testo(M, "txtDESTCF").Enabled)

                 ' optDicRif1 sets the amount up to concurrence to "0" and disables it, while
                 ' enabling the amount for a single operation.
                 CType(Membro(M, "optDicRif1"), RadioButton).Checked = True
                 Assert.Equal("0", Testo(M, "txtIMPFINOACONCORRENZA").Text)
                 Assert.False(Testo(M, "txtIMPFINOACONCORRENZA").Enabled)
                 Assert.True(Testo(M, "txtIMPOPERAZIONE").Enabled)

                 ' Leaving a protocol field pads it with leading zeros: "123" becomes 17 digits
                 ' and "42" becomes 6.
                 Testo(M, "txtPROTOCOLLO1").Text = "123"
                 Chiama(Testo(M, "txtPROTOCOLLO1"), "OnLostFocus", EventArgs.Empty)
                 Assert.Equal("00000000000000123", Testo(M, "txtPROTOCOLLO1").Text)
                 Testo(M, "txtPROTOCOLLO2").Text = "42"
                 Chiama(Testo(M, "txtPROTOCOLLO2"), "OnLostFocus", EventArgs.Empty)
                 Assert.Equal("000042", Testo(M, "txtPROTOCOLLO2").Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub Ricerca_IlPulsanteScegliIlDestinatarioDallAnagrafica()
        SuUi(Sub()
                 Using D As New Dialoghi()
                     NuovoArchivio()
                     NuovaAzienda("01234567897", Denominazione:="ALFA SRL")
                     basModulo.Base.Execute("INSERT INTO ANA_DESTINATARI VALUES ('VRDGPP80A01F205X', '01234567897', 'VERDI', 'GIUSEPPE', '', 'M')")
                     ' The handler runs when frmRicerca opens and double-clicks its grid, which
                     ' picks the current row.
                     D.Quando(Of frmRicerca)(Sub(r) Chiama(Membro(r, "GridControlRicerca"), "OnDoubleClick", EventArgs.Empty))
                     Dim M = ApriDichiarazione(0)
                     Dim Schede = CType(Membro(M, "tabModello"), TabControl)
                     ' The recipient page is selected before cmdHelp is clicked. The picked
                     ' recipient's fiscal code and surname must then appear on that page.
                     Schede.SelectedTab = Schede.TabPages("UiTabPageDichiarazione")

                     Clicca(M, "cmdHelp")

                     Assert.Equal("VRDGPP80A01F205X", Testo(M, "txtDESTCF").Text)
                     Assert.Equal("VERDI", Testo(M, "txtDESTCOGNOME").Text)
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub EliminaDichiarazione_CancellaLaRigaETornaAllAzienda()
        SuUi(Sub()
                 ' The Yes confirms the deletion.
                 Using D As New Dialoghi("Yes")
                     NuovoArchivio()
                     Dim Codice = NuovaAzienda("01234567897", Denominazione:="ALFA SRL")
                     Dim M = ApriDichiarazione(NuovaDichiarazione(Codice, "1"))

                     ' Deleting must remove the row, dispose the form and leave frmGestioneModello
                     ' open.
                     ClicRibbon(M, "BarButtonItemElimina")

                     Assert.Empty(Righe("SELECT * FROM AB_MODELLO"))
                     Assert.True(M.IsDisposed)
                     Assert.NotNull(Aperto(Of frmGestioneModello)())
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub Ribbon_OgniPulsanteHaIlSuoGestore()
        SuUi(Sub()
                 NuovoArchivio()
                 NuovaAzienda("01234567897", Denominazione:="ALFA SRL")
                 Dim M = ApriDichiarazione(0)
                 ' The ribbon is cast to ToolStrip so that its buttons can be listed as
                 ' ToolStripButton items by name.
                 Dim Ribbon = CType(M.Controls.OfType(Of DevExpress.XtraBars.Ribbon.RibbonControl)().Single(), ToolStrip)
                 Dim Nomi = Ribbon.Items.OfType(Of ToolStripButton)().Select(Function(b) b.Name).ToList()
                 Assert.Equal({"BarButtonItemAziende", "BarButtonItemElimina", "BarButtonItemPDF", "BarButtonItemSalva", "BarButtonItemTelematico",
                               "BarButtonItemAnagrafiche", "BarButtonItemInfo"}.OrderBy(Function(n) n), Nomi.OrderBy(Function(n) n))
                 ' Each non-public instance method whose name ends in "_ItemClick" gives a button
                 ' name. Both sorted lists must match, so a button without a handler, or a handler
                 ' without a button, fails the test.
                 Dim Gestori = GetType(frmModello).GetMethods(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
                     Where(Function(g) g.Name.EndsWith("_ItemClick")).Select(Function(g) g.Name.Replace("_ItemClick", "")).ToList()
                 Assert.Equal(Nomi.OrderBy(Function(n) n), Gestori.OrderBy(Function(n) n))
             End Sub)
    End Sub

    <Fact>
    Public Sub ElencoDichiarazioni_MostraApreConDoppioClic()
        SuUi(Sub()
                 Using D As New Dialoghi()
                     NuovoArchivio()
                     Dim Codice = NuovaAzienda("01234567897", Denominazione:="ALFA SRL")
                     NuovaDichiarazione(Codice, "42")
                     Dim ID = NuovaDichiarazione(Codice, "7", Cognome:="", Denominazione:="BETA SPA", Dogana:=False)
                     Dim Elenco As DataTable = Nothing
                     ' The handler runs when frmSceltaModello opens. It copies the MODELLI table
                     ' before the form closes, selects the BETA SPA row by ID, and double-clicks
                     ' to open it.
                     D.Quando(Of frmSceltaModello)(Sub(s)
                                                       Elenco = CType(Membro(s, "DataSetElenco"), DataSet).Tables("MODELLI").Copy()
                                                       Dim Griglia = CType(Membro(s, "GridControlListaModelli"), DataGridView)
                                                       ' The row is found through its bound ID, not its
                                                       ' position, so the grid's sort order does not
                                                       ' matter.
                                                       Seleziona(Griglia, Griglia.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CLng(CType(r.DataBoundItem, DataRowView)("ID")) = ID).Index)
                                                       Chiama(Griglia, "OnDoubleClick", EventArgs.Empty)
                                                   End Sub)

                     Clicca(Mostra(Of frmGestioneModello)(), "cmdGestioneModello")

                     ' The list shows numbers zero-padded to five digits. A recipient with no
                     ' company name appears as surname and name, "ROSSI MARIO", in the
                     ' DESTDENOMINAZIONE column.
                     Assert.Equal({"00007", "00042"}, Elenco.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("NUMERO"))).OrderBy(Function(n) n))
                     Assert.Contains("BETA SPA", Elenco.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("DESTDENOMINAZIONE"))))
                     Assert.Contains("ROSSI MARIO", Elenco.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("DESTDENOMINAZIONE"))))
                     Dim M = Aperto(Of frmModello)()
                     Assert.Equal(CStr(ID), Testo(M, "lblID").Text)
                     Assert.Equal("BETA SPA", Testo(M, "txtDESTDENOMINAZIONE").Text)
                     Assert.Empty(D.Errori)
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub ElencoDichiarazioni_NuovoApreUnaDichiarazioneVuota()
        SuUi(Sub()
                 Using D As New Dialoghi()
                     NuovoArchivio()
                     NuovaDichiarazione(NuovaAzienda("01234567897", Denominazione:="ALFA SRL"), "3")
                     ' cmdNuovo must open a new declaration with ID 0 and number 4, one past the
                     ' stored 3.
                     D.Quando(Of frmSceltaModello)(Sub(s) Clicca(s, "cmdNuovo"))

                     Clicca(Mostra(Of frmGestioneModello)(), "cmdGestioneModello")

                     Dim M = Aperto(Of frmModello)()
                     Assert.Equal("0", Testo(M, "lblID").Text)
                     Assert.Equal("4", Testo(M, "txtNUMERO").Text)
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub ElencoDichiarazioni_SelezionaTuttoEliminaEStampaElenco()
        SuUi(Sub()
                 Using D As New Dialoghi("Yes")
                     NuovoArchivio()
                     Dim Codice = NuovaAzienda("01234567897", Denominazione:="ALFA SRL")
                     NuovaDichiarazione(Codice, "1")
                     NuovaDichiarazione(Codice, "2")
                     NuovaDichiarazione(NuovaAzienda("RSSMRA85T10A562S", "ROSSI", "MARIO"), "1")
                     ' CodAnaAzienda is reset to the first company, so the list must show only its
                     ' 2 declarations.
                     basModulo.CodAnaAzienda = Codice
                     Dim Anteprima As Boolean
                     ' The preview is closed as soon as it appears, and the flag records that
                     ' cmdStampaElenco reached it.
                     D.Quando(Of PrintPreviewDialog)(Sub(p)
                                                         Anteprima = True
                                                         p.Close()
                                                     End Sub)
                     Dim S = Mostra(Of frmSceltaModello)()
                     Dim Vista = CType(Membro(S, "GridViewListaModelli"), DevExpress.XtraGrid.Views.Grid.GridView)
                     Assert.Equal(2, CType(Membro(S, "GridControlListaModelli"), DataGridView).Rows.Count)

                     Clicca(S, "cmdStampaElenco")
                     Assert.True(Anteprima)

                     ' Selecting all and deleting, confirmed by the single Yes, removes both
                     ' listed rows. Only the other company's declaration stays in AB_MODELLO.
                     Clicca(S, "cmdSelezionaTutto")
                     Assert.Equal(2, Vista.SelectedRowsCount)
                     Clicca(S, "cmdElimina")

                     Assert.Single(Righe("SELECT * FROM AB_MODELLO"))
                     Assert.Equal(0, CType(Membro(S, "GridControlListaModelli"), DataGridView).Rows.Count)
                 End Using
             End Sub)
    End Sub

End Class
