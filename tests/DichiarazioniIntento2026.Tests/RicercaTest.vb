''' <summary>The search dialog and the about box.</summary>
Public Class RicercaTest

    ''' <summary>
    ''' Looks up the search form's grid by the member name "GridControlRicerca", so renaming that
    ''' control on frmRicerca breaks every test in this class.
    ''' </summary>
    Private Shared Function Griglia(ByVal Ricerca As frmRicerca) As DataGridView
        Return CType(Membro(Ricerca, "GridControlRicerca"), DataGridView)
    End Function

    ''' <summary>
    ''' Returns the captions of visible columns only, ordered by DisplayIndex, which is the
    ''' left-to-right order on screen rather than the order of the Columns collection; a hidden
    ''' column such as ID never appears.
    ''' </summary>
    Private Shared Function Intestazioni(ByVal Ricerca As frmRicerca) As String()
        Return Griglia(Ricerca).Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).
            OrderBy(Function(c) c.DisplayIndex).Select(Function(c) c.HeaderText).ToArray()
    End Function

    <Fact>
    Public Sub Destinatari_OkRestituisceIlCodiceFiscaleScelto()
        SuUi(Sub()
                 Using D As New Dialoghi()
                     NuovoArchivio()
                     ' Values are positional, so these inserts depend on the column order of
                     ' ANA_DESTINATARI; the second row is a company with empty surname, name and
                     ' last field.
                     basModulo.Base.Execute("INSERT INTO ANA_DESTINATARI VALUES ('VRDGPP80A01F205X', '01234567897', 'VERDI', 'GIUSEPPE', '', 'M')")
                     basModulo.Base.Execute("INSERT INTO ANA_DESTINATARI VALUES ('01234567897', '01234567897', '', '', 'ALFA SRL', '')")
                     Dim Colonne As String() = Nothing
                     ' The handler reads the headers and picks a row while the modal dialog is
                     ' open, since the grid exists only then; the assertions below run once
                     ' ShowDialog has returned.
                     D.Quando(Of frmRicerca)(Sub(r)
                                                 Colonne = Intestazioni(r)
                                                 ' The value expected after Ok depends on which
                                                 ' record sits at this index, so a change in the
                                                 ' grid's row order changes the result.
                                                 Seleziona(Griglia(r), 1)
                                                 ClicRibbon(r, "cmdOk")
                                             End Sub)
                     Dim Ricerca As New frmRicerca
                     Ricerca.CostruisciRicerca("Destinatari")
                     Ricerca.ShowDialog()

                     ' Captions must match exactly and in display order; the last column keeps the
                     ' caption DESTSESSO, unlike the others.
                     Assert.Equal({"C.F. Dest.", "P.IVA Dest.", "Cognome Dest.", "Nome Dest.", "Denominazione Dest.", "DESTSESSO"}, Colonne)
                     Assert.Equal("VRDGPP80A01F205X", basModulo.RisultatoRicerca)
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub Modelli_DoppioClicRestituisceLIDEAnnullaNiente()
        SuUi(Sub()
                 Using D As New Dialoghi()
                     NuovoArchivio()
                     Dim Codice = NuovaAzienda("01234567897", Denominazione:="ALFA SRL")
                     ' Two companies each get a declaration, but CodAnaAzienda points at the
                     ' first, so the grid must show only its one row.
                     Dim ID = NuovaDichiarazione(Codice, "5")
                     NuovaDichiarazione(NuovaAzienda("RSSMRA85T10A562S", "ROSSI", "MARIO"), "9")
                     basModulo.CodAnaAzienda = Codice
                     Dim Colonne As String() = Nothing
                     D.Quando(Of frmRicerca)(Sub(r)
                                                 Colonne = Intestazioni(r)
                                                 Assert.Equal(1, Griglia(r).Rows.Count)
                                                 ' A double-click returns the declaration's ID just
                                                 ' as Ok would, even though ID is not among the
                                                 ' visible columns.
                                                 Chiama(Griglia(r), "OnDoubleClick", EventArgs.Empty)
                                             End Sub)
                     Dim Ricerca As New frmRicerca
                     Ricerca.CostruisciRicerca("Modelli")
                     Ricerca.ShowDialog()

                     Assert.DoesNotContain("ID", Colonne)
                     Assert.Contains("Numero", Colonne)
                     Assert.Contains("C.F. Dest.", Colonne)
                     Assert.Contains("Dogana", Colonne)
                     Assert.Equal(CStr(ID), basModulo.RisultatoRicerca)

                 End Using
                 ' No new archive here: the same data is searched again, and Cancel must clear
                 ' RisultatoRicerca, which the block above left holding the ID.
                 Using D As New Dialoghi()
                     D.Quando(Of frmRicerca)(Sub(r) ClicRibbon(r, "cmdCancel"))
                     Dim Ricerca As New frmRicerca
                     Ricerca.CostruisciRicerca("Modelli")
                     Ricerca.ShowDialog()
                     Assert.Equal("", basModulo.RisultatoRicerca)
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub Stampa_MostraLAnteprima()
        SuUi(Sub()
                 Using D As New Dialoghi()
                     NuovoArchivio()
                     basModulo.Base.Execute("INSERT INTO ANA_DESTINATARI VALUES ('VRDGPP80A01F205X', '01234567897', 'VERDI', 'GIUSEPPE', '', 'M')")
                     Dim Anteprima As Boolean
                     ' Closing the preview inside the handler lets the print call return; the flag
                     ' proves the preview was reached.
                     D.Quando(Of PrintPreviewDialog)(Sub(p)
                                                         Anteprima = True
                                                         p.Close()
                                                     End Sub)
                     Dim Ricerca As New frmRicerca
                     Ricerca.CostruisciRicerca("Destinatari")
                     ' Show rather than ShowDialog leaves the form open without blocking, so the
                     ' ribbon click below runs from the test itself.
                     Ricerca.Show()
                     ClicRibbon(Ricerca, "BarButtonItemStampa")
                     Assert.True(Anteprima)
                     Assert.Empty(D.Errori)
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub Informazioni_VersioneLivelloCopyrightECollegamenti()
        SuUi(Sub()
                 Using A As New Apritore(), D As New Dialoghi()
                     NuovoArchivio()
                     NuovaAzienda("01234567897", Denominazione:="ALFA SRL")
                     Dim Testi As String() = Nothing
                     D.Quando(Of frmAbout)(Sub(f)
                                               ' The labels are read inside the handler, before
                                               ' cmdOK closes the about form.
                                               Testi = {CType(Membro(f, "Version"), Label).Text, CType(Membro(f, "Copyright"), Label).Text}
                                               For Each Nome In {"LinkLabel1", "LinkLabel2"}
                                                   Dim Link = CType(Membro(f, Nome), LinkLabel)
                                                   ' Each link is fired through OnLinkClicked with its
                                                   ' first link entry, without a mouse click.
                                                   Chiama(Link, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Link.Links(0)))
                                               Next
                                               Clicca(f, "cmdOK")
                                           End Sub)
                     Dim M = ApriDichiarazione(0)

                     ClicRibbon(M, "BarButtonItemInfo")

                     Assert.Equal({"Versione: 1.0 - Livello: 10", "Copyright © QualaVia S.r.l."}, Testi)
                     ' Sorting makes the check independent of the order in which the two links
                     ' were clicked.
                     Assert.Equal({"https://www.zallafen.example", "mailto:info@zallafen.example"}, A.Aperti(2).OrderBy(Function(x) x))
                 End Using
             End Sub)
    End Sub

End Class
