<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class YesNoDialog
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.messageLabel = New System.Windows.Forms.Label()
        Me.titleLabel = New System.Windows.Forms.Label()
        Me.closeButton = New System.Windows.Forms.Button()
        Me.yesButton = New System.Windows.Forms.Button()
        Me.noButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'messageLabel
        '
        Me.messageLabel.BackColor = System.Drawing.Color.Transparent
        Me.messageLabel.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.messageLabel.Location = New System.Drawing.Point(37, 52)
        Me.messageLabel.Name = "messageLabel"
        Me.messageLabel.Size = New System.Drawing.Size(226, 80)
        Me.messageLabel.Text = "Message"
        Me.messageLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'titleLabel
        '
        Me.titleLabel.AutoSize = True
        Me.titleLabel.BackColor = System.Drawing.Color.Transparent
        Me.titleLabel.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.titleLabel.Location = New System.Drawing.Point(5, 4)
        Me.titleLabel.Name = "titleLabel"
        Me.titleLabel.Text = "Title"
        '
        'closeButton
        '
        Me.closeButton.BackColor = System.Drawing.Color.Transparent
        Me.closeButton.BackgroundImage = My.Resources.Resources.icon_disconnect
        Me.closeButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.closeButton.DialogResult = System.Windows.Forms.DialogResult.No
        Me.closeButton.FlatAppearance.BorderSize = 0
        Me.closeButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.closeButton.Location = New System.Drawing.Point(269, 2)
        Me.closeButton.Name = "closeButton"
        Me.closeButton.Size = New System.Drawing.Size(28, 25)
        Me.closeButton.TabStop = False
        Me.closeButton.UseVisualStyleBackColor = False
        '
        'yesButton
        '
        Me.yesButton.BackColor = System.Drawing.Color.Transparent
        Me.yesButton.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.yesButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.yesButton.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.yesButton.Location = New System.Drawing.Point(70, 143)
        Me.yesButton.Name = "yesButton"
        Me.yesButton.Size = New System.Drawing.Size(67, 35)
        Me.yesButton.TabIndex = 1
        Me.yesButton.Text = "Yes"
        Me.yesButton.UseVisualStyleBackColor = False
        '
        'noButton
        '
        Me.noButton.BackColor = System.Drawing.Color.Transparent
        Me.noButton.DialogResult = System.Windows.Forms.DialogResult.No
        Me.noButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.noButton.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.noButton.Location = New System.Drawing.Point(163, 143)
        Me.noButton.Name = "noButton"
        Me.noButton.Size = New System.Drawing.Size(67, 35)
        Me.noButton.TabIndex = 2
        Me.noButton.Text = "No"
        Me.noButton.UseVisualStyleBackColor = False
        '
        'YesNoDialog
        '
        Me.AcceptButton = Me.yesButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackgroundImage = My.Resources.Resources.p4p5_bg2
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CancelButton = Me.closeButton
        Me.ClientSize = New System.Drawing.Size(300, 200)
        Me.Controls.Add(Me.messageLabel)
        Me.Controls.Add(Me.titleLabel)
        Me.Controls.Add(Me.closeButton)
        Me.Controls.Add(Me.yesButton)
        Me.Controls.Add(Me.noButton)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "YesNoDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "SBP-001"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents messageLabel As System.Windows.Forms.Label
    Friend WithEvents titleLabel As System.Windows.Forms.Label
    Private WithEvents closeButton As System.Windows.Forms.Button
    Friend WithEvents yesButton As System.Windows.Forms.Button
    Friend WithEvents noButton As System.Windows.Forms.Button
End Class
