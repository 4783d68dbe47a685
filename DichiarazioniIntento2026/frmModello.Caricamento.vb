' Fills the form's labels and input controls from an ADO database connection. On load, it shows
' the fixed declaration year and, when a company code is set, reads that company's AB_AZIENDE row
' into the declarant and representative labels. RichiamaModelloEsistente loads one AB_MODELLO row
' by ID into the editable controls; when no row matches, it instead proposes the next declaration
' number by scanning the company's existing numbers. Both methods rely on the shared members Base,
' CodAnaAzienda and Anomalia, and they send runtime errors to GestioneERRORE, whose answer decides
' between resuming and ending the program.
Imports ADODB
Imports System.Windows.Forms.Cursor
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.Utils
Imports System.ComponentModel
Imports DevExpress.XtraEditors.Controls
Imports System.Windows.Forms

Partial Public Class frmModello
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm


    Private Sub frmModello_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        ' Any runtime error jumps to errorGestione; execution then either resumes after the
        ' faulting statement or the program ends.
        On Error GoTo errorGestione

        tabModello.TabIndex = 0

        ' The year is a Long literal joined as text, giving "Numero dichiarazione per l'anno
        ' 2026"; RichiamaModelloEsistente may later replace lblANNODICHIARAZIONE with the stored
        ' year.
        grpTipoModello.Text = "Numero dichiarazione per l'anno " & 2026L


        lblANNODICHIARAZIONE.Text = 2026L


        Dim RsAzienda As New Recordset

        ' With an empty company code no query runs, and every company label keeps its design-time
        ' text.
        If Not CodAnaAzienda = "" Then

            ' Single quotes are doubled so a code such as O'B becomes O''B inside the SQL literal;
            ' the forward-only, read-only cursor suits a single pass.
            RsAzienda.Open("SELECT * FROM AB_AZIENDE WHERE CodiceAZ='" & Replace(CodAnaAzienda, "'", "''") & "'", Base, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)

            ' Only the first matching row is read.
            If RsAzienda.EOF = False Then

                ' Each field is copied only when it is not DBNull, so a null leaves the label's
                ' previous text in place rather than blanking it.
                If IsDBNull(RsAzienda("CF").Value) = False Then lblCF.Text = RsAzienda("CF").Value

                If IsDBNull(RsAzienda("PIVA").Value) = False Then lblPIVA.Text = RsAzienda("PIVA").Value

                ' The Persona flag chooses between the individual's fields (surname, name, birth
                ' data, sex) and the company DENOMINAZIONE; a null flag fills neither.
                If IsDBNull(RsAzienda("Persona").Value) = False Then

                    If RsAzienda("Persona").Value Then

                        If IsDBNull(RsAzienda("COGNOME").Value) = False Then lblDenominazione.Text = RsAzienda("COGNOME").Value
                        ' The name is appended after a space to whatever the label already holds,
                        ' so a null COGNOME leaves the old text followed by the name.
                        If IsDBNull(RsAzienda("NOME").Value) = False Then lblDenominazione.Text = lblDenominazione.Text & " " & RsAzienda("NOME").Value
                        If IsDBNull(RsAzienda("DATANASCITA").Value) = False Then lblDATANASCITA.Text = RsAzienda("DATANASCITA").Value
                        If IsDBNull(RsAzienda("COMUNENASCITA").Value) = False Then lblCOMUNENASCITA.Text = RsAzienda("COMUNENASCITA").Value
                        If IsDBNull(RsAzienda("PRNASCITA").Value) = False Then lblPRNASCITA.Text = RsAzienda("PRNASCITA").Value
                        If IsDBNull(RsAzienda("SESSO").Value) = False Then lblSESSO.Text = RsAzienda("SESSO").Value

                    Else

                        If IsDBNull(RsAzienda("DENOMINAZIONE").Value) = False Then lblDenominazione.Text = RsAzienda("DENOMINAZIONE").Value

                    End If

                End If

                ' Representative and contact fields follow the same rule of skipping nulls,
                ' whatever the Persona branch did.
                If IsDBNull(RsAzienda("RCF").Value) = False Then lblRCF.Text = RsAzienda("RCF").Value
                If IsDBNull(RsAzienda("RCODICECARICA").Value) = False Then lblRCODICECARICA.Text = RsAzienda("RCODICECARICA").Value
                If IsDBNull(RsAzienda("RCFSOC").Value) = False Then lblRCFSOC.Text = RsAzienda("RCFSOC").Value
                If IsDBNull(RsAzienda("RCOGNOME").Value) = False Then lblRDenominazione.Text = RsAzienda("RCOGNOME").Value
                If IsDBNull(RsAzienda("RNOME").Value) = False Then lblRDenominazione.Text = lblRDenominazione.Text & " " & RsAzienda("RNOME").Value
                If IsDBNull(RsAzienda("RSESSO").Value) = False Then lblRSESSO.Text = RsAzienda("RSESSO").Value
                If IsDBNull(RsAzienda("RDATANASCITA").Value) = False Then lblRDATANASCITA.Text = RsAzienda("RDATANASCITA").Value
                If IsDBNull(RsAzienda("RCOMUNENASCITA").Value) = False Then lblRCOMUNENASCITA.Text = RsAzienda("RCOMUNENASCITA").Value
                If IsDBNull(RsAzienda("RPRNASCITA").Value) = False Then lblRPRNASCITA.Text = RsAzienda("RPRNASCITA").Value
                If IsDBNull(RsAzienda("TEL").Value) = False Then lblTEL.Text = RsAzienda("TEL").Value
                If IsDBNull(RsAzienda("EMAIL").Value) = False Then lblEMAIL.Text = RsAzienda("EMAIL").Value
                If IsDBNull(RsAzienda("INTCF").Value) = False Then lblINTCF.Text = RsAzienda("INTCF").Value

                ' The status caption copies the composed denomination, so it must run after the
                ' Persona branch has built it.
                BarStaticItemAzienda.Caption = lblDenominazione.Text

            End If

            ' Closed inside this branch because the recordset is opened only here.
            RsAzienda.Close()

        End If

        ' Stops normal flow from falling into the error handler.
        Exit Sub


errorGestione:

        ' Any answer other than "N" resumes at the next statement; "N" falls through to End, which
        ' stops the whole application, not only this form.
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " frmModello_Load", False) <> "N" Then
            Resume Next
        End If
        End

    End Sub


    ''' <summary>
    ''' Loads the model with ID rmID into the controls, or prepares a new model with the next free
    ''' number when no such row exists.
    ''' </summary>
    Public Sub RichiamaModelloEsistente(ByVal rmID As Long)

        On Error GoTo errorGestione


        Dim sWhere As String = ""


        ' rmID is joined as a plain number, so an ID of 0 or one not in the table leads to the
        ' new-model branch.
        sWhere = " WHERE ID=" & rmID & ""



        Dim RsElencoModello As New Recordset
        Dim RsAzienda As New Recordset
        ' The wait cursor is set here and not reset in this method.
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' Today's short date is the default, replaced below when the stored row carries a creation
        ' date.
        lblDATACREAZIONEMOD.Text = FormatDateTime(Now(), vbShortDate)


        RsElencoModello.Open("SELECT * FROM AB_MODELLO " & sWhere & "", Base, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)

        If RsElencoModello.EOF = False Then

            ' ID is read without a null check, unlike the other fields.
            lblID.Text = RsElencoModello("ID").Value

            If IsDBNull(RsElencoModello("NUMERO").Value) = False Then txtNUMERO.Text = RsElencoModello("NUMERO").Value

            If IsDBNull(RsElencoModello("DATACREAZIONEMOD").Value) = False Then
                lblDATACREAZIONEMOD.Text = RsElencoModello("DATACREAZIONEMOD").Value
            Else
                lblDATACREAZIONEMOD.Text = FormatDateTime(Now(), vbShortDate)
            End If

            If IsDBNull(RsElencoModello("DATAIMPEGNO").Value) = False Then txtDATAIMPEGNO.Text = RsElencoModello("DATAIMPEGNO").Value
            If IsDBNull(RsElencoModello("FIRMA").Value) = False Then chkFIRMA.Checked = RsElencoModello("FIRMA").Value
            If IsDBNull(RsElencoModello("DATAFIRMA").Value) = False Then txtDATAFIRMA.Text = RsElencoModello("DATAFIRMA").Value
            If IsDBNull(RsElencoModello("FIRMASTINT").Value) = False Then txtFIRMASTINT.Text = RsElencoModello("FIRMASTINT").Value
            If IsDBNull(RsElencoModello("FIRMAST").Value) = False Then txtFIRMAST.Text = RsElencoModello("FIRMAST").Value

            ' Type 1 is the default; any non-null stored value other than "1" selects option 2.
            optTIPO_IMPEGNO_1.Checked = True : optTIPO_IMPEGNO_2.Checked = False
            If IsDBNull(RsElencoModello("TIPO_IMPEGNO").Value) = False Then
                If RsElencoModello("TIPO_IMPEGNO").Value = "1" Then
                    optTIPO_IMPEGNO_1.Checked = True : optTIPO_IMPEGNO_2.Checked = False
                Else
                    optTIPO_IMPEGNO_1.Checked = False : optTIPO_IMPEGNO_2.Checked = True
                End If
            End If

            If IsDBNull(RsElencoModello("INTEGRATIVA").Value) = False Then chkINTEGRATIVA.Checked = RsElencoModello("INTEGRATIVA").Value
            If IsDBNull(RsElencoModello("PROTOCOLLO1").Value) = False Then txtPROTOCOLLO1.Text = RsElencoModello("PROTOCOLLO1").Value
            If IsDBNull(RsElencoModello("PROTOCOLLO2").Value) = False Then txtPROTOCOLLO2.Text = RsElencoModello("PROTOCOLLO2").Value
            If IsDBNull(RsElencoModello("ACQUISTI").Value) = False Then optACQUISTI.Checked = RsElencoModello("ACQUISTI").Value
            If IsDBNull(RsElencoModello("IMPORTAZIONI").Value) = False Then optIMPORTAZIONI.Checked = RsElencoModello("IMPORTAZIONI").Value
            If IsDBNull(RsElencoModello("ANNODICHIARAZIONE").Value) = False Then lblANNODICHIARAZIONE.Text = RsElencoModello("ANNODICHIARAZIONE").Value
            If IsDBNull(RsElencoModello("DESCRIZIONEMERCE").Value) = False Then txtDESCRIZIONEMERCE.Text = RsElencoModello("DESCRIZIONEMERCE").Value
            ' Amounts are shown with two decimals, using the current regional format.
            If IsDBNull(RsElencoModello("IMPOPERAZIONE").Value) = False Then txtIMPOPERAZIONE.Text = FormatNumber(RsElencoModello("IMPOPERAZIONE").Value, 2)
            If IsDBNull(RsElencoModello("IMPFINOACONCORRENZA").Value) = False Then txtIMPFINOACONCORRENZA.Text = FormatNumber(RsElencoModello("IMPFINOACONCORRENZA").Value, 2)

            ' These options are derived from the amounts rather than stored; for example
            ' IMPOPERAZIONE 1500 checks optDicRif1, while a zero amount leaves the option as it
            ' was.
            If Not txtIMPOPERAZIONE.Text = 0 Then
                optDicRif1.Checked = True
            End If
            If Not txtIMPFINOACONCORRENZA.Text = 0 Then
                optDicRif2.Checked = True
            End If

            If IsDBNull(RsElencoModello("DOGANA").Value) = False Then chkDOGANA.Checked = RsElencoModello("DOGANA").Value
            If IsDBNull(RsElencoModello("DESTCF").Value) = False Then txtDESTCF.Text = RsElencoModello("DESTCF").Value
            If IsDBNull(RsElencoModello("DESTPIVA").Value) = False Then txtDESTPIVA.Text = RsElencoModello("DESTPIVA").Value
            If IsDBNull(RsElencoModello("DESTCOGNOME").Value) = False Then txtDESTCOGNOME.Text = RsElencoModello("DESTCOGNOME").Value
            If IsDBNull(RsElencoModello("DESTNOME").Value) = False Then txtDESTNOME.Text = RsElencoModello("DESTNOME").Value
            If IsDBNull(RsElencoModello("DESTDENOMINAZIONE").Value) = False Then txtDESTDENOMINAZIONE.Text = RsElencoModello("DESTDENOMINAZIONE").Value

            ' Starts empty so a null sex clears both options below.
            Dim nDESTSESSO As String = ""

            If IsDBNull(RsElencoModello("DESTSESSO").Value) = False Then nDESTSESSO = RsElencoModello("DESTSESSO").Value

            ' Only "F" or "M" checks a button; any other value, including null, unchecks both.
            If nDESTSESSO = "F" Then optSessoF.Checked = True Else optSessoF.Checked = False
            If nDESTSESSO = "M" Then optSessoM.Checked = True Else optSessoM.Checked = False

            ' Only "1" or "2" checks a button; other values leave both plafond options untouched.
            If IsDBNull(RsElencoModello("TIPOPLAFON").Value) = False Then
                If RsElencoModello("TIPOPLAFON").Value = "1" Then
                    optTIPOPLAFON_1.Checked = True
                End If
                If RsElencoModello("TIPOPLAFON").Value = "2" Then
                    optTIPOPLAFON_2.Checked = True
                End If
            End If


            If IsDBNull(RsElencoModello("DICIVAPRESENTATA").Value) = False Then chkDICIVAPRESENTATA.Checked = RsElencoModello("DICIVAPRESENTATA").Value
            If IsDBNull(RsElencoModello("ESPORTAZIONI").Value) = False Then chkESPORTAZIONI.Checked = RsElencoModello("ESPORTAZIONI").Value
            If IsDBNull(RsElencoModello("CESSIONIINTRA").Value) = False Then chkCESSIONIINTRA.Checked = RsElencoModello("CESSIONIINTRA").Value
            If IsDBNull(RsElencoModello("CESSIONISANMARINO").Value) = False Then chkCESSIONISANMARINO.Checked = RsElencoModello("CESSIONISANMARINO").Value
            If IsDBNull(RsElencoModello("OPASSIMILATE").Value) = False Then chkOPASSIMILATE.Checked = RsElencoModello("OPASSIMILATE").Value
            If IsDBNull(RsElencoModello("OPSTRAORDINARIE").Value) = False Then chkOPSTRAORDINARIE.Checked = RsElencoModello("OPSTRAORDINARIE").Value

            ' The shared Anomalia flag drives the warning label; a null keeps its previous value.
            If IsDBNull(RsElencoModello("Anomalia").Value) = False Then Anomalia = RsElencoModello("Anomalia").Value

            lblAnomalia.Visible = Anomalia

        Else

            ' No model matched, so the next number is computed from those already used by the
            ' company.
            Dim RsElencoModello1 As New Recordset

            RsElencoModello1.Open("SELECT NUMERO FROM AB_MODELLO WHERE CodiceAz='" & Replace(CodAnaAzienda, "'", "''") & "'", Base, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)

            ' nNumero keeps its last value when a row's NUMERO is null, so that row just re-checks
            ' the previous number.
            Dim nNumero As String = 0
            Dim vNumero As Integer = 0


            Do While Not RsElencoModello1.EOF

                If IsDBNull(RsElencoModello1("NUMERO").Value) = False Then nNumero = RsElencoModello1("NUMERO").Value
                ' Non-numeric numbers are skipped; for stored numbers "3", "12" and "A5", vNumero
                ' ends at 12.
                If IsNumeric(nNumero) Then
                    If CInt(nNumero) > vNumero Then
                        vNumero = nNumero
                    End If
                End If
                RsElencoModello1.MoveNext()
            Loop

            RsElencoModello1.Close()

            ' Continuing that example the proposed number is 13; a company with no models gets 1.
            txtNUMERO.Text = vNumero + 1
            ' A new model starts without the anomaly flag, hiding the warning.
            Anomalia = False
            lblAnomalia.Visible = Anomalia

        End If

        ' The main recordset is closed in both branches.
        RsElencoModello.Close()

        Exit Sub


errorGestione:

        ' Same handler as the load event: resume unless GestioneERRORE answers "N".
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " RichiamaModelloEsistente", False) <> "N" Then
            Resume Next
        End If
        End

    End Sub


End Class
