Imports System.Drawing
Imports System.IO
Imports DllStampaModello

''' <summary>The print library, the print buttons, and the library's rules.</summary>
Public Class StampaTest

    ''' <summary>
    ''' Folder of the page templates beside the program; IniziaStampa reads them from here, and the
    ''' coordinate test loads 2.pdf from it.
    ''' </summary>
    Private Shared ReadOnly Property Pagine As String
        Get
            Return Path.Combine(CartellaProgramma, "Modelli", "Pagine")
        End Get
    End Property

    ''' <summary>The text of a PDF, as pdftotext (poppler-utils) reads it, page by page.</summary>
    Private Shared Function TestoPdf(ByVal File As String) As String()
        ' GetTempFileName creates an empty file that pdftotext overwrites; WaitForExit makes sure
        ' the text is complete before it is read, and pdftotext must be on the PATH.
        Dim Uscita = Path.GetTempFileName()
        Process.Start("pdftotext", "-layout """ & File & """ """ & Uscita & """").WaitForExit()
        ' pdftotext ends every page with a form feed, character 12, so the split leaves one extra
        ' piece after the last page: three pages give four pieces, and Take keeps the first three.
        Dim Testo = IO.File.ReadAllText(Uscita).Split(ChrW(12))
        IO.File.Delete(Uscita)
        Return Testo.Take(Testo.Length - 1).ToArray()
    End Function

    ''' <summary>Runs Azione on the forms' thread with a new empty folder, deleted afterwards.</summary>
    Private Shared Sub ConCartella(ByVal Azione As Action(Of String))
        ' The "N" format writes the GUID as 32 hex digits without hyphens, so each call gets a
        ' fresh folder name.
        Dim Cartella = Path.Combine(Path.GetTempPath(), "stampa-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Cartella)
        Try
            SuUi(Sub() Azione(Cartella))
        Finally
            ' Deleting recursively in Finally removes the folder and any PDFs even when an
            ' assertion inside Azione fails.
            Directory.Delete(Cartella, True)
        End Try
    End Sub

    <Fact>
    Public Sub Libreria_StampaTrePagineConIDatiDellaDichiarazione()
        ConCartella(Sub(Cartella)
                        Using D As New Dialoghi()
                            NuovoArchivio()
                            Dim Codice = NuovaAzienda("01234567897", Denominazione:="ALFA SRL")
                            ' The amount 1234.5 is expected back as "1.234,50": dot for thousands,
                            ' comma for decimals, two decimals.
                            Dim ID = NuovaDichiarazione(Codice, "42", Importo:=1234.5)

                            Dim Stampa As New clsStampaModello
                            ' IniziaStampa returns True when the templates in Pagine are found;
                            ' StampaDefinitivamente then writes the PDF named by its first
                            ' argument into Cartella.
                            Assert.True(Stampa.IniziaStampa(Pagine, CStr(ID), basModulo.ConnessioneVista, Codice))
                            Stampa.StampaDefinitivamente("ROSSI-00042", Cartella, False)

                            Dim Pdf = Path.Combine(Cartella, "ROSSI-00042.pdf")
                            Dim Testo = TestoPdf(Pdf)
                            ' Three pages are expected: the first has no text at all, the second
                            ' carries the company and declaration data, the third the mark X.
                            Assert.Equal(3, Testo.Length)
                            Assert.Equal("", Testo(0).Trim())
                            Assert.Contains("01234567897", Testo(1))
                            Assert.Contains("ALFA SRL", Testo(1))
                            Assert.Contains("RSSMRA85T10A562S", Testo(1))
                            Assert.Contains("1.234,50", Testo(1))
                            Assert.Contains("X", Testo(2))
                            Assert.Empty(D.Errori)
                        End Using
                    End Sub)
    End Sub

    <Fact>
    Public Sub Libreria_IlTestoStaDoveLoMetteIlCodice()
        ConCartella(Sub(Cartella)
                        NuovoArchivio()
                        Dim Codice = NuovaAzienda("01234567897", Denominazione:="ALFA SRL")
                        Dim ID = NuovaDichiarazione(Codice, "42")
                        Dim Stampa As New clsStampaModello
                        Stampa.IniziaStampa(Pagine, CStr(ID), basModulo.ConnessioneVista, Codice)
                        Stampa.StampaDefinitivamente("posizioni", Cartella, False)

                        ' The company CF is drawn at (120, 183) from the top left of page 2, in points.
                        Dim Html = Path.Combine(Cartella, "posizioni.html")
                        ' With -bbox pdftotext writes an HTML file with one element per word and
                        ' its box in points; -f 2 -l 2 keeps only page 2.
                        Process.Start("pdftotext", "-bbox -f 2 -l 2 """ & Path.Combine(Cartella, "posizioni.pdf") & """ """ & Html & """").WaitForExit()
                        ' First throws if the company code is not on page 2, which fails the test
                        ' before any coordinate is checked.
                        Dim Parola = File.ReadAllLines(Html).First(Function(r) r.Contains(">01234567897<"))
                        ' Attributes are parsed with InvariantCulture so the decimal point is not
                        ' misread under an Italian culture.
                        Dim Valore = Function(Nome As String) Double.Parse(System.Text.RegularExpressions.Regex.Match(Parola, Nome & "=""([0-9.]+)""").Groups(1).Value, Globalization.CultureInfo.InvariantCulture)
                        Assert.InRange(Valore("xMin"), 119.0, 121.0)
                        ' x may drift one point either way; y allows one point above the drawn
                        ' position and three below.
                        Assert.InRange(Valore("yMin"), 182.0, 186.0)
                    End Sub)
    End Sub

    <Fact>
    Public Sub Libreria_ModelliMancantiRestituisconoFalse()
        SuUi(Sub()
                 NuovoArchivio()
                 Dim Codice = NuovaAzienda("01234567897", Denominazione:="ALFA SRL")
                 Dim ID = NuovaDichiarazione(Codice, "1")
                 ' The temporary folder holds no page templates, so IniziaStampa must report
                 ' False.
                 Assert.False(New clsStampaModello().IniziaStampa(Path.GetTempPath(), CStr(ID), basModulo.ConnessioneVista, Codice))
             End Sub)
    End Sub

    <Fact>
    Public Sub Libreria_UnFileEsistenteDiventaUnaCopiaNumerata()
        ConCartella(Sub(Cartella)
                        NuovoArchivio()
                        Dim Codice = NuovaAzienda("01234567897", Denominazione:="ALFA SRL")
                        Dim ID = NuovaDichiarazione(Codice, "1")
                        ' Three prints under one name: the first keeps Modello.pdf and each later
                        ' one becomes a numbered copy, so nothing is overwritten.
                        For i = 1 To 3
                            Dim Stampa As New clsStampaModello
                            Stampa.IniziaStampa(Pagine, CStr(ID), basModulo.ConnessioneVista, Codice)
                            Stampa.StampaDefinitivamente("Modello", Cartella, False)
                        Next
                        ' The expected names are listed in the order OrderBy puts them, with the
                        ' unnumbered name last.
                        Assert.Equal({"Modello- Copia(1).pdf", "Modello- Copia(2).pdf", "Modello.pdf"},
                                     Directory.GetFiles(Cartella).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
                    End Sub)
    End Sub

    <Fact>
    Public Sub Libreria_PagineNonSalvateNessunaStampa()
        ConCartella(Sub(Cartella)
                        Using D As New Dialoghi()
                            NuovoArchivio()
                            Dim Codice = NuovaAzienda("01234567897", Denominazione:="ALFA SRL")
                            Dim ID = NuovaDichiarazione(Codice, "1")
                            ' The library, made while TEMP names a folder that does not exist, saves its pages there: each save fails, and the user goes on.
                            Dim Temp = Environment.GetEnvironmentVariable("TEMP")
                            ' TEMP is restored right after the constructor, so only the value read
                            ' at construction points at the missing folder, while the later calls
                            ' and other tests see the real one.
                            Environment.SetEnvironmentVariable("TEMP", Path.Combine(Cartella, "manca"))
                            Dim Stampa As New clsStampaModello
                            Environment.SetEnvironmentVariable("TEMP", Temp)
                            Stampa.IniziaStampa(Pagine, CStr(ID), basModulo.ConnessioneVista, Codice)
                            Stampa.StampaDefinitivamente("Modello", Cartella, False)

                            ' Three errors, one per failed page save, then the closing message and
                            ' an empty output folder.
                            Assert.Equal(3, D.Errori.Count)
                            Assert.Contains(D.Messaggi, Function(t) t.Contains("Nessuna stampa creata"))
                            Assert.Empty(Directory.GetFiles(Cartella))
                        End Using
                    End Sub)
    End Sub

    <Fact>
    Public Sub ConvertCoordinates_DaPuntiPdfA96DpiDallAlto()
        ' Runs on the test thread with no form: the conversion only needs a template page to work
        ' against.
        Dim Documento As New DevExpress.Pdf.PdfDocumentProcessor
        Documento.LoadDocument(Path.Combine(Pagine, "2.pdf"))
        ' The point is the one where the positions test expects the company code.
        Dim Punto = New clsStampaModello().ConvertCoordinates(New PointF(120, 183), Documento.Document.Pages(0))
        ' Scaling from 72 points per inch to 96 pixels per inch multiplies by 4/3: 120 becomes 160
        ' and 183 becomes 244, checked to three decimals.
        Assert.Equal(160.0F, Punto.X, 3)
        Assert.Equal(244.0F, Punto.Y, 3)
    End Sub

    <Fact>
    Public Sub SalvaECreaPdf_SiFermaAllaVersioneDimostrativa()
        SuUi(Sub()
                 Using D As New Dialoghi()
                     NuovoArchivio()
                     Dim Codice = NuovaAzienda("01234567897", Denominazione:="ALFA SRL")
                     Dim M = ApriDichiarazione(NuovaDichiarazione(Codice, "1"))

                     ' The PDF button must stop at the demo version message and leave the
                     ' declaration form enabled, with no error recorded.
                     ClicRibbon(M, "BarButtonItemPDF")

                     Assert.Contains(D.Messaggi, Function(t) t.Contains("Versione dimostrativa"))
                     Assert.True(M.Enabled)
                     Assert.Empty(D.Errori)
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub StampaDallElenco_SiFermaAllaVersioneDimostrativa()
        SuUi(Sub()
                 Using D As New Dialoghi()
                     NuovoArchivio()
                     NuovaDichiarazione(NuovaAzienda("01234567897", Denominazione:="ALFA SRL"), "1")
                     Dim S = Mostra(Of frmSceltaModello)()

                     ' After the demo message no form whose title contains "Seleziona" may remain
                     ' open.
                     Clicca(S, "cmdStampa")

                     Assert.Contains(D.Messaggi, Function(t) t.Contains("Versione dimostrativa"))
                     Assert.Null(Application.OpenForms.OfType(Of Form).FirstOrDefault(Function(f) f.Text.Contains("Seleziona")))
                     Assert.Empty(D.Errori)
                 End Using
             End Sub)
    End Sub

End Class
