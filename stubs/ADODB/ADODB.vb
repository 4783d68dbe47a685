' Stand-in for ADODB (Microsoft ActiveX Data Objects, a COM library that is not available here): the
' members the program calls, over an SQLite file opened through Mono.Data.Sqlite. It takes the
' program's Jet connection strings and opens the file their Data Source names, and does for the
' program's SQL what Jet did: DELETE * FROM, ? parameters, field names in any case, AddNew giving the
' AutoNumber at once, Update writing the row back by its key, values converted to the column's type
' with the current culture.

Imports System.Collections.Generic
Imports System.Collections.ObjectModel
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Public Enum CursorTypeEnum
    adOpenUnspecified = -1
    adOpenForwardOnly = 0
    adOpenKeyset = 1
    adOpenDynamic = 2
    adOpenStatic = 3
End Enum

Public Enum LockTypeEnum
    adLockUnspecified = -1
    adLockReadOnly = 1
    adLockPessimistic = 2
    adLockOptimistic = 3
    adLockBatchOptimistic = 4
End Enum

Public Enum DataTypeEnum
    adInteger = 3
    adBoolean = 11
    adVarWChar = 202
End Enum

Public Enum ParameterDirectionEnum
    adParamInput = 1
End Enum

Public Class Connection

    Public Property ConnectionString As String = ""
    Friend Sqlite As SqliteConnection

    ''' <summary>Opens the file named by Data Source; without an argument, the last connection string.</summary>
    Public Sub Open(Optional ByVal ConnectionString As String = "")
        If ConnectionString <> "" Then Me.ConnectionString = ConnectionString
        Sqlite = New SqliteConnection("Data Source=" & DataSource(Me.ConnectionString))
        Sqlite.Open()
    End Sub

    Public Sub Close()
        ' Closing an already closed connection does nothing here, whereas ADO raises an error for
        ' it.
        If Sqlite IsNot Nothing Then Sqlite.Dispose()
        Sqlite = Nothing
    End Sub

    ''' <summary>
    ''' Unlike ADO's Connection.Execute, which returns a Recordset, this one runs the statement and
    ''' returns nothing.
    ''' </summary>
    Public Sub Execute(ByVal CommandText As String)
        Using Cmd = Comando(CommandText, Nothing)
            Cmd.ExecuteNonQuery()
        End Using
    End Sub

    Friend Function Comando(ByVal Sql As String, ByVal Parametri As IEnumerable(Of Parameter)) As SqliteCommand
        If Sqlite Is Nothing Then Throw New InvalidOperationException("Operazione non consentita se l'oggetto è chiuso.")
        Dim Cmd = Sqlite.CreateCommand()
        Cmd.CommandText = Regex.Replace(Sql, "^\s*DELETE\s+\*\s+FROM\b", "DELETE FROM", RegexOptions.IgnoreCase)
        If Parametri IsNot Nothing Then
            For Each P In Parametri
                ' Parameters bind by position only; their Name, Type and Size are not used here,
                ' while ADO converts each value to its declared Type.
                Cmd.Parameters.Add(New SqliteParameter With {.Value = If(P.Value, DBNull.Value)})
            Next
        End If
        Return Cmd
    End Function

    Private Shared Function DataSource(ByVal Stringa As String) As String
        For Each Parte In Stringa.Split(";"c)
            Dim i = Parte.IndexOf("="c)
            If i > 0 AndAlso String.Equals(Parte.Substring(0, i).Trim(), "Data Source", StringComparison.OrdinalIgnoreCase) Then
                Return Parte.Substring(i + 1).Trim().Replace("\"c, IO.Path.DirectorySeparatorChar)
            End If
        Next
        Throw New ArgumentException("Data Source mancante nella stringa di connessione: " & Stringa)
    End Function

End Class

Public Class Parameter
    Public Property Name As String
    Public Property Type As DataTypeEnum
    Public Property Direction As ParameterDirectionEnum
    Public Property Size As Integer
    Public Property Value As Object
End Class

Public Class Parameters
    Inherits Collection(Of Parameter)

    Public Sub Append(ByVal Parametro As Parameter)
        Add(Parametro)
    End Sub
End Class

Public Class Command

    Public Property ActiveConnection As Connection
    Public Property CommandText As String = ""
    Public ReadOnly Property Parameters As New Parameters

    Public Function CreateParameter(ByVal Name As String, ByVal Type As DataTypeEnum, ByVal Direction As ParameterDirectionEnum, ByVal Size As Integer, ByVal Value As Object) As Parameter
        Return New Parameter With {.Name = Name, .Type = Type, .Direction = Direction, .Size = Size, .Value = Value}
    End Function

    ''' <summary>
    ''' ADO's Command.Execute returns a Recordset; this one returns nothing.
    ''' </summary>
    Public Sub Execute()
        Using Cmd = ActiveConnection.Comando(CommandText, Parameters)
            Cmd.ExecuteNonQuery()
        End Using
    End Sub

End Class

''' <summary>
''' The rows are read when the recordset opens. A row added or changed is written to its table, the one
''' after FROM, by Update.
''' </summary>
Public Class Recordset

    Private Conn As Connection
    Private Tabella As String
    Friend Nomi As New List(Of String)
    Friend Tipi As New List(Of String)
    Private Righe As New List(Of Object())
    Private Posizione As Integer
    Private Modifica As Object()
    Private Assegnati As New HashSet(Of Integer)
    Private Nuova As Boolean

    Public ReadOnly Property Fields As Fields

    Public Sub New()
        Fields = New Fields(Me)
    End Sub

    Default Public ReadOnly Property Item(ByVal Index As Object) As Field
        Get
            Return Fields(Index)
        End Get
    End Property

    ''' <summary>
    ''' CursorType and LockType are ignored, so every recordset opened here accepts AddNew and
    ''' Update, while ADO refuses both on the default forward-only, read-only recordset.
    ''' </summary>
    Public Sub Open(ByVal Source As Object, Optional ByVal ActiveConnection As Object = Nothing, Optional ByVal CursorType As CursorTypeEnum = CursorTypeEnum.adOpenUnspecified, Optional ByVal LockType As LockTypeEnum = LockTypeEnum.adLockUnspecified)
        Dim Sql As String
        Dim Parametri As Parameters = Nothing
        If TypeOf Source Is Command Then
            Sql = Source.CommandText
            Parametri = Source.Parameters
            Conn = If(ActiveConnection, Source.ActiveConnection)
        Else
            Sql = CStr(Source)
            Conn = ActiveConnection
        End If
        Nomi.Clear() : Tipi.Clear() : Righe.Clear()
        Using Cmd = Conn.Comando(Sql, Parametri), Lettore = Cmd.ExecuteReader()
            For i = 0 To Lettore.FieldCount - 1
                Nomi.Add(Lettore.GetName(i))
                Tipi.Add(Lettore.GetDataTypeName(i))
            Next
            While Lettore.Read()
                Dim Valori(Lettore.FieldCount - 1) As Object
                Lettore.GetValues(Valori)
                Righe.Add(Valori)
            End While
        End Using
        Dim Da = Regex.Match(Sql, "\bFROM\s+\[?(\w+)\]?", RegexOptions.IgnoreCase)
        Tabella = If(Da.Success, Da.Groups(1).Value, "")
        Posizione = 0
        Modifica = Nothing
    End Sub

    Public Sub Close()
        Righe.Clear()
        Modifica = Nothing
        Conn = Nothing
    End Sub

    Public ReadOnly Property EOF As Boolean
        Get
            Return Posizione >= Righe.Count
        End Get
    End Property

    Public ReadOnly Property BOF As Boolean
        Get
            Return Posizione < 0 OrElse Righe.Count = 0
        End Get
    End Property

    ''' <summary>
    ''' Gives the row count for any cursor type, whereas ADO gives -1 on a forward-only cursor.
    ''' </summary>
    Public ReadOnly Property RecordCount As Integer
        Get
            Return Righe.Count
        End Get
    End Property

    Public Sub MoveNext()
        ' Moving past the end only raises Posizione here; ADO raises an error when MoveNext is
        ' called with EOF already True.
        Posizione += 1
    End Sub

    Public Sub MoveFirst()
        Posizione = 0
    End Sub

    Public Sub MoveLast()
        Posizione = Righe.Count - 1
    End Sub

    Friend Function Valore(ByVal Indice As Integer) As Object
        If Modifica IsNot Nothing Then Return Modifica(Indice)
        If EOF OrElse BOF Then Throw New InvalidOperationException("BOF o EOF è True oppure il record corrente è stato eliminato.")
        Return Righe(Posizione)(Indice)
    End Function

    Friend Sub Assegna(ByVal Indice As Integer, ByVal Nuovo As Object)
        If Modifica Is Nothing Then Modifica = CType(Righe(Posizione).Clone(), Object())
        Modifica(Indice) = Converti(Nuovo, Tipi(Indice))
        Assegnati.Add(Indice)
    End Sub

    ''' <summary>Starts a new row; an INTEGER key gets the next AutoNumber now, as Jet gave it.</summary>
    Public Sub AddNew()
        Modifica = Enumerable.Repeat(CObj(DBNull.Value), Nomi.Count).ToArray()
        Assegnati.Clear()
        Nuova = True
        Dim Chiave = ColonnaChiave()
        If Tipi(Chiave).ToUpperInvariant().StartsWith("INT") Then
            Using Cmd = Conn.Comando("SELECT MAX(n) FROM (SELECT seq AS n FROM sqlite_sequence WHERE name=? UNION ALL SELECT MAX([" & Nomi(Chiave) & "]) FROM [" & Tabella & "])", {New Parameter With {.Value = Tabella}})
                Dim Ultimo = Cmd.ExecuteScalar()
                Modifica(Chiave) = If(IsDBNull(Ultimo) OrElse Ultimo Is Nothing, 0L, CLng(Ultimo)) + 1L
                Assegnati.Add(Chiave)
            End Using
        End If
    End Sub

    ''' <summary>Writes the row being added or changed to the table.</summary>
    Public Sub Update()
        If Modifica Is Nothing Then Exit Sub
        Dim Colonne = Assegnati.OrderBy(Function(i) i).ToList()
        Dim Valori = Colonne.Select(Function(i) New Parameter With {.Value = Modifica(i)}).ToList()
        Dim Sql As String
        If Nuova Then
            Sql = "INSERT INTO [" & Tabella & "] (" & String.Join(",", Colonne.Select(Function(i) "[" & Nomi(i) & "]")) &
                  ") VALUES (" & String.Join(",", Colonne.Select(Function(i) "?")) & ")"
        Else
            Dim Chiave = ColonnaChiave()
            Sql = "UPDATE [" & Tabella & "] SET " & String.Join(",", Colonne.Select(Function(i) "[" & Nomi(i) & "]=?")) &
                  " WHERE [" & Nomi(Chiave) & "]=?"
            Valori.Add(New Parameter With {.Value = Righe(Posizione)(Chiave)})
        End If
        If Colonne.Count > 0 Then
            Using Cmd = Conn.Comando(Sql, Valori)
                Cmd.ExecuteNonQuery()
            End Using
        End If
        If Nuova Then
            Righe.Add(Modifica)
            Posizione = Righe.Count - 1
        Else
            Righe(Posizione) = Modifica
        End If
        Modifica = Nothing
        Assegnati.Clear()
        Nuova = False
    End Sub

    ''' <summary>The position of the table's primary key among the fields.</summary>
    Private Function ColonnaChiave() As Integer
        Using Cmd = Conn.Comando("PRAGMA table_info([" & Tabella & "])", Nothing), Lettore = Cmd.ExecuteReader()
            While Lettore.Read()
                If Convert.ToInt32(Lettore("pk")) = 1 Then Return Fields.Indice(CStr(Lettore("name")))
            End While
        End Using
        Throw New InvalidOperationException("La tabella " & Tabella & " non ha chiave primaria.")
    End Function

    ''' <summary>Converts a value to the column's declared type, as Jet did, with the current culture.</summary>
    Private Shared Function Converti(ByVal Valore As Object, ByVal Tipo As String) As Object
        If Valore Is Nothing OrElse IsDBNull(Valore) Then Return DBNull.Value
        Tipo = Tipo.ToUpperInvariant()
        If Tipo.StartsWith("BOOL") OrElse Tipo.StartsWith("BIT") Then Return CBool(Valore)
        If TypeOf Valore Is String AndAlso Trim(Valore) = "" AndAlso Not Tipo.StartsWith("TEXT") Then Return DBNull.Value
        If Tipo.StartsWith("INT") Then Return CLng(Valore)
        If Tipo.StartsWith("DOUBLE") OrElse Tipo.StartsWith("REAL") Then Return CDbl(Valore)
        If Tipo.StartsWith("DATE") Then Return CDate(Valore)
        Return CStr(Valore)
    End Function

End Class

Public Class Fields

    Private ReadOnly Rs As Recordset

    Friend Sub New(ByVal Recordset As Recordset)
        Rs = Recordset
    End Sub

    Public ReadOnly Property Count As Integer
        Get
            Return Rs.Nomi.Count
        End Get
    End Property

    ''' <summary>A field by position or by name, in any case.</summary>
    Default Public ReadOnly Property Item(ByVal Index As Object) As Field
        Get
            If TypeOf Index Is String Then Return New Field(Rs, Indice(Index))
            Return New Field(Rs, CInt(Index))
        End Get
    End Property

    Friend Function Indice(ByVal Nome As String) As Integer
        Dim i = Rs.Nomi.FindIndex(Function(n) String.Equals(n, Nome, StringComparison.OrdinalIgnoreCase))
        If i < 0 Then Throw New IndexOutOfRangeException("Impossibile trovare l'elemento nell'insieme: " & Nome)
        Return i
    End Function

End Class

Public Class Field

    Private ReadOnly Rs As Recordset
    Private ReadOnly Indice As Integer

    Friend Sub New(ByVal Recordset As Recordset, ByVal Posizione As Integer)
        Rs = Recordset
        Indice = Posizione
    End Sub

    Public ReadOnly Property Name As String
        Get
            Return Rs.Nomi(Indice)
        End Get
    End Property

    Public Property Value As Object
        Get
            Return Rs.Valore(Indice)
        End Get
        Set(ByVal Nuovo As Object)
            Rs.Assegna(Indice, Nuovo)
        End Set
    End Property

End Class
