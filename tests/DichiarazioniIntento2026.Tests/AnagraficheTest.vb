''' <summary>The recipient registry form.</summary>
Public Class AnagraficheTest

    <Fact>
    Public Sub Anagrafiche_AggiuntaModificaEliminazioneERichiamoNellaDichiarazione()
        SuUi(Sub()
                 Using D As New Dialoghi("Yes")
                     NuovoArchivio()
                     NuovaAzienda("01234567897", Denominazione:="ALFA SRL")
                     ' Two recipients are inserted straight into the table with SQL, in reverse of
                     ' key order, so the grid order asserted below shows that the grid sorts by
                     ' DESTCF and not by insertion.
                     basModulo.Base.Execute("INSERT INTO ANA_DESTINATARI VALUES ('VRDGPP80A01F205X', '01234567897', 'VERDI', 'GIUSEPPE', '', 'M')")
                     basModulo.Base.Execute("INSERT INTO ANA_DESTINATARI VALUES ('BNCLRA70A41H501B', '01234567897', 'BIANCHI', 'LAURA', '', 'F')")
                     Dim M = ApriDichiarazione(0)

                     ClicRibbon(M, "BarButtonItemAnagrafiche")
                     Dim A = Aperto(Of frmAnagrafiche)()
                     Dim Griglia = CType(Membro(A, "GridControlAnagrafiche"), DataGridView)
                     ' The rows are read through their DESTCF cells: the BNC code comes before the
                     ' VRD code.
                     Assert.Equal({"BNCLRA70A41H501B", "VRDGPP80A01F205X"}, Griglia.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("DESTCF").Value)))

                     ' cmdNuovo must leave the new row's first cell in edit mode. The code is
                     ' therefore typed through the editing control and committed with EndEdit
                     ' before the other cells of that last row are set.
                     Clicca(A, "cmdNuovo")
                     Assert.True(Griglia.IsCurrentCellInEditMode)
                     ' The code is typed in lower case on purpose, because the registry check
                     ' below expects it stored in upper case. The sex 'm' is likewise expected
                     ' back as 'M'.
                     Griglia.EditingControl.Text = "rssmra85t10a562s"
                     Griglia.EndEdit()
                     Dim Nuova = Griglia.Rows(Griglia.Rows.Count - 1)
                     Nuova.Cells("DESTPIVA").Value = "01234567897"
                     Nuova.Cells("DESTCOGNOME").Value = "ROSSI"
                     Nuova.Cells("DESTNOME").Value = "MARIO"
                     Nuova.Cells("DESTSESSO").Value = "m"
                     ' Row 1 is the VERDI recipient because the grid is sorted by code, so this
                     ' checks that an edit to an existing row is saved by the same click as the
                     ' new row.
                     Griglia.Rows(1).Cells("DESTCOGNOME").Value = "VERDONI"
                     Clicca(A, "cmdSalva")

                     ' Ordered by code, index 1 is the new recipient and index 2 is the renamed
                     ' one.
                     Dim Registro = Righe("SELECT * FROM ANA_DESTINATARI ORDER BY DESTCF")
                     Assert.Equal({"BNCLRA70A41H501B", "RSSMRA85T10A562S", "VRDGPP80A01F205X"}, Registro.Select(Function(r) CStr(r("DESTCF"))))
                     Assert.Equal("M", Registro(1)("DESTSESSO"))
                     Assert.Equal("VERDONI", Registro(2)("DESTCOGNOME"))

                     ' Row 0 is the first code. The queued Yes answers the confirmation, so that
                     ' row is gone from the table afterwards.
                     Seleziona(Griglia, 0)
                     Clicca(A, "cmdElimina")
                     Assert.Contains(D.Messaggi, Function(t) t.Contains("Confermi eliminazione delle anagrafiche selezionate?"))
                     Assert.Equal({"RSSMRA85T10A562S", "VRDGPP80A01F205X"}, Righe("SELECT DESTCF FROM ANA_DESTINATARI ORDER BY DESTCF").Select(Function(r) CStr(r("DESTCF"))))
                     A.Close()

                     ' Back in the declaration, entering a registered code and running the
                     ' lost-focus handling must fill the surname and the sex from the registry.
                     Dim Campo = CType(Membro(M, "txtDESTCF"), TextBox)
                     Campo.Text = "RSSMRA85T10A562S"
                     Chiama(Campo, "OnLostFocus", EventArgs.Empty)
                     Assert.Equal("ROSSI", CType(Membro(M, "txtDESTCOGNOME"), TextBox).Text)
                     Assert.True(CType(Membro(M, "optSessoM"), RadioButton).Checked)
                     Assert.Empty(D.Errori)
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub Chiusura_ConModificheChiedeESalva()
        SuUi(Sub()
                 Using D As New Dialoghi("Yes")
                     NuovoArchivio()
                     basModulo.Base.Execute("INSERT INTO ANA_DESTINATARI VALUES ('VRDGPP80A01F205X', '01234567897', 'VERDI', 'GIUSEPPE', '', 'M')")
                     Dim A = Mostra(Of frmAnagrafiche)()
                     ' Only the denomination of the existing row is changed, and no explicit save
                     ' follows.
                     CType(Membro(A, "GridControlAnagrafiche"), DataGridView).Rows(0).Cells("DESTDENOMINAZIONE").Value = "VERDI SNC"

                     ' Closing with unsaved changes must ask whether to save. The queued Yes
                     ' accepts, so the change reaches the table and the form ends up disposed.
                     Clicca(A, "cmdChiudi")

                     Assert.Contains(D.Messaggi, Function(t) t.Contains("Salvo le modifiche?"))
                     Dim Riga = Righe("SELECT * FROM ANA_DESTINATARI").Single()
                     Assert.Equal("VERDI SNC", Riga("DESTDENOMINAZIONE"))
                     ' The row was inserted with sex M, yet once it carries a denomination the
                     ' test expects the stored sex to be empty.
                     Assert.Equal("", Riga("DESTSESSO"))
                     Assert.True(A.IsDisposed)
                 End Using
             End Sub)
    End Sub

End Class
