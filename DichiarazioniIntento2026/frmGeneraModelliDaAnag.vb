' Builds intent declaration records in bulk from the recipient register: the recipient list is
' loaded when the form is built, and the company header and next free number are set when it
' loads. On Generate, ControllaDati validates the shared form fields once. Then, for each selected
' grid row, ControllaDatiAnomalia sets the shared Anomalia flag and GeneraDichiarazione inserts
' one AB_MODELLO row that stores that flag. Rows get consecutive numbers starting from txtNUMERO.
Imports System
Imports System.Data
Imports ADODB
Imports System.ComponentModel

Public Class frmGeneraModelliDaAnag

    ''' <summary>
    ''' Set by ControllaDatiAnomalia and read by GeneraDichiarazione, so it only holds the right
    ''' value when the two are called in that order for the same recipient.
    ''' </summary>
    Private Anomalia As Boolean = False

    Public Sub New()
        InitializeComponent()
        ' Runs from the constructor, before Load, so the grid already has its data when the form
        ' first shows.
        RiempiListaAna()
    End Sub

    Private Sub RiempiListaAna()

        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Dim rs As New ADODB.Recordset
        ' The read-only, forward-only cursor is enough because the rows are only copied into
        ' DataSetElenco. Ordering by DESTCF sets the order the grid first shows them in.
        rs.Open("SELECT * FROM ANA_DESTINATARI ORDER BY DESTCF", Base, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)
        RiempiDaRecordset(DataSetElenco, rs, "ANA_DESTINATARI")

        Cursor.Current = System.Windows.Forms.Cursors.Default()
        Enabled = True

    End Sub

    ''' <summary>
    ''' Disposes the form as it closes, so each use needs a new instance.
    ''' </summary>
    Private Sub frmGeneraModelliDaAnag_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Me.Dispose()
    End Sub

    Private Sub frmGeneraModelliDaAnag_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim rs As New ADODB.Recordset
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = Base
        ' A parameterized query on the current company code. The header fields stay blank if no
        ' company row matches.
        cmd.CommandText = "SELECT * FROM AB_AZIENDE WHERE CodiceAz=?"
        cmd.Parameters.Append(cmd.CreateParameter("CodiceAz", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, CodAnaAzienda))
        rs.Open(cmd, , ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)

        Dim Intestazione As String = ""

        If Not rs.EOF Then
            ' Persona chooses between a personal name and a company name. For surname "A" and name
            ' "B" the header is "A B". With a null surname and name "B", Trim leaves just "B".
            If rs.Fields("Persona").Value Then
                If Not IsDBNull(rs.Fields("COGNOME").Value) Then Intestazione = rs.Fields("COGNOME").Value Else Intestazione = ""
                If Not IsDBNull(rs.Fields("NOME").Value) Then Intestazione = Trim(Intestazione & " " & rs.Fields("NOME").Value)
            Else
                If Not IsDBNull(rs.Fields("DENOMINAZIONE").Value) Then Intestazione = rs.Fields("DENOMINAZIONE").Value Else Intestazione = ""
            End If

            ' INTCF holds the intermediary's fiscal code. ControllaDati reads this label to decide
            ' whether the commitment date is mandatory.
            If Not IsDBNull(rs.Fields("INTCF").Value) Then lblINTCF.Text = rs.Fields("INTCF").Value Else lblINTCF.Text = ""

        End If
        rs.Close()

        BarStaticItemAzienda.Caption = Intestazione
        ' The declaration year is fixed and is copied into every generated record through this
        ' label.
        lblANNODICHIARAZIONE.Text = 2026L

        ImpostaPrimoNumeroLibero()

    End Sub

    ''' <summary>
    ''' Shared handler for both radio buttons. Only one amount box stays editable, and the other is
    ''' reset to "0,00". That way a stale amount from the other choice is never saved.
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

    Private Sub cmdGenera_Click(sender As Object, e As EventArgs) Handles cmdGenera.Click

        ' Validation runs once for the whole batch, because every generated record shares the same
        ' form values.
        If ControllaDati() Then
        Else
            Exit Sub
        End If


        Enabled = False
        UseWaitCursor = True

        ' The starting number is taken from the text box, which ImpostaPrimoNumeroLibero fills.
        ' With 8 and three selected rows, the records get 8, 9 and 10.
        Dim NRdic As Long = txtNUMERO.Text

        BarEditItempgbTempo.EditValue = 0
        ' Only rows selected in the grid are processed, so the progress maximum equals the
        ' selection count.
        Dim RigheSelezionate As Integer() = GridViewAnagrafiche.GetSelectedRows
        pgbTempo.Maximum = RigheSelezionate.Length
        Dim DataRow As DataRowView


        For i As Integer = 0 To RigheSelezionate.Length - 1

            DataRow = GridViewAnagrafiche.GetRow(RigheSelezionate(i))

            Dim DESTSESSO As String = ""

            ' A null sex field is stored as an empty string. The other fields are turned into
            ' strings by concatenating them with "".
            If Not IsDBNull(DataRow("DESTSESSO")) Then DESTSESSO = DataRow("DESTSESSO")

            ' Must run before GeneraDichiarazione, which saves the Anomalia value this call sets.
            ' A failed check still creates the record, just with the flag set.
            ControllaDatiAnomalia(DataRow("DESTCF") & "", DataRow("DESTPIVA") & "", DataRow("DESTCOGNOME") & "", DataRow("DESTNOME") & "", DataRow("DESTDENOMINAZIONE") & "", DESTSESSO)
            GeneraDichiarazione(DataRow("DESTCF") & "", DataRow("DESTPIVA") & "", DataRow("DESTCOGNOME") & "", DataRow("DESTNOME") & "", DataRow("DESTDENOMINAZIONE") & "", DESTSESSO, NRdic)
            NRdic = NRdic + 1

            BarEditItempgbTempo.EditValue += 1

        Next

        BarEditItempgbTempo.EditValue = 0
        Enabled = True
        UseWaitCursor = False

        MsgBox("Generazione dichiarazioni terminata.", MsgBoxStyle.Information, Me.Text)

        ' Signals success to the caller, then closes the form, which the Closing handler also
        ' disposes.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
        Me.Dispose()

    End Sub

    Private Sub GeneraDichiarazione(ByVal DESTCF As String, ByVal DESTPIVA As String, ByVal DESTCOGNOME As String, ByVal DESTNOME As String, ByVal DESTDENOMINAZIONE As String, ByVal DESTSESSO As String, ByVal NRdic As Long)
        ' Any runtime error jumps to Errore. There GestioneERRORE decides whether to continue at
        ' the next statement or end the application.
        On Error GoTo Errore

        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Enabled = False

        Dim Impegno As String = "1"
        If optTIPO_IMPEGNO_2.Checked Then Impegno = "2"

        Dim rs As New ADODB.Recordset
        ' A dynamic, optimistic cursor on the whole table, opened only so AddNew can append one
        ' row.
        rs.Open("SELECT * FROM AB_MODELLO", Base, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rs.AddNew()
        rs.Fields("CodiceAZ").Value = CodAnaAzienda
        rs.Fields("DATAIMPEGNO").Value = txtDATAIMPEGNO.Text
        ' IMPEGNO is True only when a commitment date was typed. A blank date stores False.
        If Trim(txtDATAIMPEGNO.Text) = "" Then rs.Fields("IMPEGNO").Value = False Else rs.Fields("IMPEGNO").Value = True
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
        ' The creation date is stored as today's date in short-date text form.
        rs.Fields("DATACREAZIONEMOD").Value = FormatDateTime(Now, DateFormat.ShortDate)
        rs.Fields("TIPO_IMPEGNO").Value = Impegno
        rs.Fields("POST0103").Value = False ' post aggiunti rispetto riq. iniziali
        rs.Fields("ACQUISTI").Value = optACQUISTI.Checked
        rs.Fields("IMPORTAZIONI").Value = optIMPORTAZIONI.Checked
        ' Only one of the two amounts is editable at a time, and the other holds "0,00" because of
        ' optDicRif_CheckedChanged.
        rs.Fields("IMPOPERAZIONE").Value = txtIMPOPERAZIONE.Text
        rs.Fields("IMPFINOACONCORRENZA").Value = txtIMPFINOACONCORRENZA.Text
        rs.Fields("PERIODODA").Value = "" ' Post eliminati
        rs.Fields("PERIODOA").Value = "" ' post eliminati
        rs.Fields("DESCRIZIONEMERCE").Value = txtDESCRIZIONEMERCE.Text
        rs.Fields("ANNODICHIARAZIONE").Value = lblANNODICHIARAZIONE.Text
        rs.Fields("DOGANA").Value = False

        rs.Fields("DESTCF").Value = DESTCF
        rs.Fields("DESTPIVA").Value = DESTPIVA
        rs.Fields("DESTCOGNOME").Value = DESTCOGNOME
        rs.Fields("DESTNOME").Value = DESTNOME
        rs.Fields("DESTDENOMINAZIONE").Value = DESTDENOMINAZIONE
        rs.Fields("DESTSESSO").Value = DESTSESSO

        ' Defaults to "0" and is overwritten if either plafond option is checked. The later check
        ' wins if both were somehow set.
        rs.Fields("TIPOPLAFON").Value = "0"
        If optTIPOPLAFON_1.Checked Then rs.Fields("TIPOPLAFON").Value = "1"
        If optTIPOPLAFON_2.Checked Then rs.Fields("TIPOPLAFON").Value = "2"

        rs.Fields("DICIVAPRESENTATA").Value = chkDICIVAPRESENTATA.Checked
        rs.Fields("ESPORTAZIONI").Value = chkESPORTAZIONI.Checked
        rs.Fields("CESSIONIINTRA").Value = chkCESSIONIINTRA.Checked
        rs.Fields("CESSIONISANMARINO").Value = chkCESSIONISANMARINO.Checked
        rs.Fields("OPASSIMILATE").Value = chkOPASSIMILATE.Checked
        rs.Fields("OPSTRAORDINARIE").Value = chkOPSTRAORDINARIE.Checked

        rs.Fields("Anomalia").Value = Anomalia

        rs.Update()
        rs.Close()
        ' The shared connection is closed and reopened after every insert, once per generated
        ' record.
        Base.Close()
        Base.Open()
        ' Lets the form repaint and the progress bar update between records.
        Windows.Forms.Application.DoEvents()
        Exit Sub
Errore:
        Cursor.Current = System.Windows.Forms.Cursors.Default()
        Enabled = True
        ' A result other than "N" resumes after the failing statement. Otherwise End terminates
        ' the whole program.
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " Salva", False) <> "N" Then Resume Next
        End
    End Sub

    ''' <summary>
    ''' Returns False on the first failed rule, after showing a message and focusing the field
    ''' involved. The checks run in a fixed order: commitment date, signature date, amount, then
    ''' plafond options.
    ''' </summary>
    Private Function ControllaDati() As Boolean
        On Error GoTo Errore

        ControllaDati = True

        ' The commitment date is required and must parse as a date only when an intermediary code
        ' is present.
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

        ' The signature date is always required, because every record is saved with FIRMA set to
        ' True.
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
            ' The text is compared with 0 by implicit numeric conversion, so the default "0,00"
            ' counts as zero and is rejected.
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

        ' Only when none of the six plafond boxes is checked does the user get a yes/no prompt.
        ' The default is No, and No cancels generation.
        If Not chkDICIVAPRESENTATA.Checked Then
            If Not chkESPORTAZIONI.Checked Then
                If Not chkCESSIONIINTRA.Checked Then
                    If Not chkCESSIONISANMARINO.Checked Then
                        If Not chkOPASSIMILATE.Checked Then
                            If Not chkOPSTRAORDINARIE.Checked Then
                                If MsgBox("Non è stata selezionata nessuna opzione nelle operazioni che concorrono alla formazione del plafond (quadro A2). Forzatura?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Controllo") = vbNo Then
                                    ControllaDati = False
                                    Exit Function
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

        Exit Function
Errore:
        ' Same error policy as GeneraDichiarazione: resume, or end the program.
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " ControllaDati", False) <> "N" Then Resume Next
        End
        Exit Function
    End Function

    Private Sub ControllaDatiAnomalia(ByVal DESTCF As String, ByVal DESTPIVA As String, ByVal DESTCOGNOME As String, ByVal DESTNOME As String, ByVal DESTDENOMINAZIONE As String, ByVal DESTSESSO As String)

        ' Reset first so a flag from the previous recipient never carries over. Each failed rule
        ' exits at once with the flag set to True.
        Anomalia = False

        If Trim(DESTCF) = "" Then
            Anomalia = True
            Exit Sub
        Else
            If Trim(DESTCF) <> "" Then
                ' An all-digit code is checked as a partita IVA. Anything else is checked as a
                ' codice fiscale. For example, eleven digits take the IVA path, and a
                ' sixteen-character alphanumeric code takes the fiscal-code path.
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
            ' A recipient with a valid code is still flagged if its VAT number is blank or fails
            ' the check.
            If Trim(DESTPIVA) = "" Then
                Anomalia = True
                Exit Sub
            Else
                If Trim(DESTPIVA) <> "" Then
                    If Not CheckPartitaIVA(DESTPIVA, "IT") Then
                        Anomalia = True
                        Exit Sub
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Switches the tab control to the declaration page.
    ''' </summary>
    Private Sub cmdModello_Click(sender As Object, e As EventArgs) Handles cmdModello.Click
        tabModello.SelectedPage = tabDichiarazione
    End Sub

    ''' <summary>
    ''' Scans every existing number for the current company, keeps the highest numeric one, and
    ''' proposes the next. For stored values "3", "7" and "X", "X" is skipped, the maximum is 7, and
    ''' txtNUMERO becomes 8. With no records it becomes 1.
    ''' </summary>
    Private Sub ImpostaPrimoNumeroLibero()

        Dim rs As New ADODB.Recordset
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = Base
        cmd.CommandText = "SELECT NUMERO FROM AB_MODELLO WHERE CodiceAz=?"
        cmd.Parameters.Append(cmd.CreateParameter("CodiceAz", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, CodAnaAzienda))
        rs.Open(cmd, , ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)

        Dim UltimoNumero As String = 0
        Dim UltimoNumeroInt As Integer = 0
        Do While Not rs.EOF
            ' A null NUMERO leaves the previous row's value in UltimoNumero, so that row cannot
            ' raise the maximum.
            If Not IsDBNull(rs.Fields("NUMERO").Value) Then UltimoNumero = rs.Fields("NUMERO").Value
            If IsNumeric(UltimoNumero) Then
                If CInt(UltimoNumero) > UltimoNumeroInt Then UltimoNumeroInt = UltimoNumero
            End If
            rs.MoveNext()
        Loop
        rs.Close()

        txtNUMERO.Text = UltimoNumeroInt + 1

    End Sub

End Class
