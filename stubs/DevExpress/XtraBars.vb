' Stand-in for DevExpress.XtraBars (commercial, not available here): the ribbon as a tool strip of
' buttons that raise the items' ItemClick, the status bar as a status strip, and the tab pane as a
' tab control.

Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository

Namespace XtraBars

    Public Enum BarItemLinkAlignment
        [Default]
        Left
        Right
    End Enum

    Public Enum BarItemPaintStyle
        Standard
        Caption
        CaptionInMenu
        CaptionGlyph
    End Enum

    Public Class ItemClickEventArgs
        Inherits EventArgs

        Public ReadOnly Property Item As BarItem

        Public Sub New(ByVal Voce As BarItem)
            Item = Voce
        End Sub
    End Class

    Public Delegate Sub ItemClickEventHandler(ByVal sender As Object, ByVal e As ItemClickEventArgs)

    ''' <summary>An item of the ribbon or of the status bar, shown by the tool strip items made for it.</summary>
    Public Class BarItem
        Inherits Component

        Private Testo As String = ""
        Friend ReadOnly Viste As New List(Of ToolStripItem)

        Public Property Name As String = ""
        Public Property Id As Integer
        Public Property Alignment As BarItemLinkAlignment
        Public Property PaintStyle As BarItemPaintStyle
        Public ReadOnly Property ImageOptions As New ImageOptions

        Public Event ItemClick As ItemClickEventHandler

        Public Property Caption As String
            Get
                Return Testo
            End Get
            Set(ByVal value As String)
                Testo = value
                For Each Vista In Viste
                    Vista.Text = value
                Next
            End Set
        End Property

        Public Sub PerformClick()
            RaiseEvent ItemClick(Me, New ItemClickEventArgs(Me))
        End Sub

        ''' <summary>The tool strip item that shows this item.</summary>
        Friend Overridable Function CreaVista() As ToolStripItem
            Dim Pulsante As New ToolStripButton(Caption) With {.Name = Name}
            AddHandler Pulsante.Click, Sub() PerformClick()
            Return Pulsante
        End Function
    End Class

    Public Class BarButtonItem
        Inherits BarItem
    End Class

    Public Class BarStaticItem
        Inherits BarItem

        Friend Overrides Function CreaVista() As ToolStripItem
            Return New ToolStripStatusLabel(Caption) With {.Name = Name}
        End Function
    End Class

    ''' <summary>An editor in a bar; a progress bar editor shows EditValue as its position.</summary>
    Public Class BarEditItem
        Inherits BarItem

        Private Valore As Object

        Public Property Edit As RepositoryItem
        Public Property EditWidth As Integer

        Public Property EditValue As Object
            Get
                Return Valore
            End Get
            Set(ByVal value As Object)
                Valore = value
                For Each Barra In Viste.OfType(Of ToolStripProgressBar)()
                    AggiornaBarra(Barra)
                Next
            End Set
        End Property

        Private Sub AggiornaBarra(ByVal Barra As ToolStripProgressBar)
            Dim Limiti = CType(Edit, RepositoryItemProgressBar)
            Barra.Minimum = Limiti.Minimum
            ' A Maximum below Minimum is raised to Minimum, so with limits 0 and -5 the bar runs 0
            ' to 0.
            Barra.Maximum = Math.Max(Limiti.Minimum, Limiti.Maximum)
            ' A non-numeric EditValue shows as Minimum, and a number outside the limits is
            ' clamped, so 150 with limits 0 to 100 shows 100.
            Dim Posizione As Integer = If(IsNumeric(Valore), CInt(Valore), Limiti.Minimum)
            Barra.Value = Math.Min(Math.Max(Posizione, Barra.Minimum), Barra.Maximum)
        End Sub

        Friend Overrides Function CreaVista() As ToolStripItem
            ' Any editor other than a progress bar appears here as an empty status label, whereas
            ' DevExpress shows the actual editor.
            If TypeOf Edit IsNot RepositoryItemProgressBar Then
                Return New ToolStripStatusLabel("") With {.Name = Name, .AutoSize = False, .Width = EditWidth}
            End If
            Dim Barra As New ToolStripProgressBar With {.Name = Name, .Width = EditWidth}
            AggiornaBarra(Barra)
            Return Barra
        End Function
    End Class

    Public Class BarItemCollection
        Inherits List(Of BarItem)
    End Class

    ''' <summary>The links of a page group or status bar, in the order they were added.</summary>
    Public Class BarItemLinkCollection
        Inherits List(Of BarItem)
    End Class

End Namespace

Namespace XtraBars.Ribbon

    Public Enum RibbonControlStyle
        [Default]
        Office2007
        Office2010
        Office2013
        Office2019
    End Enum

    Public Enum ShowPageHeadersMode
        [Default]
        Show
        Hide
        ShowOnMultiplePages
    End Enum

    Public Class RibbonForm
        Inherits XtraForm

        Public Property Ribbon As RibbonControl
        Public Property StatusBar As RibbonStatusBar
    End Class

    Public Class RibbonQuickAccessToolbar
        Public Property ShowCustomizeItem As Boolean
    End Class

    Public Class RibbonPage
        Inherits Component

        Public Property Name As String = ""
        Public Property Text As String = ""
        Public ReadOnly Property Groups As New List(Of RibbonPageGroup)
    End Class

    Public Class RibbonPageGroup
        Inherits Component

        Public Property Name As String = ""
        Public Property Text As String = ""
        Public ReadOnly Property ItemLinks As New BarItemLinkCollection
    End Class

    ''' <summary>
    ''' The ribbon: one tool strip button for each item link of its pages' groups, clicking which
    ''' raises the item's ItemClick. The buttons are made when the form's initialization ends.
    ''' </summary>
    Public Class RibbonControl
        Inherits ToolStrip
        Implements ISupportInitialize

        Public Shadows ReadOnly Property Items As New BarItemCollection
        Public ReadOnly Property ExpandCollapseItem As New BarButtonItem
        Public ReadOnly Property Pages As New List(Of RibbonPage)
        Public ReadOnly Property RepositoryItems As New List(Of RepositoryItem)
        Public ReadOnly Property Toolbar As New RibbonQuickAccessToolbar
        Public Property StatusBar As RibbonStatusBar
        Public Property MaxItemId As Integer
        ''' <summary>
        ''' RibbonStyle and the Show* settings below are only stored here, whereas in DevExpress
        ''' they change how the ribbon looks.
        ''' </summary>
        Public Property RibbonStyle As RibbonControlStyle
        Public Property AllowMinimizeRibbon As Boolean
        Public Property ShowApplicationButton As DefaultBoolean
        Public Property ShowExpandCollapseButton As DefaultBoolean
        Public Property ShowPageHeadersInFormCaption As DefaultBoolean
        Public Property ShowDisplayOptionsMenuButton As DefaultBoolean
        Public Property ShowMoreCommandsButton As DefaultBoolean
        Public Property ShowPageHeadersMode As ShowPageHeadersMode
        Public Property ShowQatLocationSelector As Boolean
        Public Property ShowToolbarCustomizeItem As Boolean

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        ''' <summary>
        ''' The tool strip is built only here, so pages, groups or links added after EndInit never
        ''' appear, while a DevExpress ribbon shows them whenever they are added.
        ''' </summary>
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            MyBase.Items.Clear()
            For Each Pagina In Pages
                For Each Gruppo In Pagina.Groups
                    If MyBase.Items.Count > 0 Then MyBase.Items.Add(New ToolStripSeparator())
                    For Each Voce In Gruppo.ItemLinks
                        Dim Vista = Voce.CreaVista()
                        Voce.Viste.Add(Vista)
                        MyBase.Items.Add(Vista)
                    Next
                Next
            Next
            ' The status bar is filled only through the ribbon's EndInit, so a status bar not set
            ' as the ribbon's StatusBar stays empty here.
            If StatusBar IsNot Nothing Then StatusBar.Costruisci()
        End Sub
    End Class

    Public Class RibbonStatusBar
        Inherits StatusStrip

        Public Property Ribbon As RibbonControl
        Public ReadOnly Property ItemLinks As New BarItemLinkCollection

        Friend Sub Costruisci()
            Items.Clear()
            For Each Voce In ItemLinks
                Dim Vista = Voce.CreaVista()
                Voce.Viste.Add(Vista)
                Items.Add(Vista)
            Next
        End Sub
    End Class

End Namespace

Namespace XtraBars.Navigation

    Public Class NavigationPageBase
        Inherits TabPage

        Public Property Caption As String
            Get
                Return Text
            End Get
            Set(ByVal value As String)
                Text = value
            End Set
        End Property
    End Class

    Public Class TabNavigationPage
        Inherits NavigationPageBase
    End Class

    Public Class TabPanePageCollection
        Private ReadOnly Pannello As TabControl

        Friend Sub New(ByVal Proprietario As TabControl)
            Pannello = Proprietario
        End Sub

        Public Sub AddRange(ByVal Pagine As NavigationPageBase())
            For Each Pagina In Pagine
                If Not Pannello.TabPages.Contains(Pagina) Then Pannello.TabPages.Add(Pagina)
            Next
        End Sub
    End Class

    Public Class TabPane
        Inherits TabControl
        Implements ISupportInitialize

        Public ReadOnly Property Pages As TabPanePageCollection
        Public Property RegularSize As Size

        Public Sub New()
            Pages = New TabPanePageCollection(Me)
        End Sub

        Public Property SelectedPage As NavigationPageBase
            Get
                Return CType(SelectedTab, NavigationPageBase)
            End Get
            Set(ByVal value As NavigationPageBase)
                SelectedTab = value
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
