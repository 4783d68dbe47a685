''' <summary>
''' Edits the registry data of one declarant, its signing representative and its intermediary,
''' loading the stored row from AB_AZIENDE when CodAnaAzienda is set and writing it back through
''' SalvaAB_AZIENDE. ControllaDati validates the fields, and every button runs it before
''' SalvaDatiAnagrafici. The import and automatic-generation buttons then reuse
''' cmdGestioneModello_Click to open frmModello. The field frmDaAprire records which form should
''' follow, and FormClosing reads it to show that form, saving first when the target is
''' frmInputAzienda, then disposes this one. Runtime errors go to GestioneERRORE, which either
''' resumes at the next statement or ends the application.
''' </summary>
Public Class frmGestioneModello

    ''' <summary>
    ''' Target read by FormClosing, so it must be set before Me.Close(). The default sends a close
    ''' via the window frame back to company selection. Any value other than the two compared
    ''' literals shows no form, but the closing still disposes this one.
    ''' </summary>
    Dim frmDaAprire As String = "frmInputAzienda"

    Public Sub New()
        'chiamata necessaria alla finestra di progettazione.
        InitializeComponent()

        ' Filled in the constructor, so the items already exist when Load assigns
        ' cmbRCODICECARICA.EditValue from the stored RCODICECARICA value.
        RiempiCombo()

    End Sub

    Private Sub frmGestioneModello_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error GoTo Gestione_Errore

        ' Data are saved here only on the way back to company selection; the frmModello route has
        ' already validated and saved in cmdGestioneModello_Click.
        If frmDaAprire = "frmInputAzienda" Then
            ' With no company code, the user may decline and the data are discarded. With a code,
            ' the data are saved without running ControllaDati.
            If CodAnaAzienda = "" Then

                If MsgBox("Salvare i dati anagrafici inseriti?", vbQuestion + vbYesNo + vbDefaultButton2) = vbYes Then

                    ' Failed validation cancels the close and leaves early, so neither the next
                    ' form is shown nor this one disposed, and the user stays on the fields.
                    If ControllaDati() = True Then
                        SalvaDatiAnagrafici()
                    Else
                        e.Cancel = True
                        Exit Sub
                    End If

                End If
            Else
                SalvaDatiAnagrafici()
            End If

            frmInputAzienda.Show()
        ElseIf frmDaAprire = "frmModello" Then
            frmModello.Show()
        End If

        Call Dispose()

        Exit Sub

Gestione_Errore:
        ' Shared handler pattern. Any reply from GestioneERRORE other than "N" resumes at the
        ' statement after the failing one; "N" ends the whole application.
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " - frmGestioneModello_FormClosing", False) <> "N" Then
            Resume Next
        Else
            End
        End If
    End Sub

    Private Sub SalvaDatiAnagrafici()
        On Error GoTo Gestione_Errore

        Dim CodiceCarica As String = ""

        ' With no representative tax code, the representative's charge, surname, name and company
        ' code are blanked so no partial representative is stored.
        If Trim(txtRCF.Text) = "" Then
            cmbRCODICECARICA.EditValue = ""
            txtRCOGNOME.Text = ""
            txtRNOME.Text = ""
            txtRCFSOC.Text = ""
        End If

        If cmbRCODICECARICA.EditValue = Nothing Then
            CodiceCarica = ""
        Else
            CodiceCarica = cmbRCODICECARICA.EditValue
        End If

        Dim Sesso As String = ""
        Dim RSesso As String = ""

        ' Order matters: optPersona2 is tested last, so a non-physical person always saves an
        ' empty sex even if an F or M option is still checked.
        If optSessoF.Checked = True Then Sesso = "F"
        If optSessoM.Checked = True Then Sesso = "M"
        If optPersona2.Checked = True Then Sesso = ""

        If optRSessoF.Checked = True Then RSesso = "F"
        If optRSessoM.Checked = True Then RSesso = "M"

        ' Representative sex is kept only when a name exists. Example: txtRCF blank and optRSessoM
        ' checked; the block above clears both names, the concatenation is "", and RSesso becomes
        ' "".
        If Trim(txtRCOGNOME.Text) & Trim(txtRNOME.Text) = "" Then
            RSesso = ""
        End If

        ' Fields are passed untrimmed and in the positional order SalvaAB_AZIENDE expects.
        ' optPersona1.Checked is stored as the flag that Load reads back from the Persona column.
        SalvaAB_AZIENDE(txtCF.Text, txtPIVA.Text, optPersona1.Checked, txtCOGNOME.Text, txtNOME.Text, txtDENOMINAZIONE.Text, txtCOMUNENASCITA.Text, txtPRNASCITA.Text, txtDATANASCITA.Text, Sesso, txtTEL.Text, txtEMAIL.Text, txtRCF.Text, CodiceCarica, txtRCOGNOME.Text, txtRNOME.Text, RSesso, txtRDATANASCITA.Text, txtRCOMUNENASCITA.Text, txtRPRNASCITA.Text, txtRCFSOC.Text, txtINTCF.Text, AziendaAbaco, "")

        Exit Sub

Gestione_Errore:
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " - SalvaDatiAnagrafici", False) <> "N" Then
            Resume Next
        Else
            End
        End If
    End Sub

    Private Sub frmGestioneModello_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo Gestione_Errore

        Dim R As New ADODB.Recordset
        Dim rSesso As String

        ' An empty code means a new company, so all fields stay blank.
        If CodAnaAzienda <> "" Then
            ' Single quotes in the key are doubled so the value stays inside the SQL string
            ' literal. For example, D'A becomes 'D''A'.
            R.Open("SELECT * FROM AB_AZIENDE WHERE CodiceAz='" & Replace(CodAnaAzienda, "'", "''") & "'", Base, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)

            ' Only the first matching row is read.
            If Not R.EOF Then
                If Not IsDBNull(R.Fields("CF").Value) Then txtCF.Text = R.Fields("CF").Value
                If Not IsDBNull(R.Fields("PIVA").Value) Then txtPIVA.Text = R.Fields("PIVA").Value

                ' Checking an option raises optPersona_CheckedChanged, which clears the other
                ' group's fields. The matching fields are filled after the option is set, so they
                ' survive.
                If R.Fields("Persona").Value Then
                    optPersona1.Checked = True
                    If Not IsDBNull(R.Fields("COGNOME").Value) Then txtCOGNOME.Text = R.Fields("COGNOME").Value
                    If Not IsDBNull(R.Fields("NOME").Value) Then txtNOME.Text = R.Fields("NOME").Value
                    If Not IsDBNull(R.Fields("COMUNENASCITA").Value) Then txtCOMUNENASCITA.Text = R.Fields("COMUNENASCITA").Value
                    If Not IsDBNull(R.Fields("PRNASCITA").Value) Then txtPRNASCITA.Text = R.Fields("PRNASCITA").Value
                    If Not IsDBNull(R.Fields("DATANASCITA").Value) Then txtDATANASCITA.Text = R.Fields("DATANASCITA").Value

                    Dim Sesso As String = ""
                    If Not IsDBNull(R.Fields("SESSO").Value) Then Sesso = R.Fields("SESSO").Value

                    ' Both sex options are set explicitly. A stored value other than "F" or "M",
                    ' or DBNull, leaves neither checked.
                    If Sesso = "F" Then optSessoF.Checked = True Else optSessoF.Checked = False
                    If Sesso = "M" Then optSessoM.Checked = True Else optSessoM.Checked = False
                Else
                    optPersona2.Checked = True
                    If Not IsDBNull(R.Fields("DENOMINAZIONE").Value) Then txtDENOMINAZIONE.Text = R.Fields("DENOMINAZIONE").Value
                End If

                If Not IsDBNull(R.Fields("TEL").Value) Then txtTEL.Text = R.Fields("TEL").Value
                If Not IsDBNull(R.Fields("EMAIL").Value) Then txtEMAIL.Text = R.Fields("EMAIL").Value

                If Not IsDBNull(R.Fields("RCF").Value) Then txtRCF.Text = R.Fields("RCF").Value
                ' The stored code, for example "03", selects the combo item whose value is "03" as
                ' added in RiempiCombo.
                If Not IsDBNull(R.Fields("RCODICECARICA").Value) Then cmbRCODICECARICA.EditValue = R.Fields("RCODICECARICA").Value

                If Not IsDBNull(R.Fields("RCOGNOME").Value) Then txtRCOGNOME.Text = R.Fields("RCOGNOME").Value
                If Not IsDBNull(R.Fields("RNOME").Value) Then txtRNOME.Text = R.Fields("RNOME").Value

                rSesso = ""
                If Not IsDBNull(R.Fields("RSESSO").Value) Then rSesso = R.Fields("RSESSO").Value

                If rSesso = "F" Then optRSessoF.Checked = True Else optRSessoF.Checked = False
                If rSesso = "M" Then optRSessoM.Checked = True Else optRSessoM.Checked = False

                If Not IsDBNull(R.Fields("RDATANASCITA").Value) Then txtRDATANASCITA.Text = R.Fields("RDATANASCITA").Value
                If Not IsDBNull(R.Fields("RCOMUNENASCITA").Value) Then txtRCOMUNENASCITA.Text = R.Fields("RCOMUNENASCITA").Value
                If Not IsDBNull(R.Fields("RPRNASCITA").Value) Then txtRPRNASCITA.Text = R.Fields("RPRNASCITA").Value

                If Not IsDBNull(R.Fields("RCFSOC").Value) Then txtRCFSOC.Text = R.Fields("RCFSOC").Value

                If Not IsDBNull(R.Fields("INTCF").Value) Then txtINTCF.Text = R.Fields("INTCF").Value
            End If
            ' The recordset is closed only when it was opened, which happens only when a company
            ' code exists.
            R.Close()
        End If

        Exit Sub

Gestione_Errore:
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " - frmGestioneModello_Load", False) <> "N" Then
            Resume Next
        Else
            End
        End If
    End Sub

    ''' <summary>
    ''' Handles both radio buttons, so it runs for the button being unchecked and for the one being
    ''' checked. Only the enabled group keeps its data; switching type clears the other group's
    ''' fields.
    ''' </summary>
    Private Sub optPersona_CheckedChanged(sender As Object, e As EventArgs) Handles optPersona1.CheckedChanged, optPersona2.CheckedChanged
        txtCOGNOME.Enabled = optPersona1.Checked
        txtNOME.Enabled = optPersona1.Checked
        txtDATANASCITA.Enabled = optPersona1.Checked
        optSessoF.Enabled = optPersona1.Checked
        optSessoM.Enabled = optPersona1.Checked
        txtCOMUNENASCITA.Enabled = optPersona1.Checked
        txtPRNASCITA.Enabled = optPersona1.Checked

        txtDENOMINAZIONE.Enabled = optPersona2.Checked

        If optPersona2.Checked = True Then
            txtCOGNOME.Text = ""
            txtNOME.Text = ""
            txtDATANASCITA.Text = ""
            optSessoF.Checked = False
            optSessoM.Checked = False
            txtCOMUNENASCITA.Text = ""
            txtPRNASCITA.Text = ""
        ElseIf optPersona1.Checked = True Then
            txtDENOMINAZIONE.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Returns True unless a check fails. A missing mandatory field stops the checks at once. A tax
    ''' code that is badly formed can be forced with Yes, and No is the default button. In VB, Exit
    ''' Function returns the function's own value, which is never assigned here, so each early exit
    ''' returns False.
    ''' </summary>
    Private Function ControllaDati() As Boolean
        Dim blnDatiOK As Boolean = True

        'Controllo del dichiarante
        If Trim(txtCF.Text) = "" Then
            MsgBox("Campo codice fiscale obbligatorio.", vbExclamation, "Controllo")
            txtCF.Focus()
            blnDatiOK = False
            Exit Function
        Else
            ' An all-digit code is checked as an Italian VAT number, anything else as a personal
            ' tax code. Example: "01234567890" goes to CheckPartitaIVA, "RSSMRA80A01H501U" to
            ' CheckCodFiscale.
            If IsNumeric(txtCF.Text) = True Then
                If CheckPartitaIVA(txtCF.Text, "IT") = False Then
                    If MsgBox("Campo 'codice fiscale' formalmente errato. Forzatura?", vbQuestion + vbYesNo + vbDefaultButton2, "Controllo") = vbNo Then
                        txtCF.Focus()
                        blnDatiOK = False
                        Exit Function
                    End If
                End If
            Else
                If CheckCodFiscale(txtCF.Text) = False Then
                    If MsgBox("Campo 'codice fiscale' formalmente errato. Forzatura?", vbQuestion + vbYesNo + vbDefaultButton2, "Controllo") = vbNo Then
                        txtCF.Focus()
                        blnDatiOK = False
                        Exit Function
                    End If
                End If
            End If

            If optPersona1.Checked = True Then
                If Trim(txtCOGNOME.Text) = "" Then
                    MsgBox("Campo cognome obbligatorio.", vbExclamation, "Controllo")
                    txtCOGNOME.Focus()
                    blnDatiOK = False
                    Exit Function
                End If
                If Trim(txtNOME.Text) = "" Then
                    MsgBox("Campo nome obbligatorio.", vbExclamation, "Controllo")
                    txtNOME.Focus()
                    blnDatiOK = False
                    Exit Function
                End If

                ' The field of the other subject type is blanked so only the data matching the
                ' selected type reach SalvaDatiAnagrafici.
                txtDENOMINAZIONE.Text = ""
            Else
                If Trim(txtDENOMINAZIONE.Text) = "" Then
                    MsgBox("Campo Denominazione/Ragione Sociale obbligatorio.", vbExclamation, "Controllo")
                    txtDENOMINAZIONE.Focus()
                    blnDatiOK = False
                    Exit Function
                End If

                txtCOGNOME.Text = ""
                txtNOME.Text = ""
            End If
        End If

        'Controllo del rappresentante firmatario
        If Trim(txtRCF.Text) <> "" Then
            If IsNumeric(txtRCF.Text) = True Then
                If CheckPartitaIVA(txtRCF.Text, "IT") = False Then
                    If MsgBox("Campo 'codice fiscale del rappresentante firmatario' formalmente errato. Forzatura?", vbQuestion + vbYesNo + vbDefaultButton2, "Controllo") = vbNo Then
                        txtRCF.Focus()
                        blnDatiOK = False
                        Exit Function
                    End If
                End If
            Else
                If CheckCodFiscale(txtRCF.Text) = False Then
                    If MsgBox("Campo 'codice fiscale del rappresentante firmatario' formalmente errato. Forzatura?", vbQuestion + vbYesNo + vbDefaultButton2, "Controllo") = vbNo Then
                        txtRCF.Focus()
                        blnDatiOK = False
                        Exit Function
                    End If
                End If
            End If
        End If

        If Trim(txtRCFSOC.Text) <> "" Then
            If IsNumeric(txtRCFSOC.Text) = True Then
                If CheckPartitaIVA(txtRCFSOC.Text, "IT") = False Then
                    If MsgBox("Campo 'codice fiscale della società rappresentante firmataria' formalmente errato. Forzatura?", vbQuestion + vbYesNo + vbDefaultButton2, "Controllo") = vbNo Then
                        txtRCFSOC.Focus()
                        blnDatiOK = False
                        Exit Function
                    End If
                End If
            Else
                If CheckCodFiscale(txtRCFSOC.Text) = False Then
                    If MsgBox("Campo 'codice fiscale della società rappresentante firmataria' formalmente errato. Forzatura?", vbQuestion + vbYesNo + vbDefaultButton2, "Controllo") = vbNo Then
                        txtRCFSOC.Focus()
                        blnDatiOK = False
                        Exit Function
                    End If
                End If
            End If
        End If

        'Controllo dell'intermediario
        If Trim(txtINTCF.Text) <> "" Then
            ' Unlike the earlier blocks, a refusal here only sets blnDatiOK without leaving. Since
            ' this is the last check, the function still returns False.
            If IsNumeric(txtINTCF.Text) = True Then
                If CheckPartitaIVA(txtINTCF.Text, "IT") = False Then
                    If MsgBox("Campo 'codice fiscale dell'intermediario' formalmente errato. Forzatura?", vbQuestion + vbYesNo + vbDefaultButton2, "Controllo") = vbNo Then
                        txtINTCF.Focus()
                        blnDatiOK = False
                    End If
                End If
            Else
                If CheckCodFiscale(txtINTCF.Text) = False Then
                    If MsgBox("Campo 'codice fiscale dell'intermediario' formalmente errato. Forzatura?", vbQuestion + vbYesNo + vbDefaultButton2, "Controllo") = vbNo Then
                        txtINTCF.Focus()
                        blnDatiOK = False
                    End If
                End If
            End If
        End If

        Return blnDatiOK
    End Function

    ''' <summary>
    ''' FormClosing then saves the data, asking first for a new company, and reopens
    ''' frmInputAzienda.
    ''' </summary>
    Private Sub cmdCambioAzienda_Click(sender As Object, e As EventArgs) Handles cmdCambioAzienda.Click
        frmDaAprire = "frmInputAzienda"
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves the data, then opens frmModello with either an existing model or 0. A model choice is
    ''' asked only when AB_MODELLO already holds rows for this company.
    ''' </summary>
    Private Sub cmdGestioneModello_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGestioneModello.Click
        On Error GoTo Gestione_Errore

        'salvataggio automatico
        If ControllaDati() = True Then
            SalvaDatiAnagrafici()
            Dim R As New ADODB.Recordset

            ' The query only tests whether any model exists for the company; no field of the row
            ' is read.
            R.Open("SELECT * FROM [AB_MODELLO] WHERE CodiceAz='" & Replace(CodAnaAzienda, "'", "''") & "'", Base, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)
            If Not R.EOF Then
                ' Cancelling the choice closes the recordset and keeps this form open, with the
                ' data already saved.
                If frmSceltaModello.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                    R.Close()
                    Exit Sub
                End If

                ' RisultatoRicerca is read after the dialog returns. An empty value passes 0, the
                ' same as when no model exists; otherwise it is converted, so "42" gives 42. A
                ' non-numeric value makes CLng raise an error, which goes to the handler.
                If RisultatoRicerca = "" Then
                    frmModello.RichiamaModelloEsistente(0)
                    frmDaAprire = "frmModello"
                Else
                    frmModello.RichiamaModelloEsistente(CLng(RisultatoRicerca))
                    frmDaAprire = "frmModello"
                End If

                R.Close()
                ' Close raises FormClosing, which, with frmDaAprire set to "frmModello", shows
                ' frmModello and disposes this form.
                Me.Close()
                Me.Dispose()

            Else
                frmModello.RichiamaModelloEsistente(0)
                frmDaAprire = "frmModello"

                R.Close()
                Me.Close()
                Me.Dispose()
            End If
        End If

        Exit Sub

Gestione_Errore:
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " - cmdModello_Click", False) <> "N" Then
            Resume Next
        Else
            End
        End If
    End Sub

    ''' <summary>
    ''' Each item pairs its display text with the code that is saved and reloaded, "01" to "15". The
    ''' first item is empty, so a blank charge can be chosen.
    ''' </summary>
    Private Sub RiempiCombo()
        cmbRCODICECARICA.Properties.Items.Clear()
        cmbRCODICECARICA.Properties.Items.Add("", "", -1)
        cmbRCODICECARICA.Properties.Items.Add("1 Rappresentante legale, negoziale o di fatto, socio amministratore", "01", -1)
        cmbRCODICECARICA.Properties.Items.Add("2 Rappresentante di minore, inabilitato o interdetto, ovvero curatore eredità giacente, amministratore dell'eredità", "02", -1)
        cmbRCODICECARICA.Properties.Items.Add("3 Curatore fallimentare", "03", -1)
        cmbRCODICECARICA.Properties.Items.Add("4 Commissario liquidatore", "04", -1)
        cmbRCODICECARICA.Properties.Items.Add("5 Commissario giudiziali", "05", -1)
        cmbRCODICECARICA.Properties.Items.Add("6 Rappresentante fiscale di soggetto non residente", "06", -1)
        cmbRCODICECARICA.Properties.Items.Add("7 Erede", "07", -1)
        cmbRCODICECARICA.Properties.Items.Add("8 Liquidatore (liquidazione volontaria)", "08", -1)
        cmbRCODICECARICA.Properties.Items.Add("9 Soggetto tenuto a presentare dichiarazione in caso di operazioni straordinarie", "09", -1)
        cmbRCODICECARICA.Properties.Items.Add("11 Soggetto esercente l'attività tutoria del minore o interdetto in relazione alla funzione istituzionale rivestita", "11", -1)
        cmbRCODICECARICA.Properties.Items.Add("12 Liquidatore (liquidazione volontaria di ditta individuale - periodo ante messa in liquidazione)", "12", -1)
        cmbRCODICECARICA.Properties.Items.Add("13 Amministratore di condominio", "13", -1)
        cmbRCODICECARICA.Properties.Items.Add("14 Soggetto che sottoscrive la dichiarazione per conto di una pubblica amministrazione", "14", -1)
        cmbRCODICECARICA.Properties.Items.Add("15 Commissario liquidatore di una pubblica amministrazione", "15", -1)
    End Sub

    ''' <summary>
    ''' Validates and saves before the import dialog. On any result except Cancel, it runs
    ''' cmdGestioneModello_Click, which validates and saves again and then opens the model form.
    ''' </summary>
    Private Sub cmdImport_Click(sender As Object, e As EventArgs) Handles cmdImport.Click
        'salvataggio automatico
        If ControllaDati() = True Then
            SalvaDatiAnagrafici()

            If frmImportaCSV.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If

            cmdGestioneModello_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Same route as cmdImport_Click, with the generation dialog in place of the import dialog.
    ''' </summary>
    Private Sub cmdModAutom_Click(sender As Object, e As EventArgs) Handles cmdModAutom.Click
        If ControllaDati() = True Then
            'salvataggio automatico
            SalvaDatiAnagrafici()

            If frmGeneraModelliDaAnag.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If

            cmdGestioneModello_Click(Nothing, Nothing)
        End If
    End Sub
End Class
