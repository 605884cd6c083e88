<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HomePage
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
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

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HomePage))
        Me.cancelCloseButton = New System.Windows.Forms.Button()
        Me.enterButton = New System.Windows.Forms.Button()
        Me.modelComboBox = New System.Windows.Forms.ComboBox()
        Me.modelPictureBox = New System.Windows.Forms.PictureBox()
        CType(Me.modelPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cancelCloseButton
        '
        Me.cancelCloseButton.BackColor = System.Drawing.Color.Transparent
        Me.cancelCloseButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cancelCloseButton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cancelCloseButton.FlatAppearance.BorderSize = 0
        Me.cancelCloseButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cancelCloseButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cancelCloseButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cancelCloseButton.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cancelCloseButton.ForeColor = System.Drawing.Color.Black
        Me.cancelCloseButton.Location = New System.Drawing.Point(439, 181)
        Me.cancelCloseButton.Name = "cancelCloseButton"
        Me.cancelCloseButton.Size = New System.Drawing.Size(114, 25)
        Me.cancelCloseButton.TabIndex = 3
        Me.cancelCloseButton.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cancelCloseButton.UseVisualStyleBackColor = False
        '
        'enterButton
        '
        Me.enterButton.BackColor = System.Drawing.Color.Transparent
        Me.enterButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.enterButton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.enterButton.FlatAppearance.BorderSize = 0
        Me.enterButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.enterButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.enterButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.enterButton.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.enterButton.ForeColor = System.Drawing.Color.Black
        Me.enterButton.Location = New System.Drawing.Point(318, 181)
        Me.enterButton.Name = "enterButton"
        Me.enterButton.Size = New System.Drawing.Size(114, 25)
        Me.enterButton.TabIndex = 2
        Me.enterButton.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.enterButton.UseVisualStyleBackColor = False
        '
        'modelComboBox
        '
        Me.modelComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.modelComboBox.DropDownWidth = 235
        Me.modelComboBox.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.modelComboBox.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.modelComboBox.ForeColor = System.Drawing.Color.Black
        Me.modelComboBox.FormattingEnabled = True
        Me.modelComboBox.IntegralHeight = False
        Me.modelComboBox.ItemHeight = 19
        Me.modelComboBox.Items.AddRange(New Object() {" PLEASE SELECT A SERIES ...", " ENC-120", " ENC-180", " ENC-240", " ENC-360", " RPB-1600(PMBus)", " RCB-1600(PMBus)", " RPB-1600(CANBus)", " RCB-1600(CANBus)", " DBR-3200(PMBus)", " DBU-3200(PMBus)", " DBR-3200(CANBus)", " DBU-3200(CANBus)"})
        Me.modelComboBox.Location = New System.Drawing.Point(318, 148)
        Me.modelComboBox.Name = "modelComboBox"
        Me.modelComboBox.Size = New System.Drawing.Size(234, 27)
        Me.modelComboBox.TabIndex = 1
        Me.modelComboBox.TabStop = False
        '
        'modelPictureBox
        '
        Me.modelPictureBox.BackColor = System.Drawing.Color.Transparent
        Me.modelPictureBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.modelPictureBox.ErrorImage = Nothing
        Me.modelPictureBox.Image = CType(resources.GetObject("modelPictureBox.Image"), System.Drawing.Image)
        Me.modelPictureBox.InitialImage = Nothing
        Me.modelPictureBox.Location = New System.Drawing.Point(9, 13)
        Me.modelPictureBox.Name = "modelPictureBox"
        Me.modelPictureBox.Size = New System.Drawing.Size(300, 250)
        Me.modelPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.modelPictureBox.TabIndex = 14
        Me.modelPictureBox.TabStop = False
        '
        'HomePage
        '
        Me.AcceptButton = Me.enterButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.p0_BG
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CancelButton = Me.cancelCloseButton
        Me.ClientSize = New System.Drawing.Size(600, 270)
        Me.Controls.Add(Me.enterButton)
        Me.Controls.Add(Me.modelComboBox)
        Me.Controls.Add(Me.modelPictureBox)
        Me.Controls.Add(Me.cancelCloseButton)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "HomePage"
        Me.Opacity = 0.0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SBP-001"
        CType(Me.modelPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents cancelCloseButton As System.Windows.Forms.Button
    Private WithEvents enterButton As System.Windows.Forms.Button
    Public WithEvents modelComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents modelPictureBox As System.Windows.Forms.PictureBox
End Class
