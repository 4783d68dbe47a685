Imports System.IO
Imports ZallaFenLiveUpdate

''' <summary>
''' The state the forms share (the archive, the open company, the search results, the row being
''' imported) and the services they call: code checks, company save, links, licence and update checks.
''' </summary>
Public Module basModulo

    ''' <summary>CodiceAz of the company being worked on; "" for a company not saved yet.</summary>
    Public CodAnaAzienda As String = ""
    Public AziendaAbaco As Boolean = False
    Public Base As ADODB.Connection
    ''' <summary>The archive's folder; Modelli\Pagine is looked up in its parent.</summary>
    Public CartellaDtb As String = ""
    Public ConnessioneVista As String = ""
    Public RisultatoRicerca As String = ""
    Public RisultatoRicerca1 As String = ""
    Public RisultatoRicerca2 As String = ""
    Public RisultatoRicerca3 As String = ""
    ''' <summary>The fields of the CSV row being imported: 1 CF, 2 P.IVA, 3 denomination, 4 surname, 5 name, 6 sex.</summary>
    Public Dato(6) As String

    Private Const NomeArchivio As String = "DI2026.mdb"

    ''' <summary>
    ''' Opens the archive in Cartella as Base. Where the folder holds no archive yet, an empty one is
    ''' made from the schema shipped beside the program (Archivio.sql).
    ''' </summary>
    Public Sub ApriArchivio(ByVal Cartella As String)
        CartellaDtb = Cartella
        Dim Archivio As String = Path.Combine(CartellaDtb, NomeArchivio)
        ConnessioneVista = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Archivio
        Dim Nuovo As Boolean = Not File.Exists(Archivio)
        Directory.CreateDirectory(CartellaDtb)
        Base = New ADODB.Connection
        Base.Open(ConnessioneVista)
        If Nuovo Then
            For Each Istruzione In File.ReadAllText(Path.Combine(My.Application.Info.DirectoryPath, "Archivio.sql")).Split(";"c)
                If Istruzione.Trim() <> "" Then Base.Execute(Istruzione)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Fills the table Tabella of DS with the rows of the recordset, adding the columns it lacks, as
    ''' OleDbDataAdapter.Fill does with an ADODB recordset.
    ''' </summary>
    Public Sub RiempiDaRecordset(ByVal DS As DataSet, ByVal Rs As ADODB.Recordset, ByVal Tabella As String)
        If Not DS.Tables.Contains(Tabella) Then DS.Tables.Add(Tabella)
        Dim Dt As DataTable = DS.Tables(Tabella)
        Do While Not Rs.EOF
            Dim Riga As DataRow = Dt.NewRow()
            For i = 0 To Rs.Fields.Count - 1
                Dim Campo = Rs.Fields(i)
                If Not Dt.Columns.Contains(Campo.Name) Then Dt.Columns.Add(Campo.Name, If(IsDBNull(Campo.Value), GetType(String), Campo.Value.GetType()))
                Riga(Campo.Name) = Campo.Value
            Next
            Dt.Rows.Add(Riga)
            Rs.MoveNext()
        Loop
    End Sub

    ''' <summary>Doubles the single quotes of a value written inside an SQL string literal.</summary>
    Public Function FmtSQLPar(ByVal Valore As String) As String
        Return Replace(Valore, "'", "''")
    End Function

    ''' <summary>
    ''' Italian codice fiscale of a natural person: 16 characters, where the digits may be replaced by
    ''' the letters of omocodia, ending with the check character.
    ''' </summary>
    Public Function CheckCodFiscale(ByVal Codice As String) As Boolean
        Const Cifra As String = "[0-9LMNPQRSTUV]"
        Codice = UCase(Trim(Codice))
        If Not Codice Like "[A-Z][A-Z][A-Z][A-Z][A-Z][A-Z]" & Cifra & Cifra & "[ABCDEHLMPRST]" & Cifra & Cifra & "[A-Z]" & Cifra & Cifra & Cifra & "[A-Z]" Then
            Return False
        End If
        ' Value of each character (digits 0-9 as the letters A-J) in the odd positions, 1st, 3rd...
        Dim Dispari() As Integer = {1, 0, 5, 7, 9, 13, 15, 17, 19, 21, 2, 4, 18, 20, 11, 3, 6, 8, 12, 14, 16, 10, 22, 25, 24, 23}
        Dim Somma As Integer = 0
        For i = 0 To 14
            Dim Valore As Integer = If(Char.IsDigit(Codice(i)), AscW(Codice(i)) - AscW("0"c), AscW(Codice(i)) - AscW("A"c))
            Somma += If(i Mod 2 = 0, Dispari(Valore), Valore)
        Next
        Return Codice(15) = ChrW(AscW("A"c) + Somma Mod 26)
    End Function

    ''' <summary>
    ''' Partita IVA of the country Paese. An Italian one has 11 digits, the last being the check digit
    ''' of the first ten; other countries' numbers are not checked.
    ''' </summary>
    Public Function CheckPartitaIVA(ByVal Codice As String, ByVal Paese As String) As Boolean
        If Paese <> "IT" Then Return True
        Codice = Trim(Codice)
        If Not Codice Like "###########" Then Return False
        Dim Somma As Integer = 0
        For i = 0 To 9
            Dim Valore As Integer = AscW(Codice(i)) - AscW("0"c)
            If i Mod 2 = 1 Then Valore = If(Valore * 2 > 9, Valore * 2 - 9, Valore * 2)
            Somma += Valore
        Next
        Return (10 - Somma Mod 10) Mod 10 = AscW(Codice(10)) - AscW("0"c)
    End Function

    ''' <summary>
    ''' Writes the company CodAnaAzienda to AB_AZIENDE. A company not saved yet (CodAnaAzienda "") is
    ''' added with a new six-digit CodiceAz, which CodAnaAzienda then holds. CodiceEsterno is passed
    ''' by the callers and has no column in the archive.
    ''' </summary>
    Public Sub SalvaAB_AZIENDE(ByVal CF As String, ByVal PIVA As String, ByVal Persona As Boolean, ByVal COGNOME As String, ByVal NOME As String,
                               ByVal DENOMINAZIONE As String, ByVal COMUNENASCITA As String, ByVal PRNASCITA As String, ByVal DATANASCITA As String,
                               ByVal SESSO As String, ByVal TEL As String, ByVal EMAIL As String, ByVal RCF As String, ByVal RCODICECARICA As String,
                               ByVal RCOGNOME As String, ByVal RNOME As String, ByVal RSESSO As String, ByVal RDATANASCITA As String,
                               ByVal RCOMUNENASCITA As String, ByVal RPRNASCITA As String, ByVal RCFSOC As String, ByVal INTCF As String,
                               ByVal ABACO As Boolean, ByVal CodiceEsterno As String)
        On Error GoTo errori

        Dim rs As New ADODB.Recordset
        Dim cmd As New ADODB.Command

        If CodAnaAzienda = "" Then
            ' The new code follows the highest numeric code in the archive: "000001" for the first.
            Dim Ultimo As Long = 0
            rs.Open("SELECT CodiceAz FROM AB_AZIENDE", Base, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)
            Do While Not rs.EOF
                If IsNumeric(rs.Fields("CodiceAz").Value) Then Ultimo = Math.Max(Ultimo, CLng(rs.Fields("CodiceAz").Value))
                rs.MoveNext()
            Loop
            rs.Close()
            CodAnaAzienda = Format(Ultimo + 1, "000000")
        End If

        cmd.ActiveConnection = Base
        cmd.CommandText = "SELECT * FROM AB_AZIENDE WHERE CodiceAz=?"
        cmd.Parameters.Append(cmd.CreateParameter("CodiceAz", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, CodAnaAzienda))
        rs.Open(cmd, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If rs.EOF Then
            rs.AddNew()
            rs.Fields("CodiceAz").Value = CodAnaAzienda
        End If
        rs.Fields("CF").Value = CF
        rs.Fields("PIVA").Value = PIVA
        rs.Fields("Persona").Value = Persona
        rs.Fields("COGNOME").Value = COGNOME
        rs.Fields("NOME").Value = NOME
        rs.Fields("DENOMINAZIONE").Value = DENOMINAZIONE
        rs.Fields("COMUNENASCITA").Value = COMUNENASCITA
        rs.Fields("PRNASCITA").Value = PRNASCITA
        rs.Fields("DATANASCITA").Value = DATANASCITA
        rs.Fields("SESSO").Value = SESSO
        rs.Fields("TEL").Value = TEL
        rs.Fields("EMAIL").Value = EMAIL
        rs.Fields("RCF").Value = RCF
        rs.Fields("RCODICECARICA").Value = RCODICECARICA
        rs.Fields("RCOGNOME").Value = RCOGNOME
        rs.Fields("RNOME").Value = RNOME
        rs.Fields("RSESSO").Value = RSESSO
        rs.Fields("RDATANASCITA").Value = RDATANASCITA
        rs.Fields("RCOMUNENASCITA").Value = RCOMUNENASCITA
        rs.Fields("RPRNASCITA").Value = RPRNASCITA
        rs.Fields("RCFSOC").Value = RCFSOC
        rs.Fields("INTCF").Value = INTCF
        rs.Fields("ABACO").Value = ABACO
        rs.Update()
        rs.Close()

        Exit Sub
errori:
        If GestioneERRORE(Err.Number, Err.Description, "SalvaAB_AZIENDE", False) <> "N" Then
            Resume Next
        End If
        End
    End Sub

    ''' <summary>Opens an address, a mail link or a file with the system's opener.</summary>
    Public Sub ApriLink(ByVal Collegamento As String)
        On Error GoTo errori

        If Environment.OSVersion.Platform = PlatformID.Unix Then
            ' The desktop's opener, xdg-open, takes the file with the system's separators.
            If File.Exists(Collegamento) Then Collegamento = Collegamento.Replace("\"c, Path.DirectorySeparatorChar)
            Process.Start(New ProcessStartInfo("xdg-open", """" & Collegamento & """") With {.UseShellExecute = False})
        Else
            Process.Start(New ProcessStartInfo(Collegamento) With {.UseShellExecute = True})
        End If

        Exit Sub
errori:
        If GestioneERRORE(Err.Number, Err.Description, "ApriLink", False) <> "N" Then
            Resume Next
        End If
        End
    End Sub

    ''' <summary>
    ''' True while the licence server has not licensed this copy: the demo version, which does not
    ''' print. The user is told why.
    ''' </summary>
    Public Function VersioneDemo() As Boolean
        If New ServerLicenze().Autorizza("DI2026", "Stampa") Then Return False
        MsgBox("Versione dimostrativa: la stampa delle dichiarazioni non è disponibile.", vbInformation, "Versione dimostrativa")
        Return True
    End Function

    ''' <summary>
    ''' True when the licence server allows more than one company; otherwise the user is told why.
    ''' </summary>
    Public Function VersioneMultiaziendale() As Boolean
        If New ServerLicenze().Autorizza("DI2026", "Multiaziendale") Then Return True
        MsgBox("La gestione di più aziende richiede la versione multiaziendale.", vbInformation, "Versione multiaziendale")
        Return False
    End Function

    ''' <summary>
    ''' Asks the update site for the latest version and tells the user when a newer one is out; when
    ''' not Silenzioso, also that the program is up to date.
    ''' </summary>
    Public Sub ControlloAggiornamentoSito(ByVal Silenzioso As Boolean)
        On Error GoTo errori

        Dim Installata As Version = My.Application.Info.Version
        Dim Ultima As Version = New SitoAggiornamenti().UltimaVersione("DI2026", Installata)
        If Ultima > Installata Then
            MsgBox("È disponibile la versione " & Ultima.ToString() & " del programma.", vbInformation, "Aggiornamento")
        ElseIf Not Silenzioso Then
            MsgBox("Il programma è aggiornato.", vbInformation, "Aggiornamento")
        End If

        Exit Sub
errori:
        If GestioneERRORE(Err.Number, Err.Description, "ControlloAggiornamentoSito", False) <> "N" Then
            Resume Next
        End If
        End
    End Sub

End Module
