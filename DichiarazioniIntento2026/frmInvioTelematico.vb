Imports ADODB
Imports System.IO

''' <summary>
''' Lists the declarations not sent yet (INVIATO False) of every company; the ticked ones are written
''' to the telematic file chosen (basTelematico) and marked as sent. Closing shows the company list.
''' </summary>
Public Class frmInvioTelematico

    ''' <summary>
    ''' Backing table "MODELLI" of DataSetInvio. CaricaElenco clears and refills it, and
    ''' cmdCrea_Click reads the ID of each ticked row from it.
    ''' </summary>
    Private ReadOnly Property Tabella As DataTable
        Get
            Return DataSetInvio.Tables("MODELLI")
        End Get
    End Property

    ''' <summary>The declarations not sent yet, with their declarant's columns.</summary>
    Private Function ComandoDaInviare() As Command
        Dim cmd As New Command
        cmd.ActiveConnection = Base
        ' The list and the file builder both run this query, so the records follow the same order:
        ' grouped by declarant CF, then by ID.
        cmd.CommandText = "SELECT AB_AZIENDE.*, AB_MODELLO.* FROM AB_AZIENDE INNER JOIN AB_MODELLO ON AB_AZIENDE.CodiceAz = AB_MODELLO.CodiceAz WHERE AB_MODELLO.INVIATO=? ORDER BY AB_AZIENDE.CF, AB_MODELLO.ID"
        ' The one parameter binds INVIATO to False, so only declarations not yet sent are
        ' returned.
        cmd.Parameters.Append(cmd.CreateParameter("INVIATO", DataTypeEnum.adBoolean, ParameterDirectionEnum.adParamInput, 1, False))
        Return cmd
    End Function

    Private Sub frmInvioTelematico_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CaricaElenco()
    End Sub

    Private Sub CaricaElenco()
        On Error GoTo errori
        Dim rs As New Recordset

        ' Clearing first lets the list be reloaded after a send without duplicating rows.
        Tabella.Clear()
        rs.Open(ComandoDaInviare(), , CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)
        Do While Not rs.EOF
            Dim Riga As DataRow = Tabella.NewRow()
            Riga("ID") = rs.Fields("ID").Value
            ' Names are joined with spaces and trimmed. For example, an empty denominazione with
            ' "Rossi" and "Mario" gives "Rossi Mario".
            Riga("AZIENDA") = Trim(rs.Fields("DENOMINAZIONE").Value & " " & rs.Fields("COGNOME").Value & " " & rs.Fields("NOME").Value)
            Riga("NUMERO") = rs.Fields("NUMERO").Value
            Riga("DESTCF") = rs.Fields("DESTCF").Value
            Riga("DESTINATARIO") = Trim(rs.Fields("DESTDENOMINAZIONE").Value & " " & rs.Fields("DESTCOGNOME").Value & " " & rs.Fields("DESTNOME").Value)
            ' Both amounts are added because the entry form sets the unused one to 0. For example,
            ' 0 and 5000 show 5000.
            Riga("IMPORTO") = rs.Fields("IMPOPERAZIONE").Value + rs.Fields("IMPFINOACONCORRENZA").Value
            Tabella.Rows.Add(Riga)
            rs.MoveNext()
        Loop
        rs.Close()
        ' Creating a file is possible only when at least one row is listed.
        cmdCrea.Enabled = Tabella.Rows.Count > 0

        Exit Sub
errori:
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " - CaricaElenco", False) <> "N" Then Resume Next
        End
    End Sub

    Private Sub cmdSelezionaTutto_Click(sender As Object, e As EventArgs) Handles cmdSelezionaTutto.Click
        GridViewInvio.SelectAll()
    End Sub

    ''' <summary>
    ''' Writes record A (the supplier: the first declarant's intermediary, or the declarant), one record
    ''' B for each ticked declaration and record Z, then marks those declarations as sent.
    ''' </summary>
    Private Sub cmdCrea_Click(sender As Object, e As EventArgs) Handles cmdCrea.Click
        On Error GoTo errori
        ' Handles of the selected grid rows. GetRow maps each handle back to its DataRowView to
        ' read the ID.
        Dim Righe() As Integer = GridViewInvio.GetSelectedRows
        If Righe.Length = 0 Then
            MsgBox("Selezionare le dichiarazioni da inserire nel file.", vbExclamation, "Controllo")
            Exit Sub
        End If
        SaveFileDialogTelematico.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        If SaveFileDialogTelematico.ShowDialog() <> DialogResult.OK Then Exit Sub

        Dim Scelte As New List(Of Long)
        For Each Indice In Righe
            Scelte.Add(CLng(CType(GridViewInvio.GetRow(Indice), DataRowView)("ID")))
        Next

        Dim Record As New List(Of String)
        Dim rs As New Recordset
        ' The query runs again, so the records use the current database values rather than the
        ' grid's copy.
        rs.Open(ComandoDaInviare(), , CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)
        Do While Not rs.EOF
            ' Rows that are not ticked are skipped. Records follow the query order, not the order
            ' of selection.
            If Scelte.Contains(CLng(rs.Fields("ID").Value)) Then
                If Record.Count = 0 Then
                    ' Record A is added once, from the first selected row: its INTCF when not
                    ' blank, otherwise its CF. Appending "" turns a Null into text for Trim.
                    Record.Add(RecordA(If(Trim(rs.Fields("INTCF").Value & "") <> "", rs.Fields("INTCF").Value, rs.Fields("CF").Value)))
                End If
                Record.Add(RecordB(rs))
            End If
            rs.MoveNext()
        Loop
        rs.Close()
        ' Record A is left out of the count. For example, A plus three B records gives 3.
        Record.Add(RecordZ(Record.Count - 1))
        ' Records are separated by CRLF, with a CRLF after Z too, and are written in the Codifica
        ' encoding, replacing any existing file.
        File.WriteAllText(SaveFileDialogTelematico.FileName, String.Join(vbCrLf, Record) & vbCrLf, Codifica)

        ' Declarations are marked as sent only after the file is written, with one UPDATE for each
        ' chosen ID.
        For Each ID In Scelte
            Dim cmd As New Command
            cmd.ActiveConnection = Base
            cmd.CommandText = "UPDATE AB_MODELLO SET INVIATO=? WHERE ID=?"
            cmd.Parameters.Append(cmd.CreateParameter("INVIATO", DataTypeEnum.adBoolean, ParameterDirectionEnum.adParamInput, 1, True))
            cmd.Parameters.Append(cmd.CreateParameter("ID", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 4, ID))
            cmd.Execute()
        Next

        MsgBox("File telematico creato con " & Scelte.Count & " dichiarazioni.", vbInformation, Me.Text)
        ' The reload drops the declarations just marked as sent.
        CaricaElenco()

        Exit Sub
errori:
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " - cmdCrea_Click", False) <> "N" Then Resume Next
        End
    End Sub

    Private Sub cmdChiudi_Click(sender As Object, e As EventArgs) Handles cmdChiudi.Click
        Close()
    End Sub

    ''' <summary>
    ''' Closing by any means, including cmdChiudi, shows the company form.
    ''' </summary>
    Private Sub frmInvioTelematico_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        frmInputAzienda.Show()
    End Sub

End Class
