<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportaFile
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
        Me.lblIstruzioni = New System.Windows.Forms.Label()
        Me.cmdImporta = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdAnnulla = New DevExpress.XtraEditors.SimpleButton()
        Me.OpenFileDialogTelematico = New System.Windows.Forms.OpenFileDialog()
        Me.SuspendLayout()
        '
        'lblIstruzioni
        '
        Me.lblIstruzioni.Location = New System.Drawing.Point(12, 12)
        Me.lblIstruzioni.Name = "lblIstruzioni"
        Me.lblIstruzioni.Size = New System.Drawing.Size(460, 60)
        Me.lblIstruzioni.TabIndex = 0
        Me.lblIstruzioni.Text = "Scegliere il file telematico da importare. Le aziende dichiaranti non presenti in archivio vengono aggiunte e le dichiarazioni con un numero già usato ricevono il primo numero libero."
        '
        'cmdImporta
        '
        Me.cmdImporta.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdImporta.Location = New System.Drawing.Point(12, 82)
        Me.cmdImporta.Name = "cmdImporta"
        Me.cmdImporta.Size = New System.Drawing.Size(150, 36)
        Me.cmdImporta.TabIndex = 1
        Me.cmdImporta.Text = "&Importa file..."
        '
        'cmdAnnulla
        '
        Me.cmdAnnulla.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAnnulla.Location = New System.Drawing.Point(322, 82)
        Me.cmdAnnulla.Name = "cmdAnnulla"
        Me.cmdAnnulla.Size = New System.Drawing.Size(150, 36)
        Me.cmdAnnulla.TabIndex = 2
        Me.cmdAnnulla.Text = "&Annulla"
        '
        'OpenFileDialogTelematico
        '
        Me.OpenFileDialogTelematico.Filter = "File telematico (*.txt)|*.txt|Tutti i file (*.*)|*.*"
        Me.OpenFileDialogTelematico.Title = "Seleziona file telematico"
        '
        'frmImportaFile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 130)
        Me.Controls.Add(Me.cmdAnnulla)
        Me.Controls.Add(Me.cmdImporta)
        Me.Controls.Add(Me.lblIstruzioni)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImportaFile"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Importa dichiarazione da File Telematico"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblIstruzioni As System.Windows.Forms.Label
    Friend WithEvents cmdImporta As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdAnnulla As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents OpenFileDialogTelematico As System.Windows.Forms.OpenFileDialog
End Class
