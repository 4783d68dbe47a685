' Lists the current company's stored declaration models in a grid and lets the user open one,
' start a new one, delete the selected ones or export the selected ones to files in a chosen
' folder. On load, the company's display name goes to the status bar and ElencaModelli fills the
' MODELLI table of DataSetElenco. Both queries are filtered by CodAnaAzienda through
' ComandoPerAzienda. The caller reads the shared RisultatoRicerca together with DialogResult OK:
' it holds the row ID after a double click, or an empty string for a new model. Deleting reruns
' ElencaModelli so the grid matches the database again.
Imports System.IO
Public Class frmSceltaModello
    Private Sub cmdStampaElenco_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStampaElenco.Click
        GridControlListaModelli.ShowRibbonPrintPreview()
    End Sub

    ''' <summary>
    ''' Builds a command with one positional parameter holding the company code, so each query
    ''' passed in must have a single ? placeholder for it. Appending "" turns a Nothing code into an
    ''' empty string.
    ''' </summary>
    Private Function ComandoPerAzienda(ByVal Sql As String) As ADODB.Command
        Dim Cmd As New ADODB.Command
        Cmd.ActiveConnection = Base
        Cmd.CommandText = Sql
        Cmd.Parameters.Append(Cmd.CreateParameter("CodiceAz", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, CodAnaAzienda & ""))
        Return Cmd
    End Function

    Private Sub frmSceltaModello_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Rec As ADODB.Recordset
        Rec = New ADODB.Recordset

        'RECORDSET RICAVO INFORMAZIONI AZIENDA
        Rec.Open(ComandoPerAzienda("SELECT * FROM AB_AZIENDE WHERE CodiceAz=?"), , ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)
        'ESTRAGGO DENOMINAZIONE
        Dim DenominazioneAzienda As String = ""
        ' For a natural person (Persona true) the name is built as "COGNOME NOME" and trimmed, so
        ' a null surname with name "X" gives "X" and not " X". Other companies use DENOMINAZIONE.
        ' If no row matches, the caption stays empty.
        If Not Rec.EOF Then
            If CType(Rec.Fields("Persona").Value, Boolean) Then
                If Not IsDBNull(Rec.Fields("COGNOME").Value) Then
                    DenominazioneAzienda = Rec.Fields("COGNOME").Value
                Else
                    DenominazioneAzienda = ""
                End If
                If Not IsDBNull(Rec.Fields("NOME").Value) Then
                    DenominazioneAzienda = Trim(DenominazioneAzienda & " " & Rec.Fields("NOME").Value)
                End If
            Else
                If Not IsDBNull(Rec.Fields("DENOMINAZIONE").Value) Then
                    DenominazioneAzienda = Rec.Fields("DENOMINAZIONE").Value
                Else
                    DenominazioneAzienda = ""
                End If
            End If
        End If
        Rec.Close()

        BarStaticItemAzienda.Caption = DenominazioneAzienda
        ' Cleared on load so that closing the form without choosing anything hands an empty result
        ' back to the caller.
        RisultatoRicerca = ""
        ElencaModelli()
    End Sub

    Private Sub ElencaModelli()
        On Error GoTo errElencaModelli
        ' Clearing first stops rows from being listed twice when the list is rebuilt after a
        ' deletion.
        DataSetElenco.Tables("MODELLI").Clear()

        Dim Tabella As ADODB.Recordset
        Tabella = New ADODB.Recordset
        'RECORDSET RICAVO MODELLO
        Tabella.Open(ComandoPerAzienda("SELECT AB_AZIENDE.*, AB_MODELLO.* FROM AB_AZIENDE INNER JOIN AB_MODELLO ON AB_AZIENDE.CodiceAz = AB_MODELLO.CodiceAz WHERE AB_AZIENDE.CodiceAz=? ORDER BY AB_MODELLO.DATACREAZIONEMOD"), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
        ' The MoveLast/MoveFirst round trip makes RecordCount available before it sizes the
        ' progress bar. It runs only when there is at least one row, because moving on an empty
        ' recordset raises an error.
        If Not Tabella.EOF Then
            Tabella.MoveLast()
            Tabella.MoveFirst()
            pgbTempo.Maximum = Tabella.RecordCount
        End If
        While Not Tabella.EOF
            Dim newRigaModello As DataRow
            ' The row is added to the table before its fields are filled, and BeginEdit/EndEdit
            ' group the assignments into one edit.
            newRigaModello = DataSetElenco.Tables("MODELLI").NewRow()
            DataSetElenco.Tables("MODELLI").Rows.Add(newRigaModello)
            newRigaModello.BeginEdit()
            newRigaModello("ID") = Tabella.Fields("ID").Value
            ' NUMERO is zero padded to five digits, so 42 becomes "00042". A null or non-numeric
            ' value becomes "00000".
            If IsNumeric(Tabella.Fields("NUMERO").Value) Then
                newRigaModello("NUMERO") = Format(CType(Tabella.Fields("NUMERO").Value, Long), "00000")
            Else
                newRigaModello("NUMERO") = "00000"
            End If
            newRigaModello("DESTCF") = Tabella.Fields("DESTCF").Value
            newRigaModello("DESTPIVA") = Tabella.Fields("DESTPIVA").Value
            ' The recipient's name is built as surname plus name, like the company name. If that
            ' comes out blank, DESTDENOMINAZIONE is used instead, so a row with only
            ' DESTDENOMINAZIONE shows that value.
            Dim Denom As String = ""
            If Not IsDBNull(Tabella.Fields("DESTCOGNOME").Value) Then
                Denom = Tabella.Fields("DESTCOGNOME").Value
            Else
                Denom = ""
            End If
            If Not IsDBNull(Tabella.Fields("DESTNOME").Value) Then
                Denom = Trim(Denom & " " & Tabella.Fields("DESTNOME").Value)
            End If
            If Trim(Denom) = "" Then
                If Not IsDBNull(Tabella.Fields("DESTDENOMINAZIONE").Value) Then
                    Denom = Tabella.Fields("DESTDENOMINAZIONE").Value
                Else
                    Denom = ""
                End If
            End If
            newRigaModello("DESTDENOMINAZIONE") = Denom
            newRigaModello("DATACREAZIONE") = Tabella.Fields("DATACREAZIONEMOD").Value
            newRigaModello("IMPOPERAZIONE") = Tabella.Fields("IMPOPERAZIONE").Value
            newRigaModello("IMPFINOACONCORRENZA") = Tabella.Fields("IMPFINOACONCORRENZA").Value
            newRigaModello("INVIATO") = Tabella.Fields("INVIATO").Value
            newRigaModello("DOGANA") = Tabella.Fields("DOGANA").Value
            newRigaModello("Anomalia") = Tabella.Fields("Anomalia").Value
            newRigaModello.EndEdit()

            Tabella.MoveNext()
        End While
        Tabella.Close()

        Me.Enabled = True
        Cursor.Current = Cursors.Default
        Exit Sub
' Unless GestioneERRORE returns "N", execution resumes at the statement after the one that failed.
' On "N", the End statement stops the whole application.
errElencaModelli:
        Dim RitornoGestioneErrore As String = GestioneERRORE(Err.Number, Err.Description, Me.Text & " - ElencaModelli", False)
        If RitornoGestioneErrore <> "N" Then Resume Next
        End
    End Sub

    ''' <summary>
    ''' A new model is signalled to the caller as DialogResult OK with an empty RisultatoRicerca.
    ''' </summary>
    Private Sub cmdNuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNuovo.Click

        Me.DialogResult = Windows.Forms.DialogResult.OK
        RisultatoRicerca = ""
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub GridControlListaModelli_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridControlListaModelli.DoubleClick
        Dim i() As Integer
        Dim r As DataRowView
        ' Only the first selected row is returned. With nothing selected the form stays open.
        i = GridViewListaModelli.GetSelectedRows
        If i.Length = 0 Then Exit Sub
        r = CType(GridViewListaModelli.GetRow(i(0)), DataRowView)

        RisultatoRicerca = r.Item("ID")
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub cmdElimina_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdElimina.Click
        ' No is the default button, so pressing Enter cancels. The user is asked to confirm before
        ' the code checks whether any row is selected.
        If MsgBox("Confermi eliminazione dichiarazioni selezionate?", CType(MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, MsgBoxStyle), "Elimina dichiarazioni") <> MsgBoxResult.Yes Then Exit Sub
        Dim i() As Integer
        If GridViewListaModelli.SelectedRowsCount = 0 Then Exit Sub
        Dim r As DataRowView
        i = GridViewListaModelli.GetSelectedRows
        Dim loop1 As Integer
        For loop1 = 0 To i.Length - 1
            r = CType(GridViewListaModelli.GetRow(i(loop1)), DataRowView)
            ' Deletes the AB_MODELLO record whose ID matches each selected grid row. The grid is
            ' rebuilt only after all of them are deleted.
            Base.Execute("DELETE * FROM AB_MODELLO WHERE ID=" & r.Item("ID") & "")
        Next
        ElencaModelli()
    End Sub

    Private Sub cmdStampa_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdStampa.Click
        On Error GoTo errcmdStampa_Click

        If GridViewListaModelli.SelectedRowsCount = 0 Then MsgBox("Modelli non trovati", MsgBoxStyle.Critical, "Controllo:") : Exit Sub

        ' When VersioneDemo returns True, no files are produced.
        If VersioneDemo() Then Exit Sub

        ' Page components are read from Modelli\Pagine beside the database file. For example, a
        ' CartellaDtb of C:\Dati\db.mdb gives C:\Dati\Modelli\Pagine.
        Dim CartellaComponentiStampa As String = Path.GetDirectoryName(CartellaDtb) & "\Modelli\Pagine"

        If Not (FolderBrowserDialogCartellaSingoliFile.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            Exit Sub
        End If
        Dim CartellaDestinazione As String = FolderBrowserDialogCartellaSingoliFile.SelectedPath
        If Trim(CartellaDestinazione) = "" Then Exit Sub

        If Not Directory.Exists(CartellaDestinazione) Then Exit Sub

        'imposto cursore e disabilito controllo
        Me.Enabled = False
        Cursor.Current = Cursors.WaitCursor
        'definisco oggetti per la stampa
        Dim CSM As New DllStampaModello.clsStampaModello
        SplashScreenManager1.ShowWaitForm()
        'svuoto comboboxprogressbar
        pgbTempo.Maximum = 0
        Dim i() As Integer
        Dim r As DataRowView
        i = GridViewListaModelli.GetSelectedRows
        Dim loop1 As Integer
        For loop1 = 0 To i.Length - 1
            'ottengo rowview selezionata'
            r = CType(GridViewListaModelli.GetRow(i(loop1)), DataRowView)

            'imposto modello e preparo gli oggetti comuni per tutte le stampe
            If CSM.IniziaStampa(CartellaComponentiStampa, r.Item("ID").ToString, ConnessioneVista, CodAnaAzienda) Then
                Cursor.Current = Cursors.WaitCursor

                'costruisco il nome del file
                Dim NomeFile As String = r.Item("DESTCF") & "-" & r.Item("NUMERO")
                If r.Item("DOGANA") = True Then
                    NomeFile = "Dogana-" & r.Item("NUMERO")
                End If
                'stampo in pdf definitivamente con nome file e indico percorso a cui aggiungere nome file
                CSM.StampaDefinitivamente(NomeFile, CartellaDestinazione, False)
            End If
        Next

        'chiudo waitform
        SplashScreenManager1.CloseWaitForm()

        CSM = Nothing

        MsgBox("Creazione file terminata.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Stampa")

        'riabilito cursore e controllo'
        Cursor.Current = Cursors.Default
        'riabilito controllo
        Me.Enabled = True
        Exit Sub
' Errors are handled as in ElencaModelli. With Resume Next the loop carries on after a failed
' step, and the wait form and form state are still reset at the end.
errcmdStampa_Click:
        Dim RitornoGestioneErrore As String = GestioneERRORE(Err.Number, Err.Description, Me.Text & " - cmdStampa_Click", False)
        If RitornoGestioneErrore <> "N" Then Resume Next
        End
    End Sub

    Private Sub GridControlListaModelli_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GridControlListaModelli.Click

    End Sub

    ''' <summary>
    ''' Selects every row so that Elimina or Stampa can act on the whole list at once.
    ''' </summary>
    Private Sub cmdSelezionaTutto_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSelezionaTutto.Click
        GridViewListaModelli.SelectAll()
    End Sub
End Class
