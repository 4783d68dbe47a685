' Lists the companies stored in AB_AZIENDE in a grid and lets the user pick, create, import into
' or delete one before moving on to other forms. CaricaListaAziende fills DataSetAziende from an
' ADODB forward-only recordset and enables the row-dependent buttons only when at least one
' company exists. Each action on a selected row first writes the shared CodAnaAzienda and
' AziendaAbaco values from the first selected grid row and then opens the next form. Deletion
' removes the company's AB_MODELLO rows before its AB_AZIENDE row and then reloads the list.
Imports ADODB

Public Class frmInputAzienda

    '--------------------------------------------------------------
    Private Sub frmInputAzienda_Load(sender As Object, e As EventArgs) _
        Handles MyBase.Load
        On Error GoTo errori

        ControlloAggiornamentoSito(True)

        Call CaricaListaAziende()

        ' Cleared on load so an ABACO flag left over from an earlier selection does not carry into
        ' the next action.
        AziendaAbaco = False

        Exit Sub
errori:
        ' When GestioneERRORE returns anything other than "N", execution resumes at the statement
        ' after the failing one; otherwise End terminates the whole process.
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " - frmInputAzienda_Load", False) <> "N" Then
            Resume Next
        End If
        End
    End Sub

    '-------------------------------------------------------------------
    Private Sub CaricaListaAziende()
        On Error GoTo errori
        Dim rs As New Recordset

        ' The form stays disabled with a wait cursor until the reload finishes, which blocks
        ' clicks on half-filled data.
        Cursor.Current = Cursors.WaitCursor
        Me.Enabled = False

        ' Clearing first lets this method be called again after a delete or import without
        ' duplicating rows.
        DataSetAziende.Tables("AB_AZIENDE").Clear()

        rs.Open("SELECT * FROM AB_AZIENDE ORDER BY CF", Base, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)
        ' The row-dependent buttons are enabled only when the query returns at least one company;
        ' creating and importing files stay available either way.
        If Not rs.EOF Then
            Me.cmdGestioneModello.Enabled = True
            Me.cmdEliminaAzienda.Enabled = True
            Me.cmdTelematico.Enabled = True
            Me.cmdImport.Enabled = True
            Me.cmdModAutom.Enabled = True
        Else
            Me.cmdGestioneModello.Enabled = False
            Me.cmdEliminaAzienda.Enabled = False
            Me.cmdTelematico.Enabled = False
            Me.cmdImport.Enabled = False
            Me.cmdModAutom.Enabled = False
        End If
        While Not rs.EOF

            Dim Row As DataRow = DataSetAziende.Tables("AB_AZIENDE").NewRow
            ' The row is attached to the table before its values are set inside BeginEdit/EndEdit.
            DataSetAziende.Tables("AB_AZIENDE").Rows.Add(Row)
            Row.BeginEdit()

            Row("CF") = rs.Fields("CF").Value
            ' DENOMINAZIONE starts as the stored name or "", and COGNOME and NOME are appended
            ' with spaces and trimmed; for example a null name with COGNOME "X" and NOME "Y" gives
            ' "X" and then "X Y".
            If Not IsDBNull(rs.Fields("DENOMINAZIONE").Value) Then
                Row("DENOMINAZIONE") = rs.Fields("DENOMINAZIONE").Value
            Else
                Row("DENOMINAZIONE") = ""
            End If
            If Not IsDBNull(rs.Fields("COGNOME").Value) Then
                Row("DENOMINAZIONE") = Trim(Row("DENOMINAZIONE") & " " & rs.Fields("COGNOME").Value)
            End If

            If Not IsDBNull(rs.Fields("NOME").Value) Then
                Row("DENOMINAZIONE") = Trim(Row("DENOMINAZIONE") & " " & rs.Fields("NOME").Value)
            End If

            If Not IsDBNull(rs.Fields("CodiceAz").Value) Then
                Row("CodiceAz") = rs.Fields("CodiceAz").Value
            Else
                Row("CodiceAz") = ""
            End If

            ' A null ABACO becomes False, so the later CBool on this column never sees DBNull.
            If Not IsDBNull(rs.Fields("ABACO").Value) Then
                Row("ABACO") = rs.Fields("ABACO").Value
            Else
                Row("ABACO") = False
            End If

            Row.EndEdit()

            rs.MoveNext()
        End While
        rs.Close()

        Cursor.Current = Cursors.Default
        Me.Enabled = True
        Exit Sub
errori:
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " - CaricaListaAziende", False) <> "N" Then
            Resume Next
        End If
        End
    End Sub

    Private Sub cmdGestioneModello_Click(sender As Object, e As EventArgs) _
        Handles cmdGestioneModello.Click
        Dim Rows() As Integer
        Dim DataRowView As DataRowView

        ' Only the first selected row is used; with no selection nothing happens.
        Rows = GridViewAziende.GetSelectedRows
        If Rows.Length > 0 Then
            DataRowView = CType(GridViewAziende.GetRow(Rows(0)), System.Data.DataRowView)
            CodAnaAzienda = DataRowView("CodiceAz")
            AziendaAbaco = CBool(DataRowView("ABACO"))
            ' The shared values are assigned before Show, so they already hold this selection when
            ' the next form opens; this form is then closed and disposed.
            frmGestioneModello.Show()
            Me.Close()
            Me.Dispose()
        End If
    End Sub

    Private Sub cmdCreaNuova_Click(sender As Object, e As EventArgs) _
        Handles cmdCreaNuova.Click
        On Error GoTo errori

        Dim rsAziende As New Recordset

        ' When any company already exists, a new one is allowed only if VersioneMultiaziendale
        ' returns True. With an empty table, creation is always allowed.
        rsAziende.Open("SELECT CodiceAz FROM AB_AZIENDE", Base, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)
        If Not rsAziende.EOF Then
            If Not VersioneMultiaziendale() Then
                rsAziende.Close()
                Exit Sub
            End If
        End If
        rsAziende.Close()

        ' An empty company code and a False ABACO flag are set before opening the model form for a
        ' new company.
        CodAnaAzienda = ""
        AziendaAbaco = False
        frmGestioneModello.Show()
        Me.Close()
        Me.Dispose()
        Exit Sub
errori:
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " - cmdCreaNuova_Click", False) <> "N" Then
            Resume Next
        End If
        End
    End Sub

    Private Sub cmdEliminaAzienda_Click(sender As Object, e As EventArgs) _
        Handles cmdEliminaAzienda.Click
        On Error GoTo errori
        Dim Rows() As Integer
        Dim DataRowView As DataRowView
        Dim CodAnaC As String
        Dim Denominazione As String

        Rows = GridViewAziende.GetSelectedRows
        If Rows.Length = 0 Then
            Exit Sub
        End If
        DataRowView = CType(GridViewAziende.GetRow(Rows(0)), System.Data.DataRowView)
        CodAnaC = DataRowView("CodiceAz")
        Denominazione = DataRowView("DENOMINAZIONE")
        ' vbDefaultButton2 makes No the default button, so pressing Enter does not delete.
        If MsgBox("Attenzione! Eliminando l'azienda " & Denominazione & " verranno eliminati anche tutti i suoi modelli. Confermi?", vbQuestion + vbYesNo + vbDefaultButton2, "Eliminazione archivio azienda") = vbYes Then
            Me.Cursor = Cursors.WaitCursor
            ' TUTTI I DATI RELATIVI AL MODELLO RELATIVO ALL'AZIENDA IN OGGETTO 
            Dim cmdModello As New Command
            cmdModello.ActiveConnection = Base
            ' The company's models are deleted before the company itself, both matched by a
            ' CodiceAz parameter sent as a 255-character wide string.
            cmdModello.CommandText = "DELETE * FROM AB_MODELLO WHERE CodiceAz=?"
            cmdModello.Parameters.Append(cmdModello.CreateParameter("CodiceAz", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, CodAnaC))
            cmdModello.Execute()

            Dim cmdAzienda As New Command
            cmdAzienda.ActiveConnection = Base
            cmdAzienda.CommandText = "DELETE * FROM AB_AZIENDE WHERE CodiceAz=?"
            cmdAzienda.Parameters.Append(cmdAzienda.CreateParameter("CodiceAz", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, CodAnaC))
            cmdAzienda.Execute()
            ' The reload refreshes the grid and disables the row buttons if the last company was
            ' removed.
            Call CaricaListaAziende()
            Me.Cursor = Cursors.Default
        End If
        Exit Sub
errori:
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " - cmdEliminaAzienda_Click", False) <> "N" Then
            Resume Next
        End If
        End
    End Sub

    Private Sub cmdTelematico_Click(sender As Object, e As EventArgs) _
        Handles cmdTelematico.Click
        frmInvioTelematico.Show()
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub txtImportCEE_Click(sender As Object, e As EventArgs) _
        Handles cmdImportaFile.Click
        ' The import dialog is modal, so the list reloads only after it closes and picks up any
        ' companies it added.
        frmImportaFile.ShowDialog()
        Call CaricaListaAziende()
    End Sub

    Private Sub cmdImport_Click(sender As Object, e As EventArgs) _
        Handles cmdImport.Click
        Dim Rows() As Integer
        Dim DataRowView As DataRowView

        Rows = GridViewAziende.GetSelectedRows
        If Rows.Length > 0 Then
            DataRowView = CType(GridViewAziende.GetRow(Rows(0)), System.Data.DataRowView)
            CodAnaAzienda = DataRowView("CodiceAz")
            AziendaAbaco = CBool(DataRowView("ABACO"))
            ' Cancel leaves this form open. Any other result reuses cmdGestioneModello_Click with
            ' Nothing arguments, which reads the grid selection again.
            If frmImportaCSV.ShowDialog() = DialogResult.Cancel Then
                Exit Sub
            End If
            Call cmdGestioneModello_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub cmdModAutom_Click(sender As Object, e As EventArgs) _
        Handles cmdModAutom.Click
        Dim Rows() As Integer
        Dim DataRowView As DataRowView

        Rows = GridViewAziende.GetSelectedRows
        If Rows.Length > 0 Then
            DataRowView = CType(GridViewAziende.GetRow(Rows(0)), System.Data.DataRowView)
            CodAnaAzienda = DataRowView("CodiceAz")
            AziendaAbaco = CBool(DataRowView("ABACO"))
            ' This follows the same flow as the CSV import: Cancel stays here, and any other
            ' result opens the model form for the selected company.
            If frmGeneraModelliDaAnag.ShowDialog() = DialogResult.Cancel Then
                Exit Sub
            End If
            Call cmdGestioneModello_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub cmdIstruzioni_Ministeriali_Click(sender As Object, e As EventArgs) _
        Handles cmdIstruzioni_Ministeriali.Click
        Dim PathIstruzioniMin As String

        ' The PDF is looked up in Modelli\Pagine under the folder that contains CartellaDtb.
        PathIstruzioniMin = System.IO.Path.GetDirectoryName(CartellaDtb) & "\Modelli\Pagine\"
        ApriLink(PathIstruzioniMin & "Istruzioni_DI_2026.pdf")
    End Sub

    Private Sub cmdHelp_Click(sender As Object, e As EventArgs) _
        Handles cmdHelp.Click
        ApriLink("https://www.zallafen.it/prodotti/di/manuale.aspx")

    End Sub

    Private Sub cmdAnnulla_Click(sender As Object, e As EventArgs) _
        Handles cmdAnnulla.Click
        ' The shared connection is closed before End terminates the application.
        Base.Close()
        End
    End Sub

    Private Sub GridControlAziende_Click(sender As Object, e As EventArgs) _
        Handles GridControlAziende.Click

    End Sub

    Private Sub GridControlAziende_DoubleClick(sender As Object, e As EventArgs) _
        Handles GridControlAziende.DoubleClick
        Dim Rows() As Integer
        Dim DataRowView As DataRowView

        Rows = GridViewAziende.GetSelectedRows
        If Rows.Length > 0 Then
            ' Double-clicking repeats cmdGestioneModello_Click: it stores the first selected row's
            ' code and ABACO flag, then opens the model form.
            DataRowView = CType(GridViewAziende.GetRow(Rows(0)), System.Data.DataRowView)
            CodAnaAzienda = DataRowView("CodiceAz")
            AziendaAbaco = CBool(DataRowView("ABACO"))
            frmGestioneModello.Show()
            Me.Close()
            Me.Dispose()
        End If
    End Sub
End Class
