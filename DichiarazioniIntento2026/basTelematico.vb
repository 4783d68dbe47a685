''' <summary>
''' The telematic supply file that frmInvioTelematico writes and frmImportaFile reads: fixed-length
''' records of LunghezzaRecord characters, each ended by CR LF, in ISO-8859-1. A header record A, one
''' record B for each declaration (with its declarant), a trailer record Z with the count of B.
''' The fields and their positions are defined here once; README lists them.
''' </summary>
Public Module basTelematico

    Public Const LunghezzaRecord As Integer = 1900
    Public Const CodiceFornitura As String = "DIN26"
    Public ReadOnly Codifica As Text.Encoding = Text.Encoding.GetEncoding(28591)

    ''' <summary>
    ''' A field of record B: the archive's column (of AB_AZIENDE or AB_MODELLO), its length, and its
    ''' kind: AN text padded with spaces, CB "1" or "0", NU a whole number and IM an amount in cents,
    ''' both right-aligned with zeros.
    ''' </summary>
    Public Class CampoTelematico
        Public ReadOnly Nome As String
        Public ReadOnly Tabella As String
        Public ReadOnly Lunghezza As Integer
        Public ReadOnly Tipo As String
        Public Posizione As Integer

        Public Sub New(ByVal Nome As String, ByVal Tabella As String, ByVal Lunghezza As Integer, ByVal Tipo As String)
            Me.Nome = Nome
            Me.Tabella = Tabella
            Me.Lunghezza = Lunghezza
            Me.Tipo = Tipo
        End Sub
    End Class

    ''' <summary>The fields of record B after its type "B" in position 1, one after the other.</summary>
    Public ReadOnly TracciatoB As CampoTelematico() = Posiziona(
        New CampoTelematico("CF", "AB_AZIENDE", 16, "AN"),
        New CampoTelematico("PIVA", "AB_AZIENDE", 11, "AN"),
        New CampoTelematico("Persona", "AB_AZIENDE", 1, "CB"),
        New CampoTelematico("COGNOME", "AB_AZIENDE", 24, "AN"),
        New CampoTelematico("NOME", "AB_AZIENDE", 20, "AN"),
        New CampoTelematico("DENOMINAZIONE", "AB_AZIENDE", 60, "AN"),
        New CampoTelematico("SESSO", "AB_AZIENDE", 1, "AN"),
        New CampoTelematico("DATANASCITA", "AB_AZIENDE", 10, "AN"),
        New CampoTelematico("COMUNENASCITA", "AB_AZIENDE", 40, "AN"),
        New CampoTelematico("PRNASCITA", "AB_AZIENDE", 2, "AN"),
        New CampoTelematico("TEL", "AB_AZIENDE", 20, "AN"),
        New CampoTelematico("EMAIL", "AB_AZIENDE", 100, "AN"),
        New CampoTelematico("RCF", "AB_AZIENDE", 16, "AN"),
        New CampoTelematico("RCODICECARICA", "AB_AZIENDE", 2, "AN"),
        New CampoTelematico("RCFSOC", "AB_AZIENDE", 11, "AN"),
        New CampoTelematico("RCOGNOME", "AB_AZIENDE", 24, "AN"),
        New CampoTelematico("RNOME", "AB_AZIENDE", 20, "AN"),
        New CampoTelematico("RSESSO", "AB_AZIENDE", 1, "AN"),
        New CampoTelematico("RDATANASCITA", "AB_AZIENDE", 10, "AN"),
        New CampoTelematico("RCOMUNENASCITA", "AB_AZIENDE", 40, "AN"),
        New CampoTelematico("RPRNASCITA", "AB_AZIENDE", 2, "AN"),
        New CampoTelematico("INTCF", "AB_AZIENDE", 16, "AN"),
        New CampoTelematico("NUMERO", "AB_MODELLO", 10, "AN"),
        New CampoTelematico("ANNO", "AB_MODELLO", 4, "NU"),
        New CampoTelematico("INTEGRATIVA", "AB_MODELLO", 1, "CB"),
        New CampoTelematico("PROTOCOLLO1", "AB_MODELLO", 17, "AN"),
        New CampoTelematico("PROTOCOLLO2", "AB_MODELLO", 6, "AN"),
        New CampoTelematico("ACQUISTI", "AB_MODELLO", 1, "CB"),
        New CampoTelematico("IMPORTAZIONI", "AB_MODELLO", 1, "CB"),
        New CampoTelematico("ANNODICHIARAZIONE", "AB_MODELLO", 4, "AN"),
        New CampoTelematico("DESCRIZIONEMERCE", "AB_MODELLO", 100, "AN"),
        New CampoTelematico("IMPOPERAZIONE", "AB_MODELLO", 15, "IM"),
        New CampoTelematico("IMPFINOACONCORRENZA", "AB_MODELLO", 15, "IM"),
        New CampoTelematico("PERIODODA", "AB_MODELLO", 10, "AN"),
        New CampoTelematico("PERIODOA", "AB_MODELLO", 10, "AN"),
        New CampoTelematico("DOGANA", "AB_MODELLO", 1, "CB"),
        New CampoTelematico("DESTCF", "AB_MODELLO", 16, "AN"),
        New CampoTelematico("DESTPIVA", "AB_MODELLO", 11, "AN"),
        New CampoTelematico("DESTCOGNOME", "AB_MODELLO", 24, "AN"),
        New CampoTelematico("DESTNOME", "AB_MODELLO", 20, "AN"),
        New CampoTelematico("DESTDENOMINAZIONE", "AB_MODELLO", 60, "AN"),
        New CampoTelematico("DESTSESSO", "AB_MODELLO", 1, "AN"),
        New CampoTelematico("FIRMAST", "AB_MODELLO", 60, "AN"),
        New CampoTelematico("TIPOPLAFON", "AB_MODELLO", 1, "AN"),
        New CampoTelematico("DICIVAPRESENTATA", "AB_MODELLO", 1, "CB"),
        New CampoTelematico("ESPORTAZIONI", "AB_MODELLO", 1, "CB"),
        New CampoTelematico("CESSIONIINTRA", "AB_MODELLO", 1, "CB"),
        New CampoTelematico("CESSIONISANMARINO", "AB_MODELLO", 1, "CB"),
        New CampoTelematico("OPASSIMILATE", "AB_MODELLO", 1, "CB"),
        New CampoTelematico("OPSTRAORDINARIE", "AB_MODELLO", 1, "CB"),
        New CampoTelematico("DATAIMPEGNO", "AB_MODELLO", 10, "AN"),
        New CampoTelematico("FIRMASTINT", "AB_MODELLO", 60, "AN"))

    Private Function Posiziona(ByVal ParamArray Campi As CampoTelematico()) As CampoTelematico()
        Dim Posizione As Integer = 2
        For Each Campo In Campi
            Campo.Posizione = Posizione
            Posizione += Campo.Lunghezza
        Next
        Return Campi
    End Function

    ''' <summary>Record A: type, supply code (positions 2-6), the supplier's codice fiscale (7-22).</summary>
    Public Function RecordA(ByVal CFFornitore As String) As String
        Return Completa("A" & CodiceFornitura & Left(CFFornitore & "", 16).PadRight(16))
    End Function

    ''' <summary>Record Z: type, then the number of B records (positions 2-10).</summary>
    Public Function RecordZ(ByVal NumeroRecordB As Integer) As String
        Return Completa("Z" & Format(NumeroRecordB, "000000000"))
    End Function

    ''' <summary>Record B from a row that holds the declaration's and its declarant's columns.</summary>
    Public Function RecordB(ByVal Riga As ADODB.Recordset) As String
        Dim Record As New Text.StringBuilder("B")
        For Each Campo In TracciatoB
            Dim Valore As Object = Riga.Fields(Campo.Nome).Value
            Select Case Campo.Tipo
                Case "CB"
                    Record.Append(If(Not IsDBNull(Valore) AndAlso CBool(Valore), "1", "0"))
                Case "NU"
                    Record.Append(Format(If(IsDBNull(Valore), 0, CLng(Valore)), New String("0"c, Campo.Lunghezza)))
                Case "IM"
                    Record.Append(Format(If(IsDBNull(Valore), 0, Math.Round(CDbl(Valore) * 100)), New String("0"c, Campo.Lunghezza)))
                Case Else
                    Record.Append(Left(Valore & "", Campo.Lunghezza).PadRight(Campo.Lunghezza))
            End Select
        Next
        Return Completa(Record.ToString())
    End Function

    ''' <summary>The values of a record B, by column name, of the type the archive holds.</summary>
    Public Function LeggiRecordB(ByVal Record As String) As Dictionary(Of String, Object)
        Dim Valori As New Dictionary(Of String, Object)
        For Each Campo In TracciatoB
            Dim Testo As String = Record.Substring(Campo.Posizione - 1, Campo.Lunghezza)
            Select Case Campo.Tipo
                Case "CB" : Valori(Campo.Nome) = (Testo = "1")
                Case "NU" : Valori(Campo.Nome) = CLng(Testo)
                Case "IM" : Valori(Campo.Nome) = CLng(Testo) / 100
                Case Else : Valori(Campo.Nome) = Testo.TrimEnd()
            End Select
        Next
        Return Valori
    End Function

    Private Function Completa(ByVal Record As String) As String
        Return Record.PadRight(LunghezzaRecord)
    End Function

End Module
