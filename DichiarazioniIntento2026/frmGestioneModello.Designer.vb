<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGestioneModello
    Inherits DevExpress.XtraEditors.XtraForm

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
    'Può essere modificata mediante Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGestioneModello))
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.grpPerosnaFisica = New DevExpress.XtraEditors.GroupControl()
        Me.txtPRNASCITA = New DevExpress.XtraEditors.TextEdit()
        Me.txtCOMUNENASCITA = New DevExpress.XtraEditors.TextEdit()
        Me.txtDATANASCITA = New DevExpress.XtraEditors.TextEdit()
        Me.optSessoF = New System.Windows.Forms.RadioButton()
        Me.optSessoM = New System.Windows.Forms.RadioButton()
        Me.txtNOME = New DevExpress.XtraEditors.TextEdit()
        Me.txtCOGNOME = New DevExpress.XtraEditors.TextEdit()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtPIVA = New DevExpress.XtraEditors.TextEdit()
        Me.txtCF = New DevExpress.XtraEditors.TextEdit()
        Me.optPersona1 = New System.Windows.Forms.RadioButton()
        Me.optPersona2 = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grpPerosnaGiuridica = New DevExpress.XtraEditors.GroupControl()
        Me.txtDENOMINAZIONE = New DevExpress.XtraEditors.TextEdit()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.txtINTCF = New DevExpress.XtraEditors.TextEdit()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.cmbRCODICECARICA = New DevExpress.XtraScheduler.UI.ResourcesComboBoxControl()
        Me.txtRCFSOC = New DevExpress.XtraEditors.TextEdit()
        Me.txtRPRNASCITA = New DevExpress.XtraEditors.TextEdit()
        Me.txtRCOMUNENASCITA = New DevExpress.XtraEditors.TextEdit()
        Me.txtRDATANASCITA = New DevExpress.XtraEditors.TextEdit()
        Me.optRSessoF = New System.Windows.Forms.RadioButton()
        Me.optRSessoM = New System.Windows.Forms.RadioButton()
        Me.txtRNOME = New DevExpress.XtraEditors.TextEdit()
        Me.txtRCOGNOME = New DevExpress.XtraEditors.TextEdit()
        Me.txtRCF = New DevExpress.XtraEditors.TextEdit()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.txtEMAIL = New DevExpress.XtraEditors.TextEdit()
        Me.txtTEL = New DevExpress.XtraEditors.TextEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmdModAutom = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdImport = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdGestioneModello = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdCambioAzienda = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.grpPerosnaFisica, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPerosnaFisica.SuspendLayout()
        CType(Me.txtPRNASCITA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCOMUNENASCITA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDATANASCITA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNOME.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCOGNOME.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPIVA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCF.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpPerosnaGiuridica, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPerosnaGiuridica.SuspendLayout()
        CType(Me.txtDENOMINAZIONE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.txtINTCF.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.cmbRCODICECARICA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRCFSOC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRPRNASCITA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRCOMUNENASCITA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRDATANASCITA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRNOME.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRCOGNOME.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRCF.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.txtEMAIL.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTEL.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl1.Controls.Add(Me.grpPerosnaFisica)
        Me.GroupControl1.Controls.Add(Me.txtPIVA)
        Me.GroupControl1.Controls.Add(Me.txtCF)
        Me.GroupControl1.Controls.Add(Me.optPersona1)
        Me.GroupControl1.Controls.Add(Me.optPersona2)
        Me.GroupControl1.Controls.Add(Me.Label2)
        Me.GroupControl1.Controls.Add(Me.Label1)
        Me.GroupControl1.Controls.Add(Me.grpPerosnaGiuridica)
        Me.GroupControl1.Location = New System.Drawing.Point(12, 12)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(972, 211)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "Dati del dichiarante"
        '
        'grpPerosnaFisica
        '
        Me.grpPerosnaFisica.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpPerosnaFisica.Controls.Add(Me.txtPRNASCITA)
        Me.grpPerosnaFisica.Controls.Add(Me.txtCOMUNENASCITA)
        Me.grpPerosnaFisica.Controls.Add(Me.txtDATANASCITA)
        Me.grpPerosnaFisica.Controls.Add(Me.optSessoF)
        Me.grpPerosnaFisica.Controls.Add(Me.optSessoM)
        Me.grpPerosnaFisica.Controls.Add(Me.txtNOME)
        Me.grpPerosnaFisica.Controls.Add(Me.txtCOGNOME)
        Me.grpPerosnaFisica.Controls.Add(Me.Label11)
        Me.grpPerosnaFisica.Controls.Add(Me.Label4)
        Me.grpPerosnaFisica.Controls.Add(Me.Label8)
        Me.grpPerosnaFisica.Controls.Add(Me.Label9)
        Me.grpPerosnaFisica.Controls.Add(Me.Label6)
        Me.grpPerosnaFisica.Controls.Add(Me.Label7)
        Me.grpPerosnaFisica.Location = New System.Drawing.Point(5, 129)
        Me.grpPerosnaFisica.Name = "grpPerosnaFisica"
        Me.grpPerosnaFisica.Size = New System.Drawing.Size(962, 77)
        Me.grpPerosnaFisica.TabIndex = 7
        Me.grpPerosnaFisica.Text = "Persona Fisica"
        '
        'txtPRNASCITA
        '
        Me.txtPRNASCITA.Location = New System.Drawing.Point(879, 52)
        Me.txtPRNASCITA.Name = "txtPRNASCITA"
        Me.txtPRNASCITA.Properties.Appearance.Options.UseTextOptions = True
        Me.txtPRNASCITA.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtPRNASCITA.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPRNASCITA.Properties.MaxLength = 2
        Me.txtPRNASCITA.Size = New System.Drawing.Size(30, 20)
        Me.txtPRNASCITA.TabIndex = 12
        '
        'txtCOMUNENASCITA
        '
        Me.txtCOMUNENASCITA.Location = New System.Drawing.Point(375, 52)
        Me.txtCOMUNENASCITA.Name = "txtCOMUNENASCITA"
        Me.txtCOMUNENASCITA.Properties.MaxLength = 40
        Me.txtCOMUNENASCITA.Size = New System.Drawing.Size(410, 20)
        Me.txtCOMUNENASCITA.TabIndex = 10
        '
        'txtDATANASCITA
        '
        Me.txtDATANASCITA.EditValue = ""
        Me.txtDATANASCITA.Location = New System.Drawing.Point(79, 52)
        Me.txtDATANASCITA.Name = "txtDATANASCITA"
        Me.txtDATANASCITA.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.SimpleMaskManager))
        Me.txtDATANASCITA.Properties.MaskSettings.Set("mask", "00/00/0000")
        Me.txtDATANASCITA.Properties.MaxLength = 10
        Me.txtDATANASCITA.Size = New System.Drawing.Size(110, 20)
        Me.txtDATANASCITA.TabIndex = 8
        '
        'optSessoF
        '
        Me.optSessoF.AutoSize = True
        Me.optSessoF.Location = New System.Drawing.Point(597, 27)
        Me.optSessoF.Name = "optSessoF"
        Me.optSessoF.Size = New System.Drawing.Size(31, 17)
        Me.optSessoF.TabIndex = 5
        Me.optSessoF.Text = "F"
        Me.optSessoF.UseVisualStyleBackColor = True
        '
        'optSessoM
        '
        Me.optSessoM.AutoSize = True
        Me.optSessoM.Location = New System.Drawing.Point(636, 27)
        Me.optSessoM.Name = "optSessoM"
        Me.optSessoM.Size = New System.Drawing.Size(33, 17)
        Me.optSessoM.TabIndex = 6
        Me.optSessoM.Text = "M"
        Me.optSessoM.UseVisualStyleBackColor = True
        '
        'txtNOME
        '
        Me.txtNOME.Location = New System.Drawing.Point(349, 26)
        Me.txtNOME.Name = "txtNOME"
        Me.txtNOME.Properties.MaxLength = 20
        Me.txtNOME.Size = New System.Drawing.Size(200, 20)
        Me.txtNOME.TabIndex = 3
        '
        'txtCOGNOME
        '
        Me.txtCOGNOME.Location = New System.Drawing.Point(63, 26)
        Me.txtCOGNOME.Name = "txtCOGNOME"
        Me.txtCOGNOME.Properties.MaxLength = 24
        Me.txtCOGNOME.Size = New System.Drawing.Size(240, 20)
        Me.txtCOGNOME.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(791, 55)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(82, 13)
        Me.Label11.TabIndex = 11
        Me.Label11.Text = "Provincia (sigla)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(5, 55)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Data Nascita"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(556, 31)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 13)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Sesso"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(195, 55)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(174, 13)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Comune (o Stato estero) di nascita"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(5, 29)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(52, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Cognome"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(309, 29)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(34, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Nome"
        '
        'txtPIVA
        '
        Me.txtPIVA.Location = New System.Drawing.Point(322, 27)
        Me.txtPIVA.Name = "txtPIVA"
        Me.txtPIVA.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPIVA.Properties.MaxLength = 11
        Me.txtPIVA.Size = New System.Drawing.Size(120, 20)
        Me.txtPIVA.TabIndex = 3
        '
        'txtCF
        '
        Me.txtCF.Location = New System.Drawing.Point(85, 27)
        Me.txtCF.Name = "txtCF"
        Me.txtCF.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCF.Properties.MaxLength = 16
        Me.txtCF.Size = New System.Drawing.Size(170, 20)
        Me.txtCF.TabIndex = 1
        '
        'optPersona1
        '
        Me.optPersona1.AutoSize = True
        Me.optPersona1.Location = New System.Drawing.Point(214, 53)
        Me.optPersona1.Name = "optPersona1"
        Me.optPersona1.Size = New System.Drawing.Size(93, 17)
        Me.optPersona1.TabIndex = 5
        Me.optPersona1.Text = "Persona Fisica"
        Me.optPersona1.UseVisualStyleBackColor = True
        '
        'optPersona2
        '
        Me.optPersona2.AutoSize = True
        Me.optPersona2.Checked = True
        Me.optPersona2.Location = New System.Drawing.Point(17, 53)
        Me.optPersona2.Name = "optPersona2"
        Me.optPersona2.Size = New System.Drawing.Size(191, 17)
        Me.optPersona2.TabIndex = 4
        Me.optPersona2.TabStop = True
        Me.optPersona2.Text = "Soggetto diverso da persona fisica"
        Me.optPersona2.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(257, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Partita IVA"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Codice Fiscale"
        '
        'grpPerosnaGiuridica
        '
        Me.grpPerosnaGiuridica.Controls.Add(Me.txtDENOMINAZIONE)
        Me.grpPerosnaGiuridica.Location = New System.Drawing.Point(5, 74)
        Me.grpPerosnaGiuridica.Name = "grpPerosnaGiuridica"
        Me.grpPerosnaGiuridica.Size = New System.Drawing.Size(683, 51)
        Me.grpPerosnaGiuridica.TabIndex = 6
        Me.grpPerosnaGiuridica.Text = "Denominazione/Ragione Sociale:"
        '
        'txtDENOMINAZIONE
        '
        Me.txtDENOMINAZIONE.Location = New System.Drawing.Point(5, 26)
        Me.txtDENOMINAZIONE.Name = "txtDENOMINAZIONE"
        Me.txtDENOMINAZIONE.Properties.MaxLength = 60
        Me.txtDENOMINAZIONE.Size = New System.Drawing.Size(670, 20)
        Me.txtDENOMINAZIONE.TabIndex = 0
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.txtINTCF)
        Me.GroupControl3.Location = New System.Drawing.Point(12, 399)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(211, 55)
        Me.GroupControl3.TabIndex = 3
        Me.GroupControl3.Text = "Codice fiscale dell'intermediario"
        '
        'txtINTCF
        '
        Me.txtINTCF.Location = New System.Drawing.Point(22, 28)
        Me.txtINTCF.Name = "txtINTCF"
        Me.txtINTCF.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtINTCF.Properties.MaxLength = 16
        Me.txtINTCF.Size = New System.Drawing.Size(170, 20)
        Me.txtINTCF.TabIndex = 0
        '
        'GroupControl2
        '
        Me.GroupControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl2.Controls.Add(Me.cmbRCODICECARICA)
        Me.GroupControl2.Controls.Add(Me.txtRCFSOC)
        Me.GroupControl2.Controls.Add(Me.txtRPRNASCITA)
        Me.GroupControl2.Controls.Add(Me.txtRCOMUNENASCITA)
        Me.GroupControl2.Controls.Add(Me.txtRDATANASCITA)
        Me.GroupControl2.Controls.Add(Me.optRSessoF)
        Me.GroupControl2.Controls.Add(Me.optRSessoM)
        Me.GroupControl2.Controls.Add(Me.txtRNOME)
        Me.GroupControl2.Controls.Add(Me.txtRCOGNOME)
        Me.GroupControl2.Controls.Add(Me.txtRCF)
        Me.GroupControl2.Controls.Add(Me.Label19)
        Me.GroupControl2.Controls.Add(Me.Label16)
        Me.GroupControl2.Controls.Add(Me.Label18)
        Me.GroupControl2.Controls.Add(Me.Label14)
        Me.GroupControl2.Controls.Add(Me.Label17)
        Me.GroupControl2.Controls.Add(Me.Label15)
        Me.GroupControl2.Controls.Add(Me.Label13)
        Me.GroupControl2.Controls.Add(Me.Label26)
        Me.GroupControl2.Controls.Add(Me.Label12)
        Me.GroupControl2.Location = New System.Drawing.Point(12, 229)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(972, 105)
        Me.GroupControl2.TabIndex = 1
        Me.GroupControl2.Text = "Dati relativi al rappresentante firmatario della comunicazione"
        '
        'cmbRCODICECARICA
        '
        Me.cmbRCODICECARICA.Location = New System.Drawing.Point(338, 26)
        Me.cmbRCODICECARICA.Name = "cmbRCODICECARICA"
        Me.cmbRCODICECARICA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbRCODICECARICA.Size = New System.Drawing.Size(376, 20)
        Me.cmbRCODICECARICA.TabIndex = 3
        '
        'txtRCFSOC
        '
        Me.txtRCFSOC.Location = New System.Drawing.Point(835, 26)
        Me.txtRCFSOC.Name = "txtRCFSOC"
        Me.txtRCFSOC.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRCFSOC.Properties.MaxLength = 11
        Me.txtRCFSOC.Size = New System.Drawing.Size(120, 20)
        Me.txtRCFSOC.TabIndex = 5
        '
        'txtRPRNASCITA
        '
        Me.txtRPRNASCITA.Location = New System.Drawing.Point(888, 78)
        Me.txtRPRNASCITA.Name = "txtRPRNASCITA"
        Me.txtRPRNASCITA.Properties.Appearance.Options.UseTextOptions = True
        Me.txtRPRNASCITA.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtRPRNASCITA.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRPRNASCITA.Properties.MaxLength = 2
        Me.txtRPRNASCITA.Size = New System.Drawing.Size(30, 20)
        Me.txtRPRNASCITA.TabIndex = 18
        '
        'txtRCOMUNENASCITA
        '
        Me.txtRCOMUNENASCITA.Location = New System.Drawing.Point(384, 78)
        Me.txtRCOMUNENASCITA.Name = "txtRCOMUNENASCITA"
        Me.txtRCOMUNENASCITA.Properties.MaxLength = 40
        Me.txtRCOMUNENASCITA.Size = New System.Drawing.Size(410, 20)
        Me.txtRCOMUNENASCITA.TabIndex = 16
        '
        'txtRDATANASCITA
        '
        Me.txtRDATANASCITA.EditValue = ""
        Me.txtRDATANASCITA.Location = New System.Drawing.Point(88, 78)
        Me.txtRDATANASCITA.Name = "txtRDATANASCITA"
        Me.txtRDATANASCITA.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.SimpleMaskManager))
        Me.txtRDATANASCITA.Properties.MaskSettings.Set("mask", "00/00/0000")
        Me.txtRDATANASCITA.Properties.MaxLength = 10
        Me.txtRDATANASCITA.Size = New System.Drawing.Size(110, 20)
        Me.txtRDATANASCITA.TabIndex = 14
        '
        'optRSessoF
        '
        Me.optRSessoF.AutoSize = True
        Me.optRSessoF.Location = New System.Drawing.Point(602, 53)
        Me.optRSessoF.Name = "optRSessoF"
        Me.optRSessoF.Size = New System.Drawing.Size(31, 17)
        Me.optRSessoF.TabIndex = 11
        Me.optRSessoF.Text = "F"
        Me.optRSessoF.UseVisualStyleBackColor = True
        '
        'optRSessoM
        '
        Me.optRSessoM.AutoSize = True
        Me.optRSessoM.Location = New System.Drawing.Point(641, 53)
        Me.optRSessoM.Name = "optRSessoM"
        Me.optRSessoM.Size = New System.Drawing.Size(33, 17)
        Me.optRSessoM.TabIndex = 12
        Me.optRSessoM.Text = "M"
        Me.optRSessoM.UseVisualStyleBackColor = True
        '
        'txtRNOME
        '
        Me.txtRNOME.Location = New System.Drawing.Point(355, 52)
        Me.txtRNOME.Name = "txtRNOME"
        Me.txtRNOME.Properties.MaxLength = 20
        Me.txtRNOME.Size = New System.Drawing.Size(200, 20)
        Me.txtRNOME.TabIndex = 9
        '
        'txtRCOGNOME
        '
        Me.txtRCOGNOME.Location = New System.Drawing.Point(68, 52)
        Me.txtRCOGNOME.Name = "txtRCOGNOME"
        Me.txtRCOGNOME.Properties.MaxLength = 24
        Me.txtRCOGNOME.Size = New System.Drawing.Size(240, 20)
        Me.txtRCOGNOME.TabIndex = 7
        '
        'txtRCF
        '
        Me.txtRCF.Location = New System.Drawing.Point(88, 26)
        Me.txtRCF.Name = "txtRCF"
        Me.txtRCF.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRCF.Properties.MaxLength = 16
        Me.txtRCF.Size = New System.Drawing.Size(170, 20)
        Me.txtRCF.TabIndex = 1
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(800, 81)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(82, 13)
        Me.Label19.TabIndex = 17
        Me.Label19.Text = "Provincia (sigla)"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(561, 55)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(35, 13)
        Me.Label16.TabIndex = 10
        Me.Label16.Text = "Sesso"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(12, 81)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(68, 13)
        Me.Label18.TabIndex = 13
        Me.Label18.Text = "Data Nascita"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(10, 55)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(52, 13)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "Cognome"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(204, 81)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(174, 13)
        Me.Label17.TabIndex = 15
        Me.Label17.Text = "Comune (o Stato estero) di nascita"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(720, 29)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(109, 13)
        Me.Label15.TabIndex = 4
        Me.Label15.Text = "Codice fiscale società"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(315, 55)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(34, 13)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "Nome"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(264, 29)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(74, 13)
        Me.Label26.TabIndex = 2
        Me.Label26.Text = "Codice carica:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(10, 29)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(74, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Codice Fiscale"
        '
        'GroupControl4
        '
        Me.GroupControl4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl4.Controls.Add(Me.txtEMAIL)
        Me.GroupControl4.Controls.Add(Me.txtTEL)
        Me.GroupControl4.Controls.Add(Me.Label3)
        Me.GroupControl4.Controls.Add(Me.Label5)
        Me.GroupControl4.Location = New System.Drawing.Point(12, 340)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(972, 53)
        Me.GroupControl4.TabIndex = 2
        Me.GroupControl4.Text = "Recapiti"
        '
        'txtEMAIL
        '
        Me.txtEMAIL.Location = New System.Drawing.Point(346, 26)
        Me.txtEMAIL.Name = "txtEMAIL"
        Me.txtEMAIL.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEMAIL.Properties.MaxLength = 100
        Me.txtEMAIL.Size = New System.Drawing.Size(542, 20)
        Me.txtEMAIL.TabIndex = 3
        '
        'txtTEL
        '
        Me.txtTEL.Location = New System.Drawing.Point(62, 26)
        Me.txtTEL.Name = "txtTEL"
        Me.txtTEL.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTEL.Properties.MaxLength = 12
        Me.txtTEL.Size = New System.Drawing.Size(130, 20)
        Me.txtTEL.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(198, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(142, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Indirizzo di posta elettronica"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 29)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Telefono"
        '
        'cmdModAutom
        '
        Me.cmdModAutom.ImageOptions.SvgImage = CType(resources.GetObject("cmdModAutom.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.cmdModAutom.Location = New System.Drawing.Point(368, 406)
        Me.cmdModAutom.Name = "cmdModAutom"
        Me.cmdModAutom.Size = New System.Drawing.Size(196, 48)
        Me.cmdModAutom.TabIndex = 5
        Me.cmdModAutom.Text = "&Generazione automatica" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dichiarazioni da anagrafiche"
        '
        'cmdImport
        '
        Me.cmdImport.ImageOptions.SvgImage = CType(resources.GetObject("cmdImport.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.cmdImport.Location = New System.Drawing.Point(570, 406)
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.Size = New System.Drawing.Size(196, 48)
        Me.cmdImport.TabIndex = 6
        Me.cmdImport.Text = "&Importa anagrafiche" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "e genera dichiarazioni"
        '
        'cmdGestioneModello
        '
        Me.cmdGestioneModello.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdGestioneModello.Appearance.Options.UseFont = True
        Me.cmdGestioneModello.ImageOptions.SvgImage = CType(resources.GetObject("cmdGestioneModello.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.cmdGestioneModello.Location = New System.Drawing.Point(772, 406)
        Me.cmdGestioneModello.Name = "cmdGestioneModello"
        Me.cmdGestioneModello.Size = New System.Drawing.Size(212, 48)
        Me.cmdGestioneModello.TabIndex = 7
        Me.cmdGestioneModello.Text = "&Gestione" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dichiarazione"
        '
        'cmdCambioAzienda
        '
        Me.cmdCambioAzienda.ImageOptions.SvgImage = CType(resources.GetObject("cmdCambioAzienda.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.cmdCambioAzienda.Location = New System.Drawing.Point(229, 406)
        Me.cmdCambioAzienda.Name = "cmdCambioAzienda"
        Me.cmdCambioAzienda.Size = New System.Drawing.Size(133, 48)
        Me.cmdCambioAzienda.TabIndex = 4
        Me.cmdCambioAzienda.Text = "Elenco Aziende"
        '
        'frmGestioneModello
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(996, 469)
        Me.Controls.Add(Me.cmdCambioAzienda)
        Me.Controls.Add(Me.cmdGestioneModello)
        Me.Controls.Add(Me.cmdImport)
        Me.Controls.Add(Me.cmdModAutom)
        Me.Controls.Add(Me.GroupControl4)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.GroupControl3)
        Me.Controls.Add(Me.GroupControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.IconOptions.Image = CType(resources.GetObject("frmGestioneModello.IconOptions.Image"), System.Drawing.Image)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGestioneModello"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dichiarazione d'Intento 2026 - Dati del dichiarante"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.grpPerosnaFisica, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPerosnaFisica.ResumeLayout(False)
        Me.grpPerosnaFisica.PerformLayout()
        CType(Me.txtPRNASCITA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCOMUNENASCITA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDATANASCITA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNOME.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCOGNOME.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPIVA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCF.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPerosnaGiuridica, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPerosnaGiuridica.ResumeLayout(False)
        CType(Me.txtDENOMINAZIONE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.txtINTCF.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.cmbRCODICECARICA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRCFSOC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRPRNASCITA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRCOMUNENASCITA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRDATANASCITA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRNOME.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRCOGNOME.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRCF.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl4.PerformLayout()
        CType(Me.txtEMAIL.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTEL.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grpPerosnaGiuridica As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtPIVA As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCF As DevExpress.XtraEditors.TextEdit
    Friend WithEvents optPersona1 As System.Windows.Forms.RadioButton
    Friend WithEvents optPersona2 As System.Windows.Forms.RadioButton
    Friend WithEvents grpPerosnaFisica As DevExpress.XtraEditors.GroupControl
    Friend WithEvents optSessoF As System.Windows.Forms.RadioButton
    Friend WithEvents optSessoM As System.Windows.Forms.RadioButton
    Friend WithEvents txtNOME As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCOGNOME As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtDENOMINAZIONE As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPRNASCITA As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCOMUNENASCITA As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtDATANASCITA As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents optRSessoF As System.Windows.Forms.RadioButton
    Friend WithEvents optRSessoM As System.Windows.Forms.RadioButton
    Friend WithEvents txtRNOME As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtRCOGNOME As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtRCF As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmbRCODICECARICA As DevExpress.XtraScheduler.UI.ResourcesComboBoxControl
    Friend WithEvents txtRCFSOC As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtRPRNASCITA As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtRCOMUNENASCITA As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtRDATANASCITA As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtINTCF As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtEMAIL As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTEL As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdModAutom As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdImport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdGestioneModello As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdCambioAzienda As DevExpress.XtraEditors.SimpleButton
End Class
