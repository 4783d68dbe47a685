Imports ADODB
Imports System.IO

''' <summary>
''' Reads a telematic file (basTelematico) and adds its declarations to the archive: each declarant
''' is found by codice fiscale or added, a further company only in the multi-company version, and a
''' number already taken by the company becomes its next free number.
''' </summary>
Public Class frmImportaFile

    ''' <summary>
    ''' Builds a command on Base whose single "?" takes Valore as a text parameter, so codes read
    ''' from the file reach the query as a parameter rather than as SQL text.
    ''' </summary>
    Private Function Comando(ByVal Sql As String, ByVal Valore As String) As Command
        Dim cmd As New Command
        cmd.ActiveConnection = Base
        cmd.CommandText = Sql
        cmd.Parameters.Append(cmd.CreateParameter("Valore", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, Valore))
        Return cmd
    End Function

    Private Sub cmdImporta_Click(sender As Object, e As EventArgs) Handles cmdImporta.Click
        OpenFileDialogTelematico.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        If OpenFileDialogTelematico.ShowDialog() <> DialogResult.OK Then Exit Sub
        Importa(OpenFileDialogTelematico.FileName)
    End Sub

    Private Sub cmdAnnulla_Click(sender As Object, e As EventArgs) Handles cmdAnnulla.Click
        Close()
    End Sub

    ''' <summary>Why the records do not make a telematic file; "" when they do.</summary>
    Private Function ControllaFile(ByVal Righe As List(Of String)) As String
        ' Header and trailer are the minimum; a file of exactly these two records holds no
        ' declaration and passes if its trailer counts zero.
        If Righe.Count < 2 Then Return "il file non contiene record"
        For i = 0 To Righe.Count - 1
            ' Every record must be exactly LunghezzaRecord characters, as Completa pads them when
            ' writing; LeggiRecordB's Substring calls rely on this length.
            If Righe(i).Length <> LunghezzaRecord Then
                Return "il record " & (i + 1) & " è di " & Righe(i).Length & " caratteri invece di " & LunghezzaRecord
            End If
        Next
        If Not Righe(0).StartsWith("A" & CodiceFornitura) Then Return "manca il record di testa A"
        If Not Righe(Righe.Count - 1).StartsWith("Z") Then Return "manca il record di coda Z"
        Dim Dichiarazioni As Integer = Righe.Count - 2
        If Righe.Skip(1).Take(Dichiarazioni).Any(Function(r) Not r.StartsWith("B")) Then Return "tra testa e coda ci sono record diversi da B"
        ' Positions 2-10 of Z hold the count written by RecordZ. Example: three B records between
        ' A and Z need "000000003" there, which Val reads as 3.
        If Val(Righe(Righe.Count - 1).Substring(1, 9)) <> Dichiarazioni Then Return "il record di coda non conta i record B"
        Return ""
    End Function

    Private Sub Importa(ByVal FileTelematico As String)
        On Error GoTo errori
        ' The file is read as ISO-8859-1 and split on CR LF; the CR LF after the last record
        ' leaves an empty final element, removed next so the trailer is the last record.
        Dim Righe As List(Of String) = File.ReadAllText(FileTelematico, Codifica).Split({vbCrLf}, StringSplitOptions.None).ToList()
        If Righe.Count > 0 AndAlso Righe(Righe.Count - 1) = "" Then Righe.RemoveAt(Righe.Count - 1)

        Dim Errore As String = ControllaFile(Righe)
        If Errore <> "" Then
            MsgBox("File non conforme: " & Errore & ".", vbExclamation, "Controllo")
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor
        Dim Importate As Integer = 0
        Dim Escluse As Integer = 0
        Dim Rifiutate As New List(Of String)
        ' ControllaFile has already made sure that every record between A and Z is a B and that
        ' there are no others.
        For Each Record In Righe.Where(Function(r) r.StartsWith("B"))
            Dim Valori = LeggiRecordB(Record)
            Dim Codice As String = CodiceDichiarante(Valori("CF"))
            If Codice = "" Then
                ' The first company of an empty archive is always allowed; a further one needs the licence.
                If Rifiutate.Contains(Valori("CF")) OrElse (CodiceDichiarante(Nothing) <> "" AndAlso Not VersioneMultiaziendale()) Then
                    If Not Rifiutate.Contains(Valori("CF")) Then Rifiutate.Add(Valori("CF"))
                    Escluse += 1
                    Continue For
                End If
                ' With CodAnaAzienda empty, SalvaAB_AZIENDE adds a new company under the next
                ' six-digit code and leaves that code in CodAnaAzienda, read back below; the
                ' company is saved with ABACO false.
                CodAnaAzienda = ""
                SalvaAB_AZIENDE(Valori("CF"), Valori("PIVA"), Valori("Persona"), Valori("COGNOME"), Valori("NOME"), Valori("DENOMINAZIONE"),
                                Valori("COMUNENASCITA"), Valori("PRNASCITA"), Valori("DATANASCITA"), Valori("SESSO"), Valori("TEL"), Valori("EMAIL"),
                                Valori("RCF"), Valori("RCODICECARICA"), Valori("RCOGNOME"), Valori("RNOME"), Valori("RSESSO"), Valori("RDATANASCITA"),
                                Valori("RCOMUNENASCITA"), Valori("RPRNASCITA"), Valori("RCFSOC"), Valori("INTCF"), False, "")
                Codice = CodAnaAzienda
            End If
            AggiungiDichiarazione(Codice, Valori)
            Importate += 1
        Next
        ' Cleared so that CodAnaAzienda no longer names the last company added by the import.
        CodAnaAzienda = ""
        Cursor.Current = Cursors.Default

        MsgBox("Importazione terminata: " & Importate & " dichiarazioni importate" & If(Escluse > 0, ", " & Escluse & " escluse", "") & ".", vbInformation, Me.Text)
        ' ShowDialog returns OK to the opener whenever the file passed the checks, even if every
        ' declaration was excluded.
        DialogResult = DialogResult.OK
        Close()

        Exit Sub
errori:
        Cursor.Current = Cursors.Default
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " - Importa", False) <> "N" Then Resume Next
        End
    End Sub

    ''' <summary>CodiceAz of the company with codice fiscale CF, or of any company when CF is Nothing; "" if none.</summary>
    Private Function CodiceDichiarante(ByVal CF As String) As String
        Dim rs As New Recordset
        If CF Is Nothing Then
            rs.Open("SELECT CodiceAz FROM AB_AZIENDE", Base, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)
        Else
            rs.Open(Comando("SELECT CodiceAz FROM AB_AZIENDE WHERE CF=?", CF), , CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)
        End If
        ' Only the first row matters; with CF Nothing any row means the archive already holds a
        ' company.
        CodiceDichiarante = If(rs.EOF, "", rs.Fields("CodiceAz").Value & "")
        rs.Close()
    End Function

    ''' <summary>Adds the declaration to AB_MODELLO for the company, under its next free number when its own is taken.</summary>
    Private Sub AggiungiDichiarazione(ByVal Codice As String, ByVal Valori As Dictionary(Of String, Object))
        Dim rs As New Recordset
        Dim Numero As String = Valori("NUMERO")
        Dim Preso As Boolean = False
        Dim Ultimo As Integer = 0
        rs.Open(Comando("SELECT NUMERO FROM AB_MODELLO WHERE CodiceAz=?", Codice), , CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)
        Do While Not rs.EOF
            ' Example: the company has numbers "1", "2" and "5" and the file brings "2": it is
            ' taken, the highest numeric is 5, so it is stored as "6". Non-numeric numbers count
            ' for the match but not for the highest; a free number is kept as it is.
            If rs.Fields("NUMERO").Value & "" = Numero Then Preso = True
            If IsNumeric(rs.Fields("NUMERO").Value) Then Ultimo = Math.Max(Ultimo, CInt(rs.Fields("NUMERO").Value))
            rs.MoveNext()
        Loop
        rs.Close()
        If Preso Then Numero = CStr(Ultimo + 1)

        rs.Open("SELECT * FROM AB_MODELLO", Base, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        rs.AddNew()
        rs.Fields("CodiceAZ").Value = Codice
        ' Every AB_MODELLO field of the record is copied by name; NUMERO is then overwritten with
        ' the number settled above.
        For Each Campo In TracciatoB.Where(Function(c) c.Tabella = "AB_MODELLO")
            rs.Fields(Campo.Nome).Value = Valori(Campo.Nome)
        Next
        rs.Fields("NUMERO").Value = Numero
        ' IMPEGNO is true only when the record carries a DATAIMPEGNO; the columns that follow get
        ' the same fixed values for every imported declaration.
        rs.Fields("IMPEGNO").Value = Trim(Valori("DATAIMPEGNO")) <> ""
        rs.Fields("TIPO_IMPEGNO").Value = "1"
        rs.Fields("FIRMA").Value = False
        rs.Fields("DATAFIRMA").Value = ""
        ' Formatting as a short date and converting back drops the time, so the creation date is
        ' today at midnight.
        rs.Fields("DATACREAZIONEMOD").Value = CDate(FormatDateTime(Now, DateFormat.ShortDate))
        rs.Fields("POST0103").Value = False
        rs.Fields("INVIATO").Value = False
        rs.Fields("Anomalia").Value = False
        rs.Update()
        rs.Close()
    End Sub

End Class
