<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMessage3
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbMess = New System.Windows.Forms.Label
        Me.BttOK = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lbMess
        '
        Me.lbMess.Location = New System.Drawing.Point(12, 20)
        Me.lbMess.Name = "lbMess"
        Me.lbMess.Size = New System.Drawing.Size(260, 20)
        Me.lbMess.TabIndex = 0
        Me.lbMess.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BttOK
        '
        Me.BttOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BttOK.Location = New System.Drawing.Point(104, 55)
        Me.BttOK.Name = "BttOK"
        Me.BttOK.Size = New System.Drawing.Size(75, 26)
        Me.BttOK.TabIndex = 1
        Me.BttOK.Text = "OK"
        Me.BttOK.UseVisualStyleBackColor = True
        '
        'frmMessage3
        '
        Me.AcceptButton = Me.BttOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 93)
        Me.Controls.Add(Me.lbMess)
        Me.Controls.Add(Me.BttOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMessage3"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbMess As System.Windows.Forms.Label
    Friend WithEvents BttOK As System.Windows.Forms.Button
End Class
