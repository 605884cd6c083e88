Partial Class CurvePage
    Inherits System.Windows.Forms.Form

    Private WithEvents disableCheckBox As System.Windows.Forms.CheckBox
    Private WithEvents closeButton As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents CommunicationTimer As System.Windows.Forms.Timer
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Public WithEvents SerialPort As System.IO.Ports.SerialPort
    Private WithEvents reconnectButton As System.Windows.Forms.Button
    Friend WithEvents chartPanel As System.Windows.Forms.Panel
    Friend WithEvents timeoutPanel As System.Windows.Forms.Panel
    Friend WithEvents typePanel As System.Windows.Forms.Panel
    Friend WithEvents curvePanel As System.Windows.Forms.Panel
    Friend WithEvents addressCheckPanel As System.Windows.Forms.Panel
    Friend WithEvents curveCheckPanel As System.Windows.Forms.Panel
    Friend WithEvents temperatureCheckPanel As System.Windows.Forms.Panel
    Friend WithEvents curveProfilePanel As System.Windows.Forms.Panel
    Friend WithEvents settingPanel As System.Windows.Forms.Panel
    Friend WithEvents temperaturePictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents addressCheckPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents curveCheckPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents temperatureLinePictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents addressLinePictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents curveLinePictureBox As System.Windows.Forms.PictureBox
    Private WithEvents fvTimeoutMaskedTextBox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents curveProfileButton As System.Windows.Forms.Button
    Friend WithEvents settingButton As System.Windows.Forms.Button
    Friend WithEvents pageLinePictureBox As System.Windows.Forms.PictureBox
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents ccMaskedTextBox As System.Windows.Forms.MaskedTextBox
    Private WithEvents tcMaskedTextBox As System.Windows.Forms.MaskedTextBox
    Private WithEvents fvMaskedTextBox As System.Windows.Forms.MaskedTextBox
    Private WithEvents cvMaskedTextBox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents stageBGPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents typeBGPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents stage1Label As System.Windows.Forms.Label
    Friend WithEvents stage2Label As System.Windows.Forms.Label
    Friend WithEvents stage3Label As System.Windows.Forms.Label
    Friend WithEvents readTimer As System.Windows.Forms.Timer
    Friend WithEvents writeTimer As System.Windows.Forms.Timer
    Friend WithEvents LogoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents timeoutDisabledLabel As System.Windows.Forms.Label
    Friend WithEvents addressDisabledLabel As System.Windows.Forms.Label
    Friend WithEvents curveSelectionDisabledLabel As System.Windows.Forms.Label
    Private WithEvents ccUnitLabel As System.Windows.Forms.Label
    Private WithEvents tcUnitLabel As System.Windows.Forms.Label
    Private WithEvents cvUnitLabel As System.Windows.Forms.Label
    Private WithEvents fvUnitLabel As System.Windows.Forms.Label
    Private WithEvents minimizeButton As System.Windows.Forms.Button
    Friend WithEvents currentChartPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents voltageChartPictureBox As System.Windows.Forms.PictureBox
    Private WithEvents helpButton As System.Windows.Forms.Button
    Friend WithEvents curveChart As System.Windows.Forms.DataVisualization.Charting.Chart

    ''' <summary>
    ''' These are Shared, so the values set by initialSBP and CurvePage_Load outlive this form; "REV
    ''' N/A" stays until they are set.
    ''' </summary>
    Public Shared sbpFWVersion As String = "REV  N/A"
    Public Shared sbpSWVersion As String = "REV  N/A"

    Protected Overrides Sub WndProc(ByRef message As System.Windows.Forms.Message)
        ' When message 163 has WParam 2 and its point lies inside the client area, WParam is
        ' changed to 1 before default handling.
        If message.Msg = 163 AndAlso Me.ClientRectangle.Contains(Me.PointToClient(New Point(message.LParam.ToInt32()))) AndAlso message.WParam.ToInt32() = 2 Then
            message.WParam = New IntPtr(1)
        End If
        MyBase.WndProc(message)
        ' After default handling, a result of 1 for message 132 is replaced with 2.
        If message.Msg = 132 AndAlso message.Result.ToInt32() = 1 Then
            message.Result = New IntPtr(2)
        End If
    End Sub

    Public Sub New(seriesIndex As Short)
        InitializeComponent()
        ' The key is series times 10 plus model, here with model 0, because CurvePage_Load sets
        ' the series index from the same HomePage.modelSelectedIndex.
        cProjectData.Initial(CShort(HomePage.modelSelectedIndex * 10))
        ' cTempProjectData is the editable copy that the page's inputs change; it starts equal to
        ' the loaded data.
        cProjectData.Write(cTempProjectData)
        initialCurvePage(seriesIndex, cProjectData)
        ' Elsewhere the stage argument is stageComboBox.SelectedIndex + 2, so 3 corresponds to
        ' stage index 1.
        updateCurveChart(3, 0)
    End Sub

    Public Sub setModelItems(name As String)
        ' The list is cleared first, so calling this again replaces the items rather than adding
        ' to them.
        modelComboBox.Items.Clear()
        ' Contains matches any name holding either series text, e.g. one with a leading space.
        ' Every other name gets defaultModelItems.
        If name.Contains("DBR-3200") Or name.Contains("DBU-3200") Then
            For Each item As String In DBRDBU3200ModelItems
                modelComboBox.Items.Add(item)
            Next
        Else
            For Each item As String In defaultModelItems
                modelComboBox.Items.Add(item)
            Next
        End If
    End Sub
End Class
