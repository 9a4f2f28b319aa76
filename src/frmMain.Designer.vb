<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmdFindPort = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'cmdFindPort
        '
        Me.cmdFindPort.Location = New System.Drawing.Point(12, 12)
        Me.cmdFindPort.Name = "cmdFindPort"
        Me.cmdFindPort.Size = New System.Drawing.Size(120, 24)
        Me.cmdFindPort.TabIndex = 0
        Me.cmdFindPort.Text = "Find Com Port"
        Me.cmdFindPort.UseVisualStyleBackColor = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 48)
        Me.Controls.Add(Me.cmdFindPort)
        Me.Name = "frmMain"
        Me.Text = "HART Setup"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdFindPort As System.Windows.Forms.Button
End Class
