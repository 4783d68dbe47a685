''' <summary>
''' The print library's own connection and helpers: clsStampaModello opens Base with ApriDataBase,
''' reads the company and the declaration, and closes it when the pages are filled.
''' </summary>
Module basModulo

    Public Base As ADODB.Connection

    ''' <summary>When True, the pages are filled with test data instead of the archive's.</summary>
    Public Prova As Boolean = False

    Public Sub ApriDataBase(ByVal Connessione As String)
        Base = New ADODB.Connection
        Base.Open(Connessione)
    End Sub

    ''' <summary>
    ''' Right-aligns the text in Larghezza characters; a number is first written with Decimali
    ''' decimals. For example ("1.234,5", 10, 2) gives "  1.234,50".
    ''' </summary>
    Public Function FormattaADestra(ByVal Testo As String, ByVal Larghezza As Integer, ByVal Decimali As Integer) As String
        If IsNumeric(Testo) Then Testo = FormatNumber(CDbl(Testo), Decimali)
        Return Testo.PadLeft(Larghezza)
    End Function

End Module
