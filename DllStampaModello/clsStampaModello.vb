' Fills and merges a three-page PDF form. IniziaStampa checks that the templates 1.pdf, 2.pdf and
' 3.pdf exist, reads a company row and a model row through ADO into two string arrays, and calls
' CreaFoglio1, CreaFoglio2 and CreaFoglio3 in that order. Each CreaFoglio method loads one
' template, draws array values at fixed positions on its last page through ScriviInPDF, and passes
' the document to SalvaFile. SalvaFile writes it to a timestamped temp file and queues that path
' in the list view of FrmL. StampaDefinitivamente then appends the queued files in list order into
' PDFPrincipale and saves the result, so IniziaStampa must run first.
Imports DevExpress.Pdf
Imports System.Drawing
Imports ZallaFenGestioneErrore

Public Class clsStampaModello
    ''' <summary>
    ''' Merged output: IniziaStampa sets it to Nothing, and StampaDefinitivamente creates, fills,
    ''' saves and disposes a new one.
    ''' </summary>
    Dim PDFPrincipale As New PdfDocumentProcessor
    ''' <summary>
    ''' Folder for the per-page temp files: the TEMP environment variable when it is set, otherwise
    ''' the path from Path.GetTempPath.
    ''' </summary>
    Dim StrTmp As String = If(Environment.GetEnvironmentVariable("TEMP"), System.IO.Path.GetTempPath())
    ''' <summary>
    ''' Template folder set by IniziaStampa; the CreaFoglio methods load their templates from it, so
    ''' they depend on IniziaStampa having run.
    ''' </summary>
    Dim PathModelli As String = ""
    ''' <summary>
    ''' Its lstvLista list view is the ordered queue of temp PDF paths: SalvaFile adds one item per
    ''' page, and StampaDefinitivamente merges them in item order.
    ''' </summary>
    Dim FrmL As New frmLista

    ''' <summary>
    ''' Returns True only when 1.pdf, 2.pdf and 3.pdf all exist directly under Pathm, and returns
    ''' False at the first missing file.
    ''' </summary>
    Private Function ControllaEsistenzaModelli(Pathm As String) As Boolean
        ControllaEsistenzaModelli = False
        If Not System.IO.File.Exists(Pathm & "\1.pdf") Then
            Exit Function
        End If
        If Not System.IO.File.Exists(Pathm & "\2.pdf") Then
            Exit Function
        End If
        If Not System.IO.File.Exists(Pathm & "\3.pdf") Then
            Exit Function
        End If
        ControllaEsistenzaModelli = True
    End Function

    ''' <summary>
    ''' The result is the template check: when it fails, nothing is queued and False is returned;
    ''' otherwise all three sheets are built and queued. The connection in Base is closed in both
    ''' cases.
    ''' </summary>
    Public Function IniziaStampa(ByVal Path As String, ByVal Idc As String, ByVal ConnessioneVista As String, ByVal CodiceAzienda As String) As Boolean
        On Error GoTo errore

        ' One slot per field of sheet 2, indices 0 to 71 inclusive; CreaFoglio2 reads fixed
        ' indices, so a new field needs a slot here and a draw call there.
        Dim DatiDichFoglio2(71) As String
        ' Sheet 3 fields, indices 0 to 13 inclusive, read by CreaFoglio3.
        Dim DatiDichFoglio3(13) As String
        Dim Rec As New Adodb.Recordset

        IniziaStampa = True

        PDFPrincipale = Nothing

        PathModelli = Path
        ApriDataBase(ConnessioneVista)

        ' Empties the queue so that pages from an earlier run are not merged again with this run's
        ' pages.
        FrmL.lstvLista.Items.Clear()

#If DEBUG Then
        Prova = True
#End If
        ' Test mode is on in Debug builds or when the solution file sits next to the executable;
        ' this method only ever sets Prova to True.
        If System.IO.File.Exists(Application.StartupPath & "\DichiarazioniIntento2026.sln") Then
            Prova = True
        End If

        ' Every later step runs only when this check is True.
        IniziaStampa = ControllaEsistenzaModelli(PathModelli)
        If IniziaStampa = True Then

            ' Each slot is blanked first (or set to X in test mode), so a field without a database
            ' value prints as empty text.
            SvuotaCampi(DatiDichFoglio2, 0, 71)
            SvuotaCampi(DatiDichFoglio3, 0, 13)

            If Prova = True Then '-----DELA PROVA
                ' Test data writes each slot's own index, so the printed number shows where each
                ' slot lands; check boxes, protocol cells and amounts are then overridden.
                For I = 0 To 71
                    DatiDichFoglio2(I) = I.ToString
                Next
                DatiDichFoglio2(9) = "X"
                DatiDichFoglio2(20) = "X"
                DatiDichFoglio2(28) = "X"
                For I = 29 To 52
                    DatiDichFoglio2(I) = "X"
                Next
                DatiDichFoglio2(53) = "X"
                DatiDichFoglio2(54) = "X"
                DatiDichFoglio2(57) = "100,11"
                DatiDichFoglio2(58) = "100,12"
                DatiDichFoglio2(70) = "X"

                For I = 0 To 13
                    DatiDichFoglio3(I) = "X"
                Next

                CreaFoglio1()
                CreaFoglio2(DatiDichFoglio2)
                CreaFoglio3(DatiDichFoglio3)
            Else
                '----------TERMNA PROVA
                Dim I As Short

                '------APRO AZIENDA PER RICAVARNE DATI
                Rec = New Adodb.Recordset
                ' Doubling single quotes keeps a quote inside the company code within the SQL
                ' string literal; the recordset is opened read-only.
                Rec.Open("SELECT * FROM AB_AZIENDE WHERE CodiceAz='" & Replace(CodiceAzienda, "'", "''") & "'", Base, Adodb.CursorTypeEnum.adOpenKeyset, Adodb.LockTypeEnum.adLockReadOnly)
                ' With no company row, the registry slots stay blank and the sheets are still
                ' built.
                If Rec.EOF = False Then
                    DatiDichFoglio2(5) = Rec.Fields("CF").Value
                    DatiDichFoglio2(6) = Rec.Fields("PIVA").Value

                    DatiDichFoglio2(7) = Rec.Fields("COGNOME").Value
                    If Len(DatiDichFoglio2(7)) = 0 Then 'SE NON METTE VALORE IN COGNOME VIENE INSERITO IN DENOMINAZIONE
                        DatiDichFoglio2(7) = Rec.Fields("DENOMINAZIONE").Value
                    End If

                    DatiDichFoglio2(8) = Rec.Fields("NOME").Value
                    DatiDichFoglio2(9) = Rec.Fields("SESSO").Value
                    ' Dates are split into three cells, and an empty value leaves them blank.
                    ' Format with "00" pads day and month to two digits and leaves a four-digit
                    ' year whole, so 7 March 1975 gives 07, 03 and 1975.
                    If Len(Rec.Fields("DATANASCITA").Value) > 0 Then
                        DatiDichFoglio2(10) = Format(CDate(Rec.Fields("DATANASCITA").Value).Day, "00")
                        DatiDichFoglio2(11) = Format(CDate(Rec.Fields("DATANASCITA").Value).Month, "00")
                        DatiDichFoglio2(12) = Format(CDate(Rec.Fields("DATANASCITA").Value).Year, "00")
                    End If
                    DatiDichFoglio2(13) = Rec.Fields("COMUNENASCITA").Value
                    DatiDichFoglio2(14) = Rec.Fields("PRNASCITA").Value
                    DatiDichFoglio2(15) = Rec.Fields("RCF").Value
                    DatiDichFoglio2(16) = Rec.Fields("RCODICECARICA").Value
                    DatiDichFoglio2(17) = Rec.Fields("RCFSOC").Value
                    DatiDichFoglio2(18) = Rec.Fields("RCOGNOME").Value
                    DatiDichFoglio2(19) = Rec.Fields("RNOME").Value
                    DatiDichFoglio2(20) = Rec.Fields("RSESSO").Value
                    If Len(Rec.Fields("RDATANASCITA").Value) > 0 Then
                        DatiDichFoglio2(21) = Format(CDate(Rec.Fields("RDATANASCITA").Value).Day, "00")
                        DatiDichFoglio2(22) = Format(CDate(Rec.Fields("RDATANASCITA").Value).Month, "00")
                        DatiDichFoglio2(23) = Format(CDate(Rec.Fields("RDATANASCITA").Value).Year, "00")
                    End If
                    DatiDichFoglio2(24) = Rec.Fields("RCOMUNENASCITA").Value
                    DatiDichFoglio2(25) = Rec.Fields("RPRNASCITA").Value
                    DatiDichFoglio2(26) = Rec.Fields("TEL").Value
                    DatiDichFoglio2(27) = Rec.Fields("EMAIL").Value
                    DatiDichFoglio3(9) = Rec.Fields("INTCF").Value
                End If
                Rec.Close()
                Rec = Nothing

                '------APRO MODELLO PER RICAVARNE DATI
                Rec = New Adodb.Recordset
                ' CLng raises an error on a non-numeric Idc, which goes to the errore block; the
                ' model row must also carry the same company code.
                Rec.Open("SELECT * FROM AB_MODELLO WHERE ID=" & CLng(Idc) & " AND CODICEAZ='" & Replace(CodiceAzienda, "'", "''") & "'", Base, Adodb.CursorTypeEnum.adOpenKeyset, Adodb.LockTypeEnum.adLockReadOnly)
                If Rec.EOF = False Then
                    DatiDichFoglio2(1) = Rec.Fields("numero").Value
                    DatiDichFoglio2(2) = Rec.Fields("anno").Value
                    ' Each Boolean flag becomes an X in its slot; otherwise the slot keeps the
                    ' blank set by SvuotaCampi.
                    If Rec.Fields("INTEGRATIVA").Value = True Then
                        DatiDichFoglio2(28) = "X"
                    End If
                    ' Spreads the protocol one character per cell into slots 29 to 45, at most 17
                    ' characters, and drops the rest; for example, ABC fills slots 29, 30 and 31.
                    If Len(Rec.Fields("PROTOCOLLO1").Value) > 0 Then
                        I = 29
                        For s = 1 To Len(Rec.Fields("PROTOCOLLO1").Value)
                            If s > 17 Then Exit For
                            DatiDichFoglio2(I) = Mid(Rec.Fields("PROTOCOLLO1").Value, s, 1)
                            I = I + 1
                        Next
                    End If
                    ' The second protocol part goes into slots 47 to 52, at most 6 characters,
                    ' matching the six cells that CreaFoglio2 draws from x=482.
                    If Len(Rec.Fields("PROTOCOLLO2").Value) > 0 Then
                        I = 47
                        For s = 1 To Len(Rec.Fields("PROTOCOLLO2").Value)
                            If s > 6 Then Exit For
                            DatiDichFoglio2(I) = Mid(Rec.Fields("PROTOCOLLO2").Value, s, 1)
                            I = I + 1
                        Next
                    End If

                    'MODIFICA UFFICIO TRIBUTI
                    If Rec.Fields("ACQUISTI").Value = True Then
                        DatiDichFoglio2(53) = "X"
                    End If
                    If Rec.Fields("IMPORTAZIONI").Value = True Then
                        DatiDichFoglio2(54) = "X"
                    End If
                    DatiDichFoglio2(55) = Rec.Fields("ANNODICHIARAZIONE").Value
                    DatiDichFoglio2(56) = Rec.Fields("DESCRIZIONEMERCE").Value
                    DatiDichFoglio2(57) = Rec.Fields("IMPOPERAZIONE").Value
                    DatiDichFoglio2(58) = Rec.Fields("IMPFINOACONCORRENZA").Value
                    If Len(Rec.Fields("PERIODODA").Value) > 0 Then
                        DatiDichFoglio2(59) = Format(CDate(Rec.Fields("PERIODODA").Value).Day, "00")
                        DatiDichFoglio2(60) = Format(CDate(Rec.Fields("PERIODODA").Value).Month, "00")
                        DatiDichFoglio2(61) = Format(CDate(Rec.Fields("PERIODODA").Value).Year, "00")
                    End If
                    If Len(Rec.Fields("PERIODOA").Value) > 0 Then
                        DatiDichFoglio2(62) = Format(CDate(Rec.Fields("PERIODOA").Value).Day, "00")
                        DatiDichFoglio2(63) = Format(CDate(Rec.Fields("PERIODOA").Value).Month, "00")
                        DatiDichFoglio2(64) = Format(CDate(Rec.Fields("PERIODOA").Value).Year, "00")
                    End If

                    If Rec.Fields("DOGANA").Value = True Then
                        DatiDichFoglio2(65) = "X"
                    End If
                    DatiDichFoglio2(66) = Rec.Fields("DESTCF").Value
                    DatiDichFoglio2(67) = Rec.Fields("DESTPIVA").Value
                    DatiDichFoglio2(68) = Rec.Fields("DESTCOGNOME").Value
                    If Len(DatiDichFoglio2(68)) = 0 Then 'SE NON METTE VALORE IN COGNOME VIENE INSERITO IN DENOMINAZIONE
                        DatiDichFoglio2(68) = Rec.Fields("DESTDENOMINAZIONE").Value
                    End If
                    DatiDichFoglio2(69) = Rec.Fields("DESTNOME").Value
                    DatiDichFoglio2(70) = Rec.Fields("DESTSESSO").Value
                    DatiDichFoglio2(71) = Rec.Fields("FIRMAST").Value

                    ' Only the values 1 and 2 mark a box; any other value leaves both boxes blank.
                    Select Case Rec.Fields("TIPOPLAFON").Value
                        Case "1"
                            DatiDichFoglio3(1) = "X"
                        Case "2"
                            DatiDichFoglio3(2) = "X"
                    End Select
                    If Rec.Fields("DICIVAPRESENTATA").Value = True Then
                        DatiDichFoglio3(3) = "X"
                    End If
                    If Rec.Fields("ESPORTAZIONI").Value = True Then
                        DatiDichFoglio3(4) = "X"
                    End If
                    If Rec.Fields("CESSIONIINTRA").Value = True Then
                        DatiDichFoglio3(5) = "X"
                    End If
                    If Rec.Fields("CESSIONISANMARINO").Value = True Then
                        DatiDichFoglio3(6) = "X"
                    End If
                    If Rec.Fields("OPASSIMILATE").Value = True Then
                        DatiDichFoglio3(7) = "X"
                    End If
                    If Rec.Fields("OPSTRAORDINARIE").Value = True Then
                        DatiDichFoglio3(8) = "X"
                    End If
                    If Len(Rec.Fields("DATAIMPEGNO").Value) > 0 Then
                        DatiDichFoglio3(10) = Format(CDate(Rec.Fields("DATAIMPEGNO").Value).Day, "00")
                        DatiDichFoglio3(11) = Format(CDate(Rec.Fields("DATAIMPEGNO").Value).Month, "00")
                        DatiDichFoglio3(12) = Format(CDate(Rec.Fields("DATAIMPEGNO").Value).Year, "00")
                    End If
                    DatiDichFoglio3(13) = Rec.Fields("FIRMASTINT").Value
                End If
                Rec.Close()
                Rec = Nothing

                'INVOCA LE STAMPE
                CreaFoglio1()
                ' Each call queues its sheet through SalvaFile, and the merge follows queue order,
                ' so the order of these calls is the page order of the output.
                CreaFoglio2(DatiDichFoglio2)
                CreaFoglio3(DatiDichFoglio3)

            End If
        End If
        ' This runs both on success and when the template check fails, so the connection is closed
        ' either way.
        Base.Close()
        Base = Nothing
        Cursor.Current = Cursors.Default
        Exit Function

errore:
        ' If GestioneERRORE returns anything other than N, execution resumes at the statement
        ' after the failing one; with N, the cursor is reset, the connection is closed and the
        ' function returns its current value.
        If GestioneERRORE(Err.Number, Err.Description, "InizioStampa", False) <> "N" Then Resume Next
        Cursor.Current = Cursors.Default
        ' Closing the connection also closes the recordset opened on it.
        If Not Base Is Nothing Then Base.Close()
        Base = Nothing

    End Function

    ''' <summary>
    ''' Merges the queued pages into one PDF; call it after IniziaStampa. NomeFile is a name without
    ''' extension, placed in CartellaDestinazioneSingoliFile or on the desktop, and only
    ''' StampaSingola offers to open the result.
    ''' </summary>
    Public Sub StampaDefinitivamente(Optional ByVal NomeFile As String = "",
                                     Optional CartellaDestinazioneSingoliFile As String = "",
                                     Optional StampaSingola As Boolean = False)
        On Error GoTo errore
        Dim p As New Process
        Dim CartellaDesktop = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        Dim I As Integer = 1
        Dim NomeSenzaEstensione As String = ""
        Dim CartellaFile As String
        Dim NomeRichiesto As String = NomeFile


        ' An empty name gives Desktop\Modello_DI_2026.pdf; NomeFile=A with folder D:\Out gives
        ' D:\Out\A.pdf.
        If Len(NomeFile) = 0 Then
            NomeFile = CartellaDesktop & "\Modello_DI_2026.pdf"
        Else
            'SE NON COPIA L'UTENTE ALTRIMENTI SALVA NEL FILE INDICATO
            If CartellaDestinazioneSingoliFile = "" Then
                NomeFile = CartellaDesktop & "\" & NomeFile & ".pdf"
            Else
                NomeFile = CartellaDestinazioneSingoliFile & "\" & NomeFile & ".pdf"
            End If
        End If


        '---ASSEGNAZIONE NOME FILE
        NomeRichiesto = NomeFile
        ' Each candidate is built from the requested name, not the previous candidate, so suffixes
        ' do not stack: if A.pdf is taken, A- Copia(1).pdf is tried, then A- Copia(2).pdf, until a
        ' name is free. Replace removes every lowercase .pdf in the name.
        Do While System.IO.File.Exists(NomeFile)
            NomeSenzaEstensione = System.IO.Path.GetFileName(NomeRichiesto)
            NomeSenzaEstensione = Replace(NomeSenzaEstensione, ".pdf", "")
            CartellaFile = System.IO.Path.GetDirectoryName(NomeRichiesto) & "\"
            NomeFile = CartellaFile & NomeSenzaEstensione & "- Copia(" & I & ").pdf"
            I = I + 1
        Loop

        ' This check comes after the name is chosen but before any document is created, so nothing
        ' is written when no page was queued.
        If FrmL.lstvLista.Items.Count = 0 Then
            MsgBox("Nessuna stampa creata", MsgBoxStyle.Information, "Controllo:")
            Exit Sub
        End If

        PDFPrincipale = New PdfDocumentProcessor

        ' Appends the files in the order SalvaFile queued them, pausing one second after each.
        For I = 0 To FrmL.lstvLista.Items.Count - 1
            PDFPrincipale.AppendDocument(FrmL.lstvLista.Items(I).Text)
            System.Threading.Thread.Sleep(1000)
        Next
        PDFPrincipale.SaveDocument(NomeFile, False)
        PDFPrincipale.Dispose()


        ' The queue form is released only after the merged file is saved, because the merge reads
        ' its paths from the form's list.
        FrmL.Close()
        FrmL.Dispose()


        'APERTURA FILE
        If StampaSingola = True Then

            ' Yes opens the saved file through the shell, that is, with the application associated
            ' with .pdf files; No is the default button.
            If MsgBox("Il file PDF è stato salvato nella cartella " & NomeFile & "." & " Vuoi aprile il file?", vbQuestion + vbYesNo + vbDefaultButton2, "Creazione file ultimata") = vbYes Then
                p.StartInfo.FileName = NomeFile
                p.StartInfo.Arguments = ""
                p.StartInfo.UseShellExecute = True
                p.Start()
            End If
        End If
        Exit Sub
errore:
        ' Same rule as in IniziaStampa: any answer other than N resumes at the next statement;
        ' otherwise the cursor is reset.
        If GestioneERRORE(Err.Number, Err.Description, "StampaDefinitivamente", False) <> "N" Then Resume Next

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Writes FileP to a temp file named from the current time and queues its path. For example, a
    ''' Now text of 07/03/2025 14:05:09 loses its separators and becomes 07032025140509PDF00.pdf
    ''' under StrTmp.
    ''' </summary>
    Private Sub SalvaFile(ByVal FileP As PdfDocumentProcessor)
        On Error GoTo errore
        Dim NomeTemporaneo As String = ""
        Dim Lis As New System.Windows.Forms.ListViewItem
        Dim col As New System.Windows.Forms.ListViewItem.ListViewSubItem

        NomeTemporaneo = Now
        NomeTemporaneo = Replace(NomeTemporaneo, "/", "")
        NomeTemporaneo = Replace(NomeTemporaneo, "\", "")
        NomeTemporaneo = Replace(NomeTemporaneo, ":", "")
        NomeTemporaneo = Replace(NomeTemporaneo, ".", "")
        NomeTemporaneo = Replace(NomeTemporaneo, " ", "")

        NomeTemporaneo = Trim(NomeTemporaneo) & "PDF00.pdf"
        NomeTemporaneo = StrTmp & "\" & NomeTemporaneo

        ' The name has only whole-second precision, so any file left with the same name is deleted
        ' before saving.
        If System.IO.File.Exists(NomeTemporaneo) Then
            Kill(NomeTemporaneo)
        End If

        FileP.SaveDocument(NomeTemporaneo, False)
        ' A page that could not be saved is not queued, so there is no file to wait for or merge.
        If Not System.IO.File.Exists(NomeTemporaneo) Then Exit Sub
        Lis.Text = NomeTemporaneo

        ' The subitem holds the item's zero-based queue position padded to three digits, so the
        ' first page gets 000.
        col.Text = Format(FrmL.lstvLista.Items.Count, "000")
        Lis.SubItems.Add(col)
        FrmL.lstvLista.Items.Add(Lis)
        Do While System.IO.File.Exists(NomeTemporaneo) = False
        Loop

        ' Because names resolve to whole seconds, this one-second pause keeps the next page's temp
        ' name distinct from this one.
        System.Threading.Thread.Sleep(1000)
        Exit Sub

errore:
        If GestioneERRORE(Err.Number, Err.Description, "SalvaFile", False) <> "N" Then Resume Next

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Sets slots Da through L inclusive, to X in test mode and to empty text otherwise; L must not
    ''' exceed the array's upper bound.
    ''' </summary>
    Private Sub SvuotaCampi(DatoS() As String, Da As Short, L As Short)
        Dim I As Short
        If Prova = True Then
            For I = Da To L
                DatoS(I) = "X"
            Next
        Else
            For I = Da To L
                DatoS(I) = ""
            Next
        End If
    End Sub

    ''' <summary>
    ''' Queues template 1.pdf unchanged; nothing is drawn on it.
    ''' </summary>
    Public Sub CreaFoglio1()

        Dim FileP As New PdfDocumentProcessor

        FileP.LoadDocument(PathModelli & "\1.pdf")

        SalvaFile(FileP)
        FileP.Dispose()

    End Sub

    ''' <summary>
    ''' Draws slot values on the last page of 2.pdf at fixed positions, given in points from the
    ''' top-left corner (see ConvertCoordinates), then queues the page.
    ''' </summary>
    Public Sub CreaFoglio2(ByVal Dato() As String)
        Dim Y, I As Short
        Dim FileP As New PdfDocumentProcessor
        FileP.LoadDocument(PathModelli & "\2.pdf")

        Dim Graphics As PdfGraphics = FileP.CreateGraphics()
        Dim totalPages = FileP.Document.Pages.Count
        Dim page = FileP.Document.Pages.Item(totalPages - 1)

        ScriviInPDF(120, 183, Dato(5), page, Graphics)
        ScriviInPDF(360, 183, Dato(6), page, Graphics)
        ScriviInPDF(120, 219, Dato(7), page, Graphics)
        ScriviInPDF(360, 219, Dato(8), page, Graphics)
        ScriviInPDF(552, 220, Dato(9), page, Graphics)
        ScriviInPDF(129, 255, Dato(10), page, Graphics)
        ScriviInPDF(158, 255, Dato(11), page, Graphics)
        ScriviInPDF(194, 255, Dato(12), page, Graphics)
        ScriviInPDF(242, 255, Dato(13), page, Graphics)
        ScriviInPDF(532, 255, Dato(14), page, Graphics)

        ScriviInPDF(120, 291, Dato(15), page, Graphics)
        ScriviInPDF(360, 291, Dato(16), page, Graphics)
        ScriviInPDF(409, 291, Dato(17), page, Graphics)
        ScriviInPDF(120, 326, Dato(18), page, Graphics)
        ScriviInPDF(360, 326, Dato(19), page, Graphics)
        ScriviInPDF(552, 327, Dato(20), page, Graphics)
        ScriviInPDF(129, 362, Dato(21), page, Graphics)
        ScriviInPDF(158, 362, Dato(22), page, Graphics)
        ScriviInPDF(194, 362, Dato(23), page, Graphics)
        ScriviInPDF(242, 362, Dato(24), page, Graphics)
        ScriviInPDF(532, 362, Dato(25), page, Graphics)
        ScriviInPDF(157, 399, Dato(26), page, Graphics)
        ScriviInPDF(277, 399, Dato(27), page, Graphics)


        ScriviInPDF(157, 434, Dato(28), page, Graphics)
        ScriviInPDF(222, 434, Dato(29), page, Graphics)
        ' Protocol cells: slot 29 goes at x=222, then slots 30 to 45 follow every 14 points, so
        ' slot 45 lands at 222+16*14=446.
        Y = 222
        I = 29
        For X = 2 To 17
            Y = Y + 14
            I = I + 1
            ScriviInPDF(Y, 434, Dato(I), page, Graphics)
        Next
        ScriviInPDF(482, 434, Dato(47), page, Graphics)
        ' Second protocol: slot 47 goes at x=482, and slots 48 to 52 go at 496 to 552.
        Y = 482
        I = 47
        For X = 1 To 5
            Y = Y + 14
            I = I + 1
            ScriviInPDF(Y, 434, Dato(I), page, Graphics)
        Next

        ScriviInPDF(545, 459, Dato(53), page, Graphics)
        ScriviInPDF(167, 476, Dato(54), page, Graphics)
        ScriviInPDF(306, 476, Dato(55), page, Graphics)
        ScriviInPDF(225, 505, Dato(56), page, Graphics)
        ' A non-numeric amount, including a blank one, becomes 0 before CDbl, so it prints as zero
        ' with two decimals instead of raising an error.
        If Not IsNumeric(Dato(57)) Then Dato(57) = "0"
        ScriviInPDF(290, 543, FormattaADestra(FormatNumber(CDbl(Dato(57)), 2), 15, 2), page, Graphics)
        If Not IsNumeric(Dato(58)) Then Dato(58) = "0"
        ScriviInPDF(290, 568, FormattaADestra(FormatNumber(CDbl(Dato(58)), 2), 15, 2), page, Graphics)

        ScriviInPDF(120, 590, Dato(65), page, Graphics)

        ScriviInPDF(122, 637, Dato(66), page, Graphics)
        ScriviInPDF(360, 637, Dato(67), page, Graphics)
        ScriviInPDF(122, 672, Dato(68), page, Graphics)
        ScriviInPDF(360, 672, Dato(69), page, Graphics)
        ScriviInPDF(550, 674, Dato(70), page, Graphics)
        ScriviInPDF(388, 703, Dato(71), page, Graphics)

        ' Text drawn so far becomes part of the page only at this step, so it must follow the last
        ' ScriviInPDF and come before SalvaFile.
        Graphics.AddToPageForeground(page)

        SalvaFile(FileP)
        Graphics.Dispose()
        FileP.Dispose()
    End Sub
    ''' <summary>
    ''' Same steps as CreaFoglio2, applied to 3.pdf and to slots 1 to 13 of the sheet 3 array.
    ''' </summary>
    Public Sub CreaFoglio3(ByVal Dato() As String)

        Dim FileP As New PdfDocumentProcessor
        FileP.LoadDocument(PathModelli & "\3.pdf")

        Dim Graphics As PdfGraphics = FileP.CreateGraphics()

        Dim totalPages = FileP.Document.Pages.Count
        Dim page = FileP.Document.Pages.Item(totalPages - 1)

        ScriviInPDF(156, 111, Dato(1), page, Graphics)
        ScriviInPDF(250, 111, Dato(2), page, Graphics)
        ScriviInPDF(250, 146, Dato(3), page, Graphics)
        ScriviInPDF(146, 180, Dato(4), page, Graphics)
        ScriviInPDF(241, 180, Dato(5), page, Graphics)
        ScriviInPDF(336, 180, Dato(6), page, Graphics)
        ScriviInPDF(429, 180, Dato(7), page, Graphics)
        ScriviInPDF(523, 180, Dato(8), page, Graphics)
        ScriviInPDF(121, 217, Dato(9), page, Graphics)
        ScriviInPDF(126, 256, Dato(10), page, Graphics)
        ScriviInPDF(156, 256, Dato(11), page, Graphics)
        ScriviInPDF(195, 256, Dato(12), page, Graphics)
        ScriviInPDF(364, 252, Dato(13), page, Graphics)

        Graphics.AddToPageForeground(page)
        SalvaFile(FileP)
        Graphics.Dispose()
        FileP.Dispose()
    End Sub

    ''' <summary>
    ''' Turns a position in points into PdfGraphics units at dpiX/dpiY. X is measured from the crop
    ''' box's left edge and Y from its bottom, each is scaled by dpi/72, and a negative result is
    ''' made positive. With the crop box at 0,0 and 96 dpi, (120, 183) becomes (160, 244), so
    ''' callers' values act as point distances from the top-left corner.
    ''' </summary>
    Public Function ConvertCoordinates(ByVal src As PointF, ByVal page As PdfPage, ByVal Optional dpiX As Single = 96, ByVal Optional dpiY As Single = 96) As PointF
        Dim rect As PdfRectangle = page.CropBox
        Dim toPointX As Single = (src.X - CSng(rect.Left)) / 72.0F * dpiX
        Dim toPointY As Single = (CSng(rect.Bottom) - src.Y) / 72.0F * dpiY
        If toPointX < 0 Then
            toPointX = toPointX * -1
        End If
        If toPointY < 0 Then
            toPointY = toPointY * -1
        End If
        Return New PointF(toPointX, toPointY)
    End Function

    ''' <summary>
    ''' Draws Testo in black 8-point Lucida Console at (xx, yy) after conversion by
    ''' ConvertCoordinates. Errors are reported through GestioneERRORE and caught here, so one
    ''' failing field does not stop the rest of the page.
    ''' </summary>
    Private Sub ScriviInPDF(ByVal xx As Single, ByVal yy As Single, ByVal Testo As String,
                            ByVal page As PdfPage, ByVal graph As PdfGraphics)

        Try

            Dim screenCoords As PointF = Nothing
            Dim screenCoords1 As PointF = Nothing

            Dim TypeBrush As SolidBrush
            TypeBrush = Brushes.Black
            ' A new font is created for each call and disposed after drawing.
            Dim Tipo As New Font("Lucida Console", 8, FontStyle.Regular)


            screenCoords = New PointF(xx, yy)
            screenCoords1 = ConvertCoordinates(screenCoords, page, 96, 96)

            graph.DrawString(Testo, Tipo, TypeBrush, screenCoords1)
            Tipo.Dispose()


        Catch ex As Exception
            GestioneERRORE(0, ex.Message, "ScriviInPDF", False)
        End Try

    End Sub

End Class
