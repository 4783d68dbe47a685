<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLista
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lstvLista = New System.Windows.Forms.ListView()
        Me.SuspendLayout()
        '
        'lstvLista
        '
        Me.lstvLista.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstvLista.Name = "lstvLista"
        Me.lstvLista.TabIndex = 0
        Me.lstvLista.View = System.Windows.Forms.View.Details
        '
        'frmLista
        '
        Me.ClientSize = New System.Drawing.Size(400, 300)
        Me.Controls.Add(Me.lstvLista)
        Me.Name = "frmLista"
        Me.Text = "Pagine"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lstvLista As System.Windows.Forms.ListView
End Class
