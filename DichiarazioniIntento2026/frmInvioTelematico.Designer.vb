<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInvioTelematico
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
        Me.GridControlInvio = New DevExpress.XtraGrid.GridControl()
        Me.DataSetInvio = New System.Data.DataSet()
        Me.DataTableMODELLI = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.GridViewInvio = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colAZIENDA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNUMERO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDESTCF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDESTINATARIO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIMPORTO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.cmdSelezionaTutto = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdCrea = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdChiudi = New DevExpress.XtraEditors.SimpleButton()
        Me.SaveFileDialogTelematico = New System.Windows.Forms.SaveFileDialog()
        CType(Me.GridControlInvio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSetInvio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTableMODELLI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewInvio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridControlInvio
        '
        Me.GridControlInvio.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControlInvio.DataMember = "MODELLI"
        Me.GridControlInvio.DataSource = Me.DataSetInvio
        Me.GridControlInvio.Location = New System.Drawing.Point(12, 12)
        Me.GridControlInvio.MainView = Me.GridViewInvio
        Me.GridControlInvio.Name = "GridControlInvio"
        Me.GridControlInvio.Size = New System.Drawing.Size(960, 420)
        Me.GridControlInvio.TabIndex = 0
        Me.GridControlInvio.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewInvio})
        '
        'DataSetInvio
        '
        Me.DataSetInvio.DataSetName = "NewDataSet"
        Me.DataSetInvio.Tables.AddRange(New System.Data.DataTable() {Me.DataTableMODELLI})
        '
        'DataTableMODELLI
        '
        Me.DataTableMODELLI.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6})
        Me.DataTableMODELLI.TableName = "MODELLI"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "ID"
        Me.DataColumn1.DataType = GetType(Long)
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "AZIENDA"
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "NUMERO"
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "DESTCF"
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "DESTINATARIO"
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "IMPORTO"
        Me.DataColumn6.DataType = GetType(Double)
        '
        'GridViewInvio
        '
        Me.GridViewInvio.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colAZIENDA, Me.colNUMERO, Me.colDESTCF, Me.colDESTINATARIO, Me.colIMPORTO})
        Me.GridViewInvio.GridControl = Me.GridControlInvio
        Me.GridViewInvio.Name = "GridViewInvio"
        Me.GridViewInvio.OptionsBehavior.Editable = False
        Me.GridViewInvio.OptionsSelection.MultiSelect = True
        Me.GridViewInvio.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CheckBoxRowSelect
        Me.GridViewInvio.OptionsView.ShowGroupPanel = False
        '
        'colAZIENDA
        '
        Me.colAZIENDA.Caption = "Azienda dichiarante"
        Me.colAZIENDA.FieldName = "AZIENDA"
        Me.colAZIENDA.Name = "colAZIENDA"
        Me.colAZIENDA.Visible = True
        Me.colAZIENDA.VisibleIndex = 0
        Me.colAZIENDA.Width = 250
        '
        'colNUMERO
        '
        Me.colNUMERO.Caption = "Numero"
        Me.colNUMERO.FieldName = "NUMERO"
        Me.colNUMERO.Name = "colNUMERO"
        Me.colNUMERO.Visible = True
        Me.colNUMERO.VisibleIndex = 1
        Me.colNUMERO.Width = 80
        '
        'colDESTCF
        '
        Me.colDESTCF.Caption = "C.F. Dest."
        Me.colDESTCF.FieldName = "DESTCF"
        Me.colDESTCF.Name = "colDESTCF"
        Me.colDESTCF.Visible = True
        Me.colDESTCF.VisibleIndex = 2
        Me.colDESTCF.Width = 140
        '
        'colDESTINATARIO
        '
        Me.colDESTINATARIO.Caption = "Destinatario"
        Me.colDESTINATARIO.FieldName = "DESTINATARIO"
        Me.colDESTINATARIO.Name = "colDESTINATARIO"
        Me.colDESTINATARIO.Visible = True
        Me.colDESTINATARIO.VisibleIndex = 3
        Me.colDESTINATARIO.Width = 300
        '
        'colIMPORTO
        '
        Me.colIMPORTO.Caption = "Importo"
        Me.colIMPORTO.FieldName = "IMPORTO"
        Me.colIMPORTO.Name = "colIMPORTO"
        Me.colIMPORTO.Visible = True
        Me.colIMPORTO.VisibleIndex = 4
        Me.colIMPORTO.Width = 120
        Me.colIMPORTO.DisplayFormat.FormatString = "n2"
        Me.colIMPORTO.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        '
        'cmdSelezionaTutto
        '
        Me.cmdSelezionaTutto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSelezionaTutto.Location = New System.Drawing.Point(12, 442)
        Me.cmdSelezionaTutto.Name = "cmdSelezionaTutto"
        Me.cmdSelezionaTutto.Size = New System.Drawing.Size(150, 36)
        Me.cmdSelezionaTutto.TabIndex = 1
        Me.cmdSelezionaTutto.Text = "Seleziona &tutto"
        '
        'cmdCrea
        '
        Me.cmdCrea.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCrea.Location = New System.Drawing.Point(168, 442)
        Me.cmdCrea.Name = "cmdCrea"
        Me.cmdCrea.Size = New System.Drawing.Size(180, 36)
        Me.cmdCrea.TabIndex = 2
        Me.cmdCrea.Text = "&Crea file telematico"
        '
        'cmdChiudi
        '
        Me.cmdChiudi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdChiudi.Location = New System.Drawing.Point(822, 442)
        Me.cmdChiudi.Name = "cmdChiudi"
        Me.cmdChiudi.Size = New System.Drawing.Size(150, 36)
        Me.cmdChiudi.TabIndex = 3
        Me.cmdChiudi.Text = "C&hiudi"
        '
        'SaveFileDialogTelematico
        '
        Me.SaveFileDialogTelematico.FileName = "DI2026.txt"
        Me.SaveFileDialogTelematico.Filter = "File telematico (*.txt)|*.txt|Tutti i file (*.*)|*.*"
        Me.SaveFileDialogTelematico.Title = "Crea file telematico"
        '
        'frmInvioTelematico
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 490)
        Me.Controls.Add(Me.cmdChiudi)
        Me.Controls.Add(Me.cmdCrea)
        Me.Controls.Add(Me.cmdSelezionaTutto)
        Me.Controls.Add(Me.GridControlInvio)
        Me.Name = "frmInvioTelematico"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dichiarazione d'Intento 2026 - Crea file telematico"
        CType(Me.GridControlInvio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSetInvio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTableMODELLI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewInvio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GridControlInvio As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewInvio As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents DataSetInvio As System.Data.DataSet
    Friend WithEvents DataTableMODELLI As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents colAZIENDA As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNUMERO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDESTCF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDESTINATARIO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIMPORTO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmdSelezionaTutto As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdCrea As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdChiudi As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SaveFileDialogTelematico As System.Windows.Forms.SaveFileDialog
End Class
