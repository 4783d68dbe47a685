<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAnagrafiche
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GridControlAnagrafiche = New DevExpress.XtraGrid.GridControl()
        Me.DataSetAnagrafiche = New System.Data.DataSet()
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
        Me.colDESTCOGNOME = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDESTNOME = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDESTDENOMINAZIONE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDESTSESSO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.cmdNuovo = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdSalva = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdElimina = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdChiudi = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.GridControlAnagrafiche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSetAnagrafiche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTableANA_DESTINATARI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewAnagrafiche, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridControlAnagrafiche
        '
        Me.GridControlAnagrafiche.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControlAnagrafiche.DataMember = "ANA_DESTINATARI"
        Me.GridControlAnagrafiche.DataSource = Me.DataSetAnagrafiche
        Me.GridControlAnagrafiche.Location = New System.Drawing.Point(12, 12)
        Me.GridControlAnagrafiche.MainView = Me.GridViewAnagrafiche
        Me.GridControlAnagrafiche.Name = "GridControlAnagrafiche"
        Me.GridControlAnagrafiche.Size = New System.Drawing.Size(960, 420)
        Me.GridControlAnagrafiche.TabIndex = 0
        Me.GridControlAnagrafiche.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewAnagrafiche})
        '
        'DataSetAnagrafiche
        '
        Me.DataSetAnagrafiche.DataSetName = "NewDataSet"
        Me.DataSetAnagrafiche.Tables.AddRange(New System.Data.DataTable() {Me.DataTableANA_DESTINATARI})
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
        Me.DataColumn1.MaxLength = 16
        '
        'DataColumn2
        '
        Me.DataColumn2.Caption = "Partita IVA"
        Me.DataColumn2.ColumnName = "DESTPIVA"
        Me.DataColumn2.MaxLength = 11
        '
        'DataColumn3
        '
        Me.DataColumn3.Caption = "Cognome"
        Me.DataColumn3.ColumnName = "DESTCOGNOME"
        Me.DataColumn3.MaxLength = 24
        '
        'DataColumn4
        '
        Me.DataColumn4.Caption = "Nome"
        Me.DataColumn4.ColumnName = "DESTNOME"
        Me.DataColumn4.MaxLength = 20
        '
        'DataColumn5
        '
        Me.DataColumn5.Caption = "Denominazione"
        Me.DataColumn5.ColumnName = "DESTDENOMINAZIONE"
        Me.DataColumn5.MaxLength = 60
        '
        'DataColumn6
        '
        Me.DataColumn6.Caption = "Sesso (M/F)"
        Me.DataColumn6.ColumnName = "DESTSESSO"
        Me.DataColumn6.MaxLength = 1
        '
        'GridViewAnagrafiche
        '
        Me.GridViewAnagrafiche.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colDESTCF, Me.colDESTPIVA, Me.colDESTCOGNOME, Me.colDESTNOME, Me.colDESTDENOMINAZIONE, Me.colDESTSESSO})
        Me.GridViewAnagrafiche.GridControl = Me.GridControlAnagrafiche
        Me.GridViewAnagrafiche.Name = "GridViewAnagrafiche"
        Me.GridViewAnagrafiche.OptionsSelection.MultiSelect = True
        Me.GridViewAnagrafiche.OptionsView.ShowGroupPanel = False
        '
        'colDESTCF
        '
        Me.colDESTCF.Caption = "Codice Fiscale"
        Me.colDESTCF.FieldName = "DESTCF"
        Me.colDESTCF.Name = "colDESTCF"
        Me.colDESTCF.Visible = True
        Me.colDESTCF.VisibleIndex = 0
        Me.colDESTCF.Width = 130
        '
        'colDESTPIVA
        '
        Me.colDESTPIVA.Caption = "Partita IVA"
        Me.colDESTPIVA.FieldName = "DESTPIVA"
        Me.colDESTPIVA.Name = "colDESTPIVA"
        Me.colDESTPIVA.Visible = True
        Me.colDESTPIVA.VisibleIndex = 1
        Me.colDESTPIVA.Width = 110
        '
        'colDESTCOGNOME
        '
        Me.colDESTCOGNOME.Caption = "Cognome"
        Me.colDESTCOGNOME.FieldName = "DESTCOGNOME"
        Me.colDESTCOGNOME.Name = "colDESTCOGNOME"
        Me.colDESTCOGNOME.Visible = True
        Me.colDESTCOGNOME.VisibleIndex = 2
        Me.colDESTCOGNOME.Width = 170
        '
        'colDESTNOME
        '
        Me.colDESTNOME.Caption = "Nome"
        Me.colDESTNOME.FieldName = "DESTNOME"
        Me.colDESTNOME.Name = "colDESTNOME"
        Me.colDESTNOME.Visible = True
        Me.colDESTNOME.VisibleIndex = 3
        Me.colDESTNOME.Width = 150
        '
        'colDESTDENOMINAZIONE
        '
        Me.colDESTDENOMINAZIONE.Caption = "Denominazione"
        Me.colDESTDENOMINAZIONE.FieldName = "DESTDENOMINAZIONE"
        Me.colDESTDENOMINAZIONE.Name = "colDESTDENOMINAZIONE"
        Me.colDESTDENOMINAZIONE.Visible = True
        Me.colDESTDENOMINAZIONE.VisibleIndex = 4
        Me.colDESTDENOMINAZIONE.Width = 300
        '
        'colDESTSESSO
        '
        Me.colDESTSESSO.Caption = "Sesso (M/F)"
        Me.colDESTSESSO.FieldName = "DESTSESSO"
        Me.colDESTSESSO.Name = "colDESTSESSO"
        Me.colDESTSESSO.Visible = True
        Me.colDESTSESSO.VisibleIndex = 5
        Me.colDESTSESSO.Width = 80
        '
        'cmdNuovo
        '
        Me.cmdNuovo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdNuovo.Location = New System.Drawing.Point(12, 442)
        Me.cmdNuovo.Name = "cmdNuovo"
        Me.cmdNuovo.Size = New System.Drawing.Size(150, 36)
        Me.cmdNuovo.TabIndex = 1
        Me.cmdNuovo.Text = "&Nuovo"
        '
        'cmdSalva
        '
        Me.cmdSalva.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSalva.Location = New System.Drawing.Point(168, 442)
        Me.cmdSalva.Name = "cmdSalva"
        Me.cmdSalva.Size = New System.Drawing.Size(150, 36)
        Me.cmdSalva.TabIndex = 2
        Me.cmdSalva.Text = "&Salva"
        '
        'cmdElimina
        '
        Me.cmdElimina.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdElimina.Location = New System.Drawing.Point(324, 442)
        Me.cmdElimina.Name = "cmdElimina"
        Me.cmdElimina.Size = New System.Drawing.Size(150, 36)
        Me.cmdElimina.TabIndex = 3
        Me.cmdElimina.Text = "&Elimina selezionati"
        '
        'cmdChiudi
        '
        Me.cmdChiudi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdChiudi.Location = New System.Drawing.Point(816, 442)
        Me.cmdChiudi.Name = "cmdChiudi"
        Me.cmdChiudi.Size = New System.Drawing.Size(150, 36)
        Me.cmdChiudi.TabIndex = 4
        Me.cmdChiudi.Text = "&Chiudi"
        '
        'frmAnagrafiche
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 490)
        Me.Controls.Add(Me.cmdChiudi)
        Me.Controls.Add(Me.cmdElimina)
        Me.Controls.Add(Me.cmdSalva)
        Me.Controls.Add(Me.cmdNuovo)
        Me.Controls.Add(Me.GridControlAnagrafiche)
        Me.Name = "frmAnagrafiche"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dichiarazione d'Intento 2026 - Anagrafica destinatari"
        CType(Me.GridControlAnagrafiche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSetAnagrafiche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTableANA_DESTINATARI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewAnagrafiche, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GridControlAnagrafiche As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewAnagrafiche As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents DataSetAnagrafiche As System.Data.DataSet
    Friend WithEvents DataTableANA_DESTINATARI As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents colDESTCF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDESTPIVA As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDESTCOGNOME As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDESTNOME As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDESTDENOMINAZIONE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDESTSESSO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmdNuovo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdSalva As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdElimina As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdChiudi As DevExpress.XtraEditors.SimpleButton
End Class
