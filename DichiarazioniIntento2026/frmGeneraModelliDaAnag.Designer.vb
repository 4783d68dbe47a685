<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGeneraModelliDaAnag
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGeneraModelliDaAnag))
        Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.BarEditItem1 = New DevExpress.XtraBars.BarEditItem()
        Me.BarStaticItemAzienda = New DevExpress.XtraBars.BarStaticItem()
        Me.BarEditItempgbTempo = New DevExpress.XtraBars.BarEditItem()
        Me.pgbTempo = New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar()
        Me.RibbonStatusBar1 = New DevExpress.XtraBars.Ribbon.RibbonStatusBar()
        Me.BarEditItem3 = New DevExpress.XtraBars.BarEditItem()
        Me.BarEditItem2 = New DevExpress.XtraBars.BarEditItem()
        Me.tabModello = New DevExpress.XtraBars.Navigation.TabPane()
        Me.tabAnagrafiche = New DevExpress.XtraBars.Navigation.TabNavigationPage()
        Me.cmdModello = New DevExpress.XtraEditors.SimpleButton()
        Me.GridControlAnagrafiche = New DevExpress.XtraGrid.GridControl()
        Me.DataSetElenco = New System.Data.DataSet()
        Me.DataTableANA_DESTINATARI = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.GridViewAnagrafiche = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colDESTCF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDESTPIVA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDESTDENOMINAZIONE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDESTCOGNOME = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDESTNOME = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDESTSESSO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.tabDichiarazione = New DevExpress.XtraBars.Navigation.TabNavigationPage()
        Me.cmdGenera = New DevExpress.XtraEditors.SimpleButton()
        Me.grpImpegno = New DevExpress.XtraEditors.GroupControl()
        Me.txtDATAIMPEGNO = New DevExpress.XtraEditors.TextEdit()
        Me.optTIPO_IMPEGNO_2 = New System.Windows.Forms.RadioButton()
        Me.optTIPO_IMPEGNO_1 = New System.Windows.Forms.RadioButton()
        Me.txtFIRMASTINT = New DevExpress.XtraEditors.TextEdit()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblINTCF = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.grpFirma = New DevExpress.XtraEditors.GroupControl()
        Me.txtDATAFIRMA = New DevExpress.XtraEditors.TextEdit()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtFIRMAST = New DevExpress.XtraEditors.TextEdit()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.grpQA2 = New DevExpress.XtraEditors.GroupControl()
        Me.chkOPSTRAORDINARIE = New DevExpress.XtraEditors.CheckEdit()
        Me.chkOPASSIMILATE = New DevExpress.XtraEditors.CheckEdit()
        Me.chkCESSIONISANMARINO = New DevExpress.XtraEditors.CheckEdit()
        Me.chkCESSIONIINTRA = New DevExpress.XtraEditors.CheckEdit()
        Me.chkESPORTAZIONI = New DevExpress.XtraEditors.CheckEdit()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.chkDICIVAPRESENTATA = New DevExpress.XtraEditors.CheckEdit()
        Me.grpQA1 = New DevExpress.XtraEditors.GroupControl()
        Me.optTIPOPLAFON_2 = New System.Windows.Forms.RadioButton()
        Me.optTIPOPLAFON_1 = New System.Windows.Forms.RadioButton()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.grpDichiarazione = New DevExpress.XtraEditors.GroupControl()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.txtIMPOPERAZIONE = New DevExpress.XtraEditors.TextEdit()
        Me.txtIMPFINOACONCORRENZA = New DevExpress.XtraEditors.TextEdit()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.optDicRif2 = New System.Windows.Forms.RadioButton()
        Me.optDicRif1 = New System.Windows.Forms.RadioButton()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDESCRIZIONEMERCE = New DevExpress.XtraEditors.TextEdit()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lblANNODICHIARAZIONE = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.optIMPORTAZIONI = New System.Windows.Forms.RadioButton()
        Me.optACQUISTI = New System.Windows.Forms.RadioButton()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.grpNumero = New DevExpress.XtraEditors.GroupControl()
        Me.txtNUMERO = New DevExpress.XtraEditors.TextEdit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pgbTempo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabModello, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabModello.SuspendLayout()
        Me.tabAnagrafiche.SuspendLayout()
        CType(Me.GridControlAnagrafiche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSetElenco, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTableANA_DESTINATARI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewAnagrafiche, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDichiarazione.SuspendLayout()
        CType(Me.grpImpegno, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpImpegno.SuspendLayout()
        CType(Me.txtDATAIMPEGNO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFIRMASTINT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpFirma, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFirma.SuspendLayout()
        CType(Me.txtDATAFIRMA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFIRMAST.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpQA2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpQA2.SuspendLayout()
        CType(Me.chkOPSTRAORDINARIE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOPASSIMILATE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCESSIONISANMARINO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCESSIONIINTRA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkESPORTAZIONI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDICIVAPRESENTATA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpQA1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpQA1.SuspendLayout()
        CType(Me.grpDichiarazione, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDichiarazione.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.txtIMPOPERAZIONE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIMPFINOACONCORRENZA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDESCRIZIONEMERCE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpNumero, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpNumero.SuspendLayout()
        CType(Me.txtNUMERO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RibbonControl1
        '
        Me.RibbonControl1.ExpandCollapseItem.Id = 0
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem, Me.BarEditItem1, Me.BarStaticItemAzienda, Me.BarEditItempgbTempo})
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.MaxItemId = 12
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.pgbTempo})
        Me.RibbonControl1.ShowApplicationButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.RibbonControl1.ShowDisplayOptionsMenuButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.RibbonControl1.ShowExpandCollapseButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.RibbonControl1.ShowMoreCommandsButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.RibbonControl1.ShowPageHeadersInFormCaption = DevExpress.Utils.DefaultBoolean.[False]
        Me.RibbonControl1.ShowPageHeadersMode = DevExpress.XtraBars.Ribbon.ShowPageHeadersMode.Hide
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
        'BarEditItempgbTempo
        '
        Me.BarEditItempgbTempo.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.BarEditItempgbTempo.Edit = Me.pgbTempo
        Me.BarEditItempgbTempo.EditWidth = 200
        Me.BarEditItempgbTempo.Id = 11
        Me.BarEditItempgbTempo.Name = "BarEditItempgbTempo"
        '
        'pgbTempo
        '
        Me.pgbTempo.Name = "pgbTempo"
        '
        'RibbonStatusBar1
        '
        Me.RibbonStatusBar1.ItemLinks.Add(Me.BarEditItem3)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.BarStaticItemAzienda)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.BarEditItem2)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.BarEditItempgbTempo)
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
        Me.BarEditItem2.EditWidth = 200
        Me.BarEditItem2.Id = 9
        Me.BarEditItem2.Name = "BarEditItem2"
        '
        'tabModello
        '
        Me.tabModello.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabModello.Controls.Add(Me.tabAnagrafiche)
        Me.tabModello.Controls.Add(Me.tabDichiarazione)
        Me.tabModello.Location = New System.Drawing.Point(12, 64)
        Me.tabModello.Name = "tabModello"
        Me.tabModello.Pages.AddRange(New DevExpress.XtraBars.Navigation.NavigationPageBase() {Me.tabAnagrafiche, Me.tabDichiarazione})
        Me.tabModello.RegularSize = New System.Drawing.Size(1224, 485)
        Me.tabModello.SelectedPage = Me.tabAnagrafiche
        Me.tabModello.Size = New System.Drawing.Size(1224, 485)
        Me.tabModello.TabIndex = 2
        Me.tabModello.Text = "TabPane1"
        '
        'tabAnagrafiche
        '
        Me.tabAnagrafiche.Caption = "Selezione Anagrafiche"
        Me.tabAnagrafiche.Controls.Add(Me.cmdModello)
        Me.tabAnagrafiche.Controls.Add(Me.GridControlAnagrafiche)
        Me.tabAnagrafiche.Name = "tabAnagrafiche"
        Me.tabAnagrafiche.Size = New System.Drawing.Size(1224, 452)
        '
        'cmdModello
        '
        Me.cmdModello.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdModello.ImageOptions.Image = CType(resources.GetObject("cmdModello.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdModello.Location = New System.Drawing.Point(1032, 401)
        Me.cmdModello.Name = "cmdModello"
        Me.cmdModello.Size = New System.Drawing.Size(189, 48)
        Me.cmdModello.TabIndex = 3
        Me.cmdModello.Text = "Dichiarazione >>"
        '
        'GridControlAnagrafiche
        '
        Me.GridControlAnagrafiche.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControlAnagrafiche.DataMember = "ANA_DESTINATARI"
        Me.GridControlAnagrafiche.DataSource = Me.DataSetElenco
        Me.GridControlAnagrafiche.Location = New System.Drawing.Point(3, 3)
        Me.GridControlAnagrafiche.MainView = Me.GridViewAnagrafiche
        Me.GridControlAnagrafiche.MenuManager = Me.RibbonControl1
        Me.GridControlAnagrafiche.Name = "GridControlAnagrafiche"
        Me.GridControlAnagrafiche.Size = New System.Drawing.Size(1218, 392)
        Me.GridControlAnagrafiche.TabIndex = 0
        Me.GridControlAnagrafiche.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewAnagrafiche})
        '
        'DataSetElenco
        '
        Me.DataSetElenco.DataSetName = "NewDataSet"
        Me.DataSetElenco.Tables.AddRange(New System.Data.DataTable() {Me.DataTableANA_DESTINATARI})
        '
        'DataTableANA_DESTINATARI
        '
        Me.DataTableANA_DESTINATARI.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6})
        Me.DataTableANA_DESTINATARI.TableName = "ANA_DESTINATARI"
        '
        'DataColumn1
        '
        Me.DataColumn1.Caption = "Codice Fiscale"
        Me.DataColumn1.ColumnName = "DESTCF"
        '
        'DataColumn2
        '
        Me.DataColumn2.Caption = "Partita IVA"
        Me.DataColumn2.ColumnName = "DESTPIVA"
        '
        'DataColumn3
        '
        Me.DataColumn3.Caption = "Denominazione Destinatario"
        Me.DataColumn3.ColumnName = "DESTDENOMINAZIONE"
        '
        'DataColumn4
        '
        Me.DataColumn4.Caption = "Cognome"
        Me.DataColumn4.ColumnName = "DESTCOGNOME"
        '
        'DataColumn5
        '
        Me.DataColumn5.Caption = "Nome"
        Me.DataColumn5.ColumnName = "DESTNOME"
        '
        'DataColumn6
        '
        Me.DataColumn6.Caption = "(M/F)"
        Me.DataColumn6.ColumnName = "DESTSESSO"
        '
        'GridViewAnagrafiche
        '
        Me.GridViewAnagrafiche.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colDESTCF, Me.colDESTPIVA, Me.colDESTDENOMINAZIONE, Me.colDESTCOGNOME, Me.colDESTNOME, Me.colDESTSESSO})
        Me.GridViewAnagrafiche.GridControl = Me.GridControlAnagrafiche
        Me.GridViewAnagrafiche.Name = "GridViewAnagrafiche"
        Me.GridViewAnagrafiche.OptionsBehavior.Editable = False
        Me.GridViewAnagrafiche.OptionsFind.AlwaysVisible = True
        Me.GridViewAnagrafiche.OptionsFind.ShowFindButton = False
        Me.GridViewAnagrafiche.OptionsSelection.CheckBoxSelectorColumnWidth = 30
        Me.GridViewAnagrafiche.OptionsSelection.MultiSelect = True
        Me.GridViewAnagrafiche.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CheckBoxRowSelect
        '
        'colDESTCF
        '
        Me.colDESTCF.FieldName = "DESTCF"
        Me.colDESTCF.Name = "colDESTCF"
        Me.colDESTCF.Visible = True
        Me.colDESTCF.VisibleIndex = 1
        Me.colDESTCF.Width = 128
        '
        'colDESTPIVA
        '
        Me.colDESTPIVA.FieldName = "DESTPIVA"
        Me.colDESTPIVA.Name = "colDESTPIVA"
        Me.colDESTPIVA.Visible = True
        Me.colDESTPIVA.VisibleIndex = 2
        Me.colDESTPIVA.Width = 128
        '
        'colDESTDENOMINAZIONE
        '
        Me.colDESTDENOMINAZIONE.FieldName = "DESTDENOMINAZIONE"
        Me.colDESTDENOMINAZIONE.Name = "colDESTDENOMINAZIONE"
        Me.colDESTDENOMINAZIONE.Visible = True
        Me.colDESTDENOMINAZIONE.VisibleIndex = 3
        Me.colDESTDENOMINAZIONE.Width = 186
        '
        'colDESTCOGNOME
        '
        Me.colDESTCOGNOME.FieldName = "DESTCOGNOME"
        Me.colDESTCOGNOME.Name = "colDESTCOGNOME"
        Me.colDESTCOGNOME.Visible = True
        Me.colDESTCOGNOME.VisibleIndex = 4
        Me.colDESTCOGNOME.Width = 108
        '
        'colDESTNOME
        '
        Me.colDESTNOME.FieldName = "DESTNOME"
        Me.colDESTNOME.Name = "colDESTNOME"
        Me.colDESTNOME.Visible = True
        Me.colDESTNOME.VisibleIndex = 5
        Me.colDESTNOME.Width = 132
        '
        'colDESTSESSO
        '
        Me.colDESTSESSO.AppearanceCell.Options.UseTextOptions = True
        Me.colDESTSESSO.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDESTSESSO.AppearanceHeader.Options.UseTextOptions = True
        Me.colDESTSESSO.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDESTSESSO.FieldName = "DESTSESSO"
        Me.colDESTSESSO.Name = "colDESTSESSO"
        Me.colDESTSESSO.Visible = True
        Me.colDESTSESSO.VisibleIndex = 6
        Me.colDESTSESSO.Width = 91
        '
        'tabDichiarazione
        '
        Me.tabDichiarazione.Caption = "Dichiarazione"
        Me.tabDichiarazione.Controls.Add(Me.cmdGenera)
        Me.tabDichiarazione.Controls.Add(Me.grpImpegno)
        Me.tabDichiarazione.Controls.Add(Me.grpFirma)
        Me.tabDichiarazione.Controls.Add(Me.grpQA2)
        Me.tabDichiarazione.Controls.Add(Me.grpQA1)
        Me.tabDichiarazione.Controls.Add(Me.grpDichiarazione)
        Me.tabDichiarazione.Controls.Add(Me.grpNumero)
        Me.tabDichiarazione.Name = "tabDichiarazione"
        Me.tabDichiarazione.Size = New System.Drawing.Size(1224, 452)
        '
        'cmdGenera
        '
        Me.cmdGenera.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGenera.ImageOptions.SvgImage = CType(resources.GetObject("cmdGenera.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.cmdGenera.Location = New System.Drawing.Point(1032, 409)
        Me.cmdGenera.Name = "cmdGenera"
        Me.cmdGenera.Size = New System.Drawing.Size(189, 40)
        Me.cmdGenera.TabIndex = 12
        Me.cmdGenera.Text = "&Genera dichiarazioni d'intento"
        '
        'grpImpegno
        '
        Me.grpImpegno.Controls.Add(Me.txtDATAIMPEGNO)
        Me.grpImpegno.Controls.Add(Me.optTIPO_IMPEGNO_2)
        Me.grpImpegno.Controls.Add(Me.optTIPO_IMPEGNO_1)
        Me.grpImpegno.Controls.Add(Me.txtFIRMASTINT)
        Me.grpImpegno.Controls.Add(Me.Label28)
        Me.grpImpegno.Controls.Add(Me.Label4)
        Me.grpImpegno.Controls.Add(Me.lblINTCF)
        Me.grpImpegno.Controls.Add(Me.Label30)
        Me.grpImpegno.Location = New System.Drawing.Point(373, 332)
        Me.grpImpegno.Name = "grpImpegno"
        Me.grpImpegno.Size = New System.Drawing.Size(848, 71)
        Me.grpImpegno.TabIndex = 11
        Me.grpImpegno.Text = "IMPEGNO ALLA PRESENTAZIONE TELEMATICA"
        '
        'txtDATAIMPEGNO
        '
        Me.txtDATAIMPEGNO.EditValue = ""
        Me.txtDATAIMPEGNO.Location = New System.Drawing.Point(171, 45)
        Me.txtDATAIMPEGNO.Name = "txtDATAIMPEGNO"
        Me.txtDATAIMPEGNO.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.SimpleMaskManager))
        Me.txtDATAIMPEGNO.Properties.MaskSettings.Set("MaskManagerSignature", "ignoreMaskBlank=True")
        Me.txtDATAIMPEGNO.Properties.MaskSettings.Set("mask", "00/00/0000")
        Me.txtDATAIMPEGNO.Properties.MaxLength = 10
        Me.txtDATAIMPEGNO.Size = New System.Drawing.Size(103, 20)
        Me.txtDATAIMPEGNO.TabIndex = 8
        '
        'optTIPO_IMPEGNO_2
        '
        Me.optTIPO_IMPEGNO_2.AutoSize = True
        Me.optTIPO_IMPEGNO_2.Location = New System.Drawing.Point(530, 43)
        Me.optTIPO_IMPEGNO_2.Name = "optTIPO_IMPEGNO_2"
        Me.optTIPO_IMPEGNO_2.Size = New System.Drawing.Size(229, 17)
        Me.optTIPO_IMPEGNO_2.TabIndex = 7
        Me.optTIPO_IMPEGNO_2.Text = "(2) Com. predisposta da chi effettua l'invio"
        Me.optTIPO_IMPEGNO_2.UseVisualStyleBackColor = True
        '
        'optTIPO_IMPEGNO_1
        '
        Me.optTIPO_IMPEGNO_1.AutoSize = True
        Me.optTIPO_IMPEGNO_1.Checked = True
        Me.optTIPO_IMPEGNO_1.Location = New System.Drawing.Point(530, 22)
        Me.optTIPO_IMPEGNO_1.Name = "optTIPO_IMPEGNO_1"
        Me.optTIPO_IMPEGNO_1.Size = New System.Drawing.Size(253, 17)
        Me.optTIPO_IMPEGNO_1.TabIndex = 6
        Me.optTIPO_IMPEGNO_1.TabStop = True
        Me.optTIPO_IMPEGNO_1.Text = "(1) Comunicazione predisposta dal contribuente"
        Me.optTIPO_IMPEGNO_1.UseVisualStyleBackColor = True
        '
        'txtFIRMASTINT
        '
        Me.txtFIRMASTINT.Location = New System.Drawing.Point(280, 42)
        Me.txtFIRMASTINT.Name = "txtFIRMASTINT"
        Me.txtFIRMASTINT.Properties.MaxLength = 30
        Me.txtFIRMASTINT.Size = New System.Drawing.Size(233, 20)
        Me.txtFIRMASTINT.TabIndex = 5
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(277, 26)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(218, 13)
        Me.Label28.TabIndex = 4
        Me.Label28.Text = "Firma in stampa dell'intermediario (facoltativo)"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(170, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(91, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Data dell'impegno"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblINTCF
        '
        Me.lblINTCF.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblINTCF.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblINTCF.Location = New System.Drawing.Point(5, 45)
        Me.lblINTCF.Name = "lblINTCF"
        Me.lblINTCF.Size = New System.Drawing.Size(160, 20)
        Me.lblINTCF.TabIndex = 1
        Me.lblINTCF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(5, 30)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(159, 13)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "Codice fiscale dell'intermediario:"
        '
        'grpFirma
        '
        Me.grpFirma.Controls.Add(Me.txtDATAFIRMA)
        Me.grpFirma.Controls.Add(Me.Label29)
        Me.grpFirma.Controls.Add(Me.txtFIRMAST)
        Me.grpFirma.Controls.Add(Me.Label7)
        Me.grpFirma.Location = New System.Drawing.Point(8, 332)
        Me.grpFirma.Name = "grpFirma"
        Me.grpFirma.Size = New System.Drawing.Size(359, 71)
        Me.grpFirma.TabIndex = 10
        Me.grpFirma.Text = "FIRMA"
        '
        'txtDATAFIRMA
        '
        Me.txtDATAFIRMA.EditValue = ""
        Me.txtDATAFIRMA.Location = New System.Drawing.Point(5, 46)
        Me.txtDATAFIRMA.Name = "txtDATAFIRMA"
        Me.txtDATAFIRMA.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.SimpleMaskManager))
        Me.txtDATAFIRMA.Properties.MaskSettings.Set("MaskManagerSignature", "ignoreMaskBlank=True")
        Me.txtDATAFIRMA.Properties.MaskSettings.Set("mask", "00/00/0000")
        Me.txtDATAFIRMA.Properties.MaxLength = 10
        Me.txtDATAFIRMA.Size = New System.Drawing.Size(103, 20)
        Me.txtDATAFIRMA.TabIndex = 8
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(112, 30)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(210, 13)
        Me.Label29.TabIndex = 1
        Me.Label29.Text = "Firma in stampa del dichiarante (facoltativo)"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFIRMAST
        '
        Me.txtFIRMAST.Location = New System.Drawing.Point(114, 46)
        Me.txtFIRMAST.Name = "txtFIRMAST"
        Me.txtFIRMAST.Properties.MaxLength = 30
        Me.txtFIRMAST.Size = New System.Drawing.Size(233, 20)
        Me.txtFIRMAST.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(8, 30)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Data della firma"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpQA2
        '
        Me.grpQA2.Controls.Add(Me.chkOPSTRAORDINARIE)
        Me.grpQA2.Controls.Add(Me.chkOPASSIMILATE)
        Me.grpQA2.Controls.Add(Me.chkCESSIONISANMARINO)
        Me.grpQA2.Controls.Add(Me.chkCESSIONIINTRA)
        Me.grpQA2.Controls.Add(Me.chkESPORTAZIONI)
        Me.grpQA2.Controls.Add(Me.Label51)
        Me.grpQA2.Controls.Add(Me.chkDICIVAPRESENTATA)
        Me.grpQA2.Location = New System.Drawing.Point(8, 280)
        Me.grpQA2.Name = "grpQA2"
        Me.grpQA2.Size = New System.Drawing.Size(1213, 50)
        Me.grpQA2.TabIndex = 9
        Me.grpQA2.Text = "Quadro A - Operazioni che concorrono alla formazione del plafond"
        '
        'chkOPSTRAORDINARIE
        '
        Me.chkOPSTRAORDINARIE.Location = New System.Drawing.Point(888, 26)
        Me.chkOPSTRAORDINARIE.Name = "chkOPSTRAORDINARIE"
        Me.chkOPSTRAORDINARIE.Properties.Caption = "Operazioni straordinarie (6)"
        Me.chkOPSTRAORDINARIE.Size = New System.Drawing.Size(159, 20)
        Me.chkOPSTRAORDINARIE.TabIndex = 6
        '
        'chkOPASSIMILATE
        '
        Me.chkOPASSIMILATE.Location = New System.Drawing.Point(736, 26)
        Me.chkOPASSIMILATE.Name = "chkOPASSIMILATE"
        Me.chkOPASSIMILATE.Properties.Caption = "Operazioni assimilate (5)"
        Me.chkOPASSIMILATE.Size = New System.Drawing.Size(146, 20)
        Me.chkOPASSIMILATE.TabIndex = 5
        '
        'chkCESSIONISANMARINO
        '
        Me.chkCESSIONISANMARINO.Location = New System.Drawing.Point(555, 26)
        Me.chkCESSIONISANMARINO.Name = "chkCESSIONISANMARINO"
        Me.chkCESSIONISANMARINO.Properties.Caption = "Cessioni verso San Marino (4)"
        Me.chkCESSIONISANMARINO.Size = New System.Drawing.Size(175, 20)
        Me.chkCESSIONISANMARINO.TabIndex = 4
        '
        'chkCESSIONIINTRA
        '
        Me.chkCESSIONIINTRA.Location = New System.Drawing.Point(381, 26)
        Me.chkCESSIONIINTRA.Name = "chkCESSIONIINTRA"
        Me.chkCESSIONIINTRA.Properties.Caption = "Cessioni intracomunitarie (3)"
        Me.chkCESSIONIINTRA.Size = New System.Drawing.Size(168, 20)
        Me.chkCESSIONIINTRA.TabIndex = 3
        '
        'chkESPORTAZIONI
        '
        Me.chkESPORTAZIONI.Location = New System.Drawing.Point(265, 26)
        Me.chkESPORTAZIONI.Name = "chkESPORTAZIONI"
        Me.chkESPORTAZIONI.Properties.Caption = "Esportazioni (2)"
        Me.chkESPORTAZIONI.Size = New System.Drawing.Size(110, 20)
        Me.chkESPORTAZIONI.TabIndex = 2
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(5, 29)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(22, 13)
        Me.Label51.TabIndex = 0
        Me.Label51.Text = "A2"
        '
        'chkDICIVAPRESENTATA
        '
        Me.chkDICIVAPRESENTATA.Location = New System.Drawing.Point(34, 26)
        Me.chkDICIVAPRESENTATA.Name = "chkDICIVAPRESENTATA"
        Me.chkDICIVAPRESENTATA.Properties.Caption = "Dichiarazione annuale IVA presentata (1)"
        Me.chkDICIVAPRESENTATA.Size = New System.Drawing.Size(225, 20)
        Me.chkDICIVAPRESENTATA.TabIndex = 1
        '
        'grpQA1
        '
        Me.grpQA1.Controls.Add(Me.optTIPOPLAFON_2)
        Me.grpQA1.Controls.Add(Me.optTIPOPLAFON_1)
        Me.grpQA1.Controls.Add(Me.Label50)
        Me.grpQA1.Location = New System.Drawing.Point(8, 232)
        Me.grpQA1.Name = "grpQA1"
        Me.grpQA1.Size = New System.Drawing.Size(174, 46)
        Me.grpQA1.TabIndex = 8
        Me.grpQA1.Text = "Quadro A - Tipo"
        '
        'optTIPOPLAFON_2
        '
        Me.optTIPOPLAFON_2.AutoSize = True
        Me.optTIPOPLAFON_2.Location = New System.Drawing.Point(91, 26)
        Me.optTIPOPLAFON_2.Name = "optTIPOPLAFON_2"
        Me.optTIPOPLAFON_2.Size = New System.Drawing.Size(55, 17)
        Me.optTIPOPLAFON_2.TabIndex = 2
        Me.optTIPOPLAFON_2.Text = "Mobile"
        Me.optTIPOPLAFON_2.UseVisualStyleBackColor = True
        '
        'optTIPOPLAFON_1
        '
        Me.optTIPOPLAFON_1.AutoSize = True
        Me.optTIPOPLAFON_1.Checked = True
        Me.optTIPOPLAFON_1.Location = New System.Drawing.Point(36, 26)
        Me.optTIPOPLAFON_1.Name = "optTIPOPLAFON_1"
        Me.optTIPOPLAFON_1.Size = New System.Drawing.Size(49, 17)
        Me.optTIPOPLAFON_1.TabIndex = 1
        Me.optTIPOPLAFON_1.TabStop = True
        Me.optTIPOPLAFON_1.Text = "Fisso"
        Me.optTIPOPLAFON_1.UseVisualStyleBackColor = True
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(8, 28)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(22, 13)
        Me.Label50.TabIndex = 0
        Me.Label50.Text = "A1"
        '
        'grpDichiarazione
        '
        Me.grpDichiarazione.Controls.Add(Me.GroupControl1)
        Me.grpDichiarazione.Controls.Add(Me.txtDESCRIZIONEMERCE)
        Me.grpDichiarazione.Controls.Add(Me.Label22)
        Me.grpDichiarazione.Controls.Add(Me.lblANNODICHIARAZIONE)
        Me.grpDichiarazione.Controls.Add(Me.Label21)
        Me.grpDichiarazione.Controls.Add(Me.optIMPORTAZIONI)
        Me.grpDichiarazione.Controls.Add(Me.optACQUISTI)
        Me.grpDichiarazione.Controls.Add(Me.Label15)
        Me.grpDichiarazione.Location = New System.Drawing.Point(8, 50)
        Me.grpDichiarazione.Name = "grpDichiarazione"
        Me.grpDichiarazione.Size = New System.Drawing.Size(862, 180)
        Me.grpDichiarazione.TabIndex = 4
        Me.grpDichiarazione.Text = "DICHIARAZIONE"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.txtIMPOPERAZIONE)
        Me.GroupControl1.Controls.Add(Me.txtIMPFINOACONCORRENZA)
        Me.GroupControl1.Controls.Add(Me.Label40)
        Me.GroupControl1.Controls.Add(Me.Label42)
        Me.GroupControl1.Controls.Add(Me.optDicRif2)
        Me.GroupControl1.Controls.Add(Me.optDicRif1)
        Me.GroupControl1.Controls.Add(Me.Label23)
        Me.GroupControl1.Controls.Add(Me.Label1)
        Me.GroupControl1.GroupStyle = DevExpress.Utils.GroupStyle.Title
        Me.GroupControl1.Location = New System.Drawing.Point(5, 94)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(426, 81)
        Me.GroupControl1.TabIndex = 7
        Me.GroupControl1.Text = "LA DICHIARAZIONE SI RIFERISCE A:"
        '
        'txtIMPOPERAZIONE
        '
        Me.txtIMPOPERAZIONE.EditValue = "0,00"
        Me.txtIMPOPERAZIONE.Enabled = False
        Me.txtIMPOPERAZIONE.Location = New System.Drawing.Point(279, 25)
        Me.txtIMPOPERAZIONE.Name = "txtIMPOPERAZIONE"
        Me.txtIMPOPERAZIONE.Properties.Appearance.Options.UseTextOptions = True
        Me.txtIMPOPERAZIONE.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtIMPOPERAZIONE.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtIMPOPERAZIONE.Properties.MaskSettings.Set("MaskManagerSignature", "allowNull=False")
        Me.txtIMPOPERAZIONE.Properties.MaskSettings.Set("mask", "n")
        Me.txtIMPOPERAZIONE.Properties.MaskSettings.Set("culture", "it")
        Me.txtIMPOPERAZIONE.Properties.UseMaskAsDisplayFormat = True
        Me.txtIMPOPERAZIONE.Size = New System.Drawing.Size(120, 20)
        Me.txtIMPOPERAZIONE.TabIndex = 11
        '
        'txtIMPFINOACONCORRENZA
        '
        Me.txtIMPFINOACONCORRENZA.EditValue = "0,00"
        Me.txtIMPFINOACONCORRENZA.Location = New System.Drawing.Point(279, 53)
        Me.txtIMPFINOACONCORRENZA.Name = "txtIMPFINOACONCORRENZA"
        Me.txtIMPFINOACONCORRENZA.Properties.Appearance.Options.UseTextOptions = True
        Me.txtIMPFINOACONCORRENZA.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtIMPFINOACONCORRENZA.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtIMPFINOACONCORRENZA.Properties.MaskSettings.Set("MaskManagerSignature", "allowNull=False")
        Me.txtIMPFINOACONCORRENZA.Properties.MaskSettings.Set("mask", "n")
        Me.txtIMPFINOACONCORRENZA.Properties.UseMaskAsDisplayFormat = True
        Me.txtIMPFINOACONCORRENZA.Size = New System.Drawing.Size(120, 20)
        Me.txtIMPFINOACONCORRENZA.TabIndex = 10
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(260, 30)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(13, 13)
        Me.Label40.TabIndex = 2
        Me.Label40.Text = "1"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(260, 56)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(13, 13)
        Me.Label42.TabIndex = 5
        Me.Label42.Text = "2"
        '
        'optDicRif2
        '
        Me.optDicRif2.AutoSize = True
        Me.optDicRif2.Checked = True
        Me.optDicRif2.Location = New System.Drawing.Point(5, 54)
        Me.optDicRif2.Name = "optDicRif2"
        Me.optDicRif2.Size = New System.Drawing.Size(202, 17)
        Me.optDicRif2.TabIndex = 4
        Me.optDicRif2.TabStop = True
        Me.optDicRif2.Text = "operazioni fino a concorrenza di euro"
        Me.optDicRif2.UseVisualStyleBackColor = True
        '
        'optDicRif1
        '
        Me.optDicRif1.AutoSize = True
        Me.optDicRif1.Location = New System.Drawing.Point(5, 26)
        Me.optDicRif1.Name = "optDicRif1"
        Me.optDicRif1.Size = New System.Drawing.Size(249, 17)
        Me.optDicRif1.TabIndex = 0
        Me.optDicRif1.Text = "una sola operazione per un importo fino a euro"
        Me.optDicRif1.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 34)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(397, 13)
        Me.Label23.TabIndex = 3
        Me.Label23.Text = "_________________________________________________________________"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 63)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(397, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "_________________________________________________________________"
        '
        'txtDESCRIZIONEMERCE
        '
        Me.txtDESCRIZIONEMERCE.Location = New System.Drawing.Point(192, 72)
        Me.txtDESCRIZIONEMERCE.Name = "txtDESCRIZIONEMERCE"
        Me.txtDESCRIZIONEMERCE.Properties.MaxLength = 100
        Me.txtDESCRIZIONEMERCE.Size = New System.Drawing.Size(624, 20)
        Me.txtDESCRIZIONEMERCE.TabIndex = 6
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(5, 75)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(172, 13)
        Me.Label22.TabIndex = 5
        Me.Label22.Text = "e chiedo di acquistare o importare "
        '
        'lblANNODICHIARAZIONE
        '
        Me.lblANNODICHIARAZIONE.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblANNODICHIARAZIONE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblANNODICHIARAZIONE.Location = New System.Drawing.Point(393, 56)
        Me.lblANNODICHIARAZIONE.Name = "lblANNODICHIARAZIONE"
        Me.lblANNODICHIARAZIONE.Size = New System.Drawing.Size(38, 13)
        Me.lblANNODICHIARAZIONE.TabIndex = 4
        Me.lblANNODICHIARAZIONE.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(200, 56)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(187, 13)
        Me.Label21.TabIndex = 3
        Me.Label21.Text = "senza applicazione dell'IVA nell'ANNO "
        '
        'optIMPORTAZIONI
        '
        Me.optIMPORTAZIONI.AutoSize = True
        Me.optIMPORTAZIONI.Location = New System.Drawing.Point(94, 54)
        Me.optIMPORTAZIONI.Name = "optIMPORTAZIONI"
        Me.optIMPORTAZIONI.Size = New System.Drawing.Size(100, 17)
        Me.optIMPORTAZIONI.TabIndex = 2
        Me.optIMPORTAZIONI.Text = "IMPORTAZIONI"
        Me.optIMPORTAZIONI.UseVisualStyleBackColor = True
        '
        'optACQUISTI
        '
        Me.optACQUISTI.AutoSize = True
        Me.optACQUISTI.Checked = True
        Me.optACQUISTI.Location = New System.Drawing.Point(14, 54)
        Me.optACQUISTI.Name = "optACQUISTI"
        Me.optACQUISTI.Size = New System.Drawing.Size(74, 17)
        Me.optACQUISTI.TabIndex = 1
        Me.optACQUISTI.TabStop = True
        Me.optACQUISTI.Text = "ACQUISTI"
        Me.optACQUISTI.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(5, 32)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(676, 13)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Intendo avvalermi della facoltà, prevista per i soggetti che hanno effettuato ces" & _
    "sioni all'importazione od operazioni assimilate, di effettuare "
        '
        'grpNumero
        '
        Me.grpNumero.Controls.Add(Me.txtNUMERO)
        Me.grpNumero.GroupStyle = DevExpress.Utils.GroupStyle.Title
        Me.grpNumero.Location = New System.Drawing.Point(8, 3)
        Me.grpNumero.Name = "grpNumero"
        Me.grpNumero.Size = New System.Drawing.Size(179, 45)
        Me.grpNumero.TabIndex = 2
        Me.grpNumero.Text = "N. da cui iniziare la generazione"
        '
        'txtNUMERO
        '
        Me.txtNUMERO.EditValue = 1
        Me.txtNUMERO.Location = New System.Drawing.Point(17, 21)
        Me.txtNUMERO.Name = "txtNUMERO"
        Me.txtNUMERO.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtNUMERO.Properties.Appearance.Options.UseFont = True
        Me.txtNUMERO.Properties.Appearance.Options.UseTextOptions = True
        Me.txtNUMERO.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtNUMERO.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtNUMERO.Properties.MaskSettings.Set("MaskManagerSignature", "allowNull=False")
        Me.txtNUMERO.Properties.MaskSettings.Set("mask", "d")
        Me.txtNUMERO.Size = New System.Drawing.Size(134, 20)
        Me.txtNUMERO.TabIndex = 0
        '
        'frmGeneraModelliDaAnag
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1248, 579)
        Me.Controls.Add(Me.tabModello)
        Me.Controls.Add(Me.RibbonStatusBar1)
        Me.Controls.Add(Me.RibbonControl1)
        Me.IconOptions.Image = CType(resources.GetObject("frmGeneraModelliDaAnag.IconOptions.Image"), System.Drawing.Image)
        Me.Name = "frmGeneraModelliDaAnag"
        Me.Ribbon = Me.RibbonControl1
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.StatusBar = Me.RibbonStatusBar1
        Me.Text = "Generazione automatica modelli da anagrafiche"
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pgbTempo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabModello, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabModello.ResumeLayout(False)
        Me.tabAnagrafiche.ResumeLayout(False)
        CType(Me.GridControlAnagrafiche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSetElenco, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTableANA_DESTINATARI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewAnagrafiche, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDichiarazione.ResumeLayout(False)
        CType(Me.grpImpegno, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpImpegno.ResumeLayout(False)
        Me.grpImpegno.PerformLayout()
        CType(Me.txtDATAIMPEGNO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFIRMASTINT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpFirma, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFirma.ResumeLayout(False)
        Me.grpFirma.PerformLayout()
        CType(Me.txtDATAFIRMA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFIRMAST.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpQA2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpQA2.ResumeLayout(False)
        Me.grpQA2.PerformLayout()
        CType(Me.chkOPSTRAORDINARIE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOPASSIMILATE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCESSIONISANMARINO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCESSIONIINTRA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkESPORTAZIONI.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDICIVAPRESENTATA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpQA1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpQA1.ResumeLayout(False)
        Me.grpQA1.PerformLayout()
        CType(Me.grpDichiarazione, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDichiarazione.ResumeLayout(False)
        Me.grpDichiarazione.PerformLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.txtIMPOPERAZIONE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIMPFINOACONCORRENZA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDESCRIZIONEMERCE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpNumero, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpNumero.ResumeLayout(False)
        CType(Me.txtNUMERO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents RibbonControl1 As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents BarEditItem1 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents BarStaticItemAzienda As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents RibbonStatusBar1 As DevExpress.XtraBars.Ribbon.RibbonStatusBar
    Friend WithEvents BarEditItem3 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents BarEditItem2 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents tabModello As DevExpress.XtraBars.Navigation.TabPane
    Friend WithEvents tabAnagrafiche As DevExpress.XtraBars.Navigation.TabNavigationPage
    Friend WithEvents tabDichiarazione As DevExpress.XtraBars.Navigation.TabNavigationPage
    Friend WithEvents DataSetElenco As System.Data.DataSet
    Friend WithEvents DataTableANA_DESTINATARI As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents GridControlAnagrafiche As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewAnagrafiche As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colDESTCF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDESTPIVA As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDESTDENOMINAZIONE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDESTCOGNOME As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDESTNOME As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDESTSESSO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmdModello As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents grpNumero As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtNUMERO As DevExpress.XtraEditors.TextEdit
    Friend WithEvents grpDichiarazione As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents optDicRif2 As System.Windows.Forms.RadioButton
    Friend WithEvents optDicRif1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDESCRIZIONEMERCE As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lblANNODICHIARAZIONE As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents optIMPORTAZIONI As System.Windows.Forms.RadioButton
    Friend WithEvents optACQUISTI As System.Windows.Forms.RadioButton
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents grpQA1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents optTIPOPLAFON_2 As System.Windows.Forms.RadioButton
    Friend WithEvents optTIPOPLAFON_1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents grpQA2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents chkOPSTRAORDINARIE As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkOPASSIMILATE As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkCESSIONISANMARINO As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkCESSIONIINTRA As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkESPORTAZIONI As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents chkDICIVAPRESENTATA As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents grpImpegno As DevExpress.XtraEditors.GroupControl
    Friend WithEvents optTIPO_IMPEGNO_2 As System.Windows.Forms.RadioButton
    Friend WithEvents optTIPO_IMPEGNO_1 As System.Windows.Forms.RadioButton
    Friend WithEvents txtFIRMASTINT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblINTCF As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents grpFirma As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtFIRMAST As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmdGenera As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents RepositoryItemProgressBar1 As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
    Friend WithEvents BarEditItempgbTempo As DevExpress.XtraBars.BarEditItem
    Friend WithEvents pgbTempo As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
    Friend WithEvents txtIMPOPERAZIONE As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtIMPFINOACONCORRENZA As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtDATAFIRMA As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtDATAIMPEGNO As DevExpress.XtraEditors.TextEdit
End Class
