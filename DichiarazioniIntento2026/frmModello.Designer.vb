Partial Class frmModello
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmModello))
        Me.RibbonStatusBar = New DevExpress.XtraBars.Ribbon.RibbonStatusBar()
        Me.BarStaticItemAzienda = New DevExpress.XtraBars.BarStaticItem()
        Me.RibbonControl = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.BarButtonItemSalva = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItemAziende = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItemTelematico = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItemPDF = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItemElimina = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItemInfo = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItemAnagrafiche = New DevExpress.XtraBars.BarButtonItem()
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroupSAE = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.FolderBrowserDialogCartellaSingoliFile = New System.Windows.Forms.FolderBrowserDialog()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.tabModello = New DevExpress.XtraBars.Navigation.TabPane()
        Me.UiTabPageDati = New DevExpress.XtraBars.Navigation.TabNavigationPage()
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl()
        Me.optTIPO_IMPEGNO_2 = New System.Windows.Forms.RadioButton()
        Me.optTIPO_IMPEGNO_1 = New System.Windows.Forms.RadioButton()
        Me.txtFIRMASTINT = New DevExpress.XtraEditors.TextEdit()
        Me.txtDATAIMPEGNO = New DevExpress.XtraEditors.TextEdit()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblINTCF = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.chkFIRMA = New DevExpress.XtraEditors.CheckEdit()
        Me.txtDATAFIRMA = New DevExpress.XtraEditors.TextEdit()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtFIRMAST = New DevExpress.XtraEditors.TextEdit()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblTEL = New System.Windows.Forms.Label()
        Me.lblEMAIL = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.lblRSESSO = New System.Windows.Forms.Label()
        Me.lblRPRNASCITA = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblRCODICECARICA = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.lblRCFSOC = New System.Windows.Forms.Label()
        Me.lblRDATANASCITA = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.lblRCF = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblRCOMUNENASCITA = New System.Windows.Forms.Label()
        Me.lblRDenominazione = New System.Windows.Forms.Label()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblPRNASCITA = New System.Windows.Forms.Label()
        Me.lblSESSO = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblPIVA = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.lblDATANASCITA = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.lblCOMUNENASCITA = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblCF = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblDenominazione = New System.Windows.Forms.Label()
        Me.grpTipoModello = New DevExpress.XtraEditors.GroupControl()
        Me.lblAnomalia = New System.Windows.Forms.Label()
        Me.lblDATACREAZIONEMOD = New System.Windows.Forms.Label()
        Me.lblID = New System.Windows.Forms.Label()
        Me.txtNUMERO = New DevExpress.XtraEditors.TextEdit()
        Me.UiTabPageDichiarazione = New DevExpress.XtraBars.Navigation.TabNavigationPage()
        Me.GroupControl8 = New DevExpress.XtraEditors.GroupControl()
        Me.GroupControl10 = New DevExpress.XtraEditors.GroupControl()
        Me.cmdHelp = New DevExpress.XtraEditors.SimpleButton()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.txtDESTPIVA = New DevExpress.XtraEditors.TextEdit()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtDESTDENOMINAZIONE = New DevExpress.XtraEditors.TextEdit()
        Me.optSessoF = New System.Windows.Forms.RadioButton()
        Me.optSessoM = New System.Windows.Forms.RadioButton()
        Me.txtDESTNOME = New DevExpress.XtraEditors.TextEdit()
        Me.txtDESTCOGNOME = New DevExpress.XtraEditors.TextEdit()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtDESTCF = New DevExpress.XtraEditors.TextEdit()
        Me.chkDOGANA = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl7 = New DevExpress.XtraEditors.GroupControl()
        Me.txtPROTOCOLLO2 = New DevExpress.XtraEditors.TextEdit()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtPROTOCOLLO1 = New DevExpress.XtraEditors.TextEdit()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.chkINTEGRATIVA = New DevExpress.XtraEditors.CheckEdit()
        Me.grpDichiarazione = New DevExpress.XtraEditors.GroupControl()
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl()
        Me.txtIMPFINOACONCORRENZA = New DevExpress.XtraEditors.TextEdit()
        Me.txtIMPOPERAZIONE = New DevExpress.XtraEditors.TextEdit()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.optDicRif2 = New System.Windows.Forms.RadioButton()
        Me.optDicRif1 = New System.Windows.Forms.RadioButton()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtDESCRIZIONEMERCE = New DevExpress.XtraEditors.TextEdit()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lblANNODICHIARAZIONE = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.optIMPORTAZIONI = New System.Windows.Forms.RadioButton()
        Me.optACQUISTI = New System.Windows.Forms.RadioButton()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.UiTabPageQuadroA = New DevExpress.XtraBars.Navigation.TabNavigationPage()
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
        Me.SplashScreenManager1 = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(DichiarazioniIntento2026.WaitForm1), True, True)
        CType(Me.RibbonControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabModello, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabModello.SuspendLayout()
        Me.UiTabPageDati.SuspendLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.txtFIRMASTINT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDATAIMPEGNO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.chkFIRMA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDATAFIRMA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFIRMAST.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.grpTipoModello, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTipoModello.SuspendLayout()
        CType(Me.txtNUMERO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPageDichiarazione.SuspendLayout()
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl8.SuspendLayout()
        CType(Me.GroupControl10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl10.SuspendLayout()
        CType(Me.txtDESTPIVA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDESTDENOMINAZIONE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDESTNOME.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDESTCOGNOME.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDESTCF.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDOGANA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl7.SuspendLayout()
        CType(Me.txtPROTOCOLLO2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPROTOCOLLO1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkINTEGRATIVA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpDichiarazione, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDichiarazione.SuspendLayout()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
        CType(Me.txtIMPFINOACONCORRENZA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIMPOPERAZIONE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDESCRIZIONEMERCE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPageQuadroA.SuspendLayout()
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
        Me.SuspendLayout()
        '
        'RibbonStatusBar
        '
        Me.RibbonStatusBar.ItemLinks.Add(Me.BarStaticItemAzienda)
        Me.RibbonStatusBar.Location = New System.Drawing.Point(0, 555)
        Me.RibbonStatusBar.Name = "RibbonStatusBar"
        Me.RibbonStatusBar.Ribbon = Me.RibbonControl
        Me.RibbonStatusBar.Size = New System.Drawing.Size(1248, 24)
        '
        'BarStaticItemAzienda
        '
        Me.BarStaticItemAzienda.Caption = "Azienda"
        Me.BarStaticItemAzienda.Id = 4
        Me.BarStaticItemAzienda.Name = "BarStaticItemAzienda"
        '
        'RibbonControl
        '
        Me.RibbonControl.AllowMinimizeRibbon = False
        '
        '
        '
        Me.RibbonControl.ExpandCollapseItem.Id = 0
        Me.RibbonControl.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl.ExpandCollapseItem, Me.BarButtonItemSalva, Me.BarStaticItemAzienda, Me.BarButtonItemAziende, Me.BarButtonItemTelematico, Me.BarButtonItemPDF, Me.BarButtonItemElimina, Me.BarButtonItemInfo, Me.BarButtonItemAnagrafiche})
        Me.RibbonControl.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl.MaxItemId = 13
        Me.RibbonControl.Name = "RibbonControl"
        Me.RibbonControl.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage1})
        Me.RibbonControl.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Office2019
        Me.RibbonControl.ShowApplicationButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.RibbonControl.ShowExpandCollapseButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.RibbonControl.ShowPageHeadersInFormCaption = DevExpress.Utils.DefaultBoolean.[False]
        Me.RibbonControl.ShowPageHeadersMode = DevExpress.XtraBars.Ribbon.ShowPageHeadersMode.ShowOnMultiplePages
        Me.RibbonControl.ShowQatLocationSelector = False
        Me.RibbonControl.ShowToolbarCustomizeItem = False
        Me.RibbonControl.Size = New System.Drawing.Size(1248, 89)
        Me.RibbonControl.StatusBar = Me.RibbonStatusBar
        Me.RibbonControl.Toolbar.ShowCustomizeItem = False
        '
        'BarButtonItemSalva
        '
        Me.BarButtonItemSalva.Caption = "Salva"
        Me.BarButtonItemSalva.Id = 1
        Me.BarButtonItemSalva.ImageOptions.SvgImage = CType(resources.GetObject("BarButtonItemSalva.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarButtonItemSalva.Name = "BarButtonItemSalva"
        '
        'BarButtonItemAziende
        '
        Me.BarButtonItemAziende.Caption = "Aziende"
        Me.BarButtonItemAziende.Id = 6
        Me.BarButtonItemAziende.ImageOptions.SvgImage = CType(resources.GetObject("BarButtonItemAziende.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarButtonItemAziende.Name = "BarButtonItemAziende"
        Me.BarButtonItemAziende.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarButtonItemTelematico
        '
        Me.BarButtonItemTelematico.Caption = "Crea file telematico"
        Me.BarButtonItemTelematico.Id = 7
        Me.BarButtonItemTelematico.ImageOptions.Image = CType(resources.GetObject("BarButtonItemTelematico.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItemTelematico.Name = "BarButtonItemTelematico"
        '
        'BarButtonItemPDF
        '
        Me.BarButtonItemPDF.Caption = "Salva e crea pdf"
        Me.BarButtonItemPDF.Id = 8
        Me.BarButtonItemPDF.ImageOptions.SvgImage = CType(resources.GetObject("BarButtonItemPDF.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarButtonItemPDF.Name = "BarButtonItemPDF"
        '
        'BarButtonItemElimina
        '
        Me.BarButtonItemElimina.Caption = "Elimina dichiarazione"
        Me.BarButtonItemElimina.Id = 9
        Me.BarButtonItemElimina.ImageOptions.SvgImage = CType(resources.GetObject("BarButtonItemElimina.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarButtonItemElimina.Name = "BarButtonItemElimina"
        '
        'BarButtonItemInfo
        '
        Me.BarButtonItemInfo.Caption = "Informazioni su..."
        Me.BarButtonItemInfo.Id = 10
        Me.BarButtonItemInfo.ImageOptions.SvgImage = CType(resources.GetObject("BarButtonItemInfo.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarButtonItemInfo.Name = "BarButtonItemInfo"
        '
        'BarButtonItemAnagrafiche
        '
        Me.BarButtonItemAnagrafiche.Caption = "Anagrafica destinatari"
        Me.BarButtonItemAnagrafiche.Id = 11
        Me.BarButtonItemAnagrafiche.ImageOptions.SvgImage = CType(resources.GetObject("BarButtonItemAnagrafiche.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarButtonItemAnagrafiche.Name = "BarButtonItemAnagrafiche"
        '
        'RibbonPage1
        '
        Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroupSAE, Me.RibbonPageGroup1})
        Me.RibbonPage1.Name = "RibbonPage1"
        Me.RibbonPage1.Text = "Dichiarazione d'Intento 2026"
        '
        'RibbonPageGroupSAE
        '
        Me.RibbonPageGroupSAE.ItemLinks.Add(Me.BarButtonItemAziende)
        Me.RibbonPageGroupSAE.ItemLinks.Add(Me.BarButtonItemSalva)
        Me.RibbonPageGroupSAE.ItemLinks.Add(Me.BarButtonItemTelematico)
        Me.RibbonPageGroupSAE.ItemLinks.Add(Me.BarButtonItemPDF)
        Me.RibbonPageGroupSAE.ItemLinks.Add(Me.BarButtonItemElimina)
        Me.RibbonPageGroupSAE.Name = "RibbonPageGroupSAE"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarButtonItemInfo)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarButtonItemAnagrafiche)
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.Text = "RibbonPageGroup1"
        '
        'FolderBrowserDialogCartellaSingoliFile
        '
        Me.FolderBrowserDialogCartellaSingoliFile.Description = "Seleziona la cartella di destinazione"
        '
        'tabModello
        '
        Me.tabModello.Controls.Add(Me.UiTabPageDati)
        Me.tabModello.Controls.Add(Me.UiTabPageDichiarazione)
        Me.tabModello.Controls.Add(Me.UiTabPageQuadroA)
        Me.tabModello.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabModello.Location = New System.Drawing.Point(0, 89)
        Me.tabModello.Name = "tabModello"
        Me.tabModello.Pages.AddRange(New DevExpress.XtraBars.Navigation.NavigationPageBase() {Me.UiTabPageDati, Me.UiTabPageDichiarazione, Me.UiTabPageQuadroA})
        Me.tabModello.RegularSize = New System.Drawing.Size(1248, 466)
        Me.tabModello.SelectedPage = Me.UiTabPageDati
        Me.tabModello.Size = New System.Drawing.Size(1248, 466)
        Me.tabModello.TabIndex = 0
        '
        'UiTabPageDati
        '
        Me.UiTabPageDati.Caption = "Dati generali e anagrafici dichiarazione"
        Me.UiTabPageDati.Controls.Add(Me.GroupControl5)
        Me.UiTabPageDati.Controls.Add(Me.GroupControl1)
        Me.UiTabPageDati.Controls.Add(Me.GroupControl4)
        Me.UiTabPageDati.Controls.Add(Me.GroupControl3)
        Me.UiTabPageDati.Controls.Add(Me.GroupControl2)
        Me.UiTabPageDati.Controls.Add(Me.grpTipoModello)
        Me.UiTabPageDati.Name = "UiTabPageDati"
        Me.UiTabPageDati.Size = New System.Drawing.Size(1248, 433)
        '
        'GroupControl5
        '
        Me.GroupControl5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl5.Controls.Add(Me.optTIPO_IMPEGNO_2)
        Me.GroupControl5.Controls.Add(Me.optTIPO_IMPEGNO_1)
        Me.GroupControl5.Controls.Add(Me.txtFIRMASTINT)
        Me.GroupControl5.Controls.Add(Me.txtDATAIMPEGNO)
        Me.GroupControl5.Controls.Add(Me.Label28)
        Me.GroupControl5.Controls.Add(Me.Label4)
        Me.GroupControl5.Controls.Add(Me.lblINTCF)
        Me.GroupControl5.Controls.Add(Me.Label30)
        Me.GroupControl5.Location = New System.Drawing.Point(444, 353)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(794, 74)
        Me.GroupControl5.TabIndex = 5
        Me.GroupControl5.Text = "FIRMA INTERMEDIARIO"
        '
        'optTIPO_IMPEGNO_2
        '
        Me.optTIPO_IMPEGNO_2.AutoSize = True
        Me.optTIPO_IMPEGNO_2.Location = New System.Drawing.Point(537, 47)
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
        Me.optTIPO_IMPEGNO_1.Location = New System.Drawing.Point(537, 27)
        Me.optTIPO_IMPEGNO_1.Name = "optTIPO_IMPEGNO_1"
        Me.optTIPO_IMPEGNO_1.Size = New System.Drawing.Size(253, 17)
        Me.optTIPO_IMPEGNO_1.TabIndex = 6
        Me.optTIPO_IMPEGNO_1.TabStop = True
        Me.optTIPO_IMPEGNO_1.Text = "(1) Comunicazione predisposta dal contribuente"
        Me.optTIPO_IMPEGNO_1.UseVisualStyleBackColor = True
        '
        'txtFIRMASTINT
        '
        Me.txtFIRMASTINT.Location = New System.Drawing.Point(285, 43)
        Me.txtFIRMASTINT.Name = "txtFIRMASTINT"
        Me.txtFIRMASTINT.Properties.MaxLength = 30
        Me.txtFIRMASTINT.Size = New System.Drawing.Size(246, 20)
        Me.txtFIRMASTINT.TabIndex = 5
        '
        'txtDATAIMPEGNO
        '
        Me.txtDATAIMPEGNO.EditValue = ""
        Me.txtDATAIMPEGNO.Location = New System.Drawing.Point(176, 44)
        Me.txtDATAIMPEGNO.Name = "txtDATAIMPEGNO"
        Me.txtDATAIMPEGNO.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.SimpleMaskManager))
        Me.txtDATAIMPEGNO.Properties.MaskSettings.Set("MaskManagerSignature", "ignoreMaskBlank=True")
        Me.txtDATAIMPEGNO.Properties.MaskSettings.Set("mask", "00/00/0000")
        Me.txtDATAIMPEGNO.Properties.MaxLength = 10
        Me.txtDATAIMPEGNO.Size = New System.Drawing.Size(103, 20)
        Me.txtDATAIMPEGNO.TabIndex = 3
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(282, 27)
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
        Me.Label4.Location = New System.Drawing.Point(173, 30)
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
        Me.lblINTCF.Location = New System.Drawing.Point(10, 44)
        Me.lblINTCF.Name = "lblINTCF"
        Me.lblINTCF.Size = New System.Drawing.Size(160, 20)
        Me.lblINTCF.TabIndex = 1
        Me.lblINTCF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(8, 31)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(159, 13)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "Codice fiscale dell'intermediario:"
        '
        'GroupControl1
        '
        Me.GroupControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl1.Controls.Add(Me.chkFIRMA)
        Me.GroupControl1.Controls.Add(Me.txtDATAFIRMA)
        Me.GroupControl1.Controls.Add(Me.Label29)
        Me.GroupControl1.Controls.Add(Me.txtFIRMAST)
        Me.GroupControl1.Controls.Add(Me.Label7)
        Me.GroupControl1.Location = New System.Drawing.Point(12, 353)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(426, 74)
        Me.GroupControl1.TabIndex = 4
        Me.GroupControl1.Text = "FIRMA"
        '
        'chkFIRMA
        '
        Me.chkFIRMA.EditValue = True
        Me.chkFIRMA.Location = New System.Drawing.Point(8, 26)
        Me.chkFIRMA.Name = "chkFIRMA"
        Me.chkFIRMA.Properties.Caption = "Firmato"
        Me.chkFIRMA.Size = New System.Drawing.Size(56, 20)
        Me.chkFIRMA.TabIndex = 0
        '
        'txtDATAFIRMA
        '
        Me.txtDATAFIRMA.EditValue = ""
        Me.txtDATAFIRMA.Location = New System.Drawing.Point(73, 43)
        Me.txtDATAFIRMA.Name = "txtDATAFIRMA"
        Me.txtDATAFIRMA.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.SimpleMaskManager))
        Me.txtDATAFIRMA.Properties.MaskSettings.Set("MaskManagerSignature", "ignoreMaskBlank=True")
        Me.txtDATAFIRMA.Properties.MaskSettings.Set("mask", "00/00/0000")
        Me.txtDATAFIRMA.Properties.MaxLength = 10
        Me.txtDATAFIRMA.Size = New System.Drawing.Size(103, 20)
        Me.txtDATAFIRMA.TabIndex = 2
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(179, 29)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(210, 13)
        Me.Label29.TabIndex = 3
        Me.Label29.Text = "Firma in stampa del dichiarante (facoltativo)"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFIRMAST
        '
        Me.txtFIRMAST.Location = New System.Drawing.Point(182, 43)
        Me.txtFIRMAST.Name = "txtFIRMAST"
        Me.txtFIRMAST.Properties.MaxLength = 30
        Me.txtFIRMAST.Size = New System.Drawing.Size(239, 20)
        Me.txtFIRMAST.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(70, 29)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Data della firma"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupControl4
        '
        Me.GroupControl4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl4.Controls.Add(Me.Label2)
        Me.GroupControl4.Controls.Add(Me.lblTEL)
        Me.GroupControl4.Controls.Add(Me.lblEMAIL)
        Me.GroupControl4.Controls.Add(Me.Label3)
        Me.GroupControl4.Location = New System.Drawing.Point(12, 292)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(1224, 55)
        Me.GroupControl4.TabIndex = 3
        Me.GroupControl4.Text = "RECAPITI"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(5, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Telefono, fax"
        '
        'lblTEL
        '
        Me.lblTEL.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTEL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTEL.Location = New System.Drawing.Point(83, 28)
        Me.lblTEL.Name = "lblTEL"
        Me.lblTEL.Size = New System.Drawing.Size(340, 20)
        Me.lblTEL.TabIndex = 1
        Me.lblTEL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEMAIL
        '
        Me.lblEMAIL.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblEMAIL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEMAIL.Location = New System.Drawing.Point(577, 28)
        Me.lblEMAIL.Name = "lblEMAIL"
        Me.lblEMAIL.Size = New System.Drawing.Size(585, 20)
        Me.lblEMAIL.TabIndex = 3
        Me.lblEMAIL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(429, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(142, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Indirizzo di posta elettronica"
        '
        'GroupControl3
        '
        Me.GroupControl3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl3.Controls.Add(Me.Label43)
        Me.GroupControl3.Controls.Add(Me.Label36)
        Me.GroupControl3.Controls.Add(Me.lblRSESSO)
        Me.GroupControl3.Controls.Add(Me.lblRPRNASCITA)
        Me.GroupControl3.Controls.Add(Me.Label6)
        Me.GroupControl3.Controls.Add(Me.lblRCODICECARICA)
        Me.GroupControl3.Controls.Add(Me.Label8)
        Me.GroupControl3.Controls.Add(Me.Label41)
        Me.GroupControl3.Controls.Add(Me.lblRCFSOC)
        Me.GroupControl3.Controls.Add(Me.lblRDATANASCITA)
        Me.GroupControl3.Controls.Add(Me.Label11)
        Me.GroupControl3.Controls.Add(Me.Label39)
        Me.GroupControl3.Controls.Add(Me.lblRCF)
        Me.GroupControl3.Controls.Add(Me.Label13)
        Me.GroupControl3.Controls.Add(Me.lblRCOMUNENASCITA)
        Me.GroupControl3.Controls.Add(Me.lblRDenominazione)
        Me.GroupControl3.Location = New System.Drawing.Point(12, 176)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(1224, 110)
        Me.GroupControl3.TabIndex = 2
        Me.GroupControl3.Text = "DATI RELATIVI AL RAPPRESENTANTE FIRMATARIO DELLA DICHIARAZIONE"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(787, 87)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(82, 13)
        Me.Label43.TabIndex = 15
        Me.Label43.Text = "Provincia (sigla)"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(708, 59)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(64, 13)
        Me.Label36.TabIndex = 8
        Me.Label36.Text = "Sesso (M/F)"
        '
        'lblRSESSO
        '
        Me.lblRSESSO.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblRSESSO.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRSESSO.Location = New System.Drawing.Point(778, 55)
        Me.lblRSESSO.Name = "lblRSESSO"
        Me.lblRSESSO.Size = New System.Drawing.Size(30, 20)
        Me.lblRSESSO.TabIndex = 9
        Me.lblRSESSO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRPRNASCITA
        '
        Me.lblRPRNASCITA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblRPRNASCITA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRPRNASCITA.Location = New System.Drawing.Point(875, 83)
        Me.lblRPRNASCITA.Name = "lblRPRNASCITA"
        Me.lblRPRNASCITA.Size = New System.Drawing.Size(78, 20)
        Me.lblRPRNASCITA.TabIndex = 0
        Me.lblRPRNASCITA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(251, 34)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Codice carica"
        '
        'lblRCODICECARICA
        '
        Me.lblRCODICECARICA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblRCODICECARICA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRCODICECARICA.Location = New System.Drawing.Point(329, 30)
        Me.lblRCODICECARICA.Name = "lblRCODICECARICA"
        Me.lblRCODICECARICA.Size = New System.Drawing.Size(30, 20)
        Me.lblRCODICECARICA.TabIndex = 3
        Me.lblRCODICECARICA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(379, 34)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(199, 13)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Codice fiscale società o ente dichiarante"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(7, 87)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(78, 13)
        Me.Label41.TabIndex = 10
        Me.Label41.Text = "Data di nascita"
        '
        'lblRCFSOC
        '
        Me.lblRCFSOC.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblRCFSOC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRCFSOC.Location = New System.Drawing.Point(583, 30)
        Me.lblRCFSOC.Name = "lblRCFSOC"
        Me.lblRCFSOC.Size = New System.Drawing.Size(160, 20)
        Me.lblRCFSOC.TabIndex = 5
        Me.lblRCFSOC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRDATANASCITA
        '
        Me.lblRDATANASCITA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblRDATANASCITA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRDATANASCITA.Location = New System.Drawing.Point(91, 83)
        Me.lblRDATANASCITA.Name = "lblRDATANASCITA"
        Me.lblRDATANASCITA.Size = New System.Drawing.Size(100, 20)
        Me.lblRDATANASCITA.TabIndex = 11
        Me.lblRDATANASCITA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(5, 34)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(76, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Codice fiscale:"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(197, 87)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(178, 13)
        Me.Label39.TabIndex = 13
        Me.Label39.Text = "Comune (o Stato estero) di nascita."
        '
        'lblRCF
        '
        Me.lblRCF.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblRCF.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRCF.Location = New System.Drawing.Point(85, 30)
        Me.lblRCF.Name = "lblRCF"
        Me.lblRCF.Size = New System.Drawing.Size(160, 20)
        Me.lblRCF.TabIndex = 1
        Me.lblRCF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(5, 59)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(91, 13)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "Cognome e Nome"
        '
        'lblRCOMUNENASCITA
        '
        Me.lblRCOMUNENASCITA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblRCOMUNENASCITA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRCOMUNENASCITA.Location = New System.Drawing.Point(381, 83)
        Me.lblRCOMUNENASCITA.Name = "lblRCOMUNENASCITA"
        Me.lblRCOMUNENASCITA.Size = New System.Drawing.Size(400, 20)
        Me.lblRCOMUNENASCITA.TabIndex = 14
        Me.lblRCOMUNENASCITA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRDenominazione
        '
        Me.lblRDenominazione.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblRDenominazione.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRDenominazione.Location = New System.Drawing.Point(102, 55)
        Me.lblRDenominazione.Name = "lblRDenominazione"
        Me.lblRDenominazione.Size = New System.Drawing.Size(600, 20)
        Me.lblRDenominazione.TabIndex = 7
        Me.lblRDenominazione.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupControl2
        '
        Me.GroupControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl2.Controls.Add(Me.Label35)
        Me.GroupControl2.Controls.Add(Me.Label17)
        Me.GroupControl2.Controls.Add(Me.lblPRNASCITA)
        Me.GroupControl2.Controls.Add(Me.lblSESSO)
        Me.GroupControl2.Controls.Add(Me.Label1)
        Me.GroupControl2.Controls.Add(Me.lblPIVA)
        Me.GroupControl2.Controls.Add(Me.Label31)
        Me.GroupControl2.Controls.Add(Me.lblDATANASCITA)
        Me.GroupControl2.Controls.Add(Me.Label33)
        Me.GroupControl2.Controls.Add(Me.lblCOMUNENASCITA)
        Me.GroupControl2.Controls.Add(Me.Label5)
        Me.GroupControl2.Controls.Add(Me.lblCF)
        Me.GroupControl2.Controls.Add(Me.Label10)
        Me.GroupControl2.Controls.Add(Me.lblDenominazione)
        Me.GroupControl2.Location = New System.Drawing.Point(12, 63)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(1224, 107)
        Me.GroupControl2.TabIndex = 1
        Me.GroupControl2.Text = "DATI DEL DICHIARANTE"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(790, 85)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(82, 13)
        Me.Label35.TabIndex = 12
        Me.Label35.Text = "Provincia (sigla)"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(874, 61)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(64, 13)
        Me.Label17.TabIndex = 6
        Me.Label17.Text = "Sesso (M/F)"
        '
        'lblPRNASCITA
        '
        Me.lblPRNASCITA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPRNASCITA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPRNASCITA.Location = New System.Drawing.Point(878, 81)
        Me.lblPRNASCITA.Name = "lblPRNASCITA"
        Me.lblPRNASCITA.Size = New System.Drawing.Size(78, 20)
        Me.lblPRNASCITA.TabIndex = 13
        Me.lblPRNASCITA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSESSO
        '
        Me.lblSESSO.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSESSO.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSESSO.Location = New System.Drawing.Point(944, 57)
        Me.lblSESSO.Name = "lblSESSO"
        Me.lblSESSO.Size = New System.Drawing.Size(30, 20)
        Me.lblSESSO.TabIndex = 7
        Me.lblSESSO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(251, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Partita IVA:"
        '
        'lblPIVA
        '
        Me.lblPIVA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPIVA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPIVA.Location = New System.Drawing.Point(314, 31)
        Me.lblPIVA.Name = "lblPIVA"
        Me.lblPIVA.Size = New System.Drawing.Size(160, 20)
        Me.lblPIVA.TabIndex = 3
        Me.lblPIVA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(7, 85)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(78, 13)
        Me.Label31.TabIndex = 8
        Me.Label31.Text = "Data di nascita"
        '
        'lblDATANASCITA
        '
        Me.lblDATANASCITA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDATANASCITA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDATANASCITA.Location = New System.Drawing.Point(91, 81)
        Me.lblDATANASCITA.Name = "lblDATANASCITA"
        Me.lblDATANASCITA.Size = New System.Drawing.Size(100, 20)
        Me.lblDATANASCITA.TabIndex = 9
        Me.lblDATANASCITA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(197, 85)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(178, 13)
        Me.Label33.TabIndex = 10
        Me.Label33.Text = "Comune (o Stato estero) di nascita."
        '
        'lblCOMUNENASCITA
        '
        Me.lblCOMUNENASCITA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblCOMUNENASCITA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCOMUNENASCITA.Location = New System.Drawing.Point(381, 81)
        Me.lblCOMUNENASCITA.Name = "lblCOMUNENASCITA"
        Me.lblCOMUNENASCITA.Size = New System.Drawing.Size(400, 20)
        Me.lblCOMUNENASCITA.TabIndex = 11
        Me.lblCOMUNENASCITA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(5, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Codice fiscale:"
        '
        'lblCF
        '
        Me.lblCF.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblCF.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCF.Location = New System.Drawing.Point(85, 28)
        Me.lblCF.Name = "lblCF"
        Me.lblCF.Size = New System.Drawing.Size(160, 20)
        Me.lblCF.TabIndex = 1
        Me.lblCF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(5, 61)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(257, 13)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Cognome e Nome o Denominazione/Ragione sociale:"
        '
        'lblDenominazione
        '
        Me.lblDenominazione.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDenominazione.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDenominazione.Location = New System.Drawing.Point(268, 57)
        Me.lblDenominazione.Name = "lblDenominazione"
        Me.lblDenominazione.Size = New System.Drawing.Size(600, 20)
        Me.lblDenominazione.TabIndex = 5
        Me.lblDenominazione.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpTipoModello
        '
        Me.grpTipoModello.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpTipoModello.Controls.Add(Me.lblAnomalia)
        Me.grpTipoModello.Controls.Add(Me.lblDATACREAZIONEMOD)
        Me.grpTipoModello.Controls.Add(Me.lblID)
        Me.grpTipoModello.Controls.Add(Me.txtNUMERO)
        Me.grpTipoModello.Location = New System.Drawing.Point(12, 3)
        Me.grpTipoModello.Name = "grpTipoModello"
        Me.grpTipoModello.Size = New System.Drawing.Size(1224, 54)
        Me.grpTipoModello.TabIndex = 0
        Me.grpTipoModello.Text = "N. da cui iniziare la generazione"
        '
        'lblAnomalia
        '
        Me.lblAnomalia.AutoSize = True
        Me.lblAnomalia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnomalia.ForeColor = System.Drawing.Color.Red
        Me.lblAnomalia.Location = New System.Drawing.Point(156, 29)
        Me.lblAnomalia.Name = "lblAnomalia"
        Me.lblAnomalia.Size = New System.Drawing.Size(127, 13)
        Me.lblAnomalia.TabIndex = 1
        Me.lblAnomalia.Text = "Presenza di anomalie"
        Me.lblAnomalia.Visible = False
        '
        'lblDATACREAZIONEMOD
        '
        Me.lblDATACREAZIONEMOD.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDATACREAZIONEMOD.Location = New System.Drawing.Point(540, 27)
        Me.lblDATACREAZIONEMOD.Name = "lblDATACREAZIONEMOD"
        Me.lblDATACREAZIONEMOD.Size = New System.Drawing.Size(67, 18)
        Me.lblDATACREAZIONEMOD.TabIndex = 2
        Me.lblDATACREAZIONEMOD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDATACREAZIONEMOD.Visible = False
        '
        'lblID
        '
        Me.lblID.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblID.Location = New System.Drawing.Point(613, 29)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(67, 18)
        Me.lblID.TabIndex = 3
        Me.lblID.Text = "0"
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblID.Visible = False
        '
        'txtNUMERO
        '
        Me.txtNUMERO.EditValue = ""
        Me.txtNUMERO.Location = New System.Drawing.Point(16, 26)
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
        'UiTabPageDichiarazione
        '
        Me.UiTabPageDichiarazione.Caption = "Dichiarazione"
        Me.UiTabPageDichiarazione.Controls.Add(Me.GroupControl8)
        Me.UiTabPageDichiarazione.Controls.Add(Me.GroupControl7)
        Me.UiTabPageDichiarazione.Controls.Add(Me.grpDichiarazione)
        Me.UiTabPageDichiarazione.Name = "UiTabPageDichiarazione"
        Me.UiTabPageDichiarazione.Size = New System.Drawing.Size(1248, 433)
        '
        'GroupControl8
        '
        Me.GroupControl8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl8.Controls.Add(Me.GroupControl10)
        Me.GroupControl8.Controls.Add(Me.chkDOGANA)
        Me.GroupControl8.Location = New System.Drawing.Point(12, 249)
        Me.GroupControl8.Name = "GroupControl8"
        Me.GroupControl8.Size = New System.Drawing.Size(1224, 214)
        Me.GroupControl8.TabIndex = 2
        Me.GroupControl8.Text = "DESTINATARIO DELLA DICHIARAZIONE"
        '
        'GroupControl10
        '
        Me.GroupControl10.Controls.Add(Me.cmdHelp)
        Me.GroupControl10.Controls.Add(Me.Label49)
        Me.GroupControl10.Controls.Add(Me.txtDESTPIVA)
        Me.GroupControl10.Controls.Add(Me.Label16)
        Me.GroupControl10.Controls.Add(Me.Label18)
        Me.GroupControl10.Controls.Add(Me.txtDESTDENOMINAZIONE)
        Me.GroupControl10.Controls.Add(Me.optSessoF)
        Me.GroupControl10.Controls.Add(Me.optSessoM)
        Me.GroupControl10.Controls.Add(Me.txtDESTNOME)
        Me.GroupControl10.Controls.Add(Me.txtDESTCOGNOME)
        Me.GroupControl10.Controls.Add(Me.Label19)
        Me.GroupControl10.Controls.Add(Me.Label20)
        Me.GroupControl10.Controls.Add(Me.Label24)
        Me.GroupControl10.Controls.Add(Me.txtDESTCF)
        Me.GroupControl10.GroupStyle = DevExpress.Utils.GroupStyle.Title
        Me.GroupControl10.Location = New System.Drawing.Point(109, 26)
        Me.GroupControl10.Name = "GroupControl10"
        Me.GroupControl10.Size = New System.Drawing.Size(761, 147)
        Me.GroupControl10.TabIndex = 1
        Me.GroupControl10.Text = "Altra parte contraente"
        '
        'cmdHelp
        '
        Me.cmdHelp.ImageOptions.SvgImage = CType(resources.GetObject("cmdHelp.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.cmdHelp.Location = New System.Drawing.Point(15, 20)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(43, 36)
        Me.cmdHelp.TabIndex = 0
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(66, 59)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(162, 13)
        Me.Label49.TabIndex = 5
        Me.Label49.Text = "Denominazione o ragione sociale"
        '
        'txtDESTPIVA
        '
        Me.txtDESTPIVA.Location = New System.Drawing.Point(240, 36)
        Me.txtDESTPIVA.Name = "txtDESTPIVA"
        Me.txtDESTPIVA.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDESTPIVA.Properties.MaxLength = 11
        Me.txtDESTPIVA.Size = New System.Drawing.Size(120, 20)
        Me.txtDESTPIVA.TabIndex = 4
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(242, 20)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(59, 13)
        Me.Label16.TabIndex = 3
        Me.Label16.Text = "Partita IVA"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(66, 20)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(74, 13)
        Me.Label18.TabIndex = 1
        Me.Label18.Text = "Codice Fiscale"
        '
        'txtDESTDENOMINAZIONE
        '
        Me.txtDESTDENOMINAZIONE.Location = New System.Drawing.Point(64, 75)
        Me.txtDESTDENOMINAZIONE.Name = "txtDESTDENOMINAZIONE"
        Me.txtDESTDENOMINAZIONE.Properties.MaxLength = 60
        Me.txtDESTDENOMINAZIONE.Size = New System.Drawing.Size(670, 20)
        Me.txtDESTDENOMINAZIONE.TabIndex = 6
        '
        'optSessoF
        '
        Me.optSessoF.AutoSize = True
        Me.optSessoF.Location = New System.Drawing.Point(527, 115)
        Me.optSessoF.Name = "optSessoF"
        Me.optSessoF.Size = New System.Drawing.Size(31, 17)
        Me.optSessoF.TabIndex = 12
        Me.optSessoF.Text = "F"
        Me.optSessoF.UseVisualStyleBackColor = True
        '
        'optSessoM
        '
        Me.optSessoM.AutoSize = True
        Me.optSessoM.Location = New System.Drawing.Point(566, 115)
        Me.optSessoM.Name = "optSessoM"
        Me.optSessoM.Size = New System.Drawing.Size(33, 17)
        Me.optSessoM.TabIndex = 18
        Me.optSessoM.Text = "M"
        Me.optSessoM.UseVisualStyleBackColor = True
        '
        'txtDESTNOME
        '
        Me.txtDESTNOME.Location = New System.Drawing.Point(311, 114)
        Me.txtDESTNOME.Name = "txtDESTNOME"
        Me.txtDESTNOME.Properties.MaxLength = 20
        Me.txtDESTNOME.Size = New System.Drawing.Size(200, 20)
        Me.txtDESTNOME.TabIndex = 10
        '
        'txtDESTCOGNOME
        '
        Me.txtDESTCOGNOME.Location = New System.Drawing.Point(64, 114)
        Me.txtDESTCOGNOME.Name = "txtDESTCOGNOME"
        Me.txtDESTCOGNOME.Properties.MaxLength = 24
        Me.txtDESTCOGNOME.Size = New System.Drawing.Size(240, 20)
        Me.txtDESTCOGNOME.TabIndex = 8
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(524, 98)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(35, 13)
        Me.Label19.TabIndex = 11
        Me.Label19.Text = "Sesso"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(66, 98)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(52, 13)
        Me.Label20.TabIndex = 7
        Me.Label20.Text = "Cognome"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(315, 98)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(34, 13)
        Me.Label24.TabIndex = 9
        Me.Label24.Text = "Nome"
        '
        'txtDESTCF
        '
        Me.txtDESTCF.Location = New System.Drawing.Point(64, 36)
        Me.txtDESTCF.Name = "txtDESTCF"
        Me.txtDESTCF.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDESTCF.Properties.MaxLength = 16
        Me.txtDESTCF.Size = New System.Drawing.Size(170, 20)
        Me.txtDESTCF.TabIndex = 2
        '
        'chkDOGANA
        '
        Me.chkDOGANA.Location = New System.Drawing.Point(14, 26)
        Me.chkDOGANA.Name = "chkDOGANA"
        Me.chkDOGANA.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkDOGANA.Properties.Appearance.Options.UseFont = True
        Me.chkDOGANA.Properties.Caption = "Dogana"
        Me.chkDOGANA.Size = New System.Drawing.Size(89, 20)
        Me.chkDOGANA.TabIndex = 0
        '
        'GroupControl7
        '
        Me.GroupControl7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl7.Controls.Add(Me.txtPROTOCOLLO2)
        Me.GroupControl7.Controls.Add(Me.Label12)
        Me.GroupControl7.Controls.Add(Me.txtPROTOCOLLO1)
        Me.GroupControl7.Controls.Add(Me.Label14)
        Me.GroupControl7.Controls.Add(Me.chkINTEGRATIVA)
        Me.GroupControl7.Location = New System.Drawing.Point(12, 3)
        Me.GroupControl7.Name = "GroupControl7"
        Me.GroupControl7.Size = New System.Drawing.Size(1224, 52)
        Me.GroupControl7.TabIndex = 0
        Me.GroupControl7.Text = "INTEGRATIVA"
        '
        'txtPROTOCOLLO2
        '
        Me.txtPROTOCOLLO2.EditValue = ""
        Me.txtPROTOCOLLO2.Location = New System.Drawing.Point(458, 26)
        Me.txtPROTOCOLLO2.Name = "txtPROTOCOLLO2"
        Me.txtPROTOCOLLO2.Properties.Appearance.Options.UseTextOptions = True
        Me.txtPROTOCOLLO2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtPROTOCOLLO2.Properties.MaxLength = 6
        Me.txtPROTOCOLLO2.Size = New System.Drawing.Size(70, 20)
        Me.txtPROTOCOLLO2.TabIndex = 4
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(437, 29)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(11, 13)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "-"
        '
        'txtPROTOCOLLO1
        '
        Me.txtPROTOCOLLO1.EditValue = ""
        Me.txtPROTOCOLLO1.Location = New System.Drawing.Point(251, 26)
        Me.txtPROTOCOLLO1.Name = "txtPROTOCOLLO1"
        Me.txtPROTOCOLLO1.Properties.Appearance.Options.UseTextOptions = True
        Me.txtPROTOCOLLO1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtPROTOCOLLO1.Properties.MaxLength = 17
        Me.txtPROTOCOLLO1.Size = New System.Drawing.Size(180, 20)
        Me.txtPROTOCOLLO1.TabIndex = 2
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(112, 29)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(130, 13)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "Numero protocollo di invio"
        '
        'chkINTEGRATIVA
        '
        Me.chkINTEGRATIVA.Location = New System.Drawing.Point(5, 26)
        Me.chkINTEGRATIVA.Name = "chkINTEGRATIVA"
        Me.chkINTEGRATIVA.Properties.Caption = "Integrativa"
        Me.chkINTEGRATIVA.Size = New System.Drawing.Size(91, 20)
        Me.chkINTEGRATIVA.TabIndex = 0
        '
        'grpDichiarazione
        '
        Me.grpDichiarazione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpDichiarazione.Controls.Add(Me.GroupControl6)
        Me.grpDichiarazione.Controls.Add(Me.txtDESCRIZIONEMERCE)
        Me.grpDichiarazione.Controls.Add(Me.Label22)
        Me.grpDichiarazione.Controls.Add(Me.lblANNODICHIARAZIONE)
        Me.grpDichiarazione.Controls.Add(Me.Label21)
        Me.grpDichiarazione.Controls.Add(Me.optIMPORTAZIONI)
        Me.grpDichiarazione.Controls.Add(Me.optACQUISTI)
        Me.grpDichiarazione.Controls.Add(Me.Label15)
        Me.grpDichiarazione.Location = New System.Drawing.Point(12, 61)
        Me.grpDichiarazione.Name = "grpDichiarazione"
        Me.grpDichiarazione.Size = New System.Drawing.Size(1224, 182)
        Me.grpDichiarazione.TabIndex = 1
        Me.grpDichiarazione.Text = "DICHIARAZIONE"
        '
        'GroupControl6
        '
        Me.GroupControl6.Controls.Add(Me.txtIMPFINOACONCORRENZA)
        Me.GroupControl6.Controls.Add(Me.txtIMPOPERAZIONE)
        Me.GroupControl6.Controls.Add(Me.Label40)
        Me.GroupControl6.Controls.Add(Me.Label42)
        Me.GroupControl6.Controls.Add(Me.optDicRif2)
        Me.GroupControl6.Controls.Add(Me.optDicRif1)
        Me.GroupControl6.Controls.Add(Me.Label23)
        Me.GroupControl6.Controls.Add(Me.Label9)
        Me.GroupControl6.GroupStyle = DevExpress.Utils.GroupStyle.Title
        Me.GroupControl6.Location = New System.Drawing.Point(5, 98)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(426, 79)
        Me.GroupControl6.TabIndex = 7
        Me.GroupControl6.Text = "LA DICHIARAZIONE SI RIFERISCE A:"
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
        Me.txtIMPFINOACONCORRENZA.TabIndex = 6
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
        Me.txtIMPOPERAZIONE.TabIndex = 1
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
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 63)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(397, 13)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "_________________________________________________________________"
        '
        'txtDESCRIZIONEMERCE
        '
        Me.txtDESCRIZIONEMERCE.Location = New System.Drawing.Point(192, 72)
        Me.txtDESCRIZIONEMERCE.Name = "txtDESCRIZIONEMERCE"
        Me.txtDESCRIZIONEMERCE.Properties.MaxLength = 100
        Me.txtDESCRIZIONEMERCE.Size = New System.Drawing.Size(624, 20)
        Me.txtDESCRIZIONEMERCE.TabIndex = 5
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(5, 75)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(172, 13)
        Me.Label22.TabIndex = 3
        Me.Label22.Text = "e chiedo di acquistare o importare "
        '
        'lblANNODICHIARAZIONE
        '
        Me.lblANNODICHIARAZIONE.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblANNODICHIARAZIONE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblANNODICHIARAZIONE.Location = New System.Drawing.Point(393, 56)
        Me.lblANNODICHIARAZIONE.Name = "lblANNODICHIARAZIONE"
        Me.lblANNODICHIARAZIONE.Size = New System.Drawing.Size(38, 13)
        Me.lblANNODICHIARAZIONE.TabIndex = 6
        Me.lblANNODICHIARAZIONE.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(200, 56)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(187, 13)
        Me.Label21.TabIndex = 4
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
        'UiTabPageQuadroA
        '
        Me.UiTabPageQuadroA.Caption = "Quadro A - Plafond"
        Me.UiTabPageQuadroA.Controls.Add(Me.grpQA2)
        Me.UiTabPageQuadroA.Controls.Add(Me.grpQA1)
        Me.UiTabPageQuadroA.Name = "UiTabPageQuadroA"
        Me.UiTabPageQuadroA.Size = New System.Drawing.Size(1248, 433)
        '
        'grpQA2
        '
        Me.grpQA2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpQA2.Controls.Add(Me.chkOPSTRAORDINARIE)
        Me.grpQA2.Controls.Add(Me.chkOPASSIMILATE)
        Me.grpQA2.Controls.Add(Me.chkCESSIONISANMARINO)
        Me.grpQA2.Controls.Add(Me.chkCESSIONIINTRA)
        Me.grpQA2.Controls.Add(Me.chkESPORTAZIONI)
        Me.grpQA2.Controls.Add(Me.Label51)
        Me.grpQA2.Controls.Add(Me.chkDICIVAPRESENTATA)
        Me.grpQA2.Location = New System.Drawing.Point(12, 108)
        Me.grpQA2.Name = "grpQA2"
        Me.grpQA2.Size = New System.Drawing.Size(1224, 122)
        Me.grpQA2.TabIndex = 1
        Me.grpQA2.Text = "Operazioni che concorrono alla formazione del plafond"
        '
        'chkOPSTRAORDINARIE
        '
        Me.chkOPSTRAORDINARIE.Location = New System.Drawing.Point(694, 66)
        Me.chkOPSTRAORDINARIE.Name = "chkOPSTRAORDINARIE"
        Me.chkOPSTRAORDINARIE.Properties.Caption = "Operazioni straordinarie (6)"
        Me.chkOPSTRAORDINARIE.Size = New System.Drawing.Size(159, 20)
        Me.chkOPSTRAORDINARIE.TabIndex = 6
        '
        'chkOPASSIMILATE
        '
        Me.chkOPASSIMILATE.Location = New System.Drawing.Point(542, 66)
        Me.chkOPASSIMILATE.Name = "chkOPASSIMILATE"
        Me.chkOPASSIMILATE.Properties.Caption = "Operazioni assimilate (5)"
        Me.chkOPASSIMILATE.Size = New System.Drawing.Size(146, 20)
        Me.chkOPASSIMILATE.TabIndex = 5
        '
        'chkCESSIONISANMARINO
        '
        Me.chkCESSIONISANMARINO.Location = New System.Drawing.Point(361, 66)
        Me.chkCESSIONISANMARINO.Name = "chkCESSIONISANMARINO"
        Me.chkCESSIONISANMARINO.Properties.Caption = "Cessioni verso San Marino (4)"
        Me.chkCESSIONISANMARINO.Size = New System.Drawing.Size(175, 20)
        Me.chkCESSIONISANMARINO.TabIndex = 4
        '
        'chkCESSIONIINTRA
        '
        Me.chkCESSIONIINTRA.Location = New System.Drawing.Point(187, 66)
        Me.chkCESSIONIINTRA.Name = "chkCESSIONIINTRA"
        Me.chkCESSIONIINTRA.Properties.Caption = "Cessioni intracomunitarie (3)"
        Me.chkCESSIONIINTRA.Size = New System.Drawing.Size(168, 20)
        Me.chkCESSIONIINTRA.TabIndex = 3
        '
        'chkESPORTAZIONI
        '
        Me.chkESPORTAZIONI.Location = New System.Drawing.Point(71, 66)
        Me.chkESPORTAZIONI.Name = "chkESPORTAZIONI"
        Me.chkESPORTAZIONI.Properties.Caption = "Esportazioni (2)"
        Me.chkESPORTAZIONI.Size = New System.Drawing.Size(110, 20)
        Me.chkESPORTAZIONI.TabIndex = 2
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(17, 56)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(22, 13)
        Me.Label51.TabIndex = 0
        Me.Label51.Text = "A2"
        '
        'chkDICIVAPRESENTATA
        '
        Me.chkDICIVAPRESENTATA.Location = New System.Drawing.Point(71, 40)
        Me.chkDICIVAPRESENTATA.Name = "chkDICIVAPRESENTATA"
        Me.chkDICIVAPRESENTATA.Properties.Caption = "Dichiarazione annuale IVA presentata (1)"
        Me.chkDICIVAPRESENTATA.Size = New System.Drawing.Size(269, 20)
        Me.chkDICIVAPRESENTATA.TabIndex = 1
        '
        'grpQA1
        '
        Me.grpQA1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpQA1.Controls.Add(Me.optTIPOPLAFON_2)
        Me.grpQA1.Controls.Add(Me.optTIPOPLAFON_1)
        Me.grpQA1.Controls.Add(Me.Label50)
        Me.grpQA1.Location = New System.Drawing.Point(12, 3)
        Me.grpQA1.Name = "grpQA1"
        Me.grpQA1.Size = New System.Drawing.Size(1224, 99)
        Me.grpQA1.TabIndex = 0
        Me.grpQA1.Text = "Tipo"
        '
        'optTIPOPLAFON_2
        '
        Me.optTIPOPLAFON_2.AutoSize = True
        Me.optTIPOPLAFON_2.Location = New System.Drawing.Point(126, 44)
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
        Me.optTIPOPLAFON_1.Location = New System.Drawing.Point(71, 44)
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
        Me.Label50.Location = New System.Drawing.Point(17, 48)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(22, 13)
        Me.Label50.TabIndex = 0
        Me.Label50.Text = "A1"
        '
        'SplashScreenManager1
        '
        Me.SplashScreenManager1.ClosingDelay = 500
        '
        'frmModello
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1248, 579)
        Me.Controls.Add(Me.tabModello)
        Me.Controls.Add(Me.RibbonStatusBar)
        Me.Controls.Add(Me.RibbonControl)
        Me.IconOptions.Image = CType(resources.GetObject("frmModello.IconOptions.Image"), System.Drawing.Image)
        Me.Name = "frmModello"
        Me.Ribbon = Me.RibbonControl
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.StatusBar = Me.RibbonStatusBar
        Me.Text = "Dichiarazione d'Intento 2026"
        CType(Me.RibbonControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabModello, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabModello.ResumeLayout(False)
        Me.UiTabPageDati.ResumeLayout(False)
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        Me.GroupControl5.PerformLayout()
        CType(Me.txtFIRMASTINT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDATAIMPEGNO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.chkFIRMA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDATAFIRMA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFIRMAST.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl4.PerformLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.grpTipoModello, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTipoModello.ResumeLayout(False)
        Me.grpTipoModello.PerformLayout()
        CType(Me.txtNUMERO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPageDichiarazione.ResumeLayout(False)
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl8.ResumeLayout(False)
        CType(Me.GroupControl10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl10.ResumeLayout(False)
        Me.GroupControl10.PerformLayout()
        CType(Me.txtDESTPIVA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDESTDENOMINAZIONE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDESTNOME.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDESTCOGNOME.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDESTCF.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDOGANA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl7.ResumeLayout(False)
        Me.GroupControl7.PerformLayout()
        CType(Me.txtPROTOCOLLO2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPROTOCOLLO1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkINTEGRATIVA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpDichiarazione, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDichiarazione.ResumeLayout(False)
        Me.grpDichiarazione.PerformLayout()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        Me.GroupControl6.PerformLayout()
        CType(Me.txtIMPFINOACONCORRENZA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIMPOPERAZIONE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDESCRIZIONEMERCE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPageQuadroA.ResumeLayout(False)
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
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
