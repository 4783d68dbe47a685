' Validates and saves one declaration on a RibbonForm, and handles its ribbon commands, writing
' through ADODB recordsets on the shared connection Base to the table AB_MODELLO. The Save and PDF
' buttons both run ControllaDati first and call Salva only when it returns True; the PDF button
' then prints the stored row by its ID. ControllaDati and Salva share the form field Anomalia,
' which records any check the user chose to force, and the label lblID, where "0" marks a
' declaration not yet stored. Salva keeps lblID pointing at the written row, so delete and print
' act on it.
Imports System.Data.OleDb
Imports System.IO
Imports DevExpress.XtraBars
Imports ADODB
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.Windows.Forms
Imports DevExpress.XtraBars.Ribbon
Imports DichiarazioniIntento2026.basModulo
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns

Partial Public Class frmModello
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

#Region "Controlli"
    Private Function ControllaDati() As Boolean
        ' Anomalia is reset at the start of every check, so a warning forced on an earlier run
        ' does not carry over; it becomes True again only when the user answers Yes to a
        ' "Forzatura?" prompt below.
        Anomalia = False
        lblAnomalia.Visible = Anomalia

        ' A runtime error anywhere below, such as CDbl on a non-numeric amount, jumps to Errore
        ' instead of ending the check.
        On Error GoTo Errore

        ' The result starts as True, and every failed check sets it to False and leaves at once,
        ' so only the first problem found is reported and focused.
        ControllaDati = True

        ' A blank number is filled with one more than the highest numeric NUMERO stored for this
        ' company. For example, stored values "3", "7" and "A2" give 8, and a company with no rows
        ' gets 1. Single quotes in the company code are doubled so the SQL literal stays well
        ' formed.
        If Trim(txtNUMERO.Text) = "" Then
            Dim rs As New ADODB.Recordset
            rs.Open("SELECT NUMERO FROM AB_MODELLO WHERE CodiceAz='" & Replace(CodAnaAzienda, "'", "''") & "'", Base)
            Dim Numero As String = 0
            Dim PNumero As Integer = 0
            Do While Not rs.EOF
                If Not IsDBNull(rs.Fields("NUMERO").Value) Then Numero = rs.Fields("NUMERO").Value
                ' A non-numeric value such as "A2" is skipped, and a null field leaves Numero
                ' holding the value read before it.
                If IsNumeric(Numero) Then
                    If CInt(Numero) > PNumero Then PNumero = CInt(Numero)
                End If
                rs.MoveNext()
            Loop
            rs.Close()
            txtNUMERO.Text = PNumero + 1
        End If

        ' A non-empty lblINTCF makes the commitment date both required and a valid date.
        If Trim(lblINTCF.Text) <> "" Then
            If txtDATAIMPEGNO.Text = "" Then
                MsgBox("Data dell'impegno a trasmettere obbligatoria in presenza di intermediario.", vbExclamation, "Controllo")
                tabModello.SelectedPage = UiTabPageDati
                txtDATAIMPEGNO.Focus()
                ControllaDati = False
                Exit Function
            End If
            If Not IsDate(txtDATAIMPEGNO.Text) Then
                MsgBox("Data dell'impegno a trasmettere non corretta.", vbExclamation, "Controllo")
                tabModello.SelectedPage = UiTabPageDati
                txtDATAIMPEGNO.Focus()
                ControllaDati = False
                Exit Function
            End If
        End If

        ' When the signature box is ticked, the signature date must be present and parse as a
        ' date.
        If chkFIRMA.Checked = True Then
            If txtDATAFIRMA.Text = "" Then
                MsgBox("Data firma dichiarante obbligatoria in presenza della firma.", vbExclamation, "Controllo")
                tabModello.SelectedPage = UiTabPageDati
                txtDATAFIRMA.Focus()
                ControllaDati = False
                Exit Function
            End If
            If Not IsDate(txtDATAFIRMA.Text) Then
                MsgBox("Data firma dichiarante non valida.", vbExclamation, "Controllo")
                tabModello.SelectedPage = UiTabPageDati
                txtDATAFIRMA.Focus()
                ControllaDati = False
                Exit Function
            End If
        End If

        ' For purchases, Dogana must stay unticked, and both the recipient's fiscal code and VAT
        ' number are required. An all-digit fiscal code is checked with CheckPartitaIVA and any
        ' other code with CheckCodFiscale. A failed format check can be forced: No, the default
        ' button, stops the save, while Yes marks the declaration with Anomalia.
        If optACQUISTI.Checked = True Then
            If chkDOGANA.Checked = True Then
                MsgBox("Il campo 'Dogana' va selezionato solo in caso di importazioni", vbExclamation, "Controllo")
                tabModello.SelectedPage = UiTabPageDichiarazione
                chkDOGANA.Focus()
                ControllaDati = False
                Exit Function
            End If
            If Trim(txtDESTCF.Text) = "" Then
                MsgBox("Codice fiscale destinatario obbligatorio.", vbExclamation, "Controllo")
                tabModello.SelectedPage = UiTabPageDichiarazione
                txtDESTCF.Focus()
                ControllaDati = False
                Exit Function
            End If
            If Trim(txtDESTCF.Text) <> "" Then
                If IsNumeric(txtDESTCF.Text) Then
                    If Not CheckPartitaIVA(txtDESTCF.Text, "IT") Then
                        If MsgBox("Campo 'codice fiscale destinatario' formalmente errato. Forzatura?", vbQuestion + vbYesNo + vbDefaultButton2, "Controllo") = vbNo Then
                            tabModello.SelectedPage = UiTabPageDichiarazione
                            txtDESTCF.Focus()
                            ControllaDati = False
                            Exit Function
                        Else
                            Anomalia = True
                            lblAnomalia.Visible = Anomalia
                        End If
                    End If
                Else
                    If Not CheckCodFiscale(txtDESTCF.Text) Then
                        If MsgBox("Campo 'codice fiscale destinatario' formalmente errato. Forzatura?", vbQuestion + vbYesNo + vbDefaultButton2, "Controllo") = vbNo Then
                            tabModello.SelectedPage = UiTabPageDichiarazione
                            txtDESTCF.Focus()
                            ControllaDati = False
                            Exit Function
                        Else
                            Anomalia = True
                            lblAnomalia.Visible = Anomalia
                        End If
                    End If
                End If
            End If
            If Trim(txtDESTPIVA.Text) = "" Then
                MsgBox("Partita IVA destinatario obbligatorio.", vbExclamation, "Controllo")
                tabModello.SelectedPage = UiTabPageDichiarazione
                txtDESTPIVA.Focus()
                ControllaDati = False
                Exit Function
            End If
            If Trim(txtDESTPIVA.Text) <> "" Then
                If Not CheckPartitaIVA(txtDESTPIVA.Text, "IT") Then
                    If MsgBox("Partita IVA destinatario formalmente errato. Forzatura?", vbQuestion + vbYesNo + vbDefaultButton2, "Controllo") = vbNo Then
                        tabModello.SelectedPage = UiTabPageDichiarazione
                        txtDESTPIVA.Focus()
                        ControllaDati = False
                        Exit Function
                    Else
                        Anomalia = True
                        lblAnomalia.Visible = Anomalia
                    End If
                End If
            End If
        End If

        ' This runs for every operation type. Once a fiscal code is given, the VAT number is
        ' required, and so is either a surname with a first name or a company name.
        If Trim(txtDESTCF.Text) <> "" Then
            If Trim(txtDESTPIVA.Text) = "" Then
                MsgBox("Partita IVA destinatario obbligatorio.", vbExclamation, "Controllo")
                tabModello.SelectedPage = UiTabPageDichiarazione
                txtDESTPIVA.Focus()
                ControllaDati = False
                Exit Function
            End If
            If Trim(txtDESTCOGNOME.Text) <> "" Then
                If Trim(txtDESTNOME.Text) = "" Then
                    MsgBox("Nome destinatario obbligatorio.", vbExclamation, "Controllo")
                    tabModello.SelectedPage = UiTabPageDichiarazione
                    txtDESTNOME.Focus()
                    ControllaDati = False
                    Exit Function
                End If
            Else
                If Trim(txtDESTDENOMINAZIONE.Text) = "" Then
                    MsgBox("Indicare il cognome o la denominazione del destinatario.", vbExclamation, "Controllo")
                    tabModello.SelectedPage = UiTabPageDichiarazione
                    txtDESTDENOMINAZIONE.Focus()
                    ControllaDati = False
                    Exit Function
                End If
            End If
        End If

        ' A first name requires one of the two sex options to be chosen.
        If Trim(txtDESTNOME.Text) <> "" Then
            If optSessoF.Checked = False And optSessoM.Checked = False Then
                MsgBox("Sesso destinatario obbligatorio.", vbExclamation, "Controllo")
                tabModello.SelectedPage = UiTabPageDichiarazione
                optSessoF.Focus()
                ControllaDati = False
                Exit Function
            End If
        End If

        ' For a supplementary declaration only the lengths of the two protocol parts are checked,
        ' 17 and 6 characters. "12345678901234567" with "000001" passes.
        If chkINTEGRATIVA.Checked = True Then
            If Not Len(txtPROTOCOLLO1.Text) = 17 Then
                MsgBox("Numero protocollo di invio non corretto.", vbExclamation, "Controllo prima parte n.protocollo (17 numeri)")
                tabModello.SelectedPage = UiTabPageDichiarazione
                txtPROTOCOLLO1.Focus()
                ControllaDati = False
                Exit Function
            End If
            If Not Len(txtPROTOCOLLO2.Text) = 6 Then
                MsgBox("Numero protocollo di invio non corretto.", vbExclamation, "Controllo seconda parte n.protocollo (6 numeri)")
                tabModello.SelectedPage = UiTabPageDichiarazione
                txtPROTOCOLLO2.Focus()
                ControllaDati = False
                Exit Function
            End If
        End If

        ' Each declaration-type option requires its own amount to be non-zero. Empty text makes
        ' CDbl raise an error, which goes to Errore.
        If optDicRif1.Checked Then
            If CDbl(txtIMPOPERAZIONE.Text) = 0 Then
                MsgBox("Indicare un valore.", vbExclamation, "Controllo")
                tabModello.SelectedPage = UiTabPageDichiarazione
                txtIMPOPERAZIONE.Focus()
                ControllaDati = False
                Exit Function
            End If
        End If

        If optDicRif2.Checked Then
            If CDbl(txtIMPFINOACONCORRENZA.Text) = 0 Then
                MsgBox("Indicare un valore.", vbExclamation, "Controllo")
                tabModello.SelectedPage = UiTabPageDichiarazione
                txtIMPFINOACONCORRENZA.Focus()
                ControllaDati = False
                Exit Function
            End If
        End If

        'TUTTI I QUADRI PER IL CALCOLO DEL PLAFOND VUOTI??
        If chkDICIVAPRESENTATA.Checked = False Then
            ' The warning appears only when all six plafond-operation boxes are unticked. Any
            ' single ticked box skips it.
            If chkESPORTAZIONI.Checked = False Then
                If chkCESSIONIINTRA.Checked = False Then
                    If chkCESSIONISANMARINO.Checked = False Then
                        If chkOPASSIMILATE.Checked = False Then
                            If chkOPSTRAORDINARIE.Checked = False Then
                                If MsgBox("Non è stata selezionata nessuna opzione nelle operazioni che concorrono alla formazione del plafond (quadro A2). Forzatura?", vbQuestion + vbYesNo + vbDefaultButton2, "Controllo") = vbNo Then
                                    tabModello.SelectedPage = UiTabPageQuadroA
                                    ControllaDati = False
                                    Exit Function
                                Else
                                    Anomalia = True
                                    lblAnomalia.Visible = Anomalia
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

        ' Leaves before the Errore label, so a successful check never runs the handler.
        Exit Function
Errore:
        ' Unless GestioneERRORE returns "N", Resume Next continues at the statement after the one
        ' that failed, so the checks go on. On "N" control reaches End, which stops the whole
        ' program.
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " ControllaDati", False) <> "N" Then Resume Next
        End
    End Function

#End Region
#Region "Salva"
    ''' <summary>
    ''' Writes the form to AB_MODELLO. A new row is added when lblID is "0" or the stored ID no
    ''' longer exists; otherwise that row is updated, through a dynamic cursor with optimistic
    ''' locking.
    ''' </summary>
    Private Sub Salva()
        ' The error handler below re-enables the form and restores the cursor, so a failed save
        ' does not leave the window locked.
        On Error GoTo Errore
        Cursor.Current = Cursors.WaitCursor
        Enabled = False
        Dim TIPOIMPEGNO As String
        TIPOIMPEGNO = "1"
        ' TIPO_IMPEGNO is stored as "2" only when that option is chosen, and as "1" otherwise.
        If optTIPO_IMPEGNO_2.Checked Then TIPOIMPEGNO = "2"

        Dim rs As New ADODB.Recordset

        If lblID.Text = "0" Then
            rs.Open("SELECT * FROM AB_MODELLO", Base, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            rs.AddNew()
        Else
            ' CLng turns the label text into a number before it is put into the SQL.
            rs.Open("SELECT * FROM AB_MODELLO WHERE ID=" & CLng(lblID.Text) & "", Base, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If rs.EOF Then
                rs.AddNew()
            End If
        End If

        rs.Fields("CodiceAZ").Value = CodAnaAzienda
        ' The date text is stored as typed, and IMPEGNO is derived from it: True when a date is
        ' present, False when the field is blank.
        rs.Fields("DATAIMPEGNO").Value = txtDATAIMPEGNO.Text
        If Trim(txtDATAIMPEGNO.Text) = "" Then
            rs.Fields("IMPEGNO").Value = False
        Else
            rs.Fields("IMPEGNO").Value = True
        End If
        ' Every save marks the row as not yet sent, even when the row had been sent before.
        rs.Fields("INVIATO").Value = False
        rs.Fields("NUMERO").Value = txtNUMERO.Text
        ' The year is fixed at 2026 for every row this form writes.
        rs.Fields("ANNO").Value = 2026L
        rs.Fields("INTEGRATIVA").Value = chkINTEGRATIVA.Checked
        ' Protocol numbers are kept only for supplementary declarations, and are cleared to empty
        ' strings otherwise.
        If chkINTEGRATIVA.Checked Then
            rs.Fields("PROTOCOLLO1").Value = txtPROTOCOLLO1.Text
            rs.Fields("PROTOCOLLO2").Value = txtPROTOCOLLO2.Text
        Else
            rs.Fields("PROTOCOLLO1").Value = ""
            rs.Fields("PROTOCOLLO2").Value = ""
        End If
        rs.Fields("FIRMA").Value = chkFIRMA.Checked
        rs.Fields("DATAFIRMA").Value = txtDATAFIRMA.Text
        rs.Fields("FIRMAST").Value = txtFIRMAST.Text
        rs.Fields("FIRMASTINT").Value = txtFIRMASTINT.Text
        ' An existing creation date shown on the form is kept. Otherwise today's date, cut to its
        ' date part, is used.
        If IsDate(lblDATACREAZIONEMOD.Text) Then
            rs.Fields("DATACREAZIONEMOD").Value = CDate(lblDATACREAZIONEMOD.Text) 'Restituisce gg/mm/aaaa
        Else
            rs.Fields("DATACREAZIONEMOD").Value = CDate(FormatDateTime(Now, DateFormat.ShortDate)) 'Restituisce gg/mm/aaaa
        End If
        rs.Fields("TIPO_IMPEGNO").Value = TIPOIMPEGNO
        rs.Fields("POST0103").Value = False

        rs.Fields("ACQUISTI").Value = optACQUISTI.Checked
        rs.Fields("IMPORTAZIONI").Value = optIMPORTAZIONI.Checked
        ' An empty amount box makes CDbl raise an error, which goes to Errore.
        rs.Fields("IMPOPERAZIONE").Value = CDbl(txtIMPOPERAZIONE.Text)
        rs.Fields("IMPFINOACONCORRENZA").Value = CDbl(txtIMPFINOACONCORRENZA.Text)
        rs.Fields("PERIODODA").Value = ""
        rs.Fields("PERIODOA").Value = ""
        rs.Fields("DESCRIZIONEMERCE").Value = txtDESCRIZIONEMERCE.Text
        rs.Fields("ANNODICHIARAZIONE").Value = lblANNODICHIARAZIONE.Text

        rs.Fields("DOGANA").Value = chkDOGANA.Checked
        rs.Fields("DESTCF").Value = txtDESTCF.Text
        rs.Fields("DESTPIVA").Value = txtDESTPIVA.Text
        rs.Fields("DESTCOGNOME").Value = txtDESTCOGNOME.Text
        rs.Fields("DESTNOME").Value = txtDESTNOME.Text
        rs.Fields("DESTDENOMINAZIONE").Value = txtDESTDENOMINAZIONE.Text

        ' Sex is "F" or "M" from the options, but a non-empty company name clears it. For example,
        ' M chosen with a company name filled in stores "".
        Dim Sesso As String = ""
        If optSessoF.Checked = True Then Sesso = "F"
        If optSessoM.Checked = True Then Sesso = "M"
        If Trim(txtDESTDENOMINAZIONE.Text) <> "" Then
            Sesso = ""
        End If

        rs.Fields("DESTSESSO").Value = Sesso

        ' TIPOPLAFON is "0" unless one of the two plafond-type options is chosen, which stores "1"
        ' or "2".
        rs.Fields("TIPOPLAFON").Value = "0"
        If optTIPOPLAFON_1.Checked Then rs.Fields("TIPOPLAFON").Value = "1"
        If optTIPOPLAFON_2.Checked Then rs.Fields("TIPOPLAFON").Value = "2"
        rs.Fields("DICIVAPRESENTATA").Value = chkDICIVAPRESENTATA.Checked
        rs.Fields("ESPORTAZIONI").Value = chkESPORTAZIONI.Checked
        rs.Fields("CESSIONIINTRA").Value = chkCESSIONIINTRA.Checked
        rs.Fields("CESSIONISANMARINO").Value = chkCESSIONISANMARINO.Checked
        rs.Fields("OPASSIMILATE").Value = chkOPASSIMILATE.Checked
        rs.Fields("OPSTRAORDINARIE").Value = chkOPSTRAORDINARIE.Checked
        ' The flag from ControllaDati is stored with the row, so forced anomalies stay recorded,
        ' and the label shows it again.
        rs.Fields("Anomalia").Value = Anomalia
        lblAnomalia.Visible = Anomalia

        ' The ID is copied back before Update, also when the stored row no longer existed and a new
        ' one was added, so later saves from this form update the same row instead of adding another.
        lblID.Text = rs.Fields("ID").Value

        rs.Update()
        rs.Close()

        ' Runs only after the declaration row has been updated and closed.
        Salva_Ana_Destinatari()

        Cursor.Current = Cursors.Default
        Enabled = True
        ' Lets pending window messages run, so the re-enabled form repaints before control
        ' returns.
        Application.DoEvents()

        Exit Sub
Errore:
        Cursor.Current = Cursors.Default
        Enabled = True
        ' Resume Next continues the save at the statement after the failing one. On "N" End stops
        ' the program.
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " Salva", False) <> "N" Then Resume Next
        End
    End Sub

#End Region

#Region "Ribbon"

    Private Sub BarButtonItemAziende_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItemAziende.ItemClick
        ' The flag is set before Close, so it already holds its value while the form closes.
        ' Errors raised during closing are ignored.
        ControllaUscita = True
        On Error Resume Next
        Close()
        On Error GoTo 0
    End Sub

    Private Sub BarButtonItemTelematico_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItemTelematico.ItemClick
        ' Same as the Aziende button, but it sets InviaFile before closing.
        InviaFile = True
        On Error Resume Next
        Close()
        On Error GoTo 0
    End Sub

    Private Sub BarButtonItemSalva_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItemSalva.ItemClick
        ' Nothing is written unless every check passes or is forced.
        If ControllaDati() = True Then Salva()
    End Sub

    Private Sub BarButtonItemElimina_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItemElimina.ItemClick
        ' "0" means the declaration was never stored, so only a stored one runs the DELETE. Both
        ' branches ask for the same confirmation and return to frmGestioneModello.
        If lblID.Text <> "0" Then
            If MsgBox("Confermi eliminazione dichiarazione corrente?", vbYesNo + vbQuestion + vbDefaultButton2, Me.Text) = vbYes Then
                Base.Execute("DELETE * FROM AB_MODELLO WHERE ID=" & CLng(lblID.Text))
                ' ControllaUscita is cleared before Close, so the value is in place while the form
                ' closes.
                ControllaUscita = False
                frmGestioneModello.Show()
                Close()
                Dispose()
            End If
        Else
            If MsgBox("Confermi eliminazione dichiarazione corrente?", vbYesNo + vbQuestion + vbDefaultButton2, Me.Text) = vbYes Then
                frmGestioneModello.Show()
                ControllaUscita = False
                ' Errors raised while closing and disposing the unsaved form are ignored, and
                ' Err.Number is cleared so none remains pending.
                On Error Resume Next
                Close()
                Dispose()
                Err.Number = 0
                On Error GoTo 0
            End If
        End If
    End Sub

    Private Sub BarButtonItemInfo_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItemInfo.ItemClick
        Dim Informazioni As New frmAbout
        Informazioni.ShowDialog()
    End Sub

    Private Sub BarButtonItemPDF_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItemPDF.ItemClick
        ' The declaration is saved first because printing reads the stored row by lblID. If the
        ' save fails before an ID is written, lblID stays "0" and nothing is printed.
        If ControllaDati() = True Then
            Salva()
            If lblID.Text <> "0" Then
                'Stampa modello in formato PDF
                If Not VersioneDemo() Then
                    Enabled = False
                    Cursor.Current = Cursors.WaitCursor
                    Dim objStampa As New DllStampaModello.clsStampaModello
                    Cursor.Current = Cursors.WaitCursor
                    ' The page templates are looked up in Modelli\Pagine, under the folder
                    ' returned by Path.GetDirectoryName for CartellaDtb.
                    Dim Libreria As String = Path.GetDirectoryName(CartellaDtb) & "\Modelli\Pagine"
                    SplashScreenManager1.ShowWaitForm()
                    Cursor.Current = Cursors.WaitCursor
                    ' The wait form is closed on both branches before printing continues or the
                    ' "Modelli non trovati" message box appears. The recipient's trimmed fiscal
                    ' code is passed to StampaDefinitivamente.
                    If objStampa.IniziaStampa(Libreria, lblID.Text, ConnessioneVista, CodAnaAzienda) Then
                        SplashScreenManager1.CloseWaitForm()
                        objStampa.StampaDefinitivamente(Trim(txtDESTCF.Text), "", True)
                    Else
                        SplashScreenManager1.CloseWaitForm()
                        MsgBox("Modelli non trovati", vbCritical, "Controllo:")
                    End If
                    objStampa = Nothing
                    Cursor.Current = Cursors.Default
                    Enabled = True
                End If
            End If
        End If
    End Sub

    Private Sub BarButtonItemAnagrafiche_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItemAnagrafiche.ItemClick
        ' A new, non-modal frmAnagrafiche is created on each click, so several can be open at
        ' once.
        Dim Anagrafiche As New frmAnagrafiche
        Anagrafiche.Show()
    End Sub

#End Region

End Class
