' Stand-in for the maker's online services (not reachable here): the update site and the licence
' server. The update site knows no release newer than the one running; the licence server refuses
' every request, so the licence checks of the program stay in force.

''' <summary>The maker's update site.</summary>
Public Class SitoAggiornamenti

    ''' <summary>
    ''' The latest version published for Prodotto. Without the site, the latest version known is the
    ''' one installed, passed in VersioneInstallata.
    ''' </summary>
    Public Function UltimaVersione(ByVal Prodotto As String, ByVal VersioneInstallata As Version) As Version
        Return VersioneInstallata
    End Function

End Class

''' <summary>The maker's licence server.</summary>
Public Class ServerLicenze

    ''' <summary>Whether Prodotto is licensed for Funzione: always refused.</summary>
    Public Function Autorizza(ByVal Prodotto As String, ByVal Funzione As String) As Boolean
        Return False
    End Function

End Class
