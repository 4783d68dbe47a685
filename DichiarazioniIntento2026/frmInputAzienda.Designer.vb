<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInputAzienda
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
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInputAzienda))
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.GridControlAziende = New DevExpress.XtraGrid.GridControl()
        Me.DataSetAziende = New System.Data.DataSet()
        Me.DataTableAB_AZIENDE = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.GridViewAziende = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colCF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDENOMINAZIONE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCodiceAz = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colABACO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.cmdAnnulla = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdHelp = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdIstruzioni_Ministeriali = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdModAutom = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdImport = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdImportaFile = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdTelematico = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdEliminaAzienda = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdCreaNuova = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdGestioneModello = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GridControlAziende, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSetAziende, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTableAB_AZIENDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewAziende, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl1.Controls.Add(Me.GridControlAziende)
        Me.GroupControl1.Location = New System.Drawing.Point(12, 12)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(834, 385)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "Selezione Azienda Dichiarante"
        '
        'GridControlAziende
        '
        Me.GridControlAziende.DataMember = "AB_AZIENDE"
        Me.GridControlAziende.DataSource = Me.DataSetAziende
        Me.GridControlAziende.Location = New System.Drawing.Point(5, 26)
        Me.GridControlAziende.MainView = Me.GridViewAziende
        Me.GridControlAziende.Name = "GridControlAziende"
        Me.GridControlAziende.Size = New System.Drawing.Size(818, 354)
        Me.GridControlAziende.TabIndex = 0
        Me.GridControlAziende.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewAziende})
        '
        'DataSetAziende
        '
        Me.DataSetAziende.DataSetName = "NewDataSet"
        Me.DataSetAziende.Tables.AddRange(New System.Data.DataTable() {Me.DataTableAB_AZIENDE})
        '
        'DataTableAB_AZIENDE
        '
        Me.DataTableAB_AZIENDE.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn5, Me.DataColumn6})
        Me.DataTableAB_AZIENDE.TableName = "AB_AZIENDE"
        '
        'DataColumn1
        '
        Me.DataColumn1.Caption = "Codice Fiscale"
        Me.DataColumn1.ColumnName = "CF"
        Me.DataColumn1.MaxLength = 16
        '
        'DataColumn2
        '
        Me.DataColumn2.Caption = "Denominazione"
        Me.DataColumn2.ColumnName = "DENOMINAZIONE"
        '
        'DataColumn5
        '
        Me.DataColumn5.Caption = "CodiceAz"
        Me.DataColumn5.ColumnName = "CodiceAz"
        Me.DataColumn5.MaxLength = 6
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "ABACO"
        Me.DataColumn6.DataType = GetType(Boolean)
        '
        'GridViewAziende
        '
        Me.GridViewAziende.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colCF, Me.colDENOMINAZIONE, Me.colCodiceAz, Me.colABACO})
        Me.GridViewAziende.GridControl = Me.GridControlAziende
        Me.GridViewAziende.Name = "GridViewAziende"
        Me.GridViewAziende.OptionsBehavior.Editable = False
        Me.GridViewAziende.OptionsView.ShowGroupPanel = False
        '
        'colCF
        '
        Me.colCF.FieldName = "CF"
        Me.colCF.Name = "colCF"
        Me.colCF.Visible = True
        Me.colCF.VisibleIndex = 0
        Me.colCF.Width = 191
        '
        'colDENOMINAZIONE
        '
        Me.colDENOMINAZIONE.Caption = "Azienda dichiarante"
        Me.colDENOMINAZIONE.FieldName = "DENOMINAZIONE"
        Me.colDENOMINAZIONE.Name = "colDENOMINAZIONE"
        Me.colDENOMINAZIONE.Visible = True
        Me.colDENOMINAZIONE.VisibleIndex = 1
        Me.colDENOMINAZIONE.Width = 735
        '
        'colCodiceAz
        '
        Me.colCodiceAz.FieldName = "CodiceAz"
        Me.colCodiceAz.Name = "colCodiceAz"
        '
        'colABACO
        '
        Me.colABACO.FieldName = "ABACO"
        Me.colABACO.Name = "colABACO"
        '
        'GroupControl2
        '
        Me.GroupControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl2.Controls.Add(Me.cmdAnnulla)
        Me.GroupControl2.Controls.Add(Me.cmdHelp)
        Me.GroupControl2.Controls.Add(Me.cmdIstruzioni_Ministeriali)
        Me.GroupControl2.Controls.Add(Me.cmdModAutom)
        Me.GroupControl2.Controls.Add(Me.cmdImport)
        Me.GroupControl2.Controls.Add(Me.cmdImportaFile)
        Me.GroupControl2.Controls.Add(Me.cmdTelematico)
        Me.GroupControl2.Controls.Add(Me.cmdEliminaAzienda)
        Me.GroupControl2.Controls.Add(Me.cmdCreaNuova)
        Me.GroupControl2.Controls.Add(Me.cmdGestioneModello)
        Me.GroupControl2.GroupStyle = DevExpress.Utils.GroupStyle.Card
        Me.GroupControl2.Location = New System.Drawing.Point(12, 403)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(834, 132)
        Me.GroupControl2.TabIndex = 1
        '
        'cmdAnnulla
        '
        Me.cmdAnnulla.ImageOptions.SvgImage = CType(resources.GetObject("cmdAnnulla.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.cmdAnnulla.Location = New System.Drawing.Point(667, 72)
        Me.cmdAnnulla.Name = "cmdAnnulla"
        Me.cmdAnnulla.Size = New System.Drawing.Size(156, 48)
        Me.cmdAnnulla.TabIndex = 1
        Me.cmdAnnulla.Text = "&Esci"
        '
        'cmdHelp
        '
        Me.cmdHelp.ImageOptions.SvgImage = CType(resources.GetObject("cmdHelp.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.cmdHelp.Location = New System.Drawing.Point(528, 72)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(133, 48)
        Me.cmdHelp.TabIndex = 0
        Me.cmdHelp.Text = "Help in linea"
        '
        'cmdIstruzioni_Ministeriali
        '
        Me.cmdIstruzioni_Ministeriali.ImageOptions.Image = CType(resources.GetObject("cmdIstruzioni_Ministeriali.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdIstruzioni_Ministeriali.Location = New System.Drawing.Point(667, 18)
        Me.cmdIstruzioni_Ministeriali.Name = "cmdIstruzioni_Ministeriali"
        Me.cmdIstruzioni_Ministeriali.Size = New System.Drawing.Size(156, 48)
        Me.cmdIstruzioni_Ministeriali.TabIndex = 0
        Me.cmdIstruzioni_Ministeriali.Text = "Istruzioni Ministeriali"
        '
        'cmdModAutom
        '
        Me.cmdModAutom.ImageOptions.SvgImage = CType(resources.GetObject("cmdModAutom.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.cmdModAutom.Location = New System.Drawing.Point(144, 72)
        Me.cmdModAutom.Name = "cmdModAutom"
        Me.cmdModAutom.Size = New System.Drawing.Size(196, 48)
        Me.cmdModAutom.TabIndex = 0
        Me.cmdModAutom.Text = "&Generazione automatica" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dichiarazioni da anagrafiche"
        '
        'cmdImport
        '
        Me.cmdImport.ImageOptions.SvgImage = CType(resources.GetObject("cmdImport.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.cmdImport.Location = New System.Drawing.Point(465, 18)
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.Size = New System.Drawing.Size(196, 48)
        Me.cmdImport.TabIndex = 0
        Me.cmdImport.Text = "&Importa anagrafiche" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "e genera dichiarazioni"
        '
        'cmdImportaFile
        '
        Me.cmdImportaFile.ImageOptions.SvgImage = CType(resources.GetObject("cmdImportaFile.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.cmdImportaFile.Location = New System.Drawing.Point(346, 72)
        Me.cmdImportaFile.Name = "cmdImportaFile"
        Me.cmdImportaFile.Size = New System.Drawing.Size(176, 48)
        Me.cmdImportaFile.TabIndex = 0
        Me.cmdImportaFile.Text = "Importa dichiarazione" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "da File Telematico "
        '
        'cmdTelematico
        '
        Me.cmdTelematico.ImageOptions.Image = CType(resources.GetObject("cmdTelematico.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdTelematico.Location = New System.Drawing.Point(283, 18)
        Me.cmdTelematico.Name = "cmdTelematico"
        Me.cmdTelematico.Size = New System.Drawing.Size(176, 48)
        Me.cmdTelematico.TabIndex = 0
        Me.cmdTelematico.Text = "Crea File Telematico"
        '
        'cmdEliminaAzienda
        '
        Me.cmdEliminaAzienda.ImageOptions.SvgImage = CType(resources.GetObject("cmdEliminaAzienda.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.cmdEliminaAzienda.Location = New System.Drawing.Point(144, 18)
        Me.cmdEliminaAzienda.Name = "cmdEliminaAzienda"
        Me.cmdEliminaAzienda.Size = New System.Drawing.Size(133, 48)
        Me.cmdEliminaAzienda.TabIndex = 0
        Me.cmdEliminaAzienda.Text = "&Elimina Azienda"
        '
        'cmdCreaNuova
        '
        Me.cmdCreaNuova.ImageOptions.SvgImage = CType(resources.GetObject("cmdCreaNuova.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.cmdCreaNuova.Location = New System.Drawing.Point(5, 72)
        Me.cmdCreaNuova.Name = "cmdCreaNuova"
        Me.cmdCreaNuova.Size = New System.Drawing.Size(133, 48)
        Me.cmdCreaNuova.TabIndex = 0
        Me.cmdCreaNuova.Text = "&Crea Nuova" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Azienda"
        '
        'cmdGestioneModello
        '
        Me.cmdGestioneModello.ImageOptions.SvgImage = CType(resources.GetObject("cmdGestioneModello.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.cmdGestioneModello.Location = New System.Drawing.Point(5, 18)
        Me.cmdGestioneModello.Name = "cmdGestioneModello"
        Me.cmdGestioneModello.Size = New System.Drawing.Size(133, 48)
        Me.cmdGestioneModello.TabIndex = 0
        Me.cmdGestioneModello.Text = "&Gestione" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dichiarazione"
        '
        'frmInputAzienda
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(858, 548)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.GroupControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.IconOptions.Image = CType(resources.GetObject("frmInputAzienda.IconOptions.Image"), System.Drawing.Image)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInputAzienda"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dichiarazione d'Intento 2026"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.GridControlAziende, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSetAziende, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTableAB_AZIENDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewAziende, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cmdHelp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdIstruzioni_Ministeriali As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdModAutom As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdImport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdImportaFile As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdTelematico As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdEliminaAzienda As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdCreaNuova As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdGestioneModello As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridControlAziende As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewAziende As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents DataSetAziende As System.Data.DataSet
    Friend WithEvents DataTableAB_AZIENDE As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents colCF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDENOMINAZIONE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCodiceAz As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colABACO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmdAnnulla As DevExpress.XtraEditors.SimpleButton
End Class
