<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbout))
        PictureBoxOnda = New PictureBox()
        PictureBox1 = New PictureBox()
        Copyright = New Label()
        ApplicationTitle = New Label()
        LinkLabel2 = New LinkLabel()
        Label10 = New Label()
        LinkLabel1 = New LinkLabel()
        Label9 = New Label()
        Label7 = New Label()
        Label6 = New Label()
        Label5 = New Label()
        cmdOK = New DevExpress.XtraEditors.SimpleButton()
        Version = New Label()
        CType(PictureBoxOnda, ComponentModel.ISupportInitialize).BeginInit()
        CType(PictureBox1, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' PictureBoxOnda
        ' 
        PictureBoxOnda.Dock = DockStyle.Top
        PictureBoxOnda.Image = CType(resources.GetObject("PictureBoxOnda.Image"), Image)
        PictureBoxOnda.InitialImage = CType(resources.GetObject("PictureBoxOnda.InitialImage"), Image)
        PictureBoxOnda.Location = New Point(0, 0)
        PictureBoxOnda.Name = "PictureBoxOnda"
        PictureBoxOnda.Size = New Size(498, 71)
        PictureBoxOnda.TabIndex = 38
        PictureBoxOnda.TabStop = False
        ' 
        ' PictureBox1
        ' 
        PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), Image)
        PictureBox1.Location = New Point(0, 64)
        PictureBox1.Name = "PictureBox1"
        PictureBox1.Size = New Size(372, 62)
        PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
        PictureBox1.TabIndex = 37
        PictureBox1.TabStop = False
        ' 
        ' Copyright
        ' 
        Copyright.Anchor = AnchorStyles.None
        Copyright.AutoSize = True
        Copyright.BackColor = Color.Transparent
        Copyright.Font = New Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Copyright.Location = New Point(13, 162)
        Copyright.Name = "Copyright"
        Copyright.Size = New Size(142, 15)
        Copyright.TabIndex = 47
        Copyright.Text = "Copyright QualaVia Srl"
        ' 
        ' ApplicationTitle
        ' 
        ApplicationTitle.Anchor = AnchorStyles.None
        ApplicationTitle.AutoSize = True
        ApplicationTitle.BackColor = Color.Transparent
        ApplicationTitle.Font = New Font("Microsoft Sans Serif", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        ApplicationTitle.Location = New Point(12, 128)
        ApplicationTitle.Name = "ApplicationTitle"
        ApplicationTitle.Size = New Size(206, 20)
        ApplicationTitle.TabIndex = 46
        ApplicationTitle.Text = "Dichiarazioni d'Intento 2026"
        ApplicationTitle.TextAlign = ContentAlignment.BottomLeft
        ' 
        ' LinkLabel2
        ' 
        LinkLabel2.AutoSize = True
        LinkLabel2.Location = New Point(67, 247)
        LinkLabel2.Name = "LinkLabel2"
        LinkLabel2.Size = New Size(106, 13)
        LinkLabel2.TabIndex = 45
        LinkLabel2.TabStop = True
        LinkLabel2.Text = "info@zallafen.example"
        ' 
        ' Label10
        ' 
        Label10.AutoSize = True
        Label10.Location = New Point(6, 249)
        Label10.Name = "Label10"
        Label10.Size = New Size(35, 13)
        Label10.TabIndex = 44
        Label10.Text = "Email:"
        ' 
        ' LinkLabel1
        ' 
        LinkLabel1.AutoSize = True
        LinkLabel1.Location = New Point(68, 234)
        LinkLabel1.Name = "LinkLabel1"
        LinkLabel1.Size = New Size(106, 13)
        LinkLabel1.TabIndex = 43
        LinkLabel1.TabStop = True
        LinkLabel1.Text = "www.zallafen.example"
        ' 
        ' Label9
        ' 
        Label9.AutoSize = True
        Label9.Location = New Point(6, 236)
        Label9.Name = "Label9"
        Label9.Size = New Size(54, 13)
        Label9.TabIndex = 42
        Label9.Text = "Web Site:"
        ' 
        ' Label7
        ' 
        Label7.AutoSize = True
        Label7.Location = New Point(6, 213)
        Label7.Name = "Label7"
        Label7.Size = New Size(113, 13)
        Label7.TabIndex = 41
        Label7.Text = "Via Esempio n. 1"
        ' 
        ' Label6
        ' 
        Label6.AutoSize = True
        Label6.Location = New Point(6, 200)
        Label6.Name = "Label6"
        Label6.Size = New Size(143, 13)
        Label6.TabIndex = 40
        Label6.Text = "00000 Località (XX)"
        ' 
        ' Label5
        ' 
        Label5.AutoSize = True
        Label5.Location = New Point(6, 187)
        Label5.Name = "Label5"
        Label5.Size = New Size(91, 13)
        Label5.TabIndex = 39
        Label5.Text = "QualaVia S.r.l."
        ' 
        ' cmdOK
        ' 
        cmdOK.Location = New Point(12, 289)
        cmdOK.Name = "cmdOK"
        cmdOK.Size = New Size(103, 28)
        cmdOK.TabIndex = 48
        cmdOK.Text = "&OK"
        ' 
        ' Version
        ' 
        Version.Anchor = AnchorStyles.None
        Version.AutoSize = True
        Version.BackColor = Color.Transparent
        Version.Font = New Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Version.Location = New Point(19, 148)
        Version.Name = "Version"
        Version.Size = New Size(0, 15)
        Version.TabIndex = 49
        ' 
        ' frmAbout
        ' 
        Appearance.BackColor = Color.White
        Appearance.Options.UseBackColor = True
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(498, 345)
        Controls.Add(Version)
        Controls.Add(cmdOK)
        Controls.Add(Copyright)
        Controls.Add(ApplicationTitle)
        Controls.Add(LinkLabel2)
        Controls.Add(Label10)
        Controls.Add(LinkLabel1)
        Controls.Add(Label9)
        Controls.Add(Label7)
        Controls.Add(Label6)
        Controls.Add(Label5)
        Controls.Add(PictureBoxOnda)
        Controls.Add(PictureBox1)
        FormBorderStyle = FormBorderStyle.FixedSingle
        IconOptions.Image = CType(resources.GetObject("frmAbout.IconOptions.Image"), Image)
        MaximizeBox = False
        MinimizeBox = False
        Name = "frmAbout"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Dichiarazione d'Intento 2026"
        CType(PictureBoxOnda, ComponentModel.ISupportInitialize).EndInit()
        CType(PictureBox1, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
        PerformLayout()
    End Sub
    Friend WithEvents PictureBoxOnda As PictureBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Copyright As Label
    Friend WithEvents ApplicationTitle As Label
    Friend WithEvents LinkLabel2 As LinkLabel
    Friend WithEvents Label10 As Label
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents Label9 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents cmdOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Version As Label
End Class
