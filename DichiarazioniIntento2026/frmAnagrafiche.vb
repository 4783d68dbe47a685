Imports ADODB

''' <summary>
''' The registry of the recipients (ANA_DESTINATARI), ordered by codice fiscale: rows are edited in
''' the grid, added with "Nuovo" and written back by codice fiscale with "Salva"; the selected rows
''' are deleted after a confirmation.
''' </summary>
Public Class frmAnagrafiche

    ''' <summary>
    ''' The ANA_DESTINATARI table of DataSetAnagrafiche, the name under which RiempiDaRecordset
    ''' fills it; every handler works on this one table, and CaricaAnagrafiche clears and refills it
    ''' in place rather than replacing it.
    ''' </summary>
    Private ReadOnly Property Tabella As DataTable
        Get
            Return DataSetAnagrafiche.Tables("ANA_DESTINATARI")
        End Get
    End Property

    Private Sub frmAnagrafiche_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CaricaAnagrafiche()
    End Sub

    Private Sub CaricaAnagrafiche()
        On Error GoTo errori
        Dim rs As New Recordset

        ' RiempiDaRecordset only appends rows, so without this clear each reload after Salva or
        ' Elimina would list every recipient twice; the columns stay, so the table keeps its
        ' shape.
        Tabella.Clear()
        rs.Open("SELECT * FROM ANA_DESTINATARI ORDER BY DESTCF", Base, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)
        RiempiDaRecordset(DataSetAnagrafiche, rs, "ANA_DESTINATARI")
        rs.Close()
        ' The rows read count as unchanged, so Salva writes only what the user adds or edits.
        Tabella.AcceptChanges()

        Exit Sub
errori:
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " - CaricaAnagrafiche", False) <> "N" Then Resume Next
        End
    End Sub

    Private Sub cmdNuovo_Click(sender As Object, e As EventArgs) Handles cmdNuovo.Click
        ' The new row is in the Added state, so Salva checks and writes it; the cursor goes to its
        ' codice fiscale cell, the one value Salva requires.
        Tabella.Rows.Add(Tabella.NewRow())
        GridControlAnagrafiche.CurrentCell = GridControlAnagrafiche.Rows(GridControlAnagrafiche.Rows.Count - 1).Cells(colDESTCF.FieldName)
        GridControlAnagrafiche.BeginEdit(True)
    End Sub

    ''' <summary>
    ''' Writes the added and changed rows to ANA_DESTINATARI by codice fiscale, as the declaration
    ''' form does: an existing recipient is overwritten, a new one added; a denomination clears the
    ''' sex. A row whose codice fiscale was changed leaves its old code.
    ''' </summary>
    Private Function Salva() As Boolean
        On Error GoTo errori

        ' Closing the editor and posting the current row moves a value still being typed into the
        ' table, so the RowState checks below see it; FormClosing does the same before GetChanges.
        GridViewAnagrafiche.CloseEditor()
        GridViewAnagrafiche.UpdateCurrentRow()

        ' A first pass checks every added or changed row before anything is written, so a missing
        ' codice fiscale stops the save with the archive untouched rather than half written.
        For Each Riga As DataRow In Tabella.Rows
            If Riga.RowState = DataRowState.Added OrElse Riga.RowState = DataRowState.Modified Then
                If Trim(Riga("DESTCF") & "") = "" Then
                    MsgBox("Codice fiscale destinatario obbligatorio.", vbExclamation, "Controllo")
                    Return False
                End If
            End If
        Next

        For Each Riga As DataRow In Tabella.Rows
            ' Example: a row read as "ABC" and edited to " xyz " is Modified, with original "ABC"
            ' and new key "XYZ"; the record "ABC" is deleted here and "XYZ" written below, so the
            ' recipient is not left under both codes.
            If Riga.RowState = DataRowState.Modified Then
                If Riga("DESTCF", DataRowVersion.Original) & "" <> UCase(Trim(Riga("DESTCF"))) Then
                    EliminaAnagrafica(Riga("DESTCF", DataRowVersion.Original) & "")
                End If
            End If
            If Riga.RowState = DataRowState.Added OrElse Riga.RowState = DataRowState.Modified Then
                Dim rs As New Recordset
                Dim cmd As New Command
                ' The key is stored trimmed and upper-cased, so "abc " and "ABC" reach the same
                ' record; whether the lookup finds one decides between overwriting it and AddNew.
                Dim DESTCF As String = UCase(Trim(Riga("DESTCF")))
                cmd.ActiveConnection = Base
                cmd.CommandText = "SELECT * FROM ANA_DESTINATARI WHERE DESTCF=?"
                cmd.Parameters.Append(cmd.CreateParameter("DESTCF", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, DESTCF))
                rs.Open(cmd, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                If rs.EOF Then
                    rs.AddNew()
                End If
                rs.Fields("DESTCF").Value = DESTCF
                rs.Fields("DESTPIVA").Value = UCase(Trim(Riga("DESTPIVA") & ""))
                rs.Fields("DESTCOGNOME").Value = Riga("DESTCOGNOME") & ""
                rs.Fields("DESTNOME").Value = Riga("DESTNOME") & ""
                rs.Fields("DESTDENOMINAZIONE").Value = Riga("DESTDENOMINAZIONE") & ""
                ' With a denomination given, DESTSESSO is written empty whatever the grid holds;
                ' only rows without one keep their sex, upper-cased.
                If Trim(Riga("DESTDENOMINAZIONE") & "") <> "" Then
                    rs.Fields("DESTSESSO").Value = ""
                Else
                    rs.Fields("DESTSESSO").Value = UCase(Trim(Riga("DESTSESSO") & ""))
                End If
                rs.Update()
                rs.Close()
            End If
        Next

        ' Reloading replaces the edited rows with what the archive now holds and marks them all
        ' unchanged, so FormClosing finds nothing pending after a save.
        CaricaAnagrafiche()
        Return True
errori:
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " - Salva", False) <> "N" Then Resume Next
        End
    End Function

    ''' <summary>
    ''' Deletes by exact codice fiscale; a code with no record deletes nothing. Salva calls it for a
    ''' changed code, cmdElimina for each selected row.
    ''' </summary>
    Private Sub EliminaAnagrafica(ByVal DESTCF As String)
        Dim cmd As New Command
        cmd.ActiveConnection = Base
        cmd.CommandText = "DELETE * FROM ANA_DESTINATARI WHERE DESTCF=?"
        cmd.Parameters.Append(cmd.CreateParameter("DESTCF", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, DESTCF))
        cmd.Execute()
    End Sub

    Private Sub cmdSalva_Click(sender As Object, e As EventArgs) Handles cmdSalva.Click
        Salva()
    End Sub

    Private Sub cmdElimina_Click(sender As Object, e As EventArgs) Handles cmdElimina.Click
        On Error GoTo errori
        ' With no row selected the handler ends before asking anything.
        Dim Righe() As Integer = GridViewAnagrafiche.GetSelectedRows
        If Righe.Length = 0 Then Exit Sub
        ' vbDefaultButton2 makes No the default, so pressing Enter deletes nothing.
        If MsgBox("Confermi eliminazione delle anagrafiche selezionate?", vbQuestion + vbYesNo + vbDefaultButton2, "Elimina anagrafiche") <> vbYes Then Exit Sub
        For Each Indice In Righe
            Dim Riga = CType(GridViewAnagrafiche.GetRow(Indice), DataRowView).Row
            ' A row added and never saved has no original version and no record in the archive, so
            ' the reload below simply drops it; other rows are deleted by the code as read, so an
            ' unsaved edit of the code still reaches the stored record.
            If Riga.RowState <> DataRowState.Added Then EliminaAnagrafica(Riga("DESTCF", DataRowVersion.Original) & "")
        Next
        CaricaAnagrafiche()

        Exit Sub
errori:
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " - cmdElimina_Click", False) <> "N" Then Resume Next
        End
    End Sub

    Private Sub cmdChiudi_Click(sender As Object, e As EventArgs) Handles cmdChiudi.Click
        Close()
    End Sub

    Private Sub frmAnagrafiche_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        GridViewAnagrafiche.CloseEditor()
        GridViewAnagrafiche.UpdateCurrentRow()
        ' GetChanges gives Nothing when no row is added, changed or deleted, so the form closes
        ' without a question.
        If Tabella.GetChanges() Is Nothing Then Exit Sub
        Select Case MsgBox("Salvo le modifiche?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, Me.Text)
            Case MsgBoxResult.Yes
                ' When Salva's check fails it returns False and the form stays open with the
                ' edits; No closes and discards them.
                If Not Salva() Then e.Cancel = True
            Case MsgBoxResult.Cancel
                e.Cancel = True
        End Select
    End Sub

End Class
