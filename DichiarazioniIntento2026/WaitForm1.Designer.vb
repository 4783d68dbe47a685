<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WaitForm1
    Inherits DevExpress.XtraWaitForm.WaitForm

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
        Me.lblAttendere = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblAttendere
        '
        Me.lblAttendere.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAttendere.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.lblAttendere.Name = "lblAttendere"
        Me.lblAttendere.TabIndex = 0
        Me.lblAttendere.Text = "Attendere, creazione del file in corso..."
        Me.lblAttendere.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'WaitForm1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(300, 70)
        Me.Controls.Add(Me.lblAttendere)
        Me.Name = "WaitForm1"
        Me.Text = "Attendere"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblAttendere As System.Windows.Forms.Label
End Class
