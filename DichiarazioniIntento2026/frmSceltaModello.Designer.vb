<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSceltaModello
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSceltaModello))
        Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.BarEditItem1 = New DevExpress.XtraBars.BarEditItem()
        Me.BarStaticItemAzienda = New DevExpress.XtraBars.BarStaticItem()
        Me.pgbTempo = New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar()
        Me.RibbonStatusBar1 = New DevExpress.XtraBars.Ribbon.RibbonStatusBar()
        Me.BarEditItem3 = New DevExpress.XtraBars.BarEditItem()
        Me.BarEditItem2 = New DevExpress.XtraBars.BarEditItem()
        Me.DataSetElenco = New System.Data.DataSet()
        Me.DataTableMODELLI = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.DataColumn7 = New System.Data.DataColumn()
        Me.DataColumn8 = New System.Data.DataColumn()
        Me.DataColumn9 = New System.Data.DataColumn()
        Me.DataColumn10 = New System.Data.DataColumn()
        Me.DataColumn11 = New System.Data.DataColumn()
        Me.GridControlListaModelli = New DevExpress.XtraGrid.GridControl()
        Me.GridViewListaModelli = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNUMERO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDESTCF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDESTPIVA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDESTDENOMINAZIONE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDATACREAZIONE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDOGANA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colINVIATO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAnomalia = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIMPFINOACONCORRENZA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIMPOPERAZIONE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.cmdSelezionaTutto = New DevExpress.XtraEditors.SimpleButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdStampaElenco = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdStampa = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdElimina = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdNuovo = New DevExpress.XtraEditors.SimpleButton()
        Me.FolderBrowserDialogCartellaSingoliFile = New System.Windows.Forms.FolderBrowserDialog()
        Me.SplashScreenManager1 = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(WaitForm1), True, True)
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pgbTempo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSetElenco, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTableMODELLI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlListaModelli, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewListaModelli, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'RibbonControl1
        '
        Me.RibbonControl1.ExpandCollapseItem.Id = 0
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem, Me.BarEditItem1, Me.BarStaticItemAzienda})
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.MaxItemId = 10
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.pgbTempo})
        Me.RibbonControl1.ShowApplicationButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.RibbonControl1.ShowDisplayOptionsMenuButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.RibbonControl1.ShowExpandCollapseButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.RibbonControl1.ShowMoreCommandsButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.RibbonControl1.ShowPageHeadersInFormCaption = DevExpress.Utils.DefaultBoolean.[False]
        Me.RibbonControl1.ShowPageHeadersMode = DevExpress.XtraBars.Ribbon.ShowPageHeadersMode.Show
        Me.RibbonControl1.ShowToolbarCustomizeItem = False
        Me.RibbonControl1.Size = New System.Drawing.Size(1248, 58)
        Me.RibbonControl1.StatusBar = Me.RibbonStatusBar1
        Me.RibbonControl1.Toolbar.ShowCustomizeItem = False
        '
        'BarEditItem1
        '
        Me.BarEditItem1.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.BarEditItem1.Edit = Nothing
        Me.BarEditItem1.EditWidth = 300
        Me.BarEditItem1.Id = 5
        Me.BarEditItem1.Name = "BarEditItem1"
        '
        'BarStaticItemAzienda
        '
        Me.BarStaticItemAzienda.Caption = "Azienda"
        Me.BarStaticItemAzienda.Id = 7
        Me.BarStaticItemAzienda.Name = "BarStaticItemAzienda"
        '
        'pgbTempo
        '
        Me.pgbTempo.Name = "pgbTempo"
        '
        'RibbonStatusBar1
        '
        Me.RibbonStatusBar1.ItemLinks.Add(Me.BarEditItem3)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.BarStaticItemAzienda)
        Me.RibbonStatusBar1.Location = New System.Drawing.Point(0, 555)
        Me.RibbonStatusBar1.Name = "RibbonStatusBar1"
        Me.RibbonStatusBar1.Ribbon = Me.RibbonControl1
        Me.RibbonStatusBar1.Size = New System.Drawing.Size(1248, 24)
        '
        'BarEditItem3
        '
        Me.BarEditItem3.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.BarEditItem3.Edit = Nothing
        Me.BarEditItem3.EditWidth = 300
        Me.BarEditItem3.Id = 5
        Me.BarEditItem3.Name = "BarEditItem3"
        '
        'BarEditItem2
        '
        Me.BarEditItem2.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.BarEditItem2.Edit = Nothing
        Me.BarEditItem2.EditWidth = 300
        Me.BarEditItem2.Id = 5
        Me.BarEditItem2.Name = "BarEditItem2"
        '
        'DataSetElenco
        '
        Me.DataSetElenco.DataSetName = "NewDataSet"
        Me.DataSetElenco.Tables.AddRange(New System.Data.DataTable() {Me.DataTableMODELLI})
        '
        'DataTableMODELLI
        '
        Me.DataTableMODELLI.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6, Me.DataColumn7, Me.DataColumn8, Me.DataColumn9, Me.DataColumn10, Me.DataColumn11})
        Me.DataTableMODELLI.TableName = "MODELLI"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "ID"
        Me.DataColumn1.DataType = GetType(Integer)
        '
        'DataColumn2
        '
        Me.DataColumn2.Caption = "Numero"
        Me.DataColumn2.ColumnName = "NUMERO"
        '
        'DataColumn3
        '
        Me.DataColumn3.Caption = "Codice Fiscale"
        Me.DataColumn3.ColumnName = "DESTCF"
        '
        'DataColumn4
        '
        Me.DataColumn4.Caption = "Partita IVA"
        Me.DataColumn4.ColumnName = "DESTPIVA"
        '
        'DataColumn5
        '
        Me.DataColumn5.Caption = "Denominazione Destinatario"
        Me.DataColumn5.ColumnName = "DESTDENOMINAZIONE"
        '
        'DataColumn6
        '
        Me.DataColumn6.Caption = "Data creazione"
        Me.DataColumn6.ColumnName = "DATACREAZIONE"
        Me.DataColumn6.DataType = GetType(Date)
        '
        'DataColumn7
        '
        Me.DataColumn7.Caption = "Dogana"
        Me.DataColumn7.ColumnName = "DOGANA"
        Me.DataColumn7.DataType = GetType(Boolean)
        '
        'DataColumn8
        '
        Me.DataColumn8.Caption = "Inviato"
        Me.DataColumn8.ColumnName = "INVIATO"
        Me.DataColumn8.DataType = GetType(Boolean)
        '
        'DataColumn9
        '
        Me.DataColumn9.ColumnName = "Anomalia"
        Me.DataColumn9.DataType = GetType(Boolean)
        '
        'DataColumn10
        '
        Me.DataColumn10.Caption = "Una sola operazione:"
        Me.DataColumn10.ColumnName = "IMPOPERAZIONE"
        Me.DataColumn10.DataType = GetType(Decimal)
        '
        'DataColumn11
        '
        Me.DataColumn11.Caption = "Fino a concorrenza di:"
        Me.DataColumn11.ColumnName = "IMPFINOACONCORRENZA"
        Me.DataColumn11.DataType = GetType(Decimal)
        '
        'GridControlListaModelli
        '
        Me.GridControlListaModelli.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControlListaModelli.DataMember = "MODELLI"
        Me.GridControlListaModelli.DataSource = Me.DataSetElenco
        Me.GridControlListaModelli.Location = New System.Drawing.Point(12, 137)
        Me.GridControlListaModelli.MainView = Me.GridViewListaModelli
        Me.GridControlListaModelli.MenuManager = Me.RibbonControl1
        Me.GridControlListaModelli.Name = "GridControlListaModelli"
        Me.GridControlListaModelli.Size = New System.Drawing.Size(1224, 412)
        Me.GridControlListaModelli.TabIndex = 2
        Me.GridControlListaModelli.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewListaModelli})
        '
        'GridViewListaModelli
        '
        Me.GridViewListaModelli.ColumnPanelRowHeight = 50
        Me.GridViewListaModelli.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colID, Me.colNUMERO, Me.colDESTCF, Me.colDESTPIVA, Me.colDESTDENOMINAZIONE, Me.colDATACREAZIONE, Me.colDOGANA, Me.colINVIATO, Me.colAnomalia, Me.colIMPFINOACONCORRENZA, Me.colIMPOPERAZIONE})
        Me.GridViewListaModelli.GridControl = Me.GridControlListaModelli
        Me.GridViewListaModelli.Name = "GridViewListaModelli"
        Me.GridViewListaModelli.OptionsBehavior.Editable = False
        Me.GridViewListaModelli.OptionsFind.AlwaysVisible = True
        Me.GridViewListaModelli.OptionsFind.ShowFindButton = False
        Me.GridViewListaModelli.OptionsScrollAnnotations.ShowSelectedRows = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridViewListaModelli.OptionsSelection.MultiSelect = True
        Me.GridViewListaModelli.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridViewListaModelli.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colNUMERO, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'colID
        '
        Me.colID.FieldName = "ID"
        Me.colID.Name = "colID"
        '
        'colNUMERO
        '
        Me.colNUMERO.FieldName = "NUMERO"
        Me.colNUMERO.Name = "colNUMERO"
        Me.colNUMERO.Visible = True
        Me.colNUMERO.VisibleIndex = 0
        Me.colNUMERO.Width = 68
        '
        'colDESTCF
        '
        Me.colDESTCF.FieldName = "DESTCF"
        Me.colDESTCF.Name = "colDESTCF"
        Me.colDESTCF.Visible = True
        Me.colDESTCF.VisibleIndex = 1
        Me.colDESTCF.Width = 93
        '
        'colDESTPIVA
        '
        Me.colDESTPIVA.FieldName = "DESTPIVA"
        Me.colDESTPIVA.Name = "colDESTPIVA"
        Me.colDESTPIVA.Visible = True
        Me.colDESTPIVA.VisibleIndex = 2
        Me.colDESTPIVA.Width = 93
        '
        'colDESTDENOMINAZIONE
        '
        Me.colDESTDENOMINAZIONE.FieldName = "DESTDENOMINAZIONE"
        Me.colDESTDENOMINAZIONE.Name = "colDESTDENOMINAZIONE"
        Me.colDESTDENOMINAZIONE.Visible = True
        Me.colDESTDENOMINAZIONE.VisibleIndex = 3
        Me.colDESTDENOMINAZIONE.Width = 247
        '
        'colDATACREAZIONE
        '
        Me.colDATACREAZIONE.AppearanceCell.Options.UseTextOptions = True
        Me.colDATACREAZIONE.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDATACREAZIONE.AppearanceHeader.Options.UseTextOptions = True
        Me.colDATACREAZIONE.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDATACREAZIONE.FieldName = "DATACREAZIONE"
        Me.colDATACREAZIONE.Name = "colDATACREAZIONE"
        Me.colDATACREAZIONE.Visible = True
        Me.colDATACREAZIONE.VisibleIndex = 4
        Me.colDATACREAZIONE.Width = 86
        '
        'colDOGANA
        '
        Me.colDOGANA.AppearanceCell.Options.UseTextOptions = True
        Me.colDOGANA.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDOGANA.AppearanceHeader.Options.UseTextOptions = True
        Me.colDOGANA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDOGANA.FieldName = "DOGANA"
        Me.colDOGANA.Name = "colDOGANA"
        Me.colDOGANA.Visible = True
        Me.colDOGANA.VisibleIndex = 7
        Me.colDOGANA.Width = 54
        '
        'colINVIATO
        '
        Me.colINVIATO.AppearanceCell.Options.UseTextOptions = True
        Me.colINVIATO.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colINVIATO.AppearanceHeader.Options.UseTextOptions = True
        Me.colINVIATO.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colINVIATO.FieldName = "INVIATO"
        Me.colINVIATO.Name = "colINVIATO"
        Me.colINVIATO.Visible = True
        Me.colINVIATO.VisibleIndex = 8
        Me.colINVIATO.Width = 44
        '
        'colAnomalia
        '
        Me.colAnomalia.AppearanceCell.Options.UseTextOptions = True
        Me.colAnomalia.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colAnomalia.AppearanceHeader.Options.UseTextOptions = True
        Me.colAnomalia.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colAnomalia.FieldName = "Anomalia"
        Me.colAnomalia.Name = "colAnomalia"
        Me.colAnomalia.Visible = True
        Me.colAnomalia.VisibleIndex = 9
        Me.colAnomalia.Width = 61
        '
        'colIMPFINOACONCORRENZA
        '
        Me.colIMPFINOACONCORRENZA.AppearanceCell.Options.UseTextOptions = True
        Me.colIMPFINOACONCORRENZA.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colIMPFINOACONCORRENZA.AppearanceHeader.Options.UseTextOptions = True
        Me.colIMPFINOACONCORRENZA.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colIMPFINOACONCORRENZA.Caption = "Fino a concorrenza di:"
        Me.colIMPFINOACONCORRENZA.DisplayFormat.FormatString = "n2"
        Me.colIMPFINOACONCORRENZA.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colIMPFINOACONCORRENZA.FieldName = "IMPFINOACONCORRENZA"
        Me.colIMPFINOACONCORRENZA.Name = "colIMPFINOACONCORRENZA"
        Me.colIMPFINOACONCORRENZA.Visible = True
        Me.colIMPFINOACONCORRENZA.VisibleIndex = 5
        '
        'colIMPOPERAZIONE
        '
        Me.colIMPOPERAZIONE.AppearanceCell.Options.UseTextOptions = True
        Me.colIMPOPERAZIONE.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colIMPOPERAZIONE.AppearanceHeader.Options.UseTextOptions = True
        Me.colIMPOPERAZIONE.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colIMPOPERAZIONE.Caption = "Una sola operazione:"
        Me.colIMPOPERAZIONE.DisplayFormat.FormatString = "n2"
        Me.colIMPOPERAZIONE.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colIMPOPERAZIONE.FieldName = "IMPOPERAZIONE"
        Me.colIMPOPERAZIONE.Name = "colIMPOPERAZIONE"
        Me.colIMPOPERAZIONE.Visible = True
        Me.colIMPOPERAZIONE.VisibleIndex = 6
        '
        'GroupControl1
        '
        Me.GroupControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl1.Controls.Add(Me.cmdSelezionaTutto)
        Me.GroupControl1.Controls.Add(Me.Label1)
        Me.GroupControl1.Controls.Add(Me.cmdStampaElenco)
        Me.GroupControl1.Controls.Add(Me.cmdStampa)
        Me.GroupControl1.Controls.Add(Me.cmdElimina)
        Me.GroupControl1.Controls.Add(Me.cmdNuovo)
        Me.GroupControl1.GroupStyle = DevExpress.Utils.GroupStyle.Light
        Me.GroupControl1.Location = New System.Drawing.Point(12, 64)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(1224, 67)
        Me.GroupControl1.TabIndex = 5
        '
        'cmdSelezionaTutto
        '
        Me.cmdSelezionaTutto.ImageOptions.SvgImage = CType(resources.GetObject("cmdSelezionaTutto.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.cmdSelezionaTutto.Location = New System.Drawing.Point(8, 17)
        Me.cmdSelezionaTutto.Name = "cmdSelezionaTutto"
        Me.cmdSelezionaTutto.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmdSelezionaTutto.Size = New System.Drawing.Size(147, 43)
        Me.cmdSelezionaTutto.TabIndex = 6
        Me.cmdSelezionaTutto.Text = "Seleziona tutto"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 86)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 13)
        Me.Label1.TabIndex = 5
        '
        'cmdStampaElenco
        '
        Me.cmdStampaElenco.ImageOptions.SvgImage = CType(resources.GetObject("cmdStampaElenco.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.cmdStampaElenco.Location = New System.Drawing.Point(161, 17)
        Me.cmdStampaElenco.Name = "cmdStampaElenco"
        Me.cmdStampaElenco.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmdStampaElenco.Size = New System.Drawing.Size(150, 43)
        Me.cmdStampaElenco.TabIndex = 4
        Me.cmdStampaElenco.Text = "Stampa elenco"
        '
        'cmdStampa
        '
        Me.cmdStampa.ImageOptions.SvgImage = CType(resources.GetObject("cmdStampa.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.cmdStampa.Location = New System.Drawing.Point(317, 17)
        Me.cmdStampa.Name = "cmdStampa"
        Me.cmdStampa.Size = New System.Drawing.Size(218, 43)
        Me.cmdStampa.TabIndex = 3
        Me.cmdStampa.Text = "Stampa dichiarazioni selezionate"
        '
        'cmdElimina
        '
        Me.cmdElimina.ImageOptions.SvgImage = CType(resources.GetObject("cmdElimina.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.cmdElimina.Location = New System.Drawing.Point(749, 17)
        Me.cmdElimina.Name = "cmdElimina"
        Me.cmdElimina.Size = New System.Drawing.Size(218, 43)
        Me.cmdElimina.TabIndex = 2
        Me.cmdElimina.Text = "&Elimina dichiarazioni selezionate"
        '
        'cmdNuovo
        '
        Me.cmdNuovo.ImageOptions.SvgImage = CType(resources.GetObject("cmdNuovo.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.cmdNuovo.Location = New System.Drawing.Point(541, 17)
        Me.cmdNuovo.Name = "cmdNuovo"
        Me.cmdNuovo.Size = New System.Drawing.Size(202, 43)
        Me.cmdNuovo.TabIndex = 1
        Me.cmdNuovo.Text = "&Inserisci nuova dichiarazione"
        '
        'FolderBrowserDialogCartellaSingoliFile
        '
        Me.FolderBrowserDialogCartellaSingoliFile.Description = "Seleziona la cartella di destinazione"
        '
        'SplashScreenManager1
        '
        Me.SplashScreenManager1.ClosingDelay = 500
        '
        'frmSceltaModello
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1248, 579)
        Me.Controls.Add(Me.RibbonStatusBar1)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.GridControlListaModelli)
        Me.Controls.Add(Me.RibbonControl1)
        Me.IconOptions.Image = CType(resources.GetObject("frmSceltaModello.IconOptions.Image"), System.Drawing.Image)
        Me.Name = "frmSceltaModello"
        Me.Ribbon = Me.RibbonControl1
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.StatusBar = Me.RibbonStatusBar1
        Me.Text = "Elenco dichiarazioni esistenti"
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pgbTempo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSetElenco, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTableMODELLI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlListaModelli, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewListaModelli, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BarEditItemstbTempo As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RibbonControl1 As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents BarEditItem1 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents BarEditItem2 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents DataSetElenco As System.Data.DataSet
    Friend WithEvents DataTableMODELLI As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents DataColumn7 As System.Data.DataColumn
    Friend WithEvents DataColumn8 As System.Data.DataColumn
    Friend WithEvents DataColumn9 As System.Data.DataColumn
    Friend WithEvents GridControlListaModelli As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewListaModelli As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNUMERO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDESTCF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDESTPIVA As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDESTDENOMINAZIONE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDATACREAZIONE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDOGANA As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colINVIATO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAnomalia As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cmdStampaElenco As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdStampa As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdElimina As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdNuovo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents RibbonStatusBar1 As DevExpress.XtraBars.Ribbon.RibbonStatusBar
    Friend WithEvents BarEditItem3 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents BarStaticItemAzienda As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents pgbTempo As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
    Friend WithEvents FolderBrowserDialogCartellaSingoliFile As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdSelezionaTutto As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DataColumn10 As System.Data.DataColumn
    Friend WithEvents DataColumn11 As System.Data.DataColumn
    Friend WithEvents colIMPFINOACONCORRENZA As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIMPOPERAZIONE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager

End Class
