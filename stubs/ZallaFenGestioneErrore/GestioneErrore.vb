' Stand-in for the maker's error-handling library ZallaFenGestioneErrore (not available here).
' GestioneERRORE shows the error to the user and returns the answer: "N" to end, "S" to go on.

Public Module modGestioneErrore

    ''' <summary>
    ''' Shows error Numero (Descrizione) raised in Dove and asks whether to go on. Returns "N" when
    ''' the user chooses to end, "S" otherwise. Avviso is passed by the callers and not used here.
    ''' </summary>
    Public Function GestioneERRORE(ByVal Numero As Long, ByVal Descrizione As String, ByVal Dove As String, ByVal Avviso As Boolean) As String
        Dim Testo As String = "Errore " & Numero & ": " & Descrizione & vbCrLf & "(" & Dove & ")" & vbCrLf & vbCrLf & "Continuare?"
        If MsgBox(Testo, MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Gestione errore") = MsgBoxResult.No Then
            Return "N"
        End If
        Return "S"
    End Function

End Module
