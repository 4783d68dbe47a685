Imports System.Collections.Concurrent
Imports System.IO
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The tests run one after the other on a single thread with a Windows Forms message queue, each on
''' an archive of its own made by the program (ApriArchivio) beside the program's folder, so that
''' Modelli\Pagine is found where the program looks for it.
''' </summary>
Public Module Ambiente

    Private ReadOnly Lavori As New BlockingCollection(Of Action)
    Private Filo As Thread
    Private Archivi As New List(Of String)

    Public ReadOnly Property CartellaProgramma As String = AppDomain.CurrentDomain.BaseDirectory

    ''' <summary>Runs Azione on the forms' thread, then closes every form and the archive.</summary>
    Public Sub SuUi(ByVal Azione As Action)
        SyncLock Lavori
            If Filo Is Nothing Then
                Filo = New Thread(Sub()
                                      For Each Lavoro In Lavori.GetConsumingEnumerable()
                                          Lavoro()
                                      Next
                                  End Sub) With {.IsBackground = True}
                Filo.SetApartmentState(ApartmentState.STA)
                Filo.Start()
            End If
        End SyncLock
        Dim Errore As Exception = Nothing
        Using Fatto As New ManualResetEventSlim()
            Lavori.Add(Sub()
                           Try
                               Azione()
                           Catch ex As Exception
                               Errore = ex
                           Finally
                               Chiudi()
                               Fatto.Set()
                           End Try
                       End Sub)
            Fatto.Wait()
        End Using
        If Errore IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(Errore).Throw()
    End Sub

    Private Sub Chiudi()
        For Each Modulo In Application.OpenForms.Cast(Of Form)().ToList()
            Modulo.Dispose()
        Next
        Application.DoEvents()
        If basModulo.Base IsNot Nothing Then basModulo.Base.Close()
        basModulo.CodAnaAzienda = ""
        For Each Cartella In Archivi
            Try
                Directory.Delete(Cartella, True)
            Catch
            End Try
        Next
        Archivi.Clear()
    End Sub

    ''' <summary>A new empty archive, opened by the program as Base.</summary>
    Public Function NuovoArchivio() As String
        Dim Cartella = Path.Combine(CartellaProgramma, "Archivi-" & Guid.NewGuid().ToString("N"))
        Archivi.Add(Cartella)
        ApriArchivio(Cartella)
        Return Cartella
    End Function

    ''' <summary>A company saved by the program's SalvaAB_AZIENDE; returns its CodiceAz.</summary>
    Public Function NuovaAzienda(ByVal CF As String, Optional ByVal Cognome As String = "", Optional ByVal Nome As String = "",
                                 Optional ByVal Denominazione As String = "", Optional ByVal INTCF As String = "") As String
        basModulo.CodAnaAzienda = ""
        SalvaAB_AZIENDE(CF, "", Denominazione = "", Cognome, Nome, Denominazione, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", INTCF, False, "")
        Return basModulo.CodAnaAzienda
    End Function

    ''' <summary>A complete declaration of the company stored in AB_MODELLO; returns its ID.</summary>
    Public Function NuovaDichiarazione(ByVal CodiceAz As String, ByVal Numero As String, Optional ByVal DESTCF As String = "RSSMRA85T10A562S",
                                       Optional ByVal Cognome As String = "ROSSI", Optional ByVal Denominazione As String = "",
                                       Optional ByVal Importo As Double = 1000, Optional ByVal Dogana As Boolean = False) As Long
        Dim Valori As New Dictionary(Of String, Object) From {
            {"CodiceAz", CodiceAz}, {"NUMERO", Numero}, {"ANNO", 2026}, {"DATACREAZIONEMOD", Date.Today}, {"INTEGRATIVA", False},
            {"PROTOCOLLO1", ""}, {"PROTOCOLLO2", ""}, {"ACQUISTI", Not Dogana}, {"IMPORTAZIONI", Dogana}, {"ANNODICHIARAZIONE", "2026"},
            {"DESCRIZIONEMERCE", "MATERIE PRIME"}, {"IMPOPERAZIONE", 0}, {"IMPFINOACONCORRENZA", Importo}, {"PERIODODA", ""},
            {"PERIODOA", ""}, {"DOGANA", Dogana}, {"DESTCF", If(Dogana, "", DESTCF)}, {"DESTPIVA", If(Dogana, "", "01234567897")},
            {"DESTCOGNOME", If(Dogana, "", Cognome)}, {"DESTNOME", If(Dogana OrElse Cognome = "", "", "MARIO")},
            {"DESTDENOMINAZIONE", Denominazione}, {"DESTSESSO", If(Dogana OrElse Cognome = "", "", "M")}, {"TIPOPLAFON", "1"},
            {"DICIVAPRESENTATA", False}, {"ESPORTAZIONI", True}, {"CESSIONIINTRA", False}, {"CESSIONISANMARINO", False},
            {"OPASSIMILATE", False}, {"OPSTRAORDINARIE", False}, {"FIRMA", True}, {"DATAFIRMA", "15/12/2026"}, {"FIRMAST", ""},
            {"FIRMASTINT", ""}, {"IMPEGNO", False}, {"DATAIMPEGNO", ""}, {"TIPO_IMPEGNO", "1"}, {"POST0103", False},
            {"INVIATO", False}, {"Anomalia", False}}
        Dim Rs As New ADODB.Recordset
        Rs.Open("SELECT * FROM AB_MODELLO", basModulo.Base, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Rs.AddNew()
        For Each Valore In Valori
            Rs.Fields(Valore.Key).Value = Valore.Value
        Next
        Dim ID = CLng(Rs.Fields("ID").Value)
        Rs.Update()
        Rs.Close()
        Return ID
    End Function

    ''' <summary>Clicks the ribbon's button for the bar item of the form.</summary>
    Public Sub ClicRibbon(ByVal Modulo As Form, ByVal Voce As String)
        Dim Ribbon = Modulo.Controls.OfType(Of DevExpress.XtraBars.Ribbon.RibbonControl)().Single()
        CType(Ribbon, ToolStrip).Items.Cast(Of ToolStripItem)().Single(Function(b) b.Name = Voce).PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>The rows of a query on the program's archive, each as field name to value.</summary>
    Public Function Righe(ByVal Sql As String) As List(Of Dictionary(Of String, Object))
        Dim Elenco As New List(Of Dictionary(Of String, Object))
        Dim Rs As New ADODB.Recordset
        Rs.Open(Sql, basModulo.Base)
        Do While Not Rs.EOF
            Dim Riga As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            For i = 0 To Rs.Fields.Count - 1
                Riga(Rs.Fields(i).Name) = Rs.Fields(i).Value
            Next
            Elenco.Add(Riga)
            Rs.MoveNext()
        Loop
        Rs.Close()
        Return Elenco
    End Function

    ''' <summary>A member of a form by name: a control, a WithEvents component or a private field.</summary>
    Public Function Membro(ByVal Oggetto As Object, ByVal Nome As String) As Object
        Const Tutti = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic
        Dim Tipo = Oggetto.GetType()
        Do While Tipo IsNot Nothing
            Dim Proprieta = Tipo.GetProperty(Nome, Tutti Or BindingFlags.DeclaredOnly)
            If Proprieta IsNot Nothing AndAlso Proprieta.GetIndexParameters().Length = 0 Then Return Proprieta.GetValue(Oggetto)
            Dim Campo = Tipo.GetField(Nome, Tutti Or BindingFlags.DeclaredOnly)
            If Campo IsNot Nothing Then Return Campo.GetValue(Oggetto)
            Tipo = Tipo.BaseType
        Loop
        Throw New MissingMemberException(Oggetto.GetType().Name, Nome)
    End Function

    Public Sub Imposta(ByVal Oggetto As Object, ByVal Nome As String, ByVal Valore As Object)
        Const Tutti = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic
        Oggetto.GetType().GetField(Nome, Tutti).SetValue(Oggetto, Valore)
    End Sub

    ''' <summary>Calls a method of the program by name, as its own code calls it.</summary>
    Public Function Chiama(ByVal Oggetto As Object, ByVal Nome As String, ParamArray Argomenti As Object()) As Object
        Const Tutti = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic
        Try
            Return Oggetto.GetType().GetMethod(Nome, Tutti).Invoke(Oggetto, Argomenti)
        Catch ex As TargetInvocationException
            Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
            Return Nothing
        End Try
    End Function

    ''' <summary>Clicks a button of a shown form by its name.</summary>
    Public Sub Clicca(ByVal Modulo As Form, ByVal Nome As String)
        Dim Pulsante = CType(Membro(Modulo, Nome), Button)
        Assert.True(Pulsante.Enabled AndAlso Pulsante.Visible, Nome & " non è visibile o è disabilitato")
        Pulsante.PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>Makes a row of a grid the current and selected one, as a click on it does.</summary>
    Public Sub Seleziona(ByVal Griglia As DataGridView, ByVal Riga As Integer)
        Griglia.CurrentCell = Griglia.Rows(Riga).Cells.Cast(Of DataGridViewCell)().First(Function(c) c.Visible)
        Griglia.Rows(Riga).Selected = True
    End Sub

    ''' <summary>Chooses a file in Mono's file dialog, as a user types its name and confirms.</summary>
    Public Sub ScegliFile(ByVal Dialogo As Form, ByVal Percorso As String)
        Dialogo.Controls.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = Percorso
        Dialogo.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save" OrElse b.Text = "Open").PerformClick()
    End Sub

    ''' <summary>The open form of the type, if any.</summary>
    Public Function Aperto(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) Not f.IsDisposed)
    End Function

    ''' <summary>A form of the program, shown as the program shows it.</summary>
    Public Function Mostra(Of T As {Form, New})() As T
        Dim Modulo As New T
        Modulo.Show()
        Application.DoEvents()
        Return Modulo
    End Function

    ''' <summary>The declaration ID in frmModello, as the program opens it; 0 a new one of the open company.</summary>
    Public Function ApriDichiarazione(ByVal ID As Long) As frmModello
        Dim Modulo As New frmModello
        Modulo.RichiamaModelloEsistente(ID)
        Modulo.Show()
        Application.DoEvents()
        Return Modulo
    End Function

End Module

''' <summary>
''' Answers the message boxes and dialogs that the program shows while a test runs. Message boxes
''' take the answers given, in order (the button's text: "Yes", "No", "OK", "Cancel"); the error
''' boxes of GestioneERRORE are answered "Yes" (go on) and kept in Errori, as are message boxes
''' with no answer left. Other dialogs are handled by the actions given with Quando.
''' </summary>
Public Class Dialoghi
    Implements IDisposable

    Public ReadOnly Messaggi As New List(Of String)
    Public ReadOnly Errori As New List(Of String)
    Private ReadOnly Risposte As New Queue(Of String)
    Private ReadOnly Gestori As New List(Of Tuple(Of Func(Of Form, Boolean), Action(Of Form)))
    Private ReadOnly Gestiti As New HashSet(Of Form)
    Private ReadOnly Visti As New Dictionary(Of Form, Integer)
    ''' <summary>The first failure of a dialog's action, thrown again when the helper is disposed.</summary>
    Private Eccezione As Exception
    Private WithEvents Orologio As New System.Windows.Forms.Timer With {.Interval = 50}

    Public Sub New(ParamArray Risposte As String())
        For Each Risposta In Risposte
            Me.Risposte.Enqueue(Risposta)
        Next
        Orologio.Start()
    End Sub

    Public Function Quando(ByVal Condizione As Func(Of Form, Boolean), ByVal Azione As Action(Of Form)) As Dialoghi
        Gestori.Add(Tuple.Create(Condizione, Azione))
        Return Me
    End Function

    Public Function Quando(Of T As Form)(ByVal Azione As Action(Of T)) As Dialoghi
        Return Quando(Function(f) TypeOf f Is T, Sub(f) Azione(CType(f, T)))
    End Function

    Public Sub Rispondi(ParamArray Altre As String())
        For Each Risposta In Altre
            Risposte.Enqueue(Risposta)
        Next
    End Sub

    Private Sub Orologio_Tick(sender As Object, e As EventArgs) Handles Orologio.Tick
        For Each Modulo In Application.OpenForms.Cast(Of Form)().ToList()
            If Modulo.IsDisposed OrElse Not Modulo.Visible OrElse Gestiti.Contains(Modulo) Then Continue For
            ' A dialog is answered once its modal loop runs, a few ticks after it shows.
            Visti(Modulo) = If(Visti.ContainsKey(Modulo), Visti(Modulo), 0) + 1
            If Visti(Modulo) < 3 Then Continue For
            If Modulo.GetType().Name = "MessageBoxForm" Then
                Gestiti.Add(Modulo)
                Dim Testo = Modulo.Text & ": " & String.Join(" ", Modulo.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic).
                    Where(Function(c) c.FieldType Is GetType(String)).Select(Function(c) CStr(c.GetValue(Modulo))))
                Messaggi.Add(Testo)
                Dim Pulsanti = Modulo.Controls.OfType(Of Button)().ToList()
                Dim Risposta As String
                If Modulo.Text = "Gestione errore" Then
                    Errori.Add(Testo)
                    Risposta = "Yes"
                ElseIf Pulsanti.Count = 1 Then
                    Risposta = Pulsanti(0).Text
                ElseIf Risposte.Count > 0 Then
                    Risposta = Risposte.Dequeue()
                Else
                    Errori.Add("Senza risposta: " & Testo)
                    Risposta = If(Pulsanti.Any(Function(p) p.Text = "Cancel"), "Cancel", "No")
                End If
                Dim Pulsante = Pulsanti.FirstOrDefault(Function(p) p.Text = Risposta)
                If Pulsante Is Nothing Then
                    Errori.Add("Risposta " & Risposta & " assente: " & Testo)
                    Pulsante = Pulsanti.Last()
                End If
                Pulsante.PerformClick()
            Else
                For Each Gestore In Gestori
                    If Gestore.Item1.Invoke(Modulo) Then
                        Gestiti.Add(Modulo)
                        ' Posted, so that the dialogs it opens are answered by later ticks.
                        Dim Azione = Gestore.Item2
                        Modulo.BeginInvoke(New Action(Sub()
                                                          Try
                                                              Azione.Invoke(Modulo)
                                                          Catch ex As Exception
                                                              If Eccezione Is Nothing Then Eccezione = ex
                                                              ' Under Mono a dialog that the failed action left disabled does not close.
                                                              Modulo.Enabled = True
                                                              Modulo.Close()
                                                          End Try
                                                      End Sub))
                        Exit For
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>Pumps the forms' messages until the condition holds, or fails after a while.</summary>
    Public Sub Attendi(ByVal Condizione As Func(Of Boolean), Optional ByVal Secondi As Integer = 20)
        Dim Fine = DateTime.Now.AddSeconds(Secondi)
        Do Until Condizione()
            If DateTime.Now > Fine Then Throw New TimeoutException("Condizione non raggiunta. Messaggi: " & String.Join(" | ", Messaggi))
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Orologio.Stop()
        Orologio.Dispose()
        If Eccezione IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(Eccezione).Throw()
    End Sub

End Class

''' <summary>
''' A stand-in for the system's opener xdg-open, first on PATH while it lives, that writes down
''' what it is asked to open.
''' </summary>
Public Class Apritore
    Implements IDisposable

    Private ReadOnly Cartella As String = Path.Combine(Path.GetTempPath(), "apritore-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly Registro As String = Path.Combine(Cartella, "aperti.txt")
    Private ReadOnly PercorsoPrima As String = Environment.GetEnvironmentVariable("PATH")

    Public Sub New()
        Directory.CreateDirectory(Cartella)
        Dim Script = Path.Combine(Cartella, "xdg-open")
        File.WriteAllText(Script, "#!/bin/sh" & vbLf & "echo ""$1"" >> " & Registro & vbLf)
        Process.Start("chmod", "+x " & Script).WaitForExit()
        Environment.SetEnvironmentVariable("PATH", Cartella & ":" & PercorsoPrima)
    End Sub

    ''' <summary>What was opened, once Quanti things have been.</summary>
    Public Function Aperti(ByVal Quanti As Integer) As String()
        Dim Fine = DateTime.Now.AddSeconds(20)
        Do
            Dim Righe = If(File.Exists(Registro), File.ReadAllLines(Registro), New String() {})
            If Righe.Length >= Quanti Then Return Righe
            If DateTime.Now > Fine Then Throw New TimeoutException("Aperti " & Righe.Length & " invece di " & Quanti)
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("PATH", PercorsoPrima)
        Directory.Delete(Cartella, True)
    End Sub

End Class
