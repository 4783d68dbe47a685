' Stand-in for Chilkat.Csv (commercial, not available here): the members the program calls, handing
' on to CsvHelper, which detects the separator (',', ';', tab or '|').

Imports System.Collections.Generic
Imports CsvHelper

Public Class Csv

    Private Righe As New List(Of String())
    Private Colonne As Integer

    ''' <summary>When True, the first row holds the column names and is not a data row.</summary>
    Public Property HasColumnNames As Boolean

    ''' <summary>The reason the last LoadFile failed.</summary>
    Public ReadOnly Property LastErrorText As String = ""

    ''' <summary>The number of data rows (the column names row not counted).</summary>
    Public ReadOnly Property NumRows As Integer
        Get
            Return Righe.Count
        End Get
    End Property

    ''' <summary>The number of columns of the first row.</summary>
    Public ReadOnly Property NumColumns As Integer
        Get
            Return Colonne
        End Get
    End Property

    Public Function LoadFile(ByVal Percorso As String) As Boolean
        Righe.Clear()
        Colonne = 0
        _LastErrorText = ""
        Try
            Dim Opzioni As New CsvReaderOptions With {.HasHeader = HasColumnNames}
            Using Lettore = CsvReader.FromFile(Percorso, Opzioni)
                If HasColumnNames Then Colonne = Lettore.Headers.Count
                While Lettore.Read()
                    Dim Riga(Lettore.FieldCount - 1) As String
                    For i = 0 To Lettore.FieldCount - 1
                        Riga(i) = Lettore.GetString(i)
                    Next
                    If Righe.Count = 0 AndAlso Not HasColumnNames Then Colonne = Riga.Length
                    Righe.Add(Riga)
                End While
            End Using
            Return True
        Catch ex As Exception
            _LastErrorText = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>The cell at data row Riga and column Colonna, or "" outside the file.</summary>
    Public Function GetCell(ByVal Riga As Integer, ByVal Colonna As Integer) As String
        If Riga < 0 OrElse Riga >= Righe.Count Then Return ""
        If Colonna < 0 OrElse Colonna >= Righe(Riga).Length Then Return ""
        Return If(Righe(Riga)(Colonna), "")
    End Function

End Class
