' Manages the form's closing prompt, the recipient fields and the protocol number fields.
' Recipients are looked up and saved in ANA_DESTINATARI through the shared ADODB connection Base,
' keyed on the tax code in txtDESTCF. A recipient can be loaded by leaving the code field or by
' picking one in frmRicerca, whose choice comes back in RisultatoRicerca. Closing depends on the
' shared flags ControllaUscita and InviaFile.
Imports ADODB

Partial Public Class frmModello
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    ''' <summary>
    ''' The prompt appears only when ControllaUscita is True. Yes saves only if ControllaDati passes
    ''' and otherwise cancels the close. No skips saving but still moves on. Cancel keeps the form
    ''' open. InviaFile picks the next form: frmInvioTelematico or frmGestioneModello.
    ''' </summary>
    Private Sub frmModello_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If ControllaUscita = True Then

            Select Case MsgBox("Salvo le modifiche?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton1, Me.Text)
                Case MsgBoxResult.Yes
                    If ControllaDati() = True Then
                        Salva()
                        If InviaFile = True Then
                            frmInvioTelematico.Show()
                        Else
                            frmGestioneModello.Show()
                        End If

                        ' Dispose runs from inside FormClosing. Resume Next ignores any error it
                        ' raises, and GoTo 0 then restores normal error handling.
                        On Error Resume Next
                        Me.Dispose()
                        On Error GoTo 0
                    Else
                        e.Cancel = True
                    End If
                Case MsgBoxResult.Cancel
                    e.Cancel = True
                Case Else
                    If InviaFile = True Then
                        frmInvioTelematico.Show()
                    Else
                        frmGestioneModello.Show()
                    End If
                    On Error Resume Next
                    Me.Dispose()
                    On Error GoTo 0
            End Select

        End If

    End Sub

    ''' <summary>
    ''' Checking the box disables and clears every recipient field, the sex options and the search
    ''' button. Unchecking it re-enables them but does not bring back the cleared values.
    ''' </summary>
    Private Sub chkDOGANA_CheckedChanged(sender As Object, e As EventArgs) Handles chkDOGANA.CheckedChanged

        txtDESTCF.Enabled = Not chkDOGANA.Checked
        txtDESTCOGNOME.Enabled = Not chkDOGANA.Checked
        txtDESTDENOMINAZIONE.Enabled = Not chkDOGANA.Checked
        txtDESTNOME.Enabled = Not chkDOGANA.Checked
        txtDESTPIVA.Enabled = Not chkDOGANA.Checked
        optSessoF.Enabled = Not chkDOGANA.Checked
        optSessoM.Enabled = Not chkDOGANA.Checked
        cmdHelp.Enabled = Not chkDOGANA.Checked

        If chkDOGANA.Checked = True Then
            txtDESTCF.Text = ""
            txtDESTCOGNOME.Text = ""
            txtDESTDENOMINAZIONE.Text = ""
            txtDESTNOME.Text = ""
            txtDESTPIVA.Text = ""
            optSessoF.Checked = False
            optSessoM.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Keeps chkDOGANA equal to the import option both ways, which in turn fires
    ''' chkDOGANA_CheckedChanged.
    ''' </summary>
    Private Sub optIMPORTAZIONI_CheckedChanged(sender As Object, e As EventArgs) Handles optIMPORTAZIONI.CheckedChanged
        chkDOGANA.Checked = optIMPORTAZIONI.Checked
    End Sub

    ''' <summary>
    ''' Inserts or updates a recipient by tax code. Nothing happens when the code is blank. If no
    ''' row matches, AddNew creates one; otherwise the first matching row is overwritten.
    ''' </summary>
    Private Sub Salva_Ana_Destinatari()

        If Trim(txtDESTCF.Text) <> "" Then

            Dim RS As New ADODB.Recordset

            ' The dynamic cursor with optimistic locking makes the recordset editable for AddNew
            ' and Update.
            RS.Open("SELECT * FROM ANA_DESTINATARI WHERE DESTCF='" & FmtSQLPar(txtDESTCF.Text) & "'", Base, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If RS.EOF Then
                RS.AddNew()
            End If

            RS.Fields("DESTCF").Value = txtDESTCF.Text
            RS.Fields("DESTPIVA").Value = txtDESTPIVA.Text
            RS.Fields("DESTCOGNOME").Value = txtDESTCOGNOME.Text
            RS.Fields("DESTNOME").Value = txtDESTNOME.Text
            RS.Fields("DESTDENOMINAZIONE").Value = txtDESTDENOMINAZIONE.Text

            Dim SESSO As String = ""

            If optSessoF.Checked = True Then SESSO = "F"
            ' If both options were checked, "M" wins because it is assigned last.
            If optSessoM.Checked = True Then SESSO = "M"

            ' A company name overrides sex. For example, F checked together with a name in
            ' txtDESTDENOMINAZIONE stores "".
            If Trim(txtDESTDENOMINAZIONE.Text) <> "" Then SESSO = ""

            RS.Fields("DESTSESSO").Value = SESSO
            RS.Update()
            RS.Close()

        End If

    End Sub

    Private Sub txtDESTCF_LostFocus(sender As Object, e As EventArgs) Handles txtDESTCF.LostFocus

        If Trim(txtDESTCF.Text) <> "" Then
            ' The lookup runs only while lblID reads "0". With any other value, leaving the code
            ' field never overwrites what is shown.
            If lblID.Text = "0" Then
                Richiama_Ana_Destinatari()
            End If
        End If

    End Sub

    ''' <summary>
    ''' When a row is found, the fields are cleared first, then each is filled from the record, with
    ''' DBNull becoming empty text. When no row matches, the form is left untouched.
    ''' </summary>
    Private Sub Richiama_Ana_Destinatari()

        Dim RS As New ADODB.Recordset

        RS.Open("SELECT * FROM ANA_DESTINATARI WHERE DESTCF='" & FmtSQLPar(txtDESTCF.Text) & "'", Base, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)

        If Not RS.EOF Then

            txtDESTPIVA.Text = ""
            txtDESTCOGNOME.Text = ""
            txtDESTNOME.Text = ""
            txtDESTDENOMINAZIONE.Text = ""
            optSessoF.Checked = False
            optSessoM.Checked = False

            If Not IsDBNull(RS.Fields("DESTPIVA").Value) Then
                txtDESTPIVA.Text = RS.Fields("DESTPIVA").Value
            Else
                txtDESTPIVA.Text = ""
            End If

            If Not IsDBNull(RS.Fields("DESTCOGNOME").Value) Then
                txtDESTCOGNOME.Text = RS.Fields("DESTCOGNOME").Value
            Else
                txtDESTCOGNOME.Text = ""
            End If

            If Not IsDBNull(RS.Fields("DESTNOME").Value) Then
                txtDESTNOME.Text = RS.Fields("DESTNOME").Value
            Else
                txtDESTNOME.Text = ""
            End If

            If Not IsDBNull(RS.Fields("DESTDENOMINAZIONE").Value) Then
                txtDESTDENOMINAZIONE.Text = RS.Fields("DESTDENOMINAZIONE").Value
            Else
                txtDESTDENOMINAZIONE.Text = ""
            End If

            Dim DESTSESSO As String

            If Not IsDBNull(RS.Fields("DESTSESSO").Value) Then
                DESTSESSO = RS.Fields("DESTSESSO").Value
            Else
                DESTSESSO = ""
            End If

            ' Only a stored "F" or "M" selects an option. Any other value leaves both unchecked.
            If DESTSESSO = "F" Then
                optSessoF.Checked = True
            Else
                optSessoF.Checked = False
            End If

            If DESTSESSO = "M" Then
                optSessoM.Checked = True
            Else
                optSessoM.Checked = False
            End If
        End If

        RS.Close()

    End Sub

    Private Sub cmdHelp_Click(sender As Object, e As EventArgs) Handles cmdHelp.Click

        frmRicerca.CostruisciRicerca("Destinatari", "")
        ' ShowDialog blocks, so RisultatoRicerca is read only after the search window closes. An
        ' empty result leaves the code field unchanged.
        frmRicerca.ShowDialog()

        If RisultatoRicerca <> "" Then
            txtDESTCF.Text = RisultatoRicerca
            Richiama_Ana_Destinatari()
        End If

    End Sub

    ''' <summary>
    ''' Handles both options. Option 1 enables the operation amount and zeroes and disables the
    ''' amount up to concurrence; option 2 does the reverse. It runs for the option being unchecked
    ''' as well as the one being checked.
    ''' </summary>
    Private Sub optDicRif_CheckedChanged(sender As Object, e As EventArgs) Handles optDicRif2.CheckedChanged, optDicRif1.CheckedChanged

        If optDicRif1.Checked = True Then
            txtIMPOPERAZIONE.Enabled = True
            txtIMPFINOACONCORRENZA.Text = "0"
            txtIMPFINOACONCORRENZA.Enabled = False
        End If

        If optDicRif2.Checked = True Then
            txtIMPOPERAZIONE.Text = "0"
            txtIMPOPERAZIONE.Enabled = False
            txtIMPFINOACONCORRENZA.Enabled = True
        End If

    End Sub

    Private Sub txtPROTOCOLLO1_LostFocus(sender As Object, e As EventArgs) Handles txtPROTOCOLLO1.LostFocus

        If Trim(txtPROTOCOLLO1.Text) <> "" Then
            If IsNumeric(txtPROTOCOLLO1.Text) Then
                ' Numeric input is padded with leading zeros to 17 digits, so "123" becomes
                ' "00000000000000123". Non-numeric text stays as typed.
                txtPROTOCOLLO1.Text = Format(CLng(txtPROTOCOLLO1.Text), "00000000000000000")
            End If
        End If

    End Sub

    Private Sub txtPROTOCOLLO2_LostFocus(sender As Object, e As EventArgs) Handles txtPROTOCOLLO2.LostFocus

        If Trim(txtPROTOCOLLO2.Text) <> "" Then
            If IsNumeric(txtPROTOCOLLO2.Text) Then
                ' Numeric input is padded to six digits, so "42" becomes "000042". Values longer
                ' than six digits are not shortened.
                txtPROTOCOLLO2.Text = Format(CLng(txtPROTOCOLLO2.Text), "000000")
            End If
        End If

    End Sub

End Class
