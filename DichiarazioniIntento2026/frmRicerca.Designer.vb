<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRicerca
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRicerca))
        Me.RibbonStatusBar = New DevExpress.XtraBars.Ribbon.RibbonStatusBar()
        Me.BarStaticItemAzienda = New DevExpress.XtraBars.BarStaticItem()
        Me.RibbonControlRicerca = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.cmdOk = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdCancel = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItemStampa = New DevExpress.XtraBars.BarButtonItem()
        Me.cmbEsercizio = New DevExpress.XtraBars.BarEditItem()
        Me.RibbonPageRicerca = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroupSAE = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.GridControlRicerca = New DevExpress.XtraGrid.GridControl()
        Me.GridViewRicerca = New DevExpress.XtraGrid.Views.Grid.GridView()
        CType(Me.RibbonControlRicerca, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlRicerca, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewRicerca, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RibbonStatusBar
        '
        Me.RibbonStatusBar.ItemLinks.Add(Me.BarStaticItemAzienda)
        Me.RibbonStatusBar.Location = New System.Drawing.Point(0, 503)
        Me.RibbonStatusBar.Name = "RibbonStatusBar"
        Me.RibbonStatusBar.Ribbon = Me.RibbonControlRicerca
        Me.RibbonStatusBar.Size = New System.Drawing.Size(1008, 24)
        '
        'BarStaticItemAzienda
        '
        Me.BarStaticItemAzienda.Caption = "Azienda"
        Me.BarStaticItemAzienda.Id = 4
        Me.BarStaticItemAzienda.Name = "BarStaticItemAzienda"
        '
        'RibbonControlRicerca
        '
        Me.RibbonControlRicerca.AllowMinimizeRibbon = False
        Me.RibbonControlRicerca.ExpandCollapseItem.Id = 0
        Me.RibbonControlRicerca.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControlRicerca.ExpandCollapseItem, Me.cmdOk, Me.cmdCancel, Me.BarStaticItemAzienda, Me.BarButtonItemStampa, Me.cmbEsercizio})
        Me.RibbonControlRicerca.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControlRicerca.MaxItemId = 14
        Me.RibbonControlRicerca.Name = "RibbonControlRicerca"
        Me.RibbonControlRicerca.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPageRicerca})
        Me.RibbonControlRicerca.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Office2019
        Me.RibbonControlRicerca.ShowApplicationButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.RibbonControlRicerca.ShowExpandCollapseButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.RibbonControlRicerca.ShowPageHeadersInFormCaption = DevExpress.Utils.DefaultBoolean.[False]
        Me.RibbonControlRicerca.Size = New System.Drawing.Size(1008, 89)
        Me.RibbonControlRicerca.StatusBar = Me.RibbonStatusBar
        '
        'cmdOk
        '
        Me.cmdOk.Caption = "OK"
        Me.cmdOk.Id = 1
        Me.cmdOk.ImageOptions.SvgImage = CType(resources.GetObject("cmdOk.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.cmdOk.Name = "cmdOk"
        '
        'cmdCancel
        '
        Me.cmdCancel.Caption = "Annulla"
        Me.cmdCancel.Id = 2
        Me.cmdCancel.ImageOptions.SvgImage = CType(resources.GetObject("cmdCancel.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.cmdCancel.Name = "cmdCancel"
        '
        'BarButtonItemStampa
        '
        Me.BarButtonItemStampa.Caption = "Stampa elenco"
        Me.BarButtonItemStampa.Id = 5
        Me.BarButtonItemStampa.ImageOptions.SvgImage = CType(resources.GetObject("BarButtonItemStampa.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarButtonItemStampa.Name = "BarButtonItemStampa"
        '
        'cmbEsercizio
        '
        Me.cmbEsercizio.Caption = "Esercizio"
        Me.cmbEsercizio.Edit = Nothing
        Me.cmbEsercizio.EditWidth = 80
        Me.cmbEsercizio.Id = 7
        Me.cmbEsercizio.Name = "cmbEsercizio"
        '
        'RibbonPageRicerca
        '
        Me.RibbonPageRicerca.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroupSAE})
        Me.RibbonPageRicerca.Name = "RibbonPageRicerca"
        Me.RibbonPageRicerca.Text = "Ricerca"
        '
        'RibbonPageGroupSAE
        '
        Me.RibbonPageGroupSAE.ItemLinks.Add(Me.cmdOk)
        Me.RibbonPageGroupSAE.ItemLinks.Add(Me.cmdCancel)
        Me.RibbonPageGroupSAE.ItemLinks.Add(Me.BarButtonItemStampa)
        Me.RibbonPageGroupSAE.Name = "RibbonPageGroupSAE"
        '
        'GridControlRicerca
        '
        Me.GridControlRicerca.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControlRicerca.Location = New System.Drawing.Point(0, 89)
        Me.GridControlRicerca.MainView = Me.GridViewRicerca
        Me.GridControlRicerca.MenuManager = Me.RibbonControlRicerca
        Me.GridControlRicerca.Name = "GridControlRicerca"
        Me.GridControlRicerca.Size = New System.Drawing.Size(1008, 408)
        Me.GridControlRicerca.TabIndex = 7
        Me.GridControlRicerca.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewRicerca})
        '
        'GridViewRicerca
        '
        Me.GridViewRicerca.GridControl = Me.GridControlRicerca
        Me.GridViewRicerca.Name = "GridViewRicerca"
        Me.GridViewRicerca.OptionsBehavior.Editable = False
        Me.GridViewRicerca.OptionsFind.AlwaysVisible = True
        Me.GridViewRicerca.OptionsFind.FindMode = DevExpress.XtraEditors.FindMode.Always
        Me.GridViewRicerca.OptionsFind.FindNullPrompt = ""
        Me.GridViewRicerca.OptionsView.BestFitMode = DevExpress.XtraGrid.Views.Grid.GridBestFitMode.Full
        '
        'frmRicerca
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 527)
        Me.Controls.Add(Me.RibbonStatusBar)
        Me.Controls.Add(Me.GridControlRicerca)
        Me.Controls.Add(Me.RibbonControlRicerca)
        Me.IconOptions.SvgImage = CType(resources.GetObject("frmRicerca.IconOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.Name = "frmRicerca"
        Me.Ribbon = Me.RibbonControlRicerca
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.StatusBar = Me.RibbonStatusBar
        Me.Text = "Ricerca"
        CType(Me.RibbonControlRicerca, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlRicerca, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewRicerca, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RibbonStatusBar As DevExpress.XtraBars.Ribbon.RibbonStatusBar
    Friend WithEvents BarStaticItemAzienda As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents RibbonControlRicerca As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents cmdOk As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdCancel As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItemStampa As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmbEsercizio As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RibbonPageRicerca As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroupSAE As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents GridControlRicerca As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewRicerca As DevExpress.XtraGrid.Views.Grid.GridView
End Class
