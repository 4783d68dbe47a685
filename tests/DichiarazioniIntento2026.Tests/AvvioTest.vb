Imports System.IO

''' <summary>The start, the company list, the instructions and help, the exit.</summary>
Public Class AvvioTest

    ''' <summary>Runs a command and returns what it printed; fails when it does not end in time.</summary>
    Private Shared Function Esegui(ByVal Comando As String, ByVal Argomenti As String) As String
        ' Running without the shell and redirecting the output lets the printed text be captured.
        Using Processo = Process.Start(New ProcessStartInfo(Comando, Argomenti) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            ' Reading starts before the wait, so a child that fills the output pipe cannot block
            ' while nothing drains it. The result is taken only after the process has exited.
            Dim Uscita = Processo.StandardOutput.ReadToEndAsync()
            ' The 30-second limit makes a hung command fail the test instead of stalling the run.
            Assert.True(Processo.WaitForExit(30000), Comando & " " & Argomenti & " non è terminato")
            Return Uscita.Result
        End Using
    End Function

    <Fact>
    Public Sub Avvio_SenzaArchivio_LoCreaMostraLeAziendeEdEsceConEsci()
        ' The archive folder is removed first so that the program has to create a new database
        ' when it starts.
        Dim Archivio = Path.Combine(CartellaProgramma, "Archivi")
        If Directory.Exists(Archivio) Then Directory.Delete(Archivio, True)

        ' The real executable runs under mono with the program folder as its working directory,
        ' the same folder whose Archivi subfolder was just removed.
        Using Programma = Process.Start(New ProcessStartInfo("mono", "DichiarazioniIntento2026.exe") With {.UseShellExecute = False, .WorkingDirectory = CartellaProgramma})
            Try
                ' xdotool with --sync waits until a visible window has exactly the main title, and
                ' wrapping it in timeout 30 keeps that wait from hanging forever. The archive file
                ' is checked only after the window has appeared.
                Esegui("timeout", "30 xdotool search --sync --onlyvisible --name ""^Dichiarazione d'Intento 2026$""")
                Assert.True(File.Exists(Path.Combine(Archivio, "DI2026.mdb")))

                ' Each control is a window of its own, named by its text.
                Dim Esci = Esegui("xdotool", "search --onlyvisible --name ""^&Esci$""").Trim()
                ' The pointer moves to 20,20 inside the button's own window and left-clicks there,
                ' so this is a real click and not a call into the form.
                Esegui("xdotool", "mousemove --window " & Esci & " 20 20 click 1")
                ' The program must exit on its own within 20 seconds and with exit code 0.
                Assert.True(Programma.WaitForExit(20000), "Esci non ha chiuso il programma")
                Assert.Equal(0, Programma.ExitCode)
            Finally
                ' A program still running after a failed assertion is killed here, so no instance
                ' outlives the test.
                If Not Programma.HasExited Then Programma.Kill()
            End Try
        End Using

        ' The newly created archive is then opened from the test process, and its company,
        ' declaration and recipient tables must all start empty.
        ApriArchivio(Archivio)
        Try
            Assert.Empty(Righe("SELECT * FROM AB_AZIENDE"))
            Assert.Empty(Righe("SELECT * FROM AB_MODELLO"))
            Assert.Empty(Righe("SELECT * FROM ANA_DESTINATARI"))
        Finally
            ' Closing in Finally releases the database even when an assertion fails.
            basModulo.Base.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ArchivioEsistente_SiRiapreConISuoiDati()
        SuUi(Sub()
                 ' The base is closed after adding a company and the same folder is reopened. This
                 ' shows the data were written to the file and not only held in memory.
                 Dim Cartella = NuovoArchivio()
                 NuovaAzienda("RSSMRA85T10A562S", "ROSSI", "MARIO")
                 basModulo.Base.Close()

                 ApriArchivio(Cartella)

                 Assert.Equal("RSSMRA85T10A562S", Righe("SELECT CF FROM AB_AZIENDE").Single()("CF"))
             End Sub)
    End Sub

    <Fact>
    Public Sub ListaAziende_OrdinataPerCFConNomeCompostoEPulsantiAbilitati()
        SuUi(Sub()
                 NuovoArchivio()
                 Dim Elenco = Mostra(Of frmInputAzienda)()
                 ' With no company in the archive, the five buttons that act on a company are
                 ' disabled and only creation stays enabled.
                 For Each Nome In {"cmdGestioneModello", "cmdEliminaAzienda", "cmdTelematico", "cmdImport", "cmdModAutom"}
                     Assert.False(CType(Membro(Elenco, Nome), Control).Enabled, Nome)
                 Next
                 Assert.True(CType(Membro(Elenco, "cmdCreaNuova"), Control).Enabled)
                 ' The list is disposed so that the next one loads afresh after the companies are
                 ' added.
                 Elenco.Dispose()

                 NuovaAzienda("RSSMRA85T10A562S", "ROSSI", "MARIO")
                 NuovaAzienda("01234567897", Denominazione:="ALFA SRL")
                 Elenco = Mostra(Of frmInputAzienda)()

                 Dim Tabella = CType(Membro(Elenco, "DataSetAziende"), DataSet).Tables("AB_AZIENDE")
                 ' Rows are sorted by CF, with digits before letters. A person's name is built
                 ' from surname and first name joined by a space, while a company keeps its
                 ' denomination.
                 Assert.Equal({"01234567897", "RSSMRA85T10A562S"}, Tabella.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("CF"))))
                 Assert.Equal({"ALFA SRL", "ROSSI MARIO"}, Tabella.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("DENOMINAZIONE"))))
                 Assert.Equal(2, CType(Membro(Elenco, "GridControlAziende"), DataGridView).Rows.Count)
                 For Each Nome In {"cmdGestioneModello", "cmdEliminaAzienda", "cmdTelematico", "cmdImport", "cmdModAutom"}
                     Assert.True(CType(Membro(Elenco, Nome), Control).Enabled, Nome)
                 Next
             End Sub)
    End Sub

    <Fact>
    Public Sub IstruzioniEHelp_SiApronoConLApritoreDiSistema()
        SuUi(Sub()
                 Using A As New Apritore(), D As New Dialoghi()
                     NuovoArchivio()
                     Dim Elenco = Mostra(Of frmInputAzienda)()

                     ' Both buttons must pass their target to the system opener recorded by
                     ' Apritore instead of raising an error.
                     Clicca(Elenco, "cmdIstruzioni_Ministeriali")
                     Dim Istruzioni = A.Aperti(1)(0)
                     Assert.EndsWith("/Modelli/Pagine/Istruzioni_DI_2026.pdf", Istruzioni)
                     ' The instructions PDF must really exist on disk, not just have the right
                     ' path ending.
                     Assert.True(File.Exists(Istruzioni))

                     Clicca(Elenco, "cmdHelp")
                     Assert.Equal("https://www.zallafen.it/prodotti/di/manuale.aspx", A.Aperti(2)(1))
                     Assert.Empty(D.Errori)
                 End Using
             End Sub)
    End Sub

End Class
