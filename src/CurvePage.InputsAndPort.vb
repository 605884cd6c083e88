' Keeps a charger's charge-curve settings in step between track bars, masked text boxes and
' cTempProjectData, and talks to an SBP-001 adapter over a serial port to find a charger. Each
' value edit goes through an update routine that bounds the value, rewrites the control and the
' stored setting, and then redraws the chart through updateCurveChart. Taper current is bounded by
' the current setting and float voltage by the voltage setting, so the routines that change the
' higher value also re-apply the lower one. Connecting runs detectAndConnectCOMPort, then
' initialSBP (config mode, id check, interface set, normal mode), and finally detectCharger, which
' arms readTimer; closeCOMPort stops the timers and clears the transfer flags before closing.
Imports System.IO.Ports
Imports System.Threading
Partial Public Class CurvePage
    Inherits System.Windows.Forms.Form

    Private Sub updateTC(value As UInt32)
        ' The value is rounded to whole hundredths, then bounded below by TcMin and above by the
        ' current setting (itself bounded to TcMin..TcMax), so taper current cannot pass the CC
        ' value. It is then snapped down to a multiple of SmallChange; with SmallChange 5, an
        ' input of 1234 becomes 1230.
        tcTrackBar.Value = (limitValue(CUInt(CDbl(Format(value / 100, ".00")) * 100), cTempProjectData.TcMin, limitValue(CUInt(cTempProjectData.CcSetting), cTempProjectData.TcMin, cTempProjectData.TcMax)) \ tcTrackBar.SmallChange) * tcTrackBar.SmallChange
        ' The track bar holds hundredths, so 1230 is shown as "012.30".
        tcMaskedTextBox.Text = Format(tcTrackBar.Value / 100, "000.00")
        cTempProjectData.TcSetting = CShort(tcTrackBar.Value)
    End Sub
    Private Sub updateCCTextBox()
        ' A five-character entry is taken by Val as it stands, and any other length is scaled by
        ' ten first; Convert.ToUInt32 rounds the Double to a whole number.
        If ccMaskedTextBox.Text.Length = 5 Then
            updateCC(Convert.ToUInt32(Val(ccMaskedTextBox.Text)))
        Else
            updateCC(Convert.ToUInt32(Val(ccMaskedTextBox.Text) * 10))
        End If
        ' updateTC reads CcSetting for its upper bound, so running it after updateCC re-checks the
        ' taper value against the new current.
        updateTC(tcTrackBar.Value)
        updateCurveChart(CShort(stageComboBox.SelectedIndex + 2), CShort(modelComboBox.SelectedIndex))
    End Sub
    Private Sub updateCurrentTrackBar()
        ' The track-bar path re-applies both values in the same order as the text path, so a
        ' lowered current also pulls the taper current down.
        updateCC(CUInt(ccTrackBar.Value))
        updateTC(CUInt(tcTrackBar.Value))
        updateCurveChart(CShort(stageComboBox.SelectedIndex + 2), CShort(modelComboBox.SelectedIndex))
    End Sub
    Private Sub curveMaskedTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles ccMaskedTextBox.KeyDown,
        tcMaskedTextBox.KeyDown, cvMaskedTextBox.KeyDown, fvMaskedTextBox.KeyDown
        ' Mono's MaskedTextBox raises no KeyPress, so Enter is taken here too; a second update
        ' where KeyPress follows changes nothing.
        If e.KeyCode = Keys.Enter Then
            If sender Is ccMaskedTextBox Then updateCCTextBox()
            If sender Is tcMaskedTextBox Then updateTCTextBox()
            If sender Is cvMaskedTextBox Then updateCVTextBox()
            If sender Is fvMaskedTextBox Then updateFVTextBox()
        End If
    End Sub
    ''' <summary>
    ''' Enter and leaving the box both commit the entry, so a value typed and then tabbed away from
    ''' is not lost.
    ''' </summary>
    Private Sub ccMaskedTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ccMaskedTextBox.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            updateCCTextBox()
        End If
    End Sub
    Private Sub ccMaskedTextBox_Leave(sender As Object, e As EventArgs) Handles ccMaskedTextBox.Leave
        updateCCTextBox()
    End Sub
    ''' <summary>
    ''' Uses the same five-character rule as the CC box; the CC value is left unchanged because only
    ''' TC's own bounds apply here.
    ''' </summary>
    Private Sub updateTCTextBox()
        Dim value As UInteger
        If tcMaskedTextBox.Text.Length = 5 Then
            value = Convert.ToUInt32(Val(tcMaskedTextBox.Text))
        Else
            value = Convert.ToUInt32(Val(tcMaskedTextBox.Text) * 10)
        End If
        updateTC(value)
        updateCurveChart(CShort(stageComboBox.SelectedIndex + 2), CShort(modelComboBox.SelectedIndex))
    End Sub
    Private Sub tcMaskedTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tcMaskedTextBox.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            updateTCTextBox()
        End If
    End Sub
    Private Sub tcMaskedTextBox_Leave(sender As Object, e As EventArgs) Handles tcMaskedTextBox.Leave
        updateTCTextBox()
    End Sub
    ''' <summary>
    ''' CV is kept in tenths within CvMin..CvMax, so 125 is shown as "012.5".
    ''' </summary>
    Private Sub updateCV(value As Integer)
        cvTrackBar.Value = limitValue(value, cTempProjectData.CvMin, cTempProjectData.CvMax)
        cvMaskedTextBox.Text = Format(cvTrackBar.Value / 10, "000.0")
        cTempProjectData.CvSetting = CShort(cvTrackBar.Value)
    End Sub
    Private Sub updateFV(value As Integer)
        ' The upper bound is the stored CV setting, which keeps float voltage at or below constant
        ' voltage.
        fvTrackBar.Value = limitValue(value, cTempProjectData.FvMin, cTempProjectData.CvSetting)
        fvMaskedTextBox.Text = Format(fvTrackBar.Value / 10, "000.0")
        cTempProjectData.FvSetting = CShort(fvTrackBar.Value)
    End Sub
    Private Sub updateCVTextBox()
        ' Val reads the leading number from the text; FV is re-applied afterwards because a
        ' lowered CV may now sit below the old FV.
        updateCV(Val(cvMaskedTextBox.Text))
        updateFV(fvTrackBar.Value)
        updateCurveChart(CShort(stageComboBox.SelectedIndex + 2), CShort(modelComboBox.SelectedIndex))
    End Sub
    Private Sub updateVoltageTrackBar()
        updateCV(cvTrackBar.Value)
        updateFV(fvTrackBar.Value)
        updateCurveChart(CShort(stageComboBox.SelectedIndex + 2), CShort(modelComboBox.SelectedIndex))
    End Sub
    Private Sub cvMaskedTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cvMaskedTextBox.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            updateCVTextBox()
        End If
    End Sub
    Private Sub cvMaskedTextBox_Leave(sender As Object, e As EventArgs) Handles cvMaskedTextBox.Leave
        updateCVTextBox()
    End Sub
    Private Sub updateFVTextBox()
        ' Only FV is re-applied here, since changing FV does not move the bound on CV.
        updateFV(Val(fvMaskedTextBox.Text))
        updateCurveChart(CShort(stageComboBox.SelectedIndex + 2), CShort(modelComboBox.SelectedIndex))
    End Sub
    Private Sub fvMaskedTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles fvMaskedTextBox.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            updateFVTextBox()
        End If
    End Sub
    Private Sub fvMaskedTextBox_Leave(sender As Object, e As EventArgs) Handles fvMaskedTextBox.Leave
        updateFVTextBox()
    End Sub
    Private Function minuteToHour(minute As Integer) As String
        ' Converts minutes to the "hhh:mm" form the timeout boxes use; for example, 125 gives
        ' "002:05".
        Return Format(minute \ 60, "000") & Format(minute Mod 60, ":00")
    End Function
    Private Sub ccTimeoutTrackBar_Scroll(sender As Object, e As EventArgs) Handles ccTimeoutTrackBar.Scroll
        ' The text is set first, and the stored timeout is then parsed back from it, so the
        ' setting always matches what the box shows.
        ccTimeoutMaskedTextBox.Text = minuteToHour(ccTimeoutTrackBar.Value)
        cTempProjectData.CcTimeoutSetting = timeoutHourToValue(ccTimeoutTrackBar.Minimum, ccTimeoutTrackBar.Maximum, ccTimeoutMaskedTextBox.Text)
    End Sub
    Private Sub cvTimeoutTrackBar_Scroll(sender As Object, e As EventArgs) Handles cvTimeoutTrackBar.Scroll
        cvTimeoutMaskedTextBox.Text = minuteToHour(cvTimeoutTrackBar.Value)
        cTempProjectData.CvTimeoutSetting = timeoutHourToValue(cvTimeoutTrackBar.Minimum, cvTimeoutTrackBar.Maximum, cvTimeoutMaskedTextBox.Text)
    End Sub
    Private Sub fvTimeoutTrackBar_Scroll(sender As Object, e As EventArgs) Handles fvTimeoutTrackBar.Scroll
        fvTimeoutMaskedTextBox.Text = minuteToHour(fvTimeoutTrackBar.Value)
        cTempProjectData.FvTimeoutSetting = timeoutHourToValue(fvTimeoutTrackBar.Minimum, fvTimeoutTrackBar.Maximum, fvTimeoutMaskedTextBox.Text)
    End Sub
    ''' <summary>
    ''' Converts "hhh:mm" text into minutes bounded by min and max. For example, "002:05" becomes
    ''' 205, which gives 5 minutes plus 2×60, so 125. Minutes above 59 are held at 59, so "001:75"
    ''' gives 119. Empty text parses as 0 and comes back as min.
    ''' </summary>
    Private Function timeoutHourToValue(min As Integer, max As Integer, hourText As String) As Integer
        Dim minute, value As Integer
        ' Mono's MaskedTextBox gives the text with its ":" while TextChanged runs, so it is dropped.
        hourText = hourText.Replace(":", "")
        If (Val(hourText) Mod 100 > 59) Then
            minute = 59
        Else
            minute = Val(hourText) Mod 100
        End If
        value = Fix(Val(hourText) / 100) * 60 + minute
        If (value < min) Then
            Return min
        ElseIf (value > max) Then
            Return max
        Else
            Return value
        End If
    End Function
    Private Sub ccTimeoutMaskedTextBox_TextChanged(sender As Object, e As EventArgs) Handles ccTimeoutMaskedTextBox.TextChanged
        ' The parsed value moves the track bar, and the text is then rewritten in canonical form.
        ' That rewrite can raise this handler again, but the canonical text parses to the same
        ' value, so the second pass writes the same text back.
        ccTimeoutTrackBar.Value = timeoutHourToValue(ccTimeoutTrackBar.Minimum, ccTimeoutTrackBar.Maximum, ccTimeoutMaskedTextBox.Text)
        ccTimeoutMaskedTextBox.Text = minuteToHour(ccTimeoutTrackBar.Value)
        cTempProjectData.CcTimeoutSetting = timeoutHourToValue(ccTimeoutTrackBar.Minimum, ccTimeoutTrackBar.Maximum, ccTimeoutMaskedTextBox.Text)
    End Sub
    Private Sub cvTimeoutMaskedTextBox_TextChanged(sender As Object, e As EventArgs) Handles cvTimeoutMaskedTextBox.TextChanged
        cvTimeoutTrackBar.Value = timeoutHourToValue(cvTimeoutTrackBar.Minimum, cvTimeoutTrackBar.Maximum, cvTimeoutMaskedTextBox.Text)
        cvTimeoutMaskedTextBox.Text = minuteToHour(cvTimeoutTrackBar.Value)
        cTempProjectData.CvTimeoutSetting = timeoutHourToValue(cvTimeoutTrackBar.Minimum, cvTimeoutTrackBar.Maximum, cvTimeoutMaskedTextBox.Text)
    End Sub
    Private Sub fvTimeoutMaskedTextBox_TextChanged(sender As Object, e As EventArgs) Handles fvTimeoutMaskedTextBox.TextChanged
        fvTimeoutTrackBar.Value = timeoutHourToValue(fvTimeoutTrackBar.Minimum, fvTimeoutTrackBar.Maximum, fvTimeoutMaskedTextBox.Text)
        fvTimeoutMaskedTextBox.Text = minuteToHour(fvTimeoutTrackBar.Value)
        cTempProjectData.FvTimeoutSetting = timeoutHourToValue(fvTimeoutTrackBar.Minimum, fvTimeoutTrackBar.Maximum, fvTimeoutMaskedTextBox.Text)
    End Sub
    ''' <summary>
    ''' The four boxes act as one choice. The checked box turns off AutoCheck so a click cannot
    ''' clear it, and it unchecks the others. Those handlers act only when their box is checked, so
    ''' the unchecking does not cascade. No compensation is stored as 0.
    ''' </summary>
    Private Sub disableCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles disableCheckBox.CheckedChanged
        If disableCheckBox.Checked Then
            disableCheckBox.AutoCheck = False
            temperature1CheckBox.AutoCheck = True
            temperature2CheckBox.AutoCheck = True
            temperature3CheckBox.AutoCheck = True

            temperature1CheckBox.Checked = False
            temperature2CheckBox.Checked = False
            temperature3CheckBox.Checked = False

            cTempProjectData.TemperatureCompensation = 0
        End If
    End Sub
    Private Sub temperature1CheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles temperature1CheckBox.CheckedChanged
        ' Selects compensation 1 with the same exclusive-choice pattern.
        If temperature1CheckBox.Checked Then
            disableCheckBox.AutoCheck = True
            temperature1CheckBox.AutoCheck = False
            temperature2CheckBox.AutoCheck = True
            temperature3CheckBox.AutoCheck = True

            disableCheckBox.Checked = False
            temperature2CheckBox.Checked = False
            temperature3CheckBox.Checked = False

            cTempProjectData.TemperatureCompensation = 1
        End If
    End Sub
    Private Sub temperature2CheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles temperature2CheckBox.CheckedChanged
        ' Selects compensation 2.
        If temperature2CheckBox.Checked Then
            disableCheckBox.AutoCheck = True
            temperature1CheckBox.AutoCheck = True
            temperature2CheckBox.AutoCheck = False
            temperature3CheckBox.AutoCheck = True

            disableCheckBox.Checked = False
            temperature1CheckBox.Checked = False
            temperature3CheckBox.Checked = False

            cTempProjectData.TemperatureCompensation = 2
        End If
    End Sub
    Private Sub temperature3CheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles temperature3CheckBox.CheckedChanged
        ' Selects compensation 3.
        If temperature3CheckBox.Checked Then
            disableCheckBox.AutoCheck = True
            temperature1CheckBox.AutoCheck = True
            temperature2CheckBox.AutoCheck = True
            temperature3CheckBox.AutoCheck = False

            disableCheckBox.Checked = False
            temperature1CheckBox.Checked = False
            temperature2CheckBox.Checked = False

            cTempProjectData.TemperatureCompensation = 3
        End If
    End Sub
    Private Sub curve1CheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles curve1CheckBox.CheckedChanged
        ' The curve boxes use the same exclusive pattern; the three fixed curves store 1 to 3.
        If curve1CheckBox.Checked Then
            curve1CheckBox.AutoCheck = False
            curve2CheckBox.AutoCheck = True
            curve3CheckBox.AutoCheck = True
            curveUserDefineCheckBox.AutoCheck = True

            curve2CheckBox.Checked = False
            curve3CheckBox.Checked = False
            curveUserDefineCheckBox.Checked = False

            cTempProjectData.CurveDefine = 1
        End If
    End Sub
    Private Sub curve2CheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles curve2CheckBox.CheckedChanged
        If curve2CheckBox.Checked Then
            curve1CheckBox.AutoCheck = True
            curve2CheckBox.AutoCheck = False
            curve3CheckBox.AutoCheck = True
            curveUserDefineCheckBox.AutoCheck = True

            curve1CheckBox.Checked = False
            curve3CheckBox.Checked = False
            curveUserDefineCheckBox.Checked = False

            cTempProjectData.CurveDefine = 2
        End If
    End Sub
    Private Sub curve3CheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles curve3CheckBox.CheckedChanged
        If curve3CheckBox.Checked Then
            curve1CheckBox.AutoCheck = True
            curve2CheckBox.AutoCheck = True
            curve3CheckBox.AutoCheck = False
            curveUserDefineCheckBox.AutoCheck = True

            curve1CheckBox.Checked = False
            curve2CheckBox.Checked = False
            curveUserDefineCheckBox.Checked = False

            cTempProjectData.CurveDefine = 3
        End If
    End Sub
    Private Sub curveUserDefineCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles curveUserDefineCheckBox.CheckedChanged
        ' The user-defined curve is stored as 0, not as 4.
        If curveUserDefineCheckBox.Checked Then
            curve1CheckBox.AutoCheck = True
            curve2CheckBox.AutoCheck = True
            curve3CheckBox.AutoCheck = True
            curveUserDefineCheckBox.AutoCheck = False

            curve1CheckBox.Checked = False
            curve2CheckBox.Checked = False
            curve3CheckBox.Checked = False

            cTempProjectData.CurveDefine = 0
        End If
    End Sub
    ''' <summary>
    ''' Only enabled boxes can end up checked; a disabled box is always cleared, whatever the value
    ''' of check.
    ''' </summary>
    Private Sub addressSetCheck(check As Boolean)
        address0CheckBox.Checked = address0CheckBox.Enabled And check
        address1CheckBox.Checked = address1CheckBox.Enabled And check
        address2CheckBox.Checked = address2CheckBox.Enabled And check
        address3CheckBox.Checked = address3CheckBox.Enabled And check
        address4CheckBox.Checked = address4CheckBox.Enabled And check
        address5CheckBox.Checked = address5CheckBox.Enabled And check
        address6CheckBox.Checked = address6CheckBox.Enabled And check
        address7CheckBox.Checked = address7CheckBox.Enabled And check
    End Sub
    Private Sub addressAllCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles addressAllCheckBox.CheckedChanged
        If addressAllCheckBox.Checked Then
            addressSetCheck(True)
            isAllAddressChecked = True
        ElseIf isAllAddressChecked Then
            addressSetCheck(False)
        End If
    End Sub
    ''' <summary>
    ''' The flag is cleared before "all" is unchecked, so the all-box handler does not clear the
    ''' remaining boxes.
    ''' </summary>
    Private Sub addressCheckBoxUnChecked(sender As Object, e As EventArgs) Handles address0CheckBox.CheckedChanged, address1CheckBox.CheckedChanged,
        address2CheckBox.CheckedChanged, address3CheckBox.CheckedChanged, address4CheckBox.CheckedChanged,
        address5CheckBox.CheckedChanged, address6CheckBox.CheckedChanged, address7CheckBox.CheckedChanged
        Dim checkedBox As CheckBox
        checkedBox = sender
        If Not checkedBox.Checked Then
            isAllAddressChecked = False
            addressAllCheckBox.Checked = False
        End If
        ' When the checked count reaches detectedAddressCount, "all" is checked again; its handler
        ' then checks every enabled box.
        If checkingAddressCheckCount() = detectedAddressCount Then
            isAllAddressChecked = True
            addressAllCheckBox.Checked = True
        End If
    End Sub
    Private Function isUploadButtonEnable() As Boolean
        ' Upload needs exactly one address selected; zero or several selected disables it.
        Return checkingAddressCheckCount() = 1
    End Function
    Private Sub switchModel()
        ' The model index is the position of the combo text in defaultModelItems. Initial is given
        ' series×10+model, so series 2 with model 3 passes 23.
        cProjectData.ModelIndex = CShort(Array.IndexOf(defaultModelItems, modelComboBox.Text))
        cProjectData.Initial(CShort(cProjectData.SeriesIndex * 10 + cProjectData.ModelIndex))
        cProjectData.Write(cTempProjectData)
        ' Model 0 shows only the series name; any other model gets "-" and the model name added.
        If cProjectData.ModelIndex = 0 Then
            modelLabel.Text = cProjectData.SeriesName
        Else
            modelLabel.Text = cProjectData.SeriesName & "-" & cProjectData.ModelName
        End If
        ' The stage combo and setting controls are loaded from cTempProjectData after Write.
        ' previousModel is recorded so the next change can be compared against it.
        stageComboBox.SelectedIndex = cTempProjectData.StageIndex
        initialSettingValues(cTempProjectData)
        updateCurveChart(CShort(stageComboBox.SelectedIndex + 2), CShort(modelComboBox.SelectedIndex))
        previousModel = modelComboBox.Text
        LoadProjectNames(cProjectData)
    End Sub
    Private Sub modelComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles modelComboBox.SelectedIndexChanged
        ' Changes made while settings load are ignored. The first selection, with previousModel
        ' empty, switches without asking; later ones need confirmation, and the port is closed
        ' before the switch.
        If Not isLoadingSetting Then
            If previousModel = "" Then
                switchModel()
            Else
                yesNoDialog.setTitleMessage("CHANGE MODEL", "The setting will be lost, continue?")
                If modelComboBox.Text <> previousModel Then
                    If yesNoDialog.ShowDialog() = Windows.Forms.DialogResult.Yes Then
                        closeCOMPort(SerialPort)
                        switchModel()
                    Else
                        ' Restoring the previous model re-raises this handler, which finds the same
                        ' text as previousModel and does not prompt again.
                        modelComboBox.SelectedIndex = modelComboBox.Items.IndexOf(previousModel)
                    End If
                End If
            End If
        End If
    End Sub
    Private Sub curveProfileButton_Click(sender As Object, e As EventArgs) Handles curveProfileButton.Click
        curveProfilePanel.Visible = True
        settingPanel.Visible = False

        ' The active tab's button is highlighted, and the other button is made transparent.
        curveProfileButton.BackColor = Color.FromArgb(161, 204, 196)
        settingButton.BackColor = Color.Transparent
    End Sub
    Private Sub settingButton_Click(sender As Object, e As EventArgs) Handles settingButton.Click
        curveProfilePanel.Visible = False
        settingPanel.Visible = True

        curveProfileButton.BackColor = Color.Transparent
        settingButton.BackColor = Color.FromArgb(161, 204, 196)
    End Sub
    Private Sub CurvePage_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        updateTooltips()
        cProjectData.SeriesIndex = HomePage.modelSelectedIndex
        cTempProjectData.SeriesIndex = HomePage.modelSelectedIndex
        ' The major version is padded to two digits and the minor version is left as is, so
        ' version 1.5 reads "REV  01.5".
        sbpSWVersion = "REV  " & Format(My.Application.Info.Version.Major, "00") & "." & My.Application.Info.Version.Minor.ToString
    End Sub

    Private Sub updateTooltips()
        ' Delays are in milliseconds; ShowAlways lets tips show even when the form is not active.
        Dim toolTip As New ToolTip()
        toolTip.AutoPopDelay = 5000
        toolTip.InitialDelay = 1000
        toolTip.ReshowDelay = 500
        toolTip.ShowAlways = True

        toolTip.SetToolTip(mainMenuButton, "Main Menu")

        toolTip.SetToolTip(openButton, "Open")
        toolTip.SetToolTip(saveButton, "Save")
        toolTip.SetToolTip(saveAsButton, "Save as")

        toolTip.SetToolTip(connectButton, "Open Connection")
        toolTip.SetToolTip(disconnectButton, "Close Connection")
        toolTip.SetToolTip(reconnectButton, "Check Model")
        toolTip.SetToolTip(uploadButton, "Upload to PC")
        toolTip.SetToolTip(downloadButton, "Download to Device")

        toolTip.SetToolTip(informationButton, "Information")

        toolTip.SetToolTip(ccLabel, "Constant current")
        toolTip.SetToolTip(tcLabel, "Taper current")
        toolTip.SetToolTip(cvLabel, "Constant voltage")
        toolTip.SetToolTip(fvLabel, "Float voltage")

        toolTip.SetToolTip(ccTrackBar, "Constant current")
        toolTip.SetToolTip(tcTrackBar, "Taper current")
        toolTip.SetToolTip(cvTrackBar, "Constant voltage")
        toolTip.SetToolTip(fvTrackBar, "Float voltage")

        toolTip.SetToolTip(ccCheckBox, "Constant current timeout")
        toolTip.SetToolTip(cvCheckBox, "Constant voltage timeout")
        toolTip.SetToolTip(fvCheckBox, "Float voltage timeout")

        toolTip.SetToolTip(ccTimeoutTrackBar, "Constant current timeout")
        toolTip.SetToolTip(cvTimeoutTrackBar, "Constant voltage timeout")
        toolTip.SetToolTip(fvTimeoutTrackBar, "Float voltage timeout")
    End Sub

    Private Sub clientNameTextBox_TextChanged(sender As Object, e As EventArgs) Handles clientNameTextBox.TextChanged
        cTempProjectData.ClientName = clientNameTextBox.Text
    End Sub

    Private Sub projectNameTextBox_TextChanged(sender As Object, e As EventArgs) Handles projectNameTextBox.TextChanged
        cTempProjectData.ProjectName = projectNameTextBox.Text
    End Sub
    ''' <summary>
    ''' Sends ConfigMode with data 0,1,0, then reads the mode back with ReadMode. The input buffer
    ''' is cleared between the two writes so the 6-byte read holds only the ReadMode reply. On an
    ''' exception, the buffer passed in is returned unchanged.
    ''' </summary>
    Private Function switchSBPtoConfigMode(ByVal readBuffer As Byte()) As Byte()
        Try
            Dim writeBuffer1() As Byte = {SBPCommand.ConfigMode, &H0, &H1, &H0}
            Dim writeBuffer2() As Byte = {SBPCommand.ReadMode, &H0}

            cUartCommunicate.write(writeBuffer1, SerialPort, uartWaitTime)

            SerialPort.DiscardInBuffer()
            cUartCommunicate.write(writeBuffer2, SerialPort, uartWaitTime)
            Return cUartCommunicate.read(readBuffer, 6, SerialPort)
        Catch ex As Exception
            Return readBuffer
        End Try
    End Function
    ''' <summary>
    ''' Clears pending input, sends ReadSBPID and returns the 6-byte reply; on an exception, the
    ''' caller's buffer comes back untouched.
    ''' </summary>
    Private Function readSBPId(ByVal readBuffer As Byte()) As Byte()
        Try
            SerialPort.DiscardInBuffer()
            Dim writeBuffer() As Byte = {SBPCommand.ReadSBPID, &H0}
            cUartCommunicate.write(writeBuffer, SerialPort, uartWaitTime)
            Return cUartCommunicate.read(readBuffer, 6, SerialPort)
        Catch ex As Exception
            Return readBuffer
        End Try
    End Function
    Private Function setChargerCommunicationMode(ByVal readBuffer As Byte()) As Byte()
        Try
            Dim writeBuffer1() As Byte = {SBPCommand.SetInterface, &H0, &H81, &H0}
            Select Case communicateBy
                Case CommunicateInterface.Uart
                    ' The initial value matches the PMBus case, so any other mode sends that
                    ' command.
                    writeBuffer1 = {SBPCommand.SetInterface, &H1, &H0, &H0}
                Case CommunicateInterface.PMBus
                    writeBuffer1 = {SBPCommand.SetInterface, &H0, &H81, &H0}
                Case CommunicateInterface.CANBus
                    writeBuffer1 = {SBPCommand.SetInterface, &H6, &H82, &H0}
            End Select
            ' The interface is read back with ReadInterface so IsCommunicationModeMatch can
            ' compare it with what was just set.
            Dim writeBuffer2() As Byte = {SBPCommand.ReadInterface, &H0}
            cUartCommunicate.write(writeBuffer1, SerialPort, uartWaitTime)
            SerialPort.DiscardInBuffer()
            cUartCommunicate.write(writeBuffer2, SerialPort, uartWaitTime)
            Return cUartCommunicate.read(readBuffer, 6, SerialPort)
        Catch ex As Exception
            Return readBuffer
        End Try
    End Function
    ''' <summary>
    ''' Sends ConfigMode with a zero flag; a failed write is ignored.
    ''' </summary>
    Private Sub switchSBPtoNormalMode()
        Try
            Dim writeBuffer1() As Byte = {SBPCommand.ConfigMode, &H0, &H0, &H0}
            cUartCommunicate.write(writeBuffer1, SerialPort, uartWaitTime)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The high nibble picks the series and the low nibble the model, each from single-bit values.
    ''' For example, id &amp;H24 gives high nibble 2, so series 2, and low nibble 4, so model 3. Any
    ''' other nibble falls back to 1.
    ''' </summary>
    Private Sub setCharger(id As Int16, ByRef seriesIndex As Int16, ByRef modelIndex As Int16)
        Select Case (id And &HF0) \ 16
            Case 1
                seriesIndex = 1
            Case 2
                seriesIndex = 2
            Case 4
                seriesIndex = 3
            Case 8
                seriesIndex = 4
            Case Else
                seriesIndex = 1
        End Select

        Select Case id And &HF
            Case 1
                modelIndex = 1
            Case 2
                modelIndex = 2
            Case 4
                modelIndex = 3
            Case Else
                modelIndex = 1
        End Select

    End Sub
    ''' <summary>
    ''' Sets the first poll step for the chosen interface and enables readTimer so polling starts
    ''' from it. PMBus polling starts at address 64 and CANBus at 0. The send counters and error
    ''' flag are reset, and writeTimer stays off during detection.
    ''' </summary>
    Private Sub detectCharger()
        Select Case communicateBy
            Case CommunicateInterface.Uart
                pollStep = ENCUartCommand.ReadChargerID
            Case CommunicateInterface.PMBus
                pollStep = PMBusCommand.MFRModel
                nextAddress = 64
                ' PMBus and CANBus detection start with no addresses found; the UART case keeps
                ' the previous flags.
                detectedAddress = {False, False, False, False, False, False, False, False}
                detectChargerName = ""
            Case CommunicateInterface.CANBus
                pollStep = CANBusCommand.MFRModelB0B5
                nextAddress = 0
                detectedAddress = {False, False, False, False, False, False, False, False}
                detectChargerName = ""
            Case Else
                pollStep = ENCUartCommand.ReadChargerID
        End Select
        detectingCharger = True
        sentCount = 0
        sendError = False
        readTimer.Enabled = True
        writeTimer.Enabled = False
    End Sub
    'True = success, False = fail
    Public Function initialSBP() As Boolean
        ' Each of the three steps is tried up to three times, and an exception in one attempt just
        ' moves on to the next try. If all three attempts of a step throw, the loop ends without a
        ' decision and the next step runs.
        Dim readBuffer(18) As Byte
        Dim errorCount As Int16 = 0
        Try
            If SerialPort.IsOpen Then
                For errorCount = 0 To 2
                    Try
                        readBuffer = switchSBPtoConfigMode(readBuffer)
                        ' A reply other than 0,1 in bytes 1 and 2 means config mode was not
                        ' echoed, so the port is closed at once and the call fails.
                        If readBuffer(1) <> &H0 Or readBuffer(2) <> &H1 Then
                            SerialPort.Close()
                            Return False
                        Else
                            Exit For
                        End If
                    Catch
                    End Try
                Next
                For errorCount = 0 To 2
                    Try
                        readBuffer = readSBPId(readBuffer)
                        ' Only the low nibble of byte 2 is checked, against IsSBPIdCorrect.
                        If Not IsSBPIdCorrect(CByte(readBuffer(2) And &HF)) Then
                            SerialPort.Close()
                            Return False
                        Else
                            ' Reads the firmware revision from nibbles: byte 1's high and low
                            ' nibbles form the whole part and byte 2's high nibble the fraction,
                            ' so &H12 and &H3E read "REV  12.3".
                            sbpFWVersion = "REV  " & CStr((readBuffer(1) >> 4)) & CStr(readBuffer(1) And 15) & "." & CStr(readBuffer(2) >> 4)
                            Exit For
                        End If
                    Catch
                    End Try
                Next
                For errorCount = 0 To 2
                    Try
                        ' A mismatch here never fails the call; after three tries the code goes on
                        ' to normal mode and detection.
                        readBuffer = setChargerCommunicationMode(readBuffer)
                        If IsCommunicationModeMatch(readBuffer) Then
                            Exit For
                        End If
                    Catch ex As Exception
                    End Try
                Next
                switchSBPtoNormalMode()
                detectCharger()
            End If
            ' A port that is not open also returns True here, which is why detectAndConnectCOMPort
            ' checks IsOpen as well.
            Return True
        Catch
            SerialPort.Close()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Opens each serial port in turn and keeps the first one where an SBP-001 answers.
    ''' </summary>
    Public Sub detectAndConnectCOMPort()
        ' Each candidate port is first released through closeCOMPort, which also stops the timers.
        ' Exceptions from opening or probing skip to the next name, and the first port that passes
        ' both checks stays open.
        For Each portName As String In SerialPort.GetPortNames()
            Try
                closeCOMPort(SerialPort)
                SerialPort.PortName = portName
                SerialPort.Open()
                If initialSBP() AndAlso SerialPort.IsOpen Then
                    Exit Sub
                End If
            Catch ex As Exception
            End Try
        Next
        ' No port answered, so the last one is closed; the message appears only when
        ' connectClicked is set.
        closeCOMPort(SerialPort)
        If connectClicked Then
            okDialog.Show("CONNECT", "SBP-001 is not found!")
        End If
    End Sub
    ''' <summary>
    ''' Stops any detection or transfer and closes port.
    ''' </summary>
    Public Sub closeCOMPort(ByVal port As SerialPort)
        ' Timers and flags are cleared before the port closes, so no pending detection or transfer
        ' step keeps running on a closed port.
        readTimer.Enabled = False
        writeTimer.Enabled = False
        detectingCharger = False
        uploading = False
        downloading = False
        Try
            If port.IsOpen Then
                port.Close()
            End If
        Catch ex As Exception
        End Try
    End Sub
    'True = the F3 reply holds the interface bytes that setChargerCommunicationMode wrote with F2
    Private Function IsCommunicationModeMatch(ByVal buffer As Byte()) As Boolean
        ' Compares bytes 1 and 2 of the reply with the pair that setChargerCommunicationMode
        ' writes for the same interface; the Else branch covers PMBus and any other value.
        Select Case communicateBy
            Case CommunicateInterface.Uart
                Return buffer(1) = &H1 And buffer(2) = &H0
            Case CommunicateInterface.CANBus
                Return buffer(1) = &H6 And buffer(2) = &H82
            Case Else
                Return buffer(1) = &H0 And buffer(2) = &H81
        End Select
    End Function
    Private Function addressCheckBoxes() As CheckBox()
        Return {address0CheckBox, address1CheckBox, address2CheckBox, address3CheckBox,
                address4CheckBox, address5CheckBox, address6CheckBox, address7CheckBox}
    End Function
    Private Function checkingAddressCheckCount() As Short
        ' Counts how many of the eight address boxes are checked.
        Return CShort(addressCheckBoxes().Count(Function(box) box.Checked))
    End Function
    'True = id is proper
    'False = id is improper
    Private Function IsSBPIdCorrect(id As Byte) As Boolean
        ' Only a value of &HE is accepted as the SBP id nibble.
        If id = &HE Then
            Return True
        Else
            Return False
        End If
    End Function
End Class
