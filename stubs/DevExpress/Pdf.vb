' Stand-in for DevExpress.Pdf (commercial, not available here): the PDF processor and graphics the
' print library calls, handing on to PDFsharp 6.2.4 (MIT). Text is drawn at the 96-dpi point the
' caller computes, from the top left of the page, in an installed TrueType font.

Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports PdfSharp.Pdf.IO

Namespace Pdf

    Public Class PdfRectangle
        Public ReadOnly Property Left As Double
        Public ReadOnly Property Bottom As Double
        Public ReadOnly Property Right As Double
        Public ReadOnly Property Top As Double

        Public Sub New(ByVal Sinistra As Double, ByVal Basso As Double, ByVal Destra As Double, ByVal Alto As Double)
            Left = Sinistra
            Bottom = Basso
            Right = Destra
            Top = Alto
        End Sub
    End Class

    Public Class PdfPage
        Friend ReadOnly Pagina As PdfSharp.Pdf.PdfPage

        Friend Sub New(ByVal PaginaPdf As PdfSharp.Pdf.PdfPage)
            Pagina = PaginaPdf
        End Sub

        Public ReadOnly Property CropBox As PdfRectangle
            Get
                Dim Area = Pagina.CropBox
                Return New PdfRectangle(Area.X1, Area.Y1, Area.X2, Area.Y2)
            End Get
        End Property
    End Class

    Public Class PdfDocument
        Public ReadOnly Property Pages As IList(Of PdfPage)

        Friend Sub New(ByVal Documento As PdfSharp.Pdf.PdfDocument)
            Pages = Documento.Pages.Cast(Of PdfSharp.Pdf.PdfPage)().Select(Function(p) New PdfPage(p)).ToList()
        End Sub
    End Class

    Public Class PdfDocumentProcessor
        Implements IDisposable

        Private Documento As PdfSharp.Pdf.PdfDocument

        Public Sub LoadDocument(ByVal Percorso As String)
            Documento = PdfReader.Open(Percorso, PdfDocumentOpenMode.Modify)
        End Sub

        Public ReadOnly Property Document As PdfDocument
            Get
                Return New PdfDocument(Documento)
            End Get
        End Property

        Public Function CreateGraphics() As PdfGraphics
            Return New PdfGraphics()
        End Function

        ''' <summary>Adds the pages of the file after those of the document, starting one if none is loaded.</summary>
        Public Sub AppendDocument(ByVal Percorso As String)
            If Documento Is Nothing Then Documento = New PdfSharp.Pdf.PdfDocument()
            Using Origine = PdfReader.Open(Percorso, PdfDocumentOpenMode.Import)
                For Each Pagina As PdfSharp.Pdf.PdfPage In Origine.Pages
                    Documento.AddPage(Pagina)
                Next
            End Using
        End Sub

        ''' <summary>Saved uncompressed: the Deflate streams PDFsharp writes under Mono come out truncated.</summary>
        Public Sub SaveDocument(ByVal Percorso As String, ByVal Staccato As Boolean)
            Documento.Options.NoCompression = True
            Documento.Options.CompressContentStreams = False
            Documento.Save(Percorso)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            If Documento IsNot Nothing Then Documento.Dispose()
            Documento = Nothing
        End Sub
    End Class

    ''' <summary>Collects text, with its font's name and size, and adds it to a page's content with AddToPageForeground.</summary>
    Public Class PdfGraphics
        Implements IDisposable

        Private ReadOnly Testi As New List(Of Tuple(Of String, XFont, Color, PointF))

        Shared Sub New()
            If GlobalFontSettings.FontResolver Is Nothing Then GlobalFontSettings.FontResolver = New RisolutoreCaratteri()
        End Sub

        Public Sub DrawString(ByVal Testo As String, ByVal Carattere As Font, ByVal Pennello As SolidBrush, ByVal Punto As PointF)
            Testi.Add(Tuple.Create(Testo, New XFont(Carattere.Name, Carattere.SizeInPoints), Pennello.Color, Punto))
        End Sub

        ''' <summary>
        ''' The caller's 96-dpi coordinates become PDF points, so X = 96 is drawn at 72 points, one
        ''' inch from the left edge.
        ''' </summary>
        Public Sub AddToPageForeground(ByVal Pagina As PdfPage)
            Using Grafica = XGraphics.FromPdfPage(Pagina.Pagina, XGraphicsPdfPageOptions.Append)
                For Each Testo In Testi
                    If String.IsNullOrEmpty(Testo.Item1) Then Continue For
                    Dim Colore = Testo.Item3
                    Grafica.DrawString(Testo.Item1, Testo.Item2, New XSolidBrush(XColor.FromArgb(Colore.A, Colore.R, Colore.G, Colore.B)),
                                       Testo.Item4.X * 72 / 96, Testo.Item4.Y * 72 / 96, XStringFormats.TopLeft)
                Next
            End Using
            Testi.Clear()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Testi.Clear()
        End Sub
    End Class

    ''' <summary>Gives PDFsharp, for any font the caller names, a fixed-width TrueType font installed here.</summary>
    Friend Class RisolutoreCaratteri
        Implements IFontResolver

        Private Shared ReadOnly Candidati As String() = {
            "/usr/share/fonts/truetype/dejavu/DejaVuSansMono.ttf",
            IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Fonts), "lucon.ttf")}

        Public Function ResolveTypeface(ByVal familyName As String, ByVal bold As Boolean, ByVal italic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
            ' Every family, bold or italic request resolves to the single fixed-width face here,
            ' unlike DevExpress, which draws with the font the caller names.
            Return New FontResolverInfo("Monospaziato")
        End Function

        Public Function GetFont(ByVal faceName As String) As Byte() Implements IFontResolver.GetFont
            For Each Percorso In Candidati
                If IO.File.Exists(Percorso) Then Return IO.File.ReadAllBytes(Percorso)
            Next
            Throw New IO.FileNotFoundException("Nessun carattere a spaziatura fissa installato: " & String.Join(", ", Candidati))
        End Function
    End Class

End Namespace
