' Imports a semicolon-separated CSV of recipients into ANA_DESTINATARI and, when optTipoImport2 is
' checked, also adds one AB_MODELLO declaration row per CSV row. On load the form reads the
' company row for CodAnaAzienda to show its name and INTCF, and proposes the next free NUMERO.
' cmdImporta_Click runs ControllaDati on the form fields before Importa reads the file with
' Chilkat.Csv and requires exactly six columns. For each row Importa saves the recipient by fiscal
' code, then in declaration mode calls ControllaDatiAnomalia and then GeneraDichiarazione. That
' order matters because the first sets the shared Anomalia field and the second stores it.
Imports ADODB
Imports System.IO
Imports System.Text

Public Class frmImportaCSV
    ''' <summary>
    ''' Per-row flag that ControllaDatiAnomalia resets to False and recomputes, and that
    ''' GeneraDichiarazione writes to the Anomalia column of the same row.
    ''' </summary>
    Dim Anomalia As Boolean = False

    ''' <summary>
    ''' The display name comes from COGNOME plus NOME when Persona is true, otherwise from
    ''' DENOMINAZIONE. For example "ROSSI" and "MARIO" give "ROSSI MARIO", and a null COGNOME with
    ''' "MARIO" gives "MARIO" because Trim drops the leading space. If no company row exists, the
    ''' caption is empty and lblINTCF keeps its designer text.
    ''' </summary>
    Private Sub frmImportaCSV_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim rs As Recordset = New Recordset
        Dim ragSoc As String = ""

        Dim cmd As ADODB.Command = New ADODB.Command
        cmd.ActiveConnection = Base
        cmd.CommandText = "SELECT * FROM AB_AZIENDE WHERE CodiceAz=?"
        cmd.Parameters.Append(cmd.CreateParameter("CodiceAz", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, CodAnaAzienda))
        rs.Open(cmd, , CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)
        If Not rs.EOF Then
            If rs.Fields("Persona").Value Then
                If Not IsDBNull(rs.Fields("COGNOME").Value) Then
                    ragSoc = rs.Fields("COGNOME").Value
                Else
                    ragSoc = ""
                End If
                If Not IsDBNull(rs.Fields("NOME").Value) Then
                    ragSoc = Trim(ragSoc & " " & rs.Fields("NOME").Value)
                End If
            Else
                If Not IsDBNull(rs.Fields("DENOMINAZIONE").Value) Then
                    ragSoc = rs.Fields("DENOMINAZIONE").Value
                Else
                    ragSoc = ""
                End If
            End If
            If Not IsDBNull(rs.Fields("INTCF").Value) Then
                lblINTCF.Text = rs.Fields("INTCF").Value
            Else
                lblINTCF.Text = ""
            End If
        End If
        rs.Close()
        BarStaticItemAzienda.Caption = ragSoc

        ' This starting range is temporary; Importa sets Maximum to the CSV row count before the
        ' loop.
        stbTempo.Minimum = 0
        stbTempo.Maximum = 1000
        BarEditItemstbTempo.EditValue = 0

        ' GeneraDichiarazione copies this label into ANNODICHIARAZIONE and writes the same literal
        ' year to ANNO.
        lblANNODICHIARAZIONE.Text = CStr(2026L)

        ' Fills txtNUMERO, which Importa reads as the number for the first declaration.
        ImpostaPrimoNumeroLibero()

    End Sub

    ''' <summary>
    ''' Writes a template holding one header line of six semicolon-separated names, in the same
    ''' column order Importa reads: 0 fiscal code through 5 sex. It adds no line break and no data
    ''' rows, and the leading digits are part of the header text.
    ''' </summary>
    Private Sub cmdGeneraFileEsempio_Click(sender As Object, e As EventArgs) Handles cmdGeneraFileEsempio.Click
        On Error GoTo ERR_cmdImportCSV
        Dim FileCSV As String = ""

        SaveFileDialogCSV.FileName = "AnaDest.csv"
        SaveFileDialogCSV.Title = "Crea file CSV"
        SaveFileDialogCSV.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        If SaveFileDialogCSV.ShowDialog = System.Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        FileCSV = SaveFileDialogCSV.FileName
        If FileCSV = "" Then Exit Sub

        Me.Enabled = False
        Me.UseWaitCursor = True

        If File.Exists(FileCSV) Then Kill(FileCSV)

        ' With Encoding.UTF8 the StreamWriter writes a byte order mark before the header.
        Using objWriter As New StreamWriter(FileCSV, False, System.Text.Encoding.UTF8)
            objWriter.Write("1CodiceFiscale;")
            objWriter.Write("2PartitaIVA;")
            objWriter.Write("3Denominazione;")
            objWriter.Write("4Cognome;")
            objWriter.Write("5SNome;")
            objWriter.Write("6Sesso(M/F)")
            objWriter.Close()
        End Using

        MsgBox("Creazione file ultimata.", MsgBoxStyle.Information, "Crea file")

        Me.Enabled = True
        Me.UseWaitCursor = False

        Exit Sub
' If GestioneERRORE returns anything other than "N", execution resumes at the statement after the
' failing one. Otherwise the End statement terminates the whole application.
ERR_cmdImportCSV:
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " - cmdGeneraFileEsempio_Click", False) <> "N" Then Resume Next
        End
    End Sub

    ''' <summary>
    ''' Runs after ControllaDati has passed. The file is chosen only here, so cancelling the dialog
    ''' leaves the form unchanged.
    ''' </summary>
    Private Sub Importa()
        On Error GoTo ERR_cmdImporta
        Dim FileCSV As String
        Dim csvRighe As Long, csvColonne As Long
        Dim i As Long
        Dim quantiCampi As Integer = 6
        Dim csv As New Chilkat.Csv()
        Dim success As Boolean
        ' The number is read before the file is picked. Rows get consecutive numbers from it, for
        ' example 5, 6 and 7 for three rows starting at 5.
        Dim Numero As Int64 = CLng(txtNUMERO.EditValue)

        ' When checked, Chilkat treats the first line as column names rather than data, as the
        ' template file needs.
        csv.HasColumnNames = chkIntestazioneSuPrimaRigaCSV.Checked

        OpenFileDialogCSV.Title = "Seleziona file CSV"
        OpenFileDialogCSV.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        If OpenFileDialogCSV.ShowDialog = System.Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        FileCSV = OpenFileDialogCSV.FileName
        success = csv.LoadFile(FileCSV)
        If Not success Then
            MsgBox(csv.LastErrorText, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If

        Me.Enabled = False
        Me.UseWaitCursor = True

        BarStaticItemStato.Caption = "Importazioni dati ... Attendere."

        csvRighe = csv.NumRows
        csvColonne = csv.NumColumns

        ' A file with any other column count, for example seven, is rejected before any row is
        ' written.
        If csvColonne <> quantiCampi Then
            MsgBox("Nel file sono presenti " & csvColonne & " colonne invece che le " & quantiCampi & " richieste. File non conforme.",
                   MsgBoxStyle.Information, "Controllo")
            Me.UseWaitCursor = False
            Me.Enabled = True
            Exit Sub
        End If

        ' Each processed row adds one to the bar, so it reaches csvRighe at the end of the loop.
        stbTempo.Maximum = csvRighe
        stbTempo.Minimum = 0
        BarEditItemstbTempo.EditValue = 0

        For i = 0 To csvRighe - 1
            Dato(0) = "1"
            ' TogliSpazi strips separators before truncation, so " 012.345.678-90 " becomes
            ' "01234567890", exactly 11 characters. Name fields are only cut to their widths and
            ' uppercased; sex keeps one character, so "m " becomes "M".
            Dato(1) = VBL(TogliSpazi(csv.GetCell(i, 0)), 16)         'CodiceFiscale
            Dato(2) = VBL(TogliSpazi(csv.GetCell(i, 1)), 11)         'PartitaIVA
            Dato(3) = UCase(VBL(csv.GetCell(i, 2), 60))         'Denominazione
            Dato(4) = UCase(VBL(csv.GetCell(i, 3), 24))         'Cognome
            Dato(5) = UCase(VBL(csv.GetCell(i, 4), 20))         'Nome
            Dato(6) = UCase(VBL(TogliSpazi(csv.GetCell(i, 5)), 1))         'Sesso

            ' Rows with an empty fiscal code are not saved as recipients, but in declaration mode
            ' they still produce a declaration.
            If Trim(Dato(1)) <> "" Then        'CF
                Dim rs1 As Recordset = New Recordset
                Dim cmd1 As ADODB.Command = New ADODB.Command
                cmd1.ActiveConnection = Base
                cmd1.CommandText = "SELECT * FROM ANA_DESTINATARI WHERE DESTCF=?"
                cmd1.Parameters.Append(cmd1.CreateParameter("DESTCF", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, Dato(1)))
                ' If a recipient with this DESTCF exists, it is updated in place; otherwise a new
                ' row is added. All six fields are then overwritten, so an empty CSV cell clears
                ' the stored value.
                rs1.Open(cmd1, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                If rs1.EOF Then
                    rs1.AddNew()
                End If
                rs1.Fields("DESTCF").Value = Dato(1)         'Codice Fiscale
                rs1.Fields("DESTPIVA").Value = Dato(2)         'SR
                rs1.Fields("DESTCOGNOME").Value = Dato(4)
                rs1.Fields("DESTNOME").Value = Dato(5)
                rs1.Fields("DESTDENOMINAZIONE").Value = Dato(3)
                rs1.Fields("DESTSESSO").Value = Dato(6)
                rs1.Update()
                rs1.Close()
            End If

            ' When this option is off, only ANA_DESTINATARI is written and Numero does not
            ' advance.
            If optTipoImport2.Checked Then

                'CONTROLLI DI CORRETTEZZA
                ControllaDatiAnomalia(Dato(1), Dato(2), Dato(4), Dato(5), Dato(3), Dato(6))

                GeneraDichiarazione(Dato(1), Dato(2), Dato(4), Dato(5), Dato(3), Dato(6), Numero)
                Numero += 1
            End If

            BarEditItemstbTempo.EditValue = BarEditItemstbTempo.EditValue + 1
            ' Lets the progress bar repaint while the form is disabled during the loop.
            Application.DoEvents()
        Next
        BarEditItemstbTempo.EditValue = 0

        Me.Enabled = True
        Me.UseWaitCursor = False

        MsgBox("Import terminato.", MsgBoxStyle.Information, Me.Text)

        Me.DialogResult = DialogResult.OK

        Me.Close()
        Me.Dispose()

        Exit Sub
ERR_cmdImporta:
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " ImportaG", False) <> "N" Then Resume Next
        End
    End Sub

    ''' <summary>
    ''' Only leading and trailing spaces are removed; inner spaces stay, so "AB 12" remains "AB 12".
    ''' The characters . - : ; and , are deleted anywhere in the value.
    ''' </summary>
    Private Function TogliSpazi(ByVal tsCampo) As String
        TogliSpazi = Trim(tsCampo)
        TogliSpazi = Trim(Replace(TogliSpazi, ".", ""))
        TogliSpazi = Trim(Replace(TogliSpazi, "-", ""))
        TogliSpazi = Trim(Replace(TogliSpazi, ":", ""))
        TogliSpazi = Trim(Replace(TogliSpazi, ";", ""))
        TogliSpazi = Trim(Replace(TogliSpazi, ",", ""))
    End Function

    ''' <summary>
    ''' Left returns the whole value when it is shorter than vblLen, for example "ABC" with 16 stays
    ''' "ABC".
    ''' </summary>
    Private Function VBL(ByVal vblCampo As String, vblLen As Integer) As String
        VBL = Microsoft.VisualBasic.Left(vblCampo, vblLen)
    End Function

    ''' <summary>
    ''' Exactly one amount box is editable. The disabled one is reset to "0,00", which
    ''' GeneraDichiarazione later converts with CDbl.
    ''' </summary>
    Private Sub optDicRif_CheckedChanged(sender As Object, e As EventArgs) Handles optDicRif1.CheckedChanged, optDicRif2.CheckedChanged
        If optDicRif1.Checked Then
            txtIMPOPERAZIONE.Enabled = True
            txtIMPFINOACONCORRENZA.Text = "0,00"
            txtIMPFINOACONCORRENZA.Enabled = False
        End If
        If optDicRif2.Checked Then
            txtIMPOPERAZIONE.Text = "0,00"
            txtIMPOPERAZIONE.Enabled = False
            txtIMPFINOACONCORRENZA.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' In recipient-only mode every group that feeds GeneraDichiarazione and ControllaDati is
    ''' disabled.
    ''' </summary>
    Private Sub optTipoImport1_CheckedChanged(sender As Object, e As EventArgs) Handles optTipoImport1.CheckedChanged
        grpNumero.Enabled = Not optTipoImport1.Checked
        grpDichiarazione.Enabled = Not optTipoImport1.Checked
        grpQA1.Enabled = Not optTipoImport1.Checked
        grpQA2.Enabled = Not optTipoImport1.Checked
        grpFirma.Enabled = Not optTipoImport1.Checked
        grpImpegno.Enabled = Not optTipoImport1.Checked
    End Sub

    Private Sub cmdImporta_Click(sender As Object, e As EventArgs) Handles cmdImporta.Click
        If Not ControllaDati() Then Exit Sub
        Importa()
    End Sub

    ''' <summary>
    ''' Appends one AB_MODELLO row. Everything except the DEST* fields and NRdic comes from form
    ''' controls, so all rows of one import share the same declaration data. Importa re-enables the
    ''' form after its loop.
    ''' </summary>
    Private Sub GeneraDichiarazione(ByVal DESTCF As String, ByVal DESTPIVA As String, ByVal DESTCOGNOME As String, ByVal DESTNOME As String, ByVal DESTDENOMINAZIONE As String, ByVal DESTSESSO As String, ByVal NRdic As Int64)
        On Error GoTo ERR_Salva

        Cursor.Current = Cursors.WaitCursor
        Me.Enabled = False

        Dim TipoImpegno As String = "1"
        If optTIPO_IMPEGNO_2.Checked Then
            TipoImpegno = "2"
        End If

        Dim rs As Recordset = New Recordset

        rs.Open("SELECT * FROM AB_MODELLO", Base, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

        rs.AddNew()

        rs.Fields("CodiceAZ").Value = CodAnaAzienda
        rs.Fields("DATAIMPEGNO").Value = txtDATAIMPEGNO.Text
        ' IMPEGNO is True exactly when a commitment date was typed; ControllaDati makes that date
        ' mandatory when lblINTCF is not empty.
        If Trim(txtDATAIMPEGNO.Text) = "" Then
            rs.Fields("IMPEGNO").Value = False
        Else
            rs.Fields("IMPEGNO").Value = True
        End If
        rs.Fields("INVIATO").Value = False
        rs.Fields("NUMERO").Value = NRdic
        rs.Fields("ANNO").Value = 2026L
        rs.Fields("INTEGRATIVA").Value = False
        rs.Fields("PROTOCOLLO1").Value = ""
        rs.Fields("PROTOCOLLO2").Value = ""
        rs.Fields("FIRMA").Value = True
        rs.Fields("DATAFIRMA").Value = txtDATAFIRMA.Text
        rs.Fields("FIRMAST").Value = txtFIRMAST.Text
        rs.Fields("FIRMASTINT").Value = txtFIRMASTINT.Text
        ' FormatDateTime followed by CDate keeps today's date without the time.
        rs.Fields("DATACREAZIONEMOD").Value = CDate(FormatDateTime(Now, DateFormat.ShortDate))
        rs.Fields("TIPO_IMPEGNO").Value = TipoImpegno
        rs.Fields("POST0103").Value = False
        rs.Fields("ACQUISTI").Value = optACQUISTI.Checked
        rs.Fields("IMPORTAZIONI").Value = optIMPORTAZIONI.Checked
        ' CDbl parses with the current culture, so the comma in "0,00" is read by its locale
        ' rules.
        rs.Fields("IMPOPERAZIONE").Value = CDbl(txtIMPOPERAZIONE.Text)
        rs.Fields("IMPFINOACONCORRENZA").Value = CDbl(txtIMPFINOACONCORRENZA.Text)
        rs.Fields("PERIODODA").Value = ""
        rs.Fields("PERIODOA").Value = ""
        rs.Fields("DESCRIZIONEMERCE").Value = txtDESCRIZIONEMERCE.Text
        rs.Fields("ANNODICHIARAZIONE").Value = lblANNODICHIARAZIONE.Text
        rs.Fields("DOGANA").Value = False
        rs.Fields("DESTCF").Value = DESTCF
        rs.Fields("DESTPIVA").Value = DESTPIVA
        rs.Fields("DESTCOGNOME").Value = DESTCOGNOME
        rs.Fields("DESTNOME").Value = DESTNOME
        rs.Fields("DESTDENOMINAZIONE").Value = DESTDENOMINAZIONE
        rs.Fields("DESTSESSO").Value = DESTSESSO
        ' TIPOPLAFON defaults to "0" and becomes "1" or "2" only when the matching option is
        ' checked.
        rs.Fields("TIPOPLAFON").Value = "0"
        If optTIPOPLAFON_1.Checked Then rs.Fields("TIPOPLAFON").Value = "1"
        If optTIPOPLAFON_2.Checked Then rs.Fields("TIPOPLAFON").Value = "2"
        rs.Fields("DICIVAPRESENTATA").Value = chkDICIVAPRESENTATA.Checked
        rs.Fields("ESPORTAZIONI").Value = chkESPORTAZIONI.Checked
        rs.Fields("CESSIONIINTRA").Value = chkCESSIONIINTRA.Checked
        rs.Fields("CESSIONISANMARINO").Value = chkCESSIONISANMARINO.Checked
        rs.Fields("OPASSIMILATE").Value = chkOPASSIMILATE.Checked
        rs.Fields("OPSTRAORDINARIE").Value = chkOPSTRAORDINARIE.Checked

        ' Holds the result of the ControllaDatiAnomalia call made just before this one for the
        ' same row.
        rs.Fields("Anomalia").Value = Anomalia

        rs.Update()
        rs.Close()

        Base.Close()

        Base.Open()

        Application.DoEvents()

        Exit Sub
' Restores the cursor and re-enables the form before GestioneERRORE decides between resuming and
' ending.
ERR_Salva:
        Cursor.Current = Cursors.Default
        Me.Enabled = True
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " Salva", False) <> "N" Then Resume Next
        End
    End Sub

    ''' <summary>
    ''' Returns True without any check in recipient-only mode. In declaration mode it stops at the
    ''' first failing rule, shows a message and focuses that field. A commitment date is needed only
    ''' when an intermediary code is shown; a valid signature date is always needed.
    ''' </summary>
    Private Function ControllaDati() As Boolean
        On Error GoTo ERR_ControllaDati
        ControllaDati = True

        If optTipoImport2.Checked Then
            If Trim(lblINTCF.Text) <> "" Then
                If txtDATAIMPEGNO.Text = "" Then
                    MsgBox("Data dell'impegno a trasmettere obbligatoria in presenza di intermediario.", MsgBoxStyle.Exclamation, "Controllo")
                    txtDATAIMPEGNO.Focus()
                    ControllaDati = False
                    Exit Function
                Else
                    If Not IsDate(txtDATAIMPEGNO.Text) Then
                        MsgBox("Data dell'impegno a trasmettere non corretta.", MsgBoxStyle.Exclamation, "Controllo")
                        txtDATAIMPEGNO.Focus()
                        ControllaDati = False
                        Exit Function
                    End If
                End If
            End If

            If txtDATAFIRMA.Text = "" Then
                MsgBox("Data firma dichiarante obbligatoria in presenza della firma.", MsgBoxStyle.Exclamation, "Controllo")
                txtDATAFIRMA.Focus()
                ControllaDati = False
                Exit Function
            Else
                If Not IsDate(txtDATAFIRMA.Text) Then
                    MsgBox("Data firma dichiarante non valida.", MsgBoxStyle.Exclamation, "Controllo")
                    txtDATAFIRMA.Focus()
                    ControllaDati = False
                    Exit Function
                End If
            End If

            If optDicRif1.Checked Then
                ' The text is compared with 0 through implicit conversion, so "0,00" counts as no
                ' value entered.
                If txtIMPOPERAZIONE.Text = 0 Then
                    MsgBox("Indicare un valore.", MsgBoxStyle.Exclamation, "Controllo")
                    txtIMPOPERAZIONE.Focus()
                    ControllaDati = False
                    Exit Function
                End If
            End If

            If optDicRif2.Checked Then
                If txtIMPFINOACONCORRENZA.Text = 0 Then
                    MsgBox("Indicare un valore.", MsgBoxStyle.Exclamation, "Controllo")
                    txtIMPFINOACONCORRENZA.Focus()
                    ControllaDati = False
                    Exit Function
                End If
            End If

            ' Asks only when all six plafond options are unchecked. No is the default button and
            ' cancels; Yes lets the import go on.
            If Not chkDICIVAPRESENTATA.Checked Then
                If Not chkESPORTAZIONI.Checked Then
                    If Not chkCESSIONIINTRA.Checked Then
                        If Not chkCESSIONISANMARINO.Checked Then
                            If Not chkOPASSIMILATE.Checked Then
                                If Not chkOPSTRAORDINARIE.Checked Then
                                    If MsgBox("Non è stata selezionata nessuna opzione nelle operazioni che concorrono alla formazione del plafond (quadro A2). Forzatura?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Controllo") = MsgBoxResult.No Then
                                        ControllaDati = False
                                        Exit Function
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

        Exit Function
ERR_ControllaDati:
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " ControllaDati", False) <> "N" Then Resume Next
        End
    End Function

    ''' <summary>
    ''' A row is flagged unless both identifiers are present and valid. An all-digit DESTCF is
    ''' validated as a partita IVA, and anything else as a codice fiscale. An invalid DESTCF sets
    ''' the flag and returns before DESTPIVA is checked. For example, a valid codice fiscale with an
    ''' empty DESTPIVA still gives Anomalia = True.
    ''' </summary>
    Private Sub ControllaDatiAnomalia(ByVal DESTCF As String, ByVal DESTPIVA As String, ByVal DESTCOGNOME As String, ByVal DESTNOME As String, ByVal DESTDENOMINAZIONE As String, ByVal DESTSESSO As String)
        Anomalia = False

        If Trim(DESTCF) = "" Then Anomalia = True

        If Trim(DESTCF) <> "" Then
            If IsNumeric(DESTCF) Then
                If Not CheckPartitaIVA(DESTCF, "IT") Then
                    Anomalia = True
                    Exit Sub
                End If
            Else
                If Not CheckCodFiscale(DESTCF) Then
                    Anomalia = True
                    Exit Sub
                End If
            End If
        End If

        If Trim(DESTPIVA) = "" Then Anomalia = True
        If Trim(DESTPIVA) <> "" Then
            If Not CheckPartitaIVA(DESTPIVA, "IT") Then Anomalia = True
        End If

    End Sub

    ''' <summary>
    ''' Proposes the highest numeric NUMERO stored for this company plus one. For stored values 3, 7
    ''' and 5 it shows 8, and with no rows it shows 1.
    ''' </summary>
    Private Sub ImpostaPrimoNumeroLibero()
        Dim rs As Recordset = New Recordset
        Dim cmd As ADODB.Command = New ADODB.Command
        cmd.ActiveConnection = Base
        cmd.CommandText = "SELECT NUMERO FROM AB_MODELLO WHERE CodiceAz=?"
        cmd.Parameters.Append(cmd.CreateParameter("CodiceAz", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, CodAnaAzienda))
        rs.Open(cmd, , CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)
        ' NumeroLetto keeps its last value when NUMERO is null, which cannot raise the maximum.
        ' Non-numeric values are skipped.
        Dim NumeroLetto As String = "0"
        Dim Numero As Integer = 0
        While Not rs.EOF
            If Not IsDBNull(rs.Fields("NUMERO").Value) Then NumeroLetto = rs.Fields("NUMERO").Value
            If IsNumeric(NumeroLetto) Then
                If CInt(NumeroLetto) > Numero Then Numero = CInt(NumeroLetto)
            End If
            rs.MoveNext()
        End While
        rs.Close()
        ' The Integer sum is converted to text implicitly when assigned to Text.
        txtNUMERO.Text = Numero + 1
    End Sub

End Class
