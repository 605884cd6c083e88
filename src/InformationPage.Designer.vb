Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InformationPage
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InformationPage))
    Me.websiteLabel = New System.Windows.Forms.Label()
    Me.PictureBox1 = New System.Windows.Forms.PictureBox()
    Me.firmwareVersionLabel = New System.Windows.Forms.Label()
    Me.softwareVersionLabel = New System.Windows.Forms.Label()
    Me.closeButton = New System.Windows.Forms.Button()
    Me.swLabel = New System.Windows.Forms.Label()
    Me.fwLabel = New System.Windows.Forms.Label()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'websiteLabel
    '
    Me.websiteLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.websiteLabel.BackColor = System.Drawing.Color.Transparent
    Me.websiteLabel.Cursor = System.Windows.Forms.Cursors.Hand
    Me.websiteLabel.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.websiteLabel.Location = New System.Drawing.Point(96, 86)
    Me.websiteLabel.Name = "websiteLabel"
    Me.websiteLabel.Size = New System.Drawing.Size(120, 18)
    Me.websiteLabel.TabIndex = 9
    Me.websiteLabel.Text = "www.maker.example"
    Me.websiteLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'PictureBox1
    '
    Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
    Me.PictureBox1.ErrorImage = Nothing
    Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
    Me.PictureBox1.Location = New System.Drawing.Point(120, 46)
    Me.PictureBox1.Name = "PictureBox1"
    Me.PictureBox1.Size = New System.Drawing.Size(62, 40)
    Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
    Me.PictureBox1.TabIndex = 8
    Me.PictureBox1.TabStop = False
    '
    'firmwareVersionLabel
    '
    Me.firmwareVersionLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.firmwareVersionLabel.BackColor = System.Drawing.Color.Transparent
    Me.firmwareVersionLabel.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.firmwareVersionLabel.Location = New System.Drawing.Point(170, 143)
    Me.firmwareVersionLabel.Name = "firmwareVersionLabel"
    Me.firmwareVersionLabel.Size = New System.Drawing.Size(100, 30)
    Me.firmwareVersionLabel.TabIndex = 7
    Me.firmwareVersionLabel.Text = "REV  "
    Me.firmwareVersionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'softwareVersionLabel
    '
    Me.softwareVersionLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.softwareVersionLabel.BackColor = System.Drawing.Color.Transparent
    Me.softwareVersionLabel.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.softwareVersionLabel.Location = New System.Drawing.Point(170, 117)
    Me.softwareVersionLabel.Name = "softwareVersionLabel"
    Me.softwareVersionLabel.Size = New System.Drawing.Size(100, 30)
    Me.softwareVersionLabel.TabIndex = 6
    Me.softwareVersionLabel.Text = "REV  "
    Me.softwareVersionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'closeButton
    '
    Me.closeButton.BackColor = System.Drawing.Color.Transparent
    Me.closeButton.BackgroundImage = My.Resources.Resources.icon_disconnect
    Me.closeButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
    Me.closeButton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    Me.closeButton.FlatAppearance.BorderSize = 0
    Me.closeButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.closeButton.ForeColor = System.Drawing.Color.Black
    Me.closeButton.Location = New System.Drawing.Point(271, 3)
    Me.closeButton.Name = "closeButton"
    Me.closeButton.Size = New System.Drawing.Size(28, 25)
    Me.closeButton.TabIndex = 1
    Me.closeButton.UseVisualStyleBackColor = False
    '
    'swLabel
    '
    Me.swLabel.AutoSize = True
    Me.swLabel.BackColor = System.Drawing.Color.Transparent
    Me.swLabel.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.swLabel.Location = New System.Drawing.Point(60, 121)
    Me.swLabel.Name = "swLabel"
    Me.swLabel.Size = New System.Drawing.Size(98, 23)
    Me.swLabel.TabIndex = 22
    Me.swLabel.Text = "SOFTWARE"
    '
    'fwLabel
    '
    Me.fwLabel.AutoSize = True
    Me.fwLabel.BackColor = System.Drawing.Color.Transparent
    Me.fwLabel.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.fwLabel.Location = New System.Drawing.Point(60, 147)
    Me.fwLabel.Name = "fwLabel"
    Me.fwLabel.Size = New System.Drawing.Size(100, 23)
    Me.fwLabel.TabIndex = 23
    Me.fwLabel.Text = "FIRMWARE"
    '
    'InformationPage
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
    Me.AutoSize = True
    Me.BackgroundImage = My.Resources.Resources.BG
    Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
    Me.ClientSize = New System.Drawing.Size(301, 202)
    Me.Controls.Add(Me.fwLabel)
    Me.Controls.Add(Me.swLabel)
    Me.Controls.Add(Me.closeButton)
    Me.Controls.Add(Me.websiteLabel)
    Me.Controls.Add(Me.PictureBox1)
    Me.Controls.Add(Me.firmwareVersionLabel)
    Me.Controls.Add(Me.softwareVersionLabel)
    Me.DoubleBuffered = True
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Name = "InformationPage"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "SBP-001"
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents websiteLabel As System.Windows.Forms.Label
  Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
  Friend WithEvents firmwareVersionLabel As System.Windows.Forms.Label
  Friend WithEvents softwareVersionLabel As System.Windows.Forms.Label
  Private WithEvents closeButton As System.Windows.Forms.Button
  Friend WithEvents swLabel As System.Windows.Forms.Label
  Friend WithEvents fwLabel As System.Windows.Forms.Label

End Class
