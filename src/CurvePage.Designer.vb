Partial Class CurvePage
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series4 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series5 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series6 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CurvePage))
        Me.projectNameTextBox = New System.Windows.Forms.TextBox()
        Me.clientNameTextBox = New System.Windows.Forms.TextBox()
        Me.projectNameLabel = New System.Windows.Forms.Label()
        Me.clientNameLabel = New System.Windows.Forms.Label()
        Me.modelLabel = New System.Windows.Forms.Label()
        Me.curveProfilePanel = New System.Windows.Forms.Panel()
        Me.chartPanel = New System.Windows.Forms.Panel()
        Me.voltageChartPictureBox = New System.Windows.Forms.PictureBox()
        Me.currentChartPictureBox = New System.Windows.Forms.PictureBox()
        Me.stage3Label = New System.Windows.Forms.Label()
        Me.stage2Label = New System.Windows.Forms.Label()
        Me.stage1Label = New System.Windows.Forms.Label()
        Me.curveChart = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.curvePanel = New System.Windows.Forms.Panel()
        Me.tcMaskedTextBox = New System.Windows.Forms.MaskedTextBox()
        Me.fvMaskedTextBox = New System.Windows.Forms.MaskedTextBox()
        Me.cvMaskedTextBox = New System.Windows.Forms.MaskedTextBox()
        Me.ccMaskedTextBox = New System.Windows.Forms.MaskedTextBox()
        Me.ccUnitLabel = New System.Windows.Forms.Label()
        Me.tcUnitLabel = New System.Windows.Forms.Label()
        Me.cvUnitLabel = New System.Windows.Forms.Label()
        Me.fvUnitLabel = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tcTrackBar = New System.Windows.Forms.TrackBar()
        Me.fvTrackBar = New System.Windows.Forms.TrackBar()
        Me.cvTrackBar = New System.Windows.Forms.TrackBar()
        Me.ccTrackBar = New System.Windows.Forms.TrackBar()
        Me.ccLabel = New System.Windows.Forms.Label()
        Me.tcLabel = New System.Windows.Forms.Label()
        Me.cvLabel = New System.Windows.Forms.Label()
        Me.fvLabel = New System.Windows.Forms.Label()
        Me.timeoutPanel = New System.Windows.Forms.Panel()
        Me.timeoutDisabledLabel = New System.Windows.Forms.Label()
        Me.cvCheckBox = New System.Windows.Forms.CheckBox()
        Me.fvCheckBox = New System.Windows.Forms.CheckBox()
        Me.ccTimeoutTrackBar = New System.Windows.Forms.TrackBar()
        Me.ccCheckBox = New System.Windows.Forms.CheckBox()
        Me.cvTimeoutTrackBar = New System.Windows.Forms.TrackBar()
        Me.fvTimeoutTrackBar = New System.Windows.Forms.TrackBar()
        Me.fvTimeoutMaskedTextBox = New System.Windows.Forms.MaskedTextBox()
        Me.cvTimeoutMaskedTextBox = New System.Windows.Forms.MaskedTextBox()
        Me.ccTimeoutMaskedTextBox = New System.Windows.Forms.MaskedTextBox()
        Me.timeoutLabel = New System.Windows.Forms.Label()
        Me.typePanel = New System.Windows.Forms.Panel()
        Me.modelComboBox = New System.Windows.Forms.ComboBox()
        Me.stageLabel = New System.Windows.Forms.Label()
        Me.stageComboBox = New System.Windows.Forms.ComboBox()
        Me.typeLabel = New System.Windows.Forms.Label()
        Me.typeBGPictureBox = New System.Windows.Forms.PictureBox()
        Me.stageBGPictureBox = New System.Windows.Forms.PictureBox()
        Me.settingPanel = New System.Windows.Forms.Panel()
        Me.temperatureCheckPanel = New System.Windows.Forms.Panel()
        Me.temperatureLinePictureBox = New System.Windows.Forms.PictureBox()
        Me.temperaturePictureBox = New System.Windows.Forms.PictureBox()
        Me.temperature3CheckBox = New System.Windows.Forms.CheckBox()
        Me.disableCheckBox = New System.Windows.Forms.CheckBox()
        Me.temperature2CheckBox = New System.Windows.Forms.CheckBox()
        Me.temperature1CheckBox = New System.Windows.Forms.CheckBox()
        Me.addressCheckPanel = New System.Windows.Forms.Panel()
        Me.addressDisabledLabel = New System.Windows.Forms.Label()
        Me.addressLinePictureBox = New System.Windows.Forms.PictureBox()
        Me.address0CheckBox = New System.Windows.Forms.CheckBox()
        Me.address1CheckBox = New System.Windows.Forms.CheckBox()
        Me.address3CheckBox = New System.Windows.Forms.CheckBox()
        Me.addressAllCheckBox = New System.Windows.Forms.CheckBox()
        Me.address4CheckBox = New System.Windows.Forms.CheckBox()
        Me.address5CheckBox = New System.Windows.Forms.CheckBox()
        Me.address6CheckBox = New System.Windows.Forms.CheckBox()
        Me.address2CheckBox = New System.Windows.Forms.CheckBox()
        Me.address7CheckBox = New System.Windows.Forms.CheckBox()
        Me.addressCheckPictureBox = New System.Windows.Forms.PictureBox()
        Me.curveCheckPanel = New System.Windows.Forms.Panel()
        Me.curveSelectionDisabledLabel = New System.Windows.Forms.Label()
        Me.curveLinePictureBox = New System.Windows.Forms.PictureBox()
        Me.curveCheckPictureBox = New System.Windows.Forms.PictureBox()
        Me.curve1CheckBox = New System.Windows.Forms.CheckBox()
        Me.curveUserDefineCheckBox = New System.Windows.Forms.CheckBox()
        Me.curve2CheckBox = New System.Windows.Forms.CheckBox()
        Me.curve3CheckBox = New System.Windows.Forms.CheckBox()
        Me.closeButton = New System.Windows.Forms.Button()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.CommunicationTimer = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.SerialPort = New System.IO.Ports.SerialPort(Me.components)
        Me.informationButton = New System.Windows.Forms.Button()
        Me.downloadButton = New System.Windows.Forms.Button()
        Me.uploadButton = New System.Windows.Forms.Button()
        Me.reconnectButton = New System.Windows.Forms.Button()
        Me.mainMenuButton = New System.Windows.Forms.Button()
        Me.disconnectButton = New System.Windows.Forms.Button()
        Me.connectButton = New System.Windows.Forms.Button()
        Me.saveAsButton = New System.Windows.Forms.Button()
        Me.saveButton = New System.Windows.Forms.Button()
        Me.openButton = New System.Windows.Forms.Button()
        Me.curveProfileButton = New System.Windows.Forms.Button()
        Me.settingButton = New System.Windows.Forms.Button()
        Me.pageLinePictureBox = New System.Windows.Forms.PictureBox()
        Me.readTimer = New System.Windows.Forms.Timer(Me.components)
        Me.writeTimer = New System.Windows.Forms.Timer(Me.components)
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox()
        Me.minimizeButton = New System.Windows.Forms.Button()
        Me.helpButton = New System.Windows.Forms.Button()
        Me.curveProfilePanel.SuspendLayout()
        Me.chartPanel.SuspendLayout()
        CType(Me.voltageChartPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.currentChartPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.curveChart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.curvePanel.SuspendLayout()
        CType(Me.tcTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fvTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cvTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ccTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.timeoutPanel.SuspendLayout()
        CType(Me.ccTimeoutTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cvTimeoutTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fvTimeoutTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.typePanel.SuspendLayout()
        CType(Me.typeBGPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stageBGPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.settingPanel.SuspendLayout()
        Me.temperatureCheckPanel.SuspendLayout()
        CType(Me.temperatureLinePictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.temperaturePictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.addressCheckPanel.SuspendLayout()
        CType(Me.addressLinePictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.addressCheckPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.curveCheckPanel.SuspendLayout()
        CType(Me.curveLinePictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.curveCheckPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageLinePictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'projectNameTextBox
        '
        Me.projectNameTextBox.BackColor = System.Drawing.Color.White
        Me.projectNameTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.projectNameTextBox.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.projectNameTextBox.ForeColor = System.Drawing.Color.Black
        Me.projectNameTextBox.Location = New System.Drawing.Point(653, 53)
        Me.projectNameTextBox.MaxLength = 20
        Me.projectNameTextBox.Name = "projectNameTextBox"
        Me.projectNameTextBox.Size = New System.Drawing.Size(119, 27)
        Me.projectNameTextBox.TabIndex = 33
        Me.projectNameTextBox.TabStop = False
        Me.projectNameTextBox.Text = "Battery Charger"
        '
        'clientNameTextBox
        '
        Me.clientNameTextBox.BackColor = System.Drawing.Color.White
        Me.clientNameTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.clientNameTextBox.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.clientNameTextBox.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.clientNameTextBox.Location = New System.Drawing.Point(653, 31)
        Me.clientNameTextBox.MaxLength = 20
        Me.clientNameTextBox.Name = "clientNameTextBox"
        Me.clientNameTextBox.Size = New System.Drawing.Size(119, 27)
        Me.clientNameTextBox.TabIndex = 32
        Me.clientNameTextBox.TabStop = False
        Me.clientNameTextBox.Text = "ZENRIVAN"
        '
        'projectNameLabel
        '
        Me.projectNameLabel.AutoSize = True
        Me.projectNameLabel.BackColor = System.Drawing.Color.Transparent
        Me.projectNameLabel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.projectNameLabel.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.projectNameLabel.ForeColor = System.Drawing.Color.Black
        Me.projectNameLabel.Location = New System.Drawing.Point(586, 55)
        Me.projectNameLabel.Name = "projectNameLabel"
        Me.projectNameLabel.Size = New System.Drawing.Size(70, 19)
        Me.projectNameLabel.TabIndex = 16
        Me.projectNameLabel.Text = "PROJECT:"
        '
        'clientNameLabel
        '
        Me.clientNameLabel.AutoSize = True
        Me.clientNameLabel.BackColor = System.Drawing.Color.Transparent
        Me.clientNameLabel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.clientNameLabel.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.clientNameLabel.ForeColor = System.Drawing.Color.Black
        Me.clientNameLabel.Location = New System.Drawing.Point(586, 36)
        Me.clientNameLabel.Name = "clientNameLabel"
        Me.clientNameLabel.Size = New System.Drawing.Size(58, 19)
        Me.clientNameLabel.TabIndex = 17
        Me.clientNameLabel.Text = "CLIENT:"
        '
        'modelLabel
        '
        Me.modelLabel.AutoSize = True
        Me.modelLabel.BackColor = System.Drawing.Color.Transparent
        Me.modelLabel.Font = New System.Drawing.Font("Calibri", 48.0!, System.Drawing.FontStyle.Bold)
        Me.modelLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.modelLabel.Location = New System.Drawing.Point(82, 12)
        Me.modelLabel.Name = "modelLabel"
        Me.modelLabel.Size = New System.Drawing.Size(270, 78)
        Me.modelLabel.TabIndex = 15
        Me.modelLabel.Text = " ENC-120"
        '
        'curveProfilePanel
        '
        Me.curveProfilePanel.AutoSize = True
        Me.curveProfilePanel.BackColor = System.Drawing.Color.Transparent
        Me.curveProfilePanel.Controls.Add(Me.chartPanel)
        Me.curveProfilePanel.Controls.Add(Me.curvePanel)
        Me.curveProfilePanel.Controls.Add(Me.timeoutPanel)
        Me.curveProfilePanel.Controls.Add(Me.typePanel)
        Me.curveProfilePanel.Location = New System.Drawing.Point(7, 137)
        Me.curveProfilePanel.Name = "curveProfilePanel"
        Me.curveProfilePanel.Size = New System.Drawing.Size(781, 451)
        Me.curveProfilePanel.TabIndex = 22
        '
        'chartPanel
        '
        Me.chartPanel.BackColor = System.Drawing.Color.White
        Me.chartPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.chartPanel.Controls.Add(Me.voltageChartPictureBox)
        Me.chartPanel.Controls.Add(Me.currentChartPictureBox)
        Me.chartPanel.Controls.Add(Me.stage3Label)
        Me.chartPanel.Controls.Add(Me.stage2Label)
        Me.chartPanel.Controls.Add(Me.stage1Label)
        Me.chartPanel.Controls.Add(Me.curveChart)
        Me.chartPanel.Location = New System.Drawing.Point(200, 4)
        Me.chartPanel.Name = "chartPanel"
        Me.chartPanel.Size = New System.Drawing.Size(565, 302)
        Me.chartPanel.TabIndex = 24
        '
        'voltageChartPictureBox
        '
        Me.voltageChartPictureBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.voltageChartPictureBox.BackColor = System.Drawing.Color.Transparent
        Me.voltageChartPictureBox.BackgroundImage = My.Resources.Resources.voltage
        Me.voltageChartPictureBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.voltageChartPictureBox.ErrorImage = Nothing
        Me.voltageChartPictureBox.InitialImage = Nothing
        Me.voltageChartPictureBox.Location = New System.Drawing.Point(536, 93)
        Me.voltageChartPictureBox.Name = "voltageChartPictureBox"
        Me.voltageChartPictureBox.Size = New System.Drawing.Size(15, 83)
        Me.voltageChartPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.voltageChartPictureBox.TabIndex = 2
        Me.voltageChartPictureBox.TabStop = False
        '
        'currentChartPictureBox
        '
        Me.currentChartPictureBox.BackColor = System.Drawing.Color.Transparent
        Me.currentChartPictureBox.BackgroundImage = My.Resources.Resources.current
        Me.currentChartPictureBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.currentChartPictureBox.ErrorImage = Nothing
        Me.currentChartPictureBox.InitialImage = Nothing
        Me.currentChartPictureBox.Location = New System.Drawing.Point(13, 93)
        Me.currentChartPictureBox.Name = "currentChartPictureBox"
        Me.currentChartPictureBox.Size = New System.Drawing.Size(15, 88)
        Me.currentChartPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.currentChartPictureBox.TabIndex = 2
        Me.currentChartPictureBox.TabStop = False
        '
        'stage3Label
        '
        Me.stage3Label.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.stage3Label.AutoSize = True
        Me.stage3Label.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.stage3Label.Location = New System.Drawing.Point(403, 269)
        Me.stage3Label.Name = "stage3Label"
        Me.stage3Label.Size = New System.Drawing.Size(58, 19)
        Me.stage3Label.TabIndex = 1
        Me.stage3Label.Text = "STAGE3"
        '
        'stage2Label
        '
        Me.stage2Label.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.stage2Label.AutoSize = True
        Me.stage2Label.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.stage2Label.Location = New System.Drawing.Point(256, 269)
        Me.stage2Label.Name = "stage2Label"
        Me.stage2Label.Size = New System.Drawing.Size(58, 19)
        Me.stage2Label.TabIndex = 1
        Me.stage2Label.Text = "STAGE2"
        '
        'stage1Label
        '
        Me.stage1Label.AutoSize = True
        Me.stage1Label.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.stage1Label.Location = New System.Drawing.Point(106, 269)
        Me.stage1Label.Name = "stage1Label"
        Me.stage1Label.Size = New System.Drawing.Size(58, 19)
        Me.stage1Label.TabIndex = 1
        Me.stage1Label.Text = "STAGE1"
        '
        'curveChart
        '
        ChartArea1.AlignmentOrientation = System.Windows.Forms.DataVisualization.Charting.AreaAlignmentOrientations.None
        ChartArea1.AlignmentStyle = System.Windows.Forms.DataVisualization.Charting.AreaAlignmentStyles.None
        ChartArea1.AxisX.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[True]
        ChartArea1.AxisX.Interval = 1.0R
        ChartArea1.AxisX.IntervalOffsetType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Hours
        ChartArea1.AxisX.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Hours
        ChartArea1.AxisX.IsLabelAutoFit = False
        ChartArea1.AxisX.IsMarginVisible = False
        ChartArea1.AxisX.IsMarksNextToAxis = False
        ChartArea1.AxisX.LabelStyle.Enabled = False
        ChartArea1.AxisX.LabelStyle.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea1.AxisX.LabelStyle.ForeColor = System.Drawing.Color.DarkGray
        ChartArea1.AxisX.LabelStyle.Interval = 1.0R
        ChartArea1.AxisX.LabelStyle.IntervalOffsetType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Auto
        ChartArea1.AxisX.LabelStyle.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Auto
        ChartArea1.AxisX.LineColor = System.Drawing.Color.DarkGray
        ChartArea1.AxisX.MajorGrid.Enabled = False
        ChartArea1.AxisX.MajorGrid.LineColor = System.Drawing.Color.White
        ChartArea1.AxisX.MajorTickMark.Enabled = False
        ChartArea1.AxisX.MajorTickMark.Interval = 6.0R
        ChartArea1.AxisX.MajorTickMark.IntervalOffset = 0.0R
        ChartArea1.AxisX.MajorTickMark.IntervalOffsetType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Hours
        ChartArea1.AxisX.MajorTickMark.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Hours
        ChartArea1.AxisX.MajorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.AcrossAxis
        ChartArea1.AxisX.Maximum = 3.0R
        ChartArea1.AxisX.MaximumAutoSize = 80.0!
        ChartArea1.AxisX.Minimum = 0.0R
        ChartArea1.AxisX.MinorGrid.LineColor = System.Drawing.Color.White
        ChartArea1.AxisX.MinorGrid.LineWidth = 0
        ChartArea1.AxisX.MinorTickMark.Interval = Double.NaN
        ChartArea1.AxisX.MinorTickMark.IntervalOffset = Double.NaN
        ChartArea1.AxisX.MinorTickMark.IntervalOffsetType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.NotSet
        ChartArea1.AxisX.MinorTickMark.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.NotSet
        ChartArea1.AxisX.MinorTickMark.LineColor = System.Drawing.Color.White
        ChartArea1.AxisX.MinorTickMark.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.NotSet
        ChartArea1.AxisX.MinorTickMark.LineWidth = 0
        ChartArea1.AxisX.MinorTickMark.Size = 0.0!
        ChartArea1.AxisX.MinorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.None
        ChartArea1.AxisX.ScaleView.Zoomable = False
        ChartArea1.AxisX.TextOrientation = System.Windows.Forms.DataVisualization.Charting.TextOrientation.Horizontal
        ChartArea1.AxisX.TitleAlignment = System.Drawing.StringAlignment.Near
        ChartArea1.AxisX.TitleFont = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea1.AxisX.TitleForeColor = System.Drawing.Color.DarkGray
        ChartArea1.AxisX2.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[True]
        ChartArea1.AxisX2.Interval = 1.0R
        ChartArea1.AxisX2.IntervalOffsetType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Hours
        ChartArea1.AxisX2.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Hours
        ChartArea1.AxisX2.IsMarginVisible = False
        ChartArea1.AxisX2.LabelStyle.ForeColor = System.Drawing.Color.White
        ChartArea1.AxisX2.LabelStyle.IsEndLabelVisible = False
        ChartArea1.AxisX2.LineColor = System.Drawing.Color.White
        ChartArea1.AxisX2.MajorGrid.LineColor = System.Drawing.Color.White
        ChartArea1.AxisX2.MajorTickMark.Interval = 1.0R
        ChartArea1.AxisX2.MajorTickMark.IntervalOffsetType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Hours
        ChartArea1.AxisX2.MajorTickMark.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Hours
        ChartArea1.AxisX2.MajorTickMark.LineColor = System.Drawing.Color.White
        ChartArea1.AxisX2.Maximum = 3.0R
        ChartArea1.AxisX2.MaximumAutoSize = 80.0!
        ChartArea1.AxisX2.Minimum = 0.0R
        ChartArea1.AxisX2.MinorTickMark.Interval = 0.5R
        ChartArea1.AxisX2.ScaleView.Zoomable = False
        ChartArea1.AxisY.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[True]
        ChartArea1.AxisY.Interval = 2.0R
        ChartArea1.AxisY.IsLabelAutoFit = False
        ChartArea1.AxisY.IsMarginVisible = False
        ChartArea1.AxisY.IsStartedFromZero = False
        ChartArea1.AxisY.LabelStyle.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea1.AxisY.LabelStyle.ForeColor = System.Drawing.Color.DimGray
        ChartArea1.AxisY.LabelStyle.Format = "N1"
        ChartArea1.AxisY.LineColor = System.Drawing.Color.DarkGray
        ChartArea1.AxisY.MajorGrid.Enabled = False
        ChartArea1.AxisY.MajorGrid.LineColor = System.Drawing.Color.White
        ChartArea1.AxisY.MajorTickMark.Enabled = False
        ChartArea1.AxisY.Maximum = 9.0R
        ChartArea1.AxisY.MaximumAutoSize = 80.0!
        ChartArea1.AxisY.Minimum = 0.0R
        ChartArea1.AxisY.ScaleView.Zoomable = False
        ChartArea1.AxisY.TitleFont = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea1.AxisY.TitleForeColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(196, Byte), Integer))
        ChartArea1.AxisY2.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[True]
        ChartArea1.AxisY2.Interval = 3.0R
        ChartArea1.AxisY2.IsLabelAutoFit = False
        ChartArea1.AxisY2.IsMarginVisible = False
        ChartArea1.AxisY2.IsStartedFromZero = False
        ChartArea1.AxisY2.LabelStyle.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea1.AxisY2.LabelStyle.ForeColor = System.Drawing.Color.DimGray
        ChartArea1.AxisY2.LabelStyle.Format = "N1"
        ChartArea1.AxisY2.LineColor = System.Drawing.Color.DarkGray
        ChartArea1.AxisY2.MajorGrid.Enabled = False
        ChartArea1.AxisY2.MajorGrid.LineColor = System.Drawing.Color.White
        ChartArea1.AxisY2.MajorTickMark.Enabled = False
        ChartArea1.AxisY2.Maximum = 17.0R
        ChartArea1.AxisY2.MaximumAutoSize = 80.0!
        ChartArea1.AxisY2.Minimum = 0.0R
        ChartArea1.AxisY2.ScaleView.Zoomable = False
        ChartArea1.AxisY2.TitleFont = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea1.AxisY2.TitleForeColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(166, Byte), Integer))
        ChartArea1.BorderColor = System.Drawing.Color.White
        ChartArea1.InnerPlotPosition.Auto = False
        ChartArea1.InnerPlotPosition.Height = 78.0!
        ChartArea1.InnerPlotPosition.Width = 76.0!
        ChartArea1.InnerPlotPosition.X = 12.0!
        ChartArea1.InnerPlotPosition.Y = 8.0!
        ChartArea1.Name = "ChartArea1"
        ChartArea1.Position.Auto = False
        ChartArea1.Position.Height = 100.0!
        ChartArea1.Position.Width = 100.0!
        ChartArea1.ShadowColor = System.Drawing.Color.White
        Me.curveChart.ChartAreas.Add(ChartArea1)
        Me.curveChart.Location = New System.Drawing.Point(3, 3)
        Me.curveChart.Name = "curveChart"
        Series1.BorderWidth = 5
        Series1.ChartArea = "ChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series1.Color = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(196, Byte), Integer))
        Series1.Name = "currentSeries"
        Series2.BorderWidth = 5
        Series2.ChartArea = "ChartArea1"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series2.Color = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(166, Byte), Integer))
        Series2.Name = "voltageSeries"
        Series2.XAxisType = System.Windows.Forms.DataVisualization.Charting.AxisType.Secondary
        Series2.YAxisType = System.Windows.Forms.DataVisualization.Charting.AxisType.Secondary
        Series3.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        Series3.BorderWidth = 2
        Series3.ChartArea = "ChartArea1"
        Series3.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        Series3.Color = System.Drawing.Color.Gray
        Series3.Name = "ccTimeoutDotLineSeries"
        Series4.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        Series4.BorderWidth = 2
        Series4.ChartArea = "ChartArea1"
        Series4.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        Series4.Color = System.Drawing.Color.Gray
        Series4.Name = "cvTimeoutDotLineSeries"
        Series5.BorderWidth = 5
        Series5.ChartArea = "ChartArea1"
        Series5.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        Series5.Color = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(196, Byte), Integer))
        Series5.Name = "taperCurrentSeries"
        Series6.BorderWidth = 5
        Series6.ChartArea = "ChartArea1"
        Series6.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        Series6.Color = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(196, Byte), Integer))
        Series6.Name = "ccToTCSeries"
        Me.curveChart.Series.Add(Series1)
        Me.curveChart.Series.Add(Series2)
        Me.curveChart.Series.Add(Series3)
        Me.curveChart.Series.Add(Series4)
        Me.curveChart.Series.Add(Series5)
        Me.curveChart.Series.Add(Series6)
        Me.curveChart.Size = New System.Drawing.Size(557, 294)
        Me.curveChart.TabIndex = 0
        Me.curveChart.Text = "Chart1"
        '
        'curvePanel
        '
        Me.curvePanel.AutoSize = True
        Me.curvePanel.BackColor = System.Drawing.Color.White
        Me.curvePanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.curvePanel.Controls.Add(Me.tcMaskedTextBox)
        Me.curvePanel.Controls.Add(Me.fvMaskedTextBox)
        Me.curvePanel.Controls.Add(Me.cvMaskedTextBox)
        Me.curvePanel.Controls.Add(Me.ccMaskedTextBox)
        Me.curvePanel.Controls.Add(Me.ccUnitLabel)
        Me.curvePanel.Controls.Add(Me.tcUnitLabel)
        Me.curvePanel.Controls.Add(Me.cvUnitLabel)
        Me.curvePanel.Controls.Add(Me.fvUnitLabel)
        Me.curvePanel.Controls.Add(Me.Label1)
        Me.curvePanel.Controls.Add(Me.tcTrackBar)
        Me.curvePanel.Controls.Add(Me.fvTrackBar)
        Me.curvePanel.Controls.Add(Me.cvTrackBar)
        Me.curvePanel.Controls.Add(Me.ccTrackBar)
        Me.curvePanel.Controls.Add(Me.ccLabel)
        Me.curvePanel.Controls.Add(Me.tcLabel)
        Me.curvePanel.Controls.Add(Me.cvLabel)
        Me.curvePanel.Controls.Add(Me.fvLabel)
        Me.curvePanel.Location = New System.Drawing.Point(21, 4)
        Me.curvePanel.Name = "curvePanel"
        Me.curvePanel.Size = New System.Drawing.Size(165, 302)
        Me.curvePanel.TabIndex = 0
        '
        'tcMaskedTextBox
        '
        Me.tcMaskedTextBox.AllowPromptAsInput = False
        Me.tcMaskedTextBox.AsciiOnly = True
        Me.tcMaskedTextBox.BeepOnError = True
        Me.tcMaskedTextBox.Culture = New System.Globalization.CultureInfo("")
        Me.tcMaskedTextBox.Font = New System.Drawing.Font("Calibri", 7.0!)
        Me.tcMaskedTextBox.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.tcMaskedTextBox.Location = New System.Drawing.Point(47, 261)
        Me.tcMaskedTextBox.Mask = "990.0"
        Me.tcMaskedTextBox.Name = "tcMaskedTextBox"
        Me.tcMaskedTextBox.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.tcMaskedTextBox.Size = New System.Drawing.Size(34, 19)
        Me.tcMaskedTextBox.TabIndex = 8
        Me.tcMaskedTextBox.Text = "8"
        Me.tcMaskedTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.tcMaskedTextBox.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePrompt
        '
        'fvMaskedTextBox
        '
        Me.fvMaskedTextBox.AllowPromptAsInput = False
        Me.fvMaskedTextBox.AsciiOnly = True
        Me.fvMaskedTextBox.BeepOnError = True
        Me.fvMaskedTextBox.Culture = New System.Globalization.CultureInfo("")
        Me.fvMaskedTextBox.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.fvMaskedTextBox.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.fvMaskedTextBox.Location = New System.Drawing.Point(119, 261)
        Me.fvMaskedTextBox.Mask = "990.0"
        Me.fvMaskedTextBox.Name = "fvMaskedTextBox"
        Me.fvMaskedTextBox.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.fvMaskedTextBox.Size = New System.Drawing.Size(34, 21)
        Me.fvMaskedTextBox.TabIndex = 10
        Me.fvMaskedTextBox.Text = "138"
        Me.fvMaskedTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.fvMaskedTextBox.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePrompt
        '
        'cvMaskedTextBox
        '
        Me.cvMaskedTextBox.AllowPromptAsInput = False
        Me.cvMaskedTextBox.AsciiOnly = True
        Me.cvMaskedTextBox.BeepOnError = True
        Me.cvMaskedTextBox.Culture = New System.Globalization.CultureInfo("")
        Me.cvMaskedTextBox.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.cvMaskedTextBox.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cvMaskedTextBox.Location = New System.Drawing.Point(83, 261)
        Me.cvMaskedTextBox.Mask = "990.0"
        Me.cvMaskedTextBox.Name = "cvMaskedTextBox"
        Me.cvMaskedTextBox.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.cvMaskedTextBox.Size = New System.Drawing.Size(34, 21)
        Me.cvMaskedTextBox.TabIndex = 9
        Me.cvMaskedTextBox.Text = "144"
        Me.cvMaskedTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.cvMaskedTextBox.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePrompt
        '
        'ccMaskedTextBox
        '
        Me.ccMaskedTextBox.AllowPromptAsInput = False
        Me.ccMaskedTextBox.AsciiOnly = True
        Me.ccMaskedTextBox.BeepOnError = True
        Me.ccMaskedTextBox.Culture = New System.Globalization.CultureInfo("")
        Me.ccMaskedTextBox.Font = New System.Drawing.Font("Calibri", 7.0!)
        Me.ccMaskedTextBox.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.ccMaskedTextBox.Location = New System.Drawing.Point(11, 261)
        Me.ccMaskedTextBox.Mask = "990.0"
        Me.ccMaskedTextBox.Name = "ccMaskedTextBox"
        Me.ccMaskedTextBox.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.ccMaskedTextBox.Size = New System.Drawing.Size(34, 19)
        Me.ccMaskedTextBox.TabIndex = 7
        Me.ccMaskedTextBox.Text = "8"
        Me.ccMaskedTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ccMaskedTextBox.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePrompt
        '
        'ccUnitLabel
        '
        Me.ccUnitLabel.BackColor = System.Drawing.Color.White
        Me.ccUnitLabel.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.ccUnitLabel.ForeColor = System.Drawing.Color.Black
        Me.ccUnitLabel.Location = New System.Drawing.Point(14, 280)
        Me.ccUnitLabel.Name = "ccUnitLabel"
        Me.ccUnitLabel.Size = New System.Drawing.Size(28, 15)
        Me.ccUnitLabel.TabIndex = 21
        Me.ccUnitLabel.Text = "A"
        Me.ccUnitLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tcUnitLabel
        '
        Me.tcUnitLabel.BackColor = System.Drawing.Color.White
        Me.tcUnitLabel.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.tcUnitLabel.ForeColor = System.Drawing.Color.Black
        Me.tcUnitLabel.Location = New System.Drawing.Point(48, 280)
        Me.tcUnitLabel.Name = "tcUnitLabel"
        Me.tcUnitLabel.Size = New System.Drawing.Size(28, 15)
        Me.tcUnitLabel.TabIndex = 22
        Me.tcUnitLabel.Text = "A"
        Me.tcUnitLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cvUnitLabel
        '
        Me.cvUnitLabel.BackColor = System.Drawing.Color.White
        Me.cvUnitLabel.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.cvUnitLabel.ForeColor = System.Drawing.Color.Black
        Me.cvUnitLabel.Location = New System.Drawing.Point(86, 280)
        Me.cvUnitLabel.Name = "cvUnitLabel"
        Me.cvUnitLabel.Size = New System.Drawing.Size(28, 15)
        Me.cvUnitLabel.TabIndex = 23
        Me.cvUnitLabel.Text = "V"
        Me.cvUnitLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'fvUnitLabel
        '
        Me.fvUnitLabel.BackColor = System.Drawing.Color.White
        Me.fvUnitLabel.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.fvUnitLabel.ForeColor = System.Drawing.Color.Black
        Me.fvUnitLabel.Location = New System.Drawing.Point(122, 280)
        Me.fvUnitLabel.Name = "fvUnitLabel"
        Me.fvUnitLabel.Size = New System.Drawing.Size(28, 15)
        Me.fvUnitLabel.TabIndex = 24
        Me.fvUnitLabel.Text = "V"
        Me.fvUnitLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(-128, 177)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(28, 15)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "A"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tcTrackBar
        '
        Me.tcTrackBar.AutoSize = False
        Me.tcTrackBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.tcTrackBar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tcTrackBar.Location = New System.Drawing.Point(47, 39)
        Me.tcTrackBar.Maximum = 80
        Me.tcTrackBar.Name = "tcTrackBar"
        Me.tcTrackBar.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tcTrackBar.Size = New System.Drawing.Size(33, 227)
        Me.tcTrackBar.TabIndex = 4
        Me.tcTrackBar.TickFrequency = 20
        Me.tcTrackBar.Value = 8
        '
        'fvTrackBar
        '
        Me.fvTrackBar.AutoSize = False
        Me.fvTrackBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.fvTrackBar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.fvTrackBar.Location = New System.Drawing.Point(119, 39)
        Me.fvTrackBar.Maximum = 150
        Me.fvTrackBar.Name = "fvTrackBar"
        Me.fvTrackBar.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.fvTrackBar.Size = New System.Drawing.Size(33, 227)
        Me.fvTrackBar.TabIndex = 6
        Me.fvTrackBar.TickFrequency = 30
        Me.fvTrackBar.Value = 138
        '
        'cvTrackBar
        '
        Me.cvTrackBar.AutoSize = False
        Me.cvTrackBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.cvTrackBar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cvTrackBar.Location = New System.Drawing.Point(83, 39)
        Me.cvTrackBar.Maximum = 150
        Me.cvTrackBar.Name = "cvTrackBar"
        Me.cvTrackBar.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.cvTrackBar.Size = New System.Drawing.Size(33, 227)
        Me.cvTrackBar.TabIndex = 5
        Me.cvTrackBar.TickFrequency = 30
        Me.cvTrackBar.Value = 144
        '
        'ccTrackBar
        '
        Me.ccTrackBar.AutoSize = False
        Me.ccTrackBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.ccTrackBar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ccTrackBar.Location = New System.Drawing.Point(11, 39)
        Me.ccTrackBar.Maximum = 80
        Me.ccTrackBar.Name = "ccTrackBar"
        Me.ccTrackBar.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.ccTrackBar.Size = New System.Drawing.Size(33, 227)
        Me.ccTrackBar.TabIndex = 3
        Me.ccTrackBar.TickFrequency = 20
        Me.ccTrackBar.Value = 80
        '
        'ccLabel
        '
        Me.ccLabel.BackColor = System.Drawing.Color.White
        Me.ccLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ccLabel.Font = New System.Drawing.Font("Calibri", 11.25!)
        Me.ccLabel.ForeColor = System.Drawing.Color.Black
        Me.ccLabel.Location = New System.Drawing.Point(11, 16)
        Me.ccLabel.Name = "ccLabel"
        Me.ccLabel.Size = New System.Drawing.Size(33, 20)
        Me.ccLabel.TabIndex = 11
        Me.ccLabel.Text = "CC"
        Me.ccLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tcLabel
        '
        Me.tcLabel.BackColor = System.Drawing.Color.White
        Me.tcLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tcLabel.Font = New System.Drawing.Font("Calibri", 11.25!)
        Me.tcLabel.ForeColor = System.Drawing.Color.Black
        Me.tcLabel.Location = New System.Drawing.Point(47, 16)
        Me.tcLabel.Name = "tcLabel"
        Me.tcLabel.Size = New System.Drawing.Size(33, 20)
        Me.tcLabel.TabIndex = 11
        Me.tcLabel.Text = "TC"
        Me.tcLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cvLabel
        '
        Me.cvLabel.BackColor = System.Drawing.Color.White
        Me.cvLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cvLabel.Font = New System.Drawing.Font("Calibri", 11.25!)
        Me.cvLabel.ForeColor = System.Drawing.Color.Black
        Me.cvLabel.Location = New System.Drawing.Point(83, 16)
        Me.cvLabel.Name = "cvLabel"
        Me.cvLabel.Size = New System.Drawing.Size(33, 20)
        Me.cvLabel.TabIndex = 11
        Me.cvLabel.Text = "CV"
        Me.cvLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'fvLabel
        '
        Me.fvLabel.BackColor = System.Drawing.Color.White
        Me.fvLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fvLabel.Font = New System.Drawing.Font("Calibri", 11.25!)
        Me.fvLabel.ForeColor = System.Drawing.Color.Black
        Me.fvLabel.Location = New System.Drawing.Point(119, 16)
        Me.fvLabel.Name = "fvLabel"
        Me.fvLabel.Size = New System.Drawing.Size(33, 20)
        Me.fvLabel.TabIndex = 11
        Me.fvLabel.Text = "FV"
        Me.fvLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'timeoutPanel
        '
        Me.timeoutPanel.AutoSize = True
        Me.timeoutPanel.BackColor = System.Drawing.Color.White
        Me.timeoutPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.timeoutPanel.Controls.Add(Me.timeoutDisabledLabel)
        Me.timeoutPanel.Controls.Add(Me.cvCheckBox)
        Me.timeoutPanel.Controls.Add(Me.fvCheckBox)
        Me.timeoutPanel.Controls.Add(Me.ccTimeoutTrackBar)
        Me.timeoutPanel.Controls.Add(Me.ccCheckBox)
        Me.timeoutPanel.Controls.Add(Me.cvTimeoutTrackBar)
        Me.timeoutPanel.Controls.Add(Me.fvTimeoutTrackBar)
        Me.timeoutPanel.Controls.Add(Me.fvTimeoutMaskedTextBox)
        Me.timeoutPanel.Controls.Add(Me.cvTimeoutMaskedTextBox)
        Me.timeoutPanel.Controls.Add(Me.ccTimeoutMaskedTextBox)
        Me.timeoutPanel.Controls.Add(Me.timeoutLabel)
        Me.timeoutPanel.Location = New System.Drawing.Point(200, 319)
        Me.timeoutPanel.Name = "timeoutPanel"
        Me.timeoutPanel.Size = New System.Drawing.Size(565, 124)
        Me.timeoutPanel.TabIndex = 24
        '
        'timeoutDisabledLabel
        '
        Me.timeoutDisabledLabel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.timeoutDisabledLabel.AutoSize = True
        Me.timeoutDisabledLabel.Font = New System.Drawing.Font("Calibri", 14.25!)
        Me.timeoutDisabledLabel.ForeColor = System.Drawing.Color.LightGray
        Me.timeoutDisabledLabel.Location = New System.Drawing.Point(38, 34)
        Me.timeoutDisabledLabel.Name = "timeoutDisabledLabel"
        Me.timeoutDisabledLabel.Size = New System.Drawing.Size(40, 69)
        Me.timeoutDisabledLabel.TabIndex = 20
        Me.timeoutDisabledLabel.Text = "CCT" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CVT" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FVT"
        Me.timeoutDisabledLabel.Visible = False
        '
        'cvCheckBox
        '
        Me.cvCheckBox.AutoSize = True
        Me.cvCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.cvCheckBox.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.cvCheckBox.ForeColor = System.Drawing.Color.Black
        Me.cvCheckBox.Location = New System.Drawing.Point(23, 58)
        Me.cvCheckBox.Name = "cvCheckBox"
        Me.cvCheckBox.Size = New System.Drawing.Size(54, 23)
        Me.cvCheckBox.TabIndex = 14
        Me.cvCheckBox.Text = "CVT"
        Me.cvCheckBox.UseVisualStyleBackColor = False
        '
        'fvCheckBox
        '
        Me.fvCheckBox.AutoSize = True
        Me.fvCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.fvCheckBox.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.fvCheckBox.ForeColor = System.Drawing.Color.Black
        Me.fvCheckBox.Location = New System.Drawing.Point(23, 81)
        Me.fvCheckBox.Name = "fvCheckBox"
        Me.fvCheckBox.Size = New System.Drawing.Size(52, 23)
        Me.fvCheckBox.TabIndex = 15
        Me.fvCheckBox.Text = "FVT"
        Me.fvCheckBox.UseVisualStyleBackColor = False
        '
        'ccTimeoutTrackBar
        '
        Me.ccTimeoutTrackBar.AutoSize = False
        Me.ccTimeoutTrackBar.BackColor = System.Drawing.Color.White
        Me.ccTimeoutTrackBar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ccTimeoutTrackBar.Enabled = False
        Me.ccTimeoutTrackBar.LargeChange = 600
        Me.ccTimeoutTrackBar.Location = New System.Drawing.Point(122, 39)
        Me.ccTimeoutTrackBar.Maximum = 6000
        Me.ccTimeoutTrackBar.Minimum = 60
        Me.ccTimeoutTrackBar.Name = "ccTimeoutTrackBar"
        Me.ccTimeoutTrackBar.Size = New System.Drawing.Size(436, 20)
        Me.ccTimeoutTrackBar.SmallChange = 30
        Me.ccTimeoutTrackBar.TabIndex = 16
        Me.ccTimeoutTrackBar.TickFrequency = 6000
        Me.ccTimeoutTrackBar.Value = 600
        '
        'ccCheckBox
        '
        Me.ccCheckBox.AutoSize = True
        Me.ccCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.ccCheckBox.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.ccCheckBox.ForeColor = System.Drawing.Color.Black
        Me.ccCheckBox.Location = New System.Drawing.Point(23, 35)
        Me.ccCheckBox.Name = "ccCheckBox"
        Me.ccCheckBox.Size = New System.Drawing.Size(54, 23)
        Me.ccCheckBox.TabIndex = 13
        Me.ccCheckBox.Text = "CCT"
        Me.ccCheckBox.UseVisualStyleBackColor = False
        '
        'cvTimeoutTrackBar
        '
        Me.cvTimeoutTrackBar.AutoSize = False
        Me.cvTimeoutTrackBar.BackColor = System.Drawing.Color.White
        Me.cvTimeoutTrackBar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cvTimeoutTrackBar.Enabled = False
        Me.cvTimeoutTrackBar.LargeChange = 600
        Me.cvTimeoutTrackBar.Location = New System.Drawing.Point(122, 61)
        Me.cvTimeoutTrackBar.Maximum = 6000
        Me.cvTimeoutTrackBar.Minimum = 60
        Me.cvTimeoutTrackBar.Name = "cvTimeoutTrackBar"
        Me.cvTimeoutTrackBar.Size = New System.Drawing.Size(436, 20)
        Me.cvTimeoutTrackBar.SmallChange = 30
        Me.cvTimeoutTrackBar.TabIndex = 17
        Me.cvTimeoutTrackBar.TickFrequency = 6000
        Me.cvTimeoutTrackBar.Value = 600
        '
        'fvTimeoutTrackBar
        '
        Me.fvTimeoutTrackBar.AutoSize = False
        Me.fvTimeoutTrackBar.BackColor = System.Drawing.Color.White
        Me.fvTimeoutTrackBar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.fvTimeoutTrackBar.Enabled = False
        Me.fvTimeoutTrackBar.LargeChange = 600
        Me.fvTimeoutTrackBar.Location = New System.Drawing.Point(122, 84)
        Me.fvTimeoutTrackBar.Maximum = 6000
        Me.fvTimeoutTrackBar.Minimum = 60
        Me.fvTimeoutTrackBar.Name = "fvTimeoutTrackBar"
        Me.fvTimeoutTrackBar.Size = New System.Drawing.Size(436, 20)
        Me.fvTimeoutTrackBar.SmallChange = 30
        Me.fvTimeoutTrackBar.TabIndex = 18
        Me.fvTimeoutTrackBar.TickFrequency = 6000
        Me.fvTimeoutTrackBar.Value = 600
        '
        'fvTimeoutMaskedTextBox
        '
        Me.fvTimeoutMaskedTextBox.AllowPromptAsInput = False
        Me.fvTimeoutMaskedTextBox.AsciiOnly = True
        Me.fvTimeoutMaskedTextBox.BeepOnError = True
        Me.fvTimeoutMaskedTextBox.Culture = New System.Globalization.CultureInfo("")
        Me.fvTimeoutMaskedTextBox.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.fvTimeoutMaskedTextBox.ForeColor = System.Drawing.Color.Black
        Me.fvTimeoutMaskedTextBox.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.fvTimeoutMaskedTextBox.Location = New System.Drawing.Point(79, 83)
        Me.fvTimeoutMaskedTextBox.Mask = "900:00"
        Me.fvTimeoutMaskedTextBox.Name = "fvTimeoutMaskedTextBox"
        Me.fvTimeoutMaskedTextBox.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.fvTimeoutMaskedTextBox.Size = New System.Drawing.Size(40, 21)
        Me.fvTimeoutMaskedTextBox.TabIndex = 21
        Me.fvTimeoutMaskedTextBox.Text = " 1"
        Me.fvTimeoutMaskedTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.fvTimeoutMaskedTextBox.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePrompt
        '
        'cvTimeoutMaskedTextBox
        '
        Me.cvTimeoutMaskedTextBox.AllowPromptAsInput = False
        Me.cvTimeoutMaskedTextBox.AsciiOnly = True
        Me.cvTimeoutMaskedTextBox.BeepOnError = True
        Me.cvTimeoutMaskedTextBox.Culture = New System.Globalization.CultureInfo("")
        Me.cvTimeoutMaskedTextBox.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.cvTimeoutMaskedTextBox.ForeColor = System.Drawing.Color.Black
        Me.cvTimeoutMaskedTextBox.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cvTimeoutMaskedTextBox.Location = New System.Drawing.Point(79, 60)
        Me.cvTimeoutMaskedTextBox.Mask = "900:00"
        Me.cvTimeoutMaskedTextBox.Name = "cvTimeoutMaskedTextBox"
        Me.cvTimeoutMaskedTextBox.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.cvTimeoutMaskedTextBox.Size = New System.Drawing.Size(40, 21)
        Me.cvTimeoutMaskedTextBox.TabIndex = 20
        Me.cvTimeoutMaskedTextBox.Text = " 1"
        Me.cvTimeoutMaskedTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.cvTimeoutMaskedTextBox.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePrompt
        '
        'ccTimeoutMaskedTextBox
        '
        Me.ccTimeoutMaskedTextBox.AllowPromptAsInput = False
        Me.ccTimeoutMaskedTextBox.AsciiOnly = True
        Me.ccTimeoutMaskedTextBox.BeepOnError = True
        Me.ccTimeoutMaskedTextBox.Culture = New System.Globalization.CultureInfo("")
        Me.ccTimeoutMaskedTextBox.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.ccTimeoutMaskedTextBox.ForeColor = System.Drawing.Color.Black
        Me.ccTimeoutMaskedTextBox.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.ccTimeoutMaskedTextBox.Location = New System.Drawing.Point(79, 37)
        Me.ccTimeoutMaskedTextBox.Mask = "900:00"
        Me.ccTimeoutMaskedTextBox.Name = "ccTimeoutMaskedTextBox"
        Me.ccTimeoutMaskedTextBox.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.ccTimeoutMaskedTextBox.Size = New System.Drawing.Size(40, 21)
        Me.ccTimeoutMaskedTextBox.TabIndex = 19
        Me.ccTimeoutMaskedTextBox.Text = " 1"
        Me.ccTimeoutMaskedTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ccTimeoutMaskedTextBox.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePrompt
        '
        'timeoutLabel
        '
        Me.timeoutLabel.AutoSize = True
        Me.timeoutLabel.BackColor = System.Drawing.Color.Transparent
        Me.timeoutLabel.Enabled = False
        Me.timeoutLabel.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.timeoutLabel.ForeColor = System.Drawing.Color.Black
        Me.timeoutLabel.Location = New System.Drawing.Point(19, 10)
        Me.timeoutLabel.Name = "timeoutLabel"
        Me.timeoutLabel.Size = New System.Drawing.Size(131, 19)
        Me.timeoutLabel.TabIndex = 13
        Me.timeoutLabel.Text = "TIMEOUT(HH:MM)"
        '
        'typePanel
        '
        Me.typePanel.AutoSize = True
        Me.typePanel.BackColor = System.Drawing.Color.White
        Me.typePanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.typePanel.Controls.Add(Me.modelComboBox)
        Me.typePanel.Controls.Add(Me.stageLabel)
        Me.typePanel.Controls.Add(Me.stageComboBox)
        Me.typePanel.Controls.Add(Me.typeLabel)
        Me.typePanel.Controls.Add(Me.typeBGPictureBox)
        Me.typePanel.Controls.Add(Me.stageBGPictureBox)
        Me.typePanel.Location = New System.Drawing.Point(21, 319)
        Me.typePanel.Name = "typePanel"
        Me.typePanel.Size = New System.Drawing.Size(165, 124)
        Me.typePanel.TabIndex = 23
        '
        'modelComboBox
        '
        Me.modelComboBox.BackColor = System.Drawing.Color.White
        Me.modelComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.modelComboBox.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.modelComboBox.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.modelComboBox.FormattingEnabled = True
        Me.modelComboBox.Items.AddRange(New Object() {""})
        Me.modelComboBox.Location = New System.Drawing.Point(79, 65)
        Me.modelComboBox.Name = "modelComboBox"
        Me.modelComboBox.Size = New System.Drawing.Size(53, 27)
        Me.modelComboBox.TabIndex = 12
        '
        'stageLabel
        '
        Me.stageLabel.AutoSize = True
        Me.stageLabel.Enabled = False
        Me.stageLabel.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.stageLabel.ForeColor = System.Drawing.Color.Black
        Me.stageLabel.Location = New System.Drawing.Point(19, 36)
        Me.stageLabel.Name = "stageLabel"
        Me.stageLabel.Size = New System.Drawing.Size(50, 19)
        Me.stageLabel.TabIndex = 14
        Me.stageLabel.Text = "STAGE"
        '
        'stageComboBox
        '
        Me.stageComboBox.BackColor = System.Drawing.Color.White
        Me.stageComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.stageComboBox.Enabled = False
        Me.stageComboBox.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.stageComboBox.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.stageComboBox.FormattingEnabled = True
        Me.stageComboBox.Items.AddRange(New Object() {"2", "3"})
        Me.stageComboBox.Location = New System.Drawing.Point(79, 31)
        Me.stageComboBox.Name = "stageComboBox"
        Me.stageComboBox.Size = New System.Drawing.Size(53, 27)
        Me.stageComboBox.TabIndex = 11
        '
        'typeLabel
        '
        Me.typeLabel.AutoSize = True
        Me.typeLabel.BackColor = System.Drawing.Color.Transparent
        Me.typeLabel.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.typeLabel.ForeColor = System.Drawing.Color.Black
        Me.typeLabel.Location = New System.Drawing.Point(19, 68)
        Me.typeLabel.Name = "typeLabel"
        Me.typeLabel.Size = New System.Drawing.Size(58, 19)
        Me.typeLabel.TabIndex = 14
        Me.typeLabel.Text = "MODEL"
        '
        'typeBGPictureBox
        '
        Me.typeBGPictureBox.BackColor = System.Drawing.Color.Transparent
        Me.typeBGPictureBox.Image = My.Resources.Resources.stage
        Me.typeBGPictureBox.Location = New System.Drawing.Point(78, 64)
        Me.typeBGPictureBox.Name = "typeBGPictureBox"
        Me.typeBGPictureBox.Size = New System.Drawing.Size(55, 30)
        Me.typeBGPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.typeBGPictureBox.TabIndex = 15
        Me.typeBGPictureBox.TabStop = False
        '
        'stageBGPictureBox
        '
        Me.stageBGPictureBox.BackColor = System.Drawing.Color.Transparent
        Me.stageBGPictureBox.Image = My.Resources.Resources.stage
        Me.stageBGPictureBox.Location = New System.Drawing.Point(78, 30)
        Me.stageBGPictureBox.Name = "stageBGPictureBox"
        Me.stageBGPictureBox.Size = New System.Drawing.Size(55, 30)
        Me.stageBGPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.stageBGPictureBox.TabIndex = 15
        Me.stageBGPictureBox.TabStop = False
        '
        'settingPanel
        '
        Me.settingPanel.AutoSize = True
        Me.settingPanel.BackColor = System.Drawing.Color.Transparent
        Me.settingPanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.settingPanel.Controls.Add(Me.temperatureCheckPanel)
        Me.settingPanel.Controls.Add(Me.addressCheckPanel)
        Me.settingPanel.Controls.Add(Me.curveCheckPanel)
        Me.settingPanel.Location = New System.Drawing.Point(20, 136)
        Me.settingPanel.Name = "settingPanel"
        Me.settingPanel.Size = New System.Drawing.Size(768, 457)
        Me.settingPanel.TabIndex = 23
        Me.settingPanel.Visible = False
        '
        'temperatureCheckPanel
        '
        Me.temperatureCheckPanel.BackColor = System.Drawing.Color.White
        Me.temperatureCheckPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.temperatureCheckPanel.Controls.Add(Me.temperatureLinePictureBox)
        Me.temperatureCheckPanel.Controls.Add(Me.temperaturePictureBox)
        Me.temperatureCheckPanel.Controls.Add(Me.temperature3CheckBox)
        Me.temperatureCheckPanel.Controls.Add(Me.disableCheckBox)
        Me.temperatureCheckPanel.Controls.Add(Me.temperature2CheckBox)
        Me.temperatureCheckPanel.Controls.Add(Me.temperature1CheckBox)
        Me.temperatureCheckPanel.Location = New System.Drawing.Point(8, 5)
        Me.temperatureCheckPanel.Name = "temperatureCheckPanel"
        Me.temperatureCheckPanel.Size = New System.Drawing.Size(440, 210)
        Me.temperatureCheckPanel.TabIndex = 24
        '
        'temperatureLinePictureBox
        '
        Me.temperatureLinePictureBox.BackColor = System.Drawing.Color.Transparent
        Me.temperatureLinePictureBox.Image = My.Resources.Resources.page_frame_2
        Me.temperatureLinePictureBox.Location = New System.Drawing.Point(222, 28)
        Me.temperatureLinePictureBox.Name = "temperatureLinePictureBox"
        Me.temperatureLinePictureBox.Size = New System.Drawing.Size(2, 155)
        Me.temperatureLinePictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.temperatureLinePictureBox.TabIndex = 2
        Me.temperatureLinePictureBox.TabStop = False
        '
        'temperaturePictureBox
        '
        Me.temperaturePictureBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.temperaturePictureBox.Image = My.Resources.Resources.icon_TEMPERATURE_2
        Me.temperaturePictureBox.Location = New System.Drawing.Point(66, 65)
        Me.temperaturePictureBox.Name = "temperaturePictureBox"
        Me.temperaturePictureBox.Size = New System.Drawing.Size(120, 82)
        Me.temperaturePictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.temperaturePictureBox.TabIndex = 1
        Me.temperaturePictureBox.TabStop = False
        '
        'temperature3CheckBox
        '
        Me.temperature3CheckBox.AutoSize = True
        Me.temperature3CheckBox.BackColor = System.Drawing.Color.Transparent
        Me.temperature3CheckBox.Font = New System.Drawing.Font("Calibri", 14.25!)
        Me.temperature3CheckBox.ForeColor = System.Drawing.Color.Black
        Me.temperature3CheckBox.Location = New System.Drawing.Point(256, 127)
        Me.temperature3CheckBox.Name = "temperature3CheckBox"
        Me.temperature3CheckBox.Size = New System.Drawing.Size(127, 27)
        Me.temperature3CheckBox.TabIndex = 0
        Me.temperature3CheckBox.Text = "-5mV/°C/Cell"
        Me.temperature3CheckBox.UseVisualStyleBackColor = False
        '
        'disableCheckBox
        '
        Me.disableCheckBox.AutoSize = True
        Me.disableCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.disableCheckBox.Font = New System.Drawing.Font("Calibri", 14.25!)
        Me.disableCheckBox.ForeColor = System.Drawing.Color.Black
        Me.disableCheckBox.Location = New System.Drawing.Point(256, 54)
        Me.disableCheckBox.Name = "disableCheckBox"
        Me.disableCheckBox.Size = New System.Drawing.Size(85, 27)
        Me.disableCheckBox.TabIndex = 0
        Me.disableCheckBox.Text = "Disable"
        Me.disableCheckBox.UseVisualStyleBackColor = False
        '
        'temperature2CheckBox
        '
        Me.temperature2CheckBox.AutoSize = True
        Me.temperature2CheckBox.BackColor = System.Drawing.Color.Transparent
        Me.temperature2CheckBox.Font = New System.Drawing.Font("Calibri", 14.25!)
        Me.temperature2CheckBox.ForeColor = System.Drawing.Color.Black
        Me.temperature2CheckBox.Location = New System.Drawing.Point(256, 102)
        Me.temperature2CheckBox.Name = "temperature2CheckBox"
        Me.temperature2CheckBox.Size = New System.Drawing.Size(127, 27)
        Me.temperature2CheckBox.TabIndex = 0
        Me.temperature2CheckBox.Text = "-4mV/°C/Cell"
        Me.temperature2CheckBox.UseVisualStyleBackColor = False
        '
        'temperature1CheckBox
        '
        Me.temperature1CheckBox.AutoSize = True
        Me.temperature1CheckBox.BackColor = System.Drawing.Color.Transparent
        Me.temperature1CheckBox.Checked = True
        Me.temperature1CheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.temperature1CheckBox.Font = New System.Drawing.Font("Calibri", 14.25!)
        Me.temperature1CheckBox.ForeColor = System.Drawing.Color.Black
        Me.temperature1CheckBox.Location = New System.Drawing.Point(256, 79)
        Me.temperature1CheckBox.Name = "temperature1CheckBox"
        Me.temperature1CheckBox.Size = New System.Drawing.Size(127, 27)
        Me.temperature1CheckBox.TabIndex = 0
        Me.temperature1CheckBox.Text = "-3mV/°C/Cell"
        Me.temperature1CheckBox.UseVisualStyleBackColor = False
        '
        'addressCheckPanel
        '
        Me.addressCheckPanel.BackColor = System.Drawing.Color.White
        Me.addressCheckPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.addressCheckPanel.Controls.Add(Me.addressDisabledLabel)
        Me.addressCheckPanel.Controls.Add(Me.addressLinePictureBox)
        Me.addressCheckPanel.Controls.Add(Me.address0CheckBox)
        Me.addressCheckPanel.Controls.Add(Me.address1CheckBox)
        Me.addressCheckPanel.Controls.Add(Me.address3CheckBox)
        Me.addressCheckPanel.Controls.Add(Me.addressAllCheckBox)
        Me.addressCheckPanel.Controls.Add(Me.address4CheckBox)
        Me.addressCheckPanel.Controls.Add(Me.address5CheckBox)
        Me.addressCheckPanel.Controls.Add(Me.address6CheckBox)
        Me.addressCheckPanel.Controls.Add(Me.address2CheckBox)
        Me.addressCheckPanel.Controls.Add(Me.address7CheckBox)
        Me.addressCheckPanel.Controls.Add(Me.addressCheckPictureBox)
        Me.addressCheckPanel.Enabled = False
        Me.addressCheckPanel.Location = New System.Drawing.Point(469, 5)
        Me.addressCheckPanel.Name = "addressCheckPanel"
        Me.addressCheckPanel.Size = New System.Drawing.Size(283, 440)
        Me.addressCheckPanel.TabIndex = 26
        '
        'addressDisabledLabel
        '
        Me.addressDisabledLabel.Font = New System.Drawing.Font("Calibri", 15.0!)
        Me.addressDisabledLabel.ForeColor = System.Drawing.Color.Silver
        Me.addressDisabledLabel.Location = New System.Drawing.Point(105, 165)
        Me.addressDisabledLabel.Name = "addressDisabledLabel"
        Me.addressDisabledLabel.Size = New System.Drawing.Size(130, 220)
        Me.addressDisabledLabel.TabIndex = 26
        Me.addressDisabledLabel.Text = "Address #0" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Address #1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Address #2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Address #3" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Address" & _
            " #4" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Address #5" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Address #6" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Address #7" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Select All"
        '
        'addressLinePictureBox
        '
        Me.addressLinePictureBox.BackColor = System.Drawing.Color.Transparent
        Me.addressLinePictureBox.Image = My.Resources.Resources.page_frame_3
        Me.addressLinePictureBox.Location = New System.Drawing.Point(27, 147)
        Me.addressLinePictureBox.Name = "addressLinePictureBox"
        Me.addressLinePictureBox.Size = New System.Drawing.Size(231, 2)
        Me.addressLinePictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.addressLinePictureBox.TabIndex = 25
        Me.addressLinePictureBox.TabStop = False
        '
        'address0CheckBox
        '
        Me.address0CheckBox.AutoSize = True
        Me.address0CheckBox.BackColor = System.Drawing.Color.Transparent
        Me.address0CheckBox.Font = New System.Drawing.Font("Calibri", 14.25!)
        Me.address0CheckBox.ForeColor = System.Drawing.Color.Black
        Me.address0CheckBox.Location = New System.Drawing.Point(89, 165)
        Me.address0CheckBox.Name = "address0CheckBox"
        Me.address0CheckBox.Size = New System.Drawing.Size(115, 27)
        Me.address0CheckBox.TabIndex = 0
        Me.address0CheckBox.Text = "Address #0"
        Me.address0CheckBox.UseVisualStyleBackColor = False
        '
        'address1CheckBox
        '
        Me.address1CheckBox.AutoSize = True
        Me.address1CheckBox.BackColor = System.Drawing.Color.Transparent
        Me.address1CheckBox.Font = New System.Drawing.Font("Calibri", 14.25!)
        Me.address1CheckBox.ForeColor = System.Drawing.Color.Black
        Me.address1CheckBox.Location = New System.Drawing.Point(89, 189)
        Me.address1CheckBox.Name = "address1CheckBox"
        Me.address1CheckBox.Size = New System.Drawing.Size(115, 27)
        Me.address1CheckBox.TabIndex = 0
        Me.address1CheckBox.Text = "Address #1"
        Me.address1CheckBox.UseVisualStyleBackColor = False
        '
        'address3CheckBox
        '
        Me.address3CheckBox.AutoSize = True
        Me.address3CheckBox.BackColor = System.Drawing.Color.Transparent
        Me.address3CheckBox.Font = New System.Drawing.Font("Calibri", 14.25!)
        Me.address3CheckBox.ForeColor = System.Drawing.Color.Black
        Me.address3CheckBox.Location = New System.Drawing.Point(89, 237)
        Me.address3CheckBox.Name = "address3CheckBox"
        Me.address3CheckBox.Size = New System.Drawing.Size(115, 27)
        Me.address3CheckBox.TabIndex = 0
        Me.address3CheckBox.Text = "Address #3"
        Me.address3CheckBox.UseVisualStyleBackColor = False
        '
        'addressAllCheckBox
        '
        Me.addressAllCheckBox.AutoSize = True
        Me.addressAllCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.addressAllCheckBox.Font = New System.Drawing.Font("Calibri", 14.25!)
        Me.addressAllCheckBox.ForeColor = System.Drawing.Color.Black
        Me.addressAllCheckBox.Location = New System.Drawing.Point(89, 357)
        Me.addressAllCheckBox.Name = "addressAllCheckBox"
        Me.addressAllCheckBox.Size = New System.Drawing.Size(97, 27)
        Me.addressAllCheckBox.TabIndex = 0
        Me.addressAllCheckBox.Text = "Select All"
        Me.addressAllCheckBox.UseVisualStyleBackColor = False
        '
        'address4CheckBox
        '
        Me.address4CheckBox.AutoSize = True
        Me.address4CheckBox.BackColor = System.Drawing.Color.Transparent
        Me.address4CheckBox.Font = New System.Drawing.Font("Calibri", 14.25!)
        Me.address4CheckBox.ForeColor = System.Drawing.Color.Black
        Me.address4CheckBox.Location = New System.Drawing.Point(89, 261)
        Me.address4CheckBox.Name = "address4CheckBox"
        Me.address4CheckBox.Size = New System.Drawing.Size(115, 27)
        Me.address4CheckBox.TabIndex = 0
        Me.address4CheckBox.Text = "Address #4"
        Me.address4CheckBox.UseVisualStyleBackColor = False
        '
        'address5CheckBox
        '
        Me.address5CheckBox.AutoSize = True
        Me.address5CheckBox.BackColor = System.Drawing.Color.Transparent
        Me.address5CheckBox.Font = New System.Drawing.Font("Calibri", 14.25!)
        Me.address5CheckBox.ForeColor = System.Drawing.Color.Black
        Me.address5CheckBox.Location = New System.Drawing.Point(89, 285)
        Me.address5CheckBox.Name = "address5CheckBox"
        Me.address5CheckBox.Size = New System.Drawing.Size(115, 27)
        Me.address5CheckBox.TabIndex = 0
        Me.address5CheckBox.Text = "Address #5"
        Me.address5CheckBox.UseVisualStyleBackColor = False
        '
        'address6CheckBox
        '
        Me.address6CheckBox.AutoSize = True
        Me.address6CheckBox.BackColor = System.Drawing.Color.Transparent
        Me.address6CheckBox.Font = New System.Drawing.Font("Calibri", 14.25!)
        Me.address6CheckBox.ForeColor = System.Drawing.Color.Black
        Me.address6CheckBox.Location = New System.Drawing.Point(89, 309)
        Me.address6CheckBox.Name = "address6CheckBox"
        Me.address6CheckBox.Size = New System.Drawing.Size(115, 27)
        Me.address6CheckBox.TabIndex = 0
        Me.address6CheckBox.Text = "Address #6"
        Me.address6CheckBox.UseVisualStyleBackColor = False
        '
        'address2CheckBox
        '
        Me.address2CheckBox.AutoSize = True
        Me.address2CheckBox.BackColor = System.Drawing.Color.Transparent
        Me.address2CheckBox.Font = New System.Drawing.Font("Calibri", 14.25!)
        Me.address2CheckBox.ForeColor = System.Drawing.Color.Black
        Me.address2CheckBox.Location = New System.Drawing.Point(89, 213)
        Me.address2CheckBox.Name = "address2CheckBox"
        Me.address2CheckBox.Size = New System.Drawing.Size(115, 27)
        Me.address2CheckBox.TabIndex = 0
        Me.address2CheckBox.Text = "Address #2"
        Me.address2CheckBox.UseVisualStyleBackColor = False
        '
        'address7CheckBox
        '
        Me.address7CheckBox.AutoSize = True
        Me.address7CheckBox.BackColor = System.Drawing.Color.Transparent
        Me.address7CheckBox.Font = New System.Drawing.Font("Calibri", 14.25!)
        Me.address7CheckBox.ForeColor = System.Drawing.Color.Black
        Me.address7CheckBox.Location = New System.Drawing.Point(89, 333)
        Me.address7CheckBox.Name = "address7CheckBox"
        Me.address7CheckBox.Size = New System.Drawing.Size(115, 27)
        Me.address7CheckBox.TabIndex = 0
        Me.address7CheckBox.Text = "Address #7"
        Me.address7CheckBox.UseVisualStyleBackColor = False
        '
        'addressCheckPictureBox
        '
        Me.addressCheckPictureBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.addressCheckPictureBox.Image = My.Resources.Resources.icon_address_2
        Me.addressCheckPictureBox.Location = New System.Drawing.Point(81, 47)
        Me.addressCheckPictureBox.Name = "addressCheckPictureBox"
        Me.addressCheckPictureBox.Size = New System.Drawing.Size(119, 77)
        Me.addressCheckPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.addressCheckPictureBox.TabIndex = 23
        Me.addressCheckPictureBox.TabStop = False
        '
        'curveCheckPanel
        '
        Me.curveCheckPanel.BackColor = System.Drawing.Color.White
        Me.curveCheckPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.curveCheckPanel.Controls.Add(Me.curveSelectionDisabledLabel)
        Me.curveCheckPanel.Controls.Add(Me.curveLinePictureBox)
        Me.curveCheckPanel.Controls.Add(Me.curveCheckPictureBox)
        Me.curveCheckPanel.Controls.Add(Me.curve1CheckBox)
        Me.curveCheckPanel.Controls.Add(Me.curveUserDefineCheckBox)
        Me.curveCheckPanel.Controls.Add(Me.curve2CheckBox)
        Me.curveCheckPanel.Controls.Add(Me.curve3CheckBox)
        Me.curveCheckPanel.Enabled = False
        Me.curveCheckPanel.Location = New System.Drawing.Point(8, 235)
        Me.curveCheckPanel.Name = "curveCheckPanel"
        Me.curveCheckPanel.Size = New System.Drawing.Size(440, 210)
        Me.curveCheckPanel.TabIndex = 25
        '
        'curveSelectionDisabledLabel
        '
        Me.curveSelectionDisabledLabel.Font = New System.Drawing.Font("Calibri", 15.0!)
        Me.curveSelectionDisabledLabel.ForeColor = System.Drawing.Color.Silver
        Me.curveSelectionDisabledLabel.Location = New System.Drawing.Point(272, 55)
        Me.curveSelectionDisabledLabel.Name = "curveSelectionDisabledLabel"
        Me.curveSelectionDisabledLabel.Size = New System.Drawing.Size(151, 100)
        Me.curveSelectionDisabledLabel.TabIndex = 26
        Me.curveSelectionDisabledLabel.Text = "Curve #1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Curve #2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Curve #3" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "User's Definition" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.curveSelectionDisabledLabel.Visible = False
        '
        'curveLinePictureBox
        '
        Me.curveLinePictureBox.BackColor = System.Drawing.Color.Transparent
        Me.curveLinePictureBox.Image = My.Resources.Resources.page_frame_2
        Me.curveLinePictureBox.Location = New System.Drawing.Point(222, 28)
        Me.curveLinePictureBox.Name = "curveLinePictureBox"
        Me.curveLinePictureBox.Size = New System.Drawing.Size(2, 155)
        Me.curveLinePictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.curveLinePictureBox.TabIndex = 25
        Me.curveLinePictureBox.TabStop = False
        '
        'curveCheckPictureBox
        '
        Me.curveCheckPictureBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.curveCheckPictureBox.Image = My.Resources.Resources.icon_curve_2
        Me.curveCheckPictureBox.Location = New System.Drawing.Point(66, 65)
        Me.curveCheckPictureBox.Name = "curveCheckPictureBox"
        Me.curveCheckPictureBox.Size = New System.Drawing.Size(119, 81)
        Me.curveCheckPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.curveCheckPictureBox.TabIndex = 24
        Me.curveCheckPictureBox.TabStop = False
        '
        'curve1CheckBox
        '
        Me.curve1CheckBox.AutoSize = True
        Me.curve1CheckBox.BackColor = System.Drawing.Color.Transparent
        Me.curve1CheckBox.Font = New System.Drawing.Font("Calibri", 14.25!)
        Me.curve1CheckBox.ForeColor = System.Drawing.Color.Black
        Me.curve1CheckBox.Location = New System.Drawing.Point(256, 55)
        Me.curve1CheckBox.Name = "curve1CheckBox"
        Me.curve1CheckBox.Size = New System.Drawing.Size(97, 27)
        Me.curve1CheckBox.TabIndex = 0
        Me.curve1CheckBox.Text = "Curve #1"
        Me.curve1CheckBox.UseVisualStyleBackColor = False
        '
        'curveUserDefineCheckBox
        '
        Me.curveUserDefineCheckBox.AutoSize = True
        Me.curveUserDefineCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.curveUserDefineCheckBox.Font = New System.Drawing.Font("Calibri", 14.25!)
        Me.curveUserDefineCheckBox.ForeColor = System.Drawing.Color.Black
        Me.curveUserDefineCheckBox.Location = New System.Drawing.Point(256, 127)
        Me.curveUserDefineCheckBox.Name = "curveUserDefineCheckBox"
        Me.curveUserDefineCheckBox.Size = New System.Drawing.Size(157, 27)
        Me.curveUserDefineCheckBox.TabIndex = 0
        Me.curveUserDefineCheckBox.Text = "User's Definition"
        Me.curveUserDefineCheckBox.UseVisualStyleBackColor = False
        '
        'curve2CheckBox
        '
        Me.curve2CheckBox.AutoSize = True
        Me.curve2CheckBox.BackColor = System.Drawing.Color.Transparent
        Me.curve2CheckBox.Font = New System.Drawing.Font("Calibri", 14.25!)
        Me.curve2CheckBox.ForeColor = System.Drawing.Color.Black
        Me.curve2CheckBox.Location = New System.Drawing.Point(256, 79)
        Me.curve2CheckBox.Name = "curve2CheckBox"
        Me.curve2CheckBox.Size = New System.Drawing.Size(97, 27)
        Me.curve2CheckBox.TabIndex = 0
        Me.curve2CheckBox.Text = "Curve #2"
        Me.curve2CheckBox.UseVisualStyleBackColor = False
        '
        'curve3CheckBox
        '
        Me.curve3CheckBox.AutoSize = True
        Me.curve3CheckBox.BackColor = System.Drawing.Color.Transparent
        Me.curve3CheckBox.Font = New System.Drawing.Font("Calibri", 14.25!)
        Me.curve3CheckBox.ForeColor = System.Drawing.Color.Black
        Me.curve3CheckBox.Location = New System.Drawing.Point(256, 103)
        Me.curve3CheckBox.Name = "curve3CheckBox"
        Me.curve3CheckBox.Size = New System.Drawing.Size(97, 27)
        Me.curve3CheckBox.TabIndex = 0
        Me.curve3CheckBox.Text = "Curve #3"
        Me.curve3CheckBox.UseVisualStyleBackColor = False
        '
        'closeButton
        '
        Me.closeButton.BackColor = System.Drawing.Color.Transparent
        Me.closeButton.BackgroundImage = My.Resources.Resources.icon_disconnect
        Me.closeButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.closeButton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.closeButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.closeButton.ForeColor = System.Drawing.Color.Black
        Me.closeButton.Location = New System.Drawing.Point(744, 0)
        Me.closeButton.Name = "closeButton"
        Me.closeButton.Size = New System.Drawing.Size(28, 28)
        Me.closeButton.TabIndex = 35
        Me.closeButton.TabStop = False
        Me.closeButton.UseVisualStyleBackColor = False
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.Filter = "CSV檔|*.csv"
        '
        'CommunicationTimer
        '
        Me.CommunicationTimer.Enabled = True
        Me.CommunicationTimer.Interval = 500
        '
        'SerialPort
        '
        Me.SerialPort.ReadBufferSize = 100
        Me.SerialPort.ReadTimeout = 100
        Me.SerialPort.WriteBufferSize = 100
        Me.SerialPort.WriteTimeout = 50
        '
        'informationButton
        '
        Me.informationButton.BackColor = System.Drawing.Color.Transparent
        Me.informationButton.BackgroundImage = My.Resources.Resources.icon_help
        Me.informationButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.informationButton.FlatAppearance.BorderSize = 0
        Me.informationButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.informationButton.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.informationButton.ForeColor = System.Drawing.Color.Black
        Me.informationButton.Location = New System.Drawing.Point(746, 86)
        Me.informationButton.Name = "informationButton"
        Me.informationButton.Size = New System.Drawing.Size(30, 30)
        Me.informationButton.TabIndex = 31
        Me.informationButton.TabStop = False
        Me.informationButton.UseVisualStyleBackColor = False
        '
        'downloadButton
        '
        Me.downloadButton.BackColor = System.Drawing.Color.Transparent
        Me.downloadButton.BackgroundImage = My.Resources.Resources.icon_download
        Me.downloadButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.downloadButton.FlatAppearance.BorderSize = 0
        Me.downloadButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.downloadButton.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.downloadButton.ForeColor = System.Drawing.Color.Black
        Me.downloadButton.Location = New System.Drawing.Point(710, 86)
        Me.downloadButton.Name = "downloadButton"
        Me.downloadButton.Size = New System.Drawing.Size(30, 30)
        Me.downloadButton.TabIndex = 30
        Me.downloadButton.TabStop = False
        Me.downloadButton.UseVisualStyleBackColor = False
        '
        'uploadButton
        '
        Me.uploadButton.BackColor = System.Drawing.Color.Transparent
        Me.uploadButton.BackgroundImage = My.Resources.Resources.icon_upload
        Me.uploadButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.uploadButton.FlatAppearance.BorderSize = 0
        Me.uploadButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.uploadButton.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.uploadButton.ForeColor = System.Drawing.Color.Black
        Me.uploadButton.Location = New System.Drawing.Point(674, 86)
        Me.uploadButton.Name = "uploadButton"
        Me.uploadButton.Size = New System.Drawing.Size(30, 30)
        Me.uploadButton.TabIndex = 29
        Me.uploadButton.TabStop = False
        Me.uploadButton.UseVisualStyleBackColor = False
        '
        'reconnectButton
        '
        Me.reconnectButton.BackColor = System.Drawing.Color.Transparent
        Me.reconnectButton.BackgroundImage = My.Resources.Resources.icon_reconnect
        Me.reconnectButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.reconnectButton.Enabled = False
        Me.reconnectButton.FlatAppearance.BorderSize = 0
        Me.reconnectButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.reconnectButton.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.reconnectButton.ForeColor = System.Drawing.Color.Black
        Me.reconnectButton.Location = New System.Drawing.Point(639, 86)
        Me.reconnectButton.Name = "reconnectButton"
        Me.reconnectButton.Size = New System.Drawing.Size(30, 30)
        Me.reconnectButton.TabIndex = 28
        Me.reconnectButton.TabStop = False
        Me.reconnectButton.UseVisualStyleBackColor = False
        '
        'mainMenuButton
        '
        Me.mainMenuButton.BackColor = System.Drawing.Color.Transparent
        Me.mainMenuButton.BackgroundImage = My.Resources.Resources.icon_home1
        Me.mainMenuButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.mainMenuButton.FlatAppearance.BorderSize = 0
        Me.mainMenuButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.mainMenuButton.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.mainMenuButton.ForeColor = System.Drawing.Color.Black
        Me.mainMenuButton.Location = New System.Drawing.Point(424, 85)
        Me.mainMenuButton.Name = "mainMenuButton"
        Me.mainMenuButton.Size = New System.Drawing.Size(31, 31)
        Me.mainMenuButton.TabIndex = 22
        Me.mainMenuButton.TabStop = False
        Me.mainMenuButton.UseVisualStyleBackColor = False
        '
        'disconnectButton
        '
        Me.disconnectButton.BackColor = System.Drawing.Color.Transparent
        Me.disconnectButton.BackgroundImage = My.Resources.Resources.icon_disconnect
        Me.disconnectButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.disconnectButton.FlatAppearance.BorderSize = 0
        Me.disconnectButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.disconnectButton.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.disconnectButton.ForeColor = System.Drawing.Color.Black
        Me.disconnectButton.Location = New System.Drawing.Point(603, 86)
        Me.disconnectButton.Name = "disconnectButton"
        Me.disconnectButton.Size = New System.Drawing.Size(30, 30)
        Me.disconnectButton.TabIndex = 27
        Me.disconnectButton.TabStop = False
        Me.disconnectButton.UseVisualStyleBackColor = False
        '
        'connectButton
        '
        Me.connectButton.BackColor = System.Drawing.Color.Transparent
        Me.connectButton.BackgroundImage = My.Resources.Resources.icon_connect
        Me.connectButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.connectButton.FlatAppearance.BorderSize = 0
        Me.connectButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.connectButton.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.connectButton.ForeColor = System.Drawing.Color.Black
        Me.connectButton.Location = New System.Drawing.Point(567, 86)
        Me.connectButton.Name = "connectButton"
        Me.connectButton.Size = New System.Drawing.Size(30, 30)
        Me.connectButton.TabIndex = 26
        Me.connectButton.TabStop = False
        Me.connectButton.UseVisualStyleBackColor = False
        '
        'saveAsButton
        '
        Me.saveAsButton.BackColor = System.Drawing.Color.Transparent
        Me.saveAsButton.BackgroundImage = My.Resources.Resources.icon_save_as
        Me.saveAsButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.saveAsButton.FlatAppearance.BorderSize = 0
        Me.saveAsButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.saveAsButton.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.saveAsButton.ForeColor = System.Drawing.Color.Black
        Me.saveAsButton.Location = New System.Drawing.Point(532, 86)
        Me.saveAsButton.Name = "saveAsButton"
        Me.saveAsButton.Size = New System.Drawing.Size(30, 30)
        Me.saveAsButton.TabIndex = 25
        Me.saveAsButton.TabStop = False
        Me.saveAsButton.UseVisualStyleBackColor = False
        '
        'saveButton
        '
        Me.saveButton.BackColor = System.Drawing.Color.Transparent
        Me.saveButton.BackgroundImage = My.Resources.Resources.icon_save
        Me.saveButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.saveButton.FlatAppearance.BorderSize = 0
        Me.saveButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.saveButton.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.saveButton.ForeColor = System.Drawing.Color.Black
        Me.saveButton.Location = New System.Drawing.Point(495, 86)
        Me.saveButton.Name = "saveButton"
        Me.saveButton.Size = New System.Drawing.Size(30, 30)
        Me.saveButton.TabIndex = 24
        Me.saveButton.TabStop = False
        Me.saveButton.UseVisualStyleBackColor = False
        '
        'openButton
        '
        Me.openButton.BackColor = System.Drawing.Color.Transparent
        Me.openButton.BackgroundImage = My.Resources.Resources.icon_open
        Me.openButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.openButton.FlatAppearance.BorderSize = 0
        Me.openButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.openButton.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.openButton.ForeColor = System.Drawing.Color.Black
        Me.openButton.Location = New System.Drawing.Point(459, 86)
        Me.openButton.Name = "openButton"
        Me.openButton.Size = New System.Drawing.Size(30, 30)
        Me.openButton.TabIndex = 23
        Me.openButton.TabStop = False
        Me.openButton.UseVisualStyleBackColor = False
        '
        'curveProfileButton
        '
        Me.curveProfileButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.curveProfileButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.curveProfileButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.curveProfileButton.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Bold)
        Me.curveProfileButton.Location = New System.Drawing.Point(26, 100)
        Me.curveProfileButton.Name = "curveProfileButton"
        Me.curveProfileButton.Size = New System.Drawing.Size(112, 24)
        Me.curveProfileButton.TabIndex = 1
        Me.curveProfileButton.TabStop = False
        Me.curveProfileButton.Text = "CURVE PROFILE"
        Me.curveProfileButton.UseVisualStyleBackColor = False
        '
        'settingButton
        '
        Me.settingButton.BackColor = System.Drawing.Color.Transparent
        Me.settingButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.settingButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.settingButton.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Bold)
        Me.settingButton.Location = New System.Drawing.Point(148, 100)
        Me.settingButton.Name = "settingButton"
        Me.settingButton.Size = New System.Drawing.Size(112, 24)
        Me.settingButton.TabIndex = 2
        Me.settingButton.TabStop = False
        Me.settingButton.Text = "SETTING"
        Me.settingButton.UseVisualStyleBackColor = False
        '
        'pageLinePictureBox
        '
        Me.pageLinePictureBox.BackColor = System.Drawing.Color.Transparent
        Me.pageLinePictureBox.BackgroundImage = My.Resources.Resources.page_frame_1
        Me.pageLinePictureBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pageLinePictureBox.Location = New System.Drawing.Point(0, 123)
        Me.pageLinePictureBox.Name = "pageLinePictureBox"
        Me.pageLinePictureBox.Size = New System.Drawing.Size(800, 2)
        Me.pageLinePictureBox.TabIndex = 24
        Me.pageLinePictureBox.TabStop = False
        '
        'readTimer
        '
        Me.readTimer.Interval = 50
        '
        'writeTimer
        '
        Me.writeTimer.Interval = 50
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.Image = My.Resources.Resources.Zenrivan
        Me.LogoPictureBox.InitialImage = My.Resources.Resources.Zenrivan
        Me.LogoPictureBox.Location = New System.Drawing.Point(26, 31)
        Me.LogoPictureBox.Name = "LogoPictureBox"
        Me.LogoPictureBox.Size = New System.Drawing.Size(70, 43)
        Me.LogoPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.LogoPictureBox.TabIndex = 25
        Me.LogoPictureBox.TabStop = False
        '
        'minimizeButton
        '
        Me.minimizeButton.BackColor = System.Drawing.Color.Transparent
        Me.minimizeButton.BackgroundImage = My.Resources.Resources.icon_minimize1
        Me.minimizeButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.minimizeButton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.minimizeButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.minimizeButton.ForeColor = System.Drawing.Color.Black
        Me.minimizeButton.Location = New System.Drawing.Point(710, 0)
        Me.minimizeButton.Name = "minimizeButton"
        Me.minimizeButton.Size = New System.Drawing.Size(28, 28)
        Me.minimizeButton.TabIndex = 34
        Me.minimizeButton.TabStop = False
        Me.minimizeButton.UseVisualStyleBackColor = False
        '
        'helpButton
        '
        Me.helpButton.BackColor = System.Drawing.Color.Transparent
        Me.helpButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.helpButton.FlatAppearance.BorderSize = 0
        Me.helpButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.helpButton.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.helpButton.ForeColor = System.Drawing.Color.Black
        Me.helpButton.Image = My.Resources.Resources.icon_help
        Me.helpButton.Location = New System.Drawing.Point(322, 82)
        Me.helpButton.Name = "helpButton"
        Me.helpButton.Size = New System.Drawing.Size(30, 30)
        Me.helpButton.TabIndex = 31
        Me.helpButton.TabStop = False
        Me.helpButton.UseVisualStyleBackColor = False
        Me.helpButton.Visible = False
        '
        'CurvePage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.Resources.BG
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.minimizeButton)
        Me.Controls.Add(Me.LogoPictureBox)
        Me.Controls.Add(Me.curveProfilePanel)
        Me.Controls.Add(Me.curveProfileButton)
        Me.Controls.Add(Me.settingButton)
        Me.Controls.Add(Me.settingPanel)
        Me.Controls.Add(Me.pageLinePictureBox)
        Me.Controls.Add(Me.closeButton)
        Me.Controls.Add(Me.helpButton)
        Me.Controls.Add(Me.informationButton)
        Me.Controls.Add(Me.downloadButton)
        Me.Controls.Add(Me.uploadButton)
        Me.Controls.Add(Me.reconnectButton)
        Me.Controls.Add(Me.mainMenuButton)
        Me.Controls.Add(Me.disconnectButton)
        Me.Controls.Add(Me.connectButton)
        Me.Controls.Add(Me.saveAsButton)
        Me.Controls.Add(Me.saveButton)
        Me.Controls.Add(Me.openButton)
        Me.Controls.Add(Me.projectNameTextBox)
        Me.Controls.Add(Me.clientNameTextBox)
        Me.Controls.Add(Me.projectNameLabel)
        Me.Controls.Add(Me.clientNameLabel)
        Me.Controls.Add(Me.modelLabel)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "CurvePage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SBP-001"
        Me.curveProfilePanel.ResumeLayout(False)
        Me.curveProfilePanel.PerformLayout()
        Me.chartPanel.ResumeLayout(False)
        Me.chartPanel.PerformLayout()
        CType(Me.voltageChartPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.currentChartPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.curveChart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.curvePanel.ResumeLayout(False)
        Me.curvePanel.PerformLayout()
        CType(Me.tcTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fvTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cvTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ccTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.timeoutPanel.ResumeLayout(False)
        Me.timeoutPanel.PerformLayout()
        CType(Me.ccTimeoutTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cvTimeoutTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fvTimeoutTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.typePanel.ResumeLayout(False)
        Me.typePanel.PerformLayout()
        CType(Me.typeBGPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stageBGPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.settingPanel.ResumeLayout(False)
        Me.temperatureCheckPanel.ResumeLayout(False)
        Me.temperatureCheckPanel.PerformLayout()
        CType(Me.temperatureLinePictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.temperaturePictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.addressCheckPanel.ResumeLayout(False)
        Me.addressCheckPanel.PerformLayout()
        CType(Me.addressLinePictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.addressCheckPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.curveCheckPanel.ResumeLayout(False)
        Me.curveCheckPanel.PerformLayout()
        CType(Me.curveLinePictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.curveCheckPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageLinePictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
