' Sets up the charging-curve page: it picks the communication interface, loads a ProjectDataClass
' into the trackbars, masked text boxes and check boxes, enables the series-specific panels, draws
' the charge curve on curveChart, and handles open, save and leaving the page. On start-up,
' initialCurvePage runs initialModelEnabledAndChecked and then initialSettingValues, which goes on
' to the timeout, curve, address and chart-axis helpers. Edits made through the controls are
' stored in cTempProjectData; close and main-menu call IsModified with cProjectData and
' cTempProjectData to decide whether to ask before discarding. The file handlers turn off
' CommunicationTimer while a dialog is open and turn it back on afterwards.
Imports System.Threading

Partial Public Class CurvePage
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Matches on a substring of the name. "PMBus" is tested before "CANBus", so a name containing
    ''' both picks PMBus, and any other name falls to UART. PMBus and CANBus use a 120 UART wait and
    ''' a 50 ms read/write timer interval; UART uses 250 and 100.
    ''' </summary>
    Public Sub setCommunicationType(ByVal name As String)
        If name.Contains("PMBus") Then
            cCommand = cPMBusCommand
            communicateBy = CommunicateInterface.PMBus
            setCommunicationTimer(120, 50)

            ' PMBus allows two decimals, and its trackbar step comes from the PMBus scale.
            ' Trackbar values are hundredths of the shown value, so a scale of 10 gives
            ' SmallChange 10, a step of 0.10 on screen. A non-integer quotient is rounded when
            ' assigned.
            ccMaskedTextBox.Mask = "990.00"
            ccTrackBar.SmallChange = 100 / cProjectData.currentPMBusScale
            ' The text is rebuilt from the trackbar after the mask changes. For example, Value
            ' 2550 becomes "025.50".
            ccMaskedTextBox.Text = Format(ccTrackBar.Value / 100, "000.00")
            tcMaskedTextBox.Mask = "990.00"
            tcTrackBar.SmallChange = 100 / cProjectData.currentPMBusScale
            tcMaskedTextBox.Text = Format(tcTrackBar.Value / 100, "000.00")
        ElseIf name.Contains("CANBus") Then
            cCommand = cCANBusCommand
            communicateBy = CommunicateInterface.CANBus
            setCommunicationTimer(120, 50)

            ' CANBus uses a one-decimal mask and a fixed step of 10 hundredths, which is 0.1 on
            ' screen.
            ccMaskedTextBox.Mask = "990.0"
            ccTrackBar.SmallChange = 10
            ccMaskedTextBox.Text = Format(ccTrackBar.Value / 100, "000.00")
            tcMaskedTextBox.Mask = "990.0"
            tcTrackBar.SmallChange = 10
            tcMaskedTextBox.Text = Format(tcTrackBar.Value / 100, "000.00")
        Else
            cCommand = cUartCommand
            communicateBy = CommunicateInterface.Uart
            ' UART gets longer waits than the bus interfaces: 250 for the UART wait and 100 ms for
            ' both timers.
            setCommunicationTimer(250, 100)

            ccMaskedTextBox.Mask = "990.0"
            ccTrackBar.SmallChange = 10
            ccMaskedTextBox.Text = Format(ccTrackBar.Value / 100, "000.00")
            tcMaskedTextBox.Mask = "990.0"
            tcTrackBar.SmallChange = 10
            tcMaskedTextBox.Text = Format(tcTrackBar.Value / 100, "000.00")
        End If
        ' Mono's MaskedTextBox forgets its TextMaskFormat when the Mask is set, so it is set again.
        ccMaskedTextBox.TextMaskFormat = MaskFormat.IncludePrompt
        tcMaskedTextBox.TextMaskFormat = MaskFormat.IncludePrompt
    End Sub

    ''' <summary>
    ''' Series indexes 5 through 12 all take the same path: the stage, timeout, curve and address
    ''' controls are enabled, and the label shows the first 9 characters of the home page's model
    ''' text. Any other series disables them, resets the model combo to its first entry and shows
    ''' the full text. Setting stageComboBox.SelectedIndex to 1 raises the stage handler if the
    ''' index changes, which redraws the chart before the settings are loaded.
    ''' </summary>
    Private Sub initialCurvePage(ByVal seriesIndex As Short, ByVal selectedModel As ProjectDataClass)
        isAllAddressChecked = False
        stageComboBox.SelectedIndex = 1
        If seriesIndex = 5 Or seriesIndex = 6 Then
            initialModelEnabledAndChecked(True)
            modelLabel.Text = Strings.Left(HomePage.modelComboBox.Text, 9)
            addressDisabledLabel.Visible = False
        ElseIf seriesIndex = 7 Or seriesIndex = 8 Then
            initialModelEnabledAndChecked(True)
            modelLabel.Text = Strings.Left(HomePage.modelComboBox.Text, 9)
            addressDisabledLabel.Visible = False
        ElseIf seriesIndex = 9 Or seriesIndex = 11 Then
            initialModelEnabledAndChecked(True)
            modelLabel.Text = Strings.Left(HomePage.modelComboBox.Text, 9)
            addressDisabledLabel.Visible = False
        ElseIf seriesIndex = 10 Or seriesIndex = 12 Then
            initialModelEnabledAndChecked(True)
            modelLabel.Text = Strings.Left(HomePage.modelComboBox.Text, 9)
            addressDisabledLabel.Visible = False
        Else
            initialModelEnabledAndChecked(False)
            modelComboBox.SelectedIndex = 0
            modelLabel.Text = HomePage.modelComboBox.Text
        End If

        initialSettingValues(selectedModel)
    End Sub

    ''' <summary>
    ''' Both timers share one interval. uartWaitTime is stored separately for the UART exchange
    ''' code.
    ''' </summary>
    Private Sub setCommunicationTimer(ByVal uartTime As Short, ByVal interfaceTime As Short)
        uartWaitTime = uartTime
        readTimer.Interval = interfaceTime
        writeTimer.Interval = interfaceTime
    End Sub

    ''' <summary>
    ''' Each trackbar gets Maximum and Minimum before Value, because a TrackBar throws when Value
    ''' lies outside its range. Currents are kept in hundredths and voltages in tenths. For example,
    ''' CcSetting 1250 shows "012.50" and CvSetting 288 shows "028.8".
    ''' </summary>
    Private Sub initialSettingValues(ByVal model As ProjectDataClass)
        ccTrackBar.Maximum = model.currentMax
        ccTrackBar.Minimum = model.currentMin
        ccTrackBar.Value = model.CcSetting
        ccMaskedTextBox.Text = Format(model.CcSetting / 100, "000.00")

        tcTrackBar.Maximum = model.currentMax
        tcTrackBar.Minimum = model.currentMin
        tcTrackBar.Value = model.TcSetting
        tcMaskedTextBox.Text = Format(model.TcSetting / 100, "000.00")

        cvTrackBar.Maximum = model.voltageMax
        cvTrackBar.Minimum = model.voltageMin
        cvTrackBar.Value = model.CvSetting
        cvMaskedTextBox.Text = Format(model.CvSetting / 10, "000.0")

        fvTrackBar.Maximum = model.voltageMax
        fvTrackBar.Minimum = model.voltageMin
        fvTrackBar.Value = model.FvSetting
        fvMaskedTextBox.Text = Format(model.FvSetting / 10, "000.0")

        initialTemperatureCompensation(model.TemperatureCompensation)

        ' Only series above 4 load timeouts, curve choice and the detected addresses. This test is
        ' made apart from the series check in initialCurvePage.
        If model.SeriesIndex > 4 Then
            initialTimeout(model)
            initialCurveSelection(model.CurveDefine)
            initialAddress(detectedAddress)
            addressDisabledLabel.Visible = False
        End If

        ' Passes one tenth of each maximum in display units. For example, currentMax 3000 (30.00)
        ' passes 3, and voltageMax 600 (60.0) passes 6.
        initialChartAxes(model.currentMax / 1000, model.voltageMax / 100)
        updateTooltips()
    End Sub

    ''' <summary>
    ''' Each timeout setting is clamped into its new Min..Max and written back into the model before
    ''' it becomes the trackbar Value, so the assignment cannot fall out of range. A change to a
    ''' check box raises its CheckedChanged handler, which enables the matching controls and copies
    ''' the flag into cTempProjectData. If the state does not change, the handler does not run.
    ''' </summary>
    Private Sub initialTimeout(ByVal model As ProjectDataClass)
        ccTimeoutTrackBar.Maximum = model.CcTimeoutMax
        ccTimeoutTrackBar.Minimum = model.CcTimeoutMin
        timeoutPanel.Enabled = True
        timeoutDisabledLabel.Visible = False

        If model.CcTimeoutCheck Then
            ccCheckBox.Checked = True
        Else
            ccCheckBox.Checked = False
        End If

        ' limitValue returns a Short, which replaces the stored setting. For example, 700 with
        ' limits 10..600 is stored as 600.
        model.CcTimeoutSetting = limitValue(model.CcTimeoutSetting, model.CcTimeoutMin, model.CcTimeoutMax)
        ccTimeoutTrackBar.Value = model.CcTimeoutSetting
        ccTimeoutMaskedTextBox.Text = minuteToHour(ccTimeoutTrackBar.Value)

        cvTimeoutTrackBar.Maximum = model.CvTimeoutMax
        cvTimeoutTrackBar.Minimum = model.CvTimeoutMin
        If model.CvTimeoutCheck Then
            cvCheckBox.Checked = True
        Else
            cvCheckBox.Checked = False
        End If

        model.CvTimeoutSetting = limitValue(model.CvTimeoutSetting, model.CvTimeoutMin, model.CvTimeoutMax)
        cvTimeoutTrackBar.Value = model.CvTimeoutSetting
        cvTimeoutMaskedTextBox.Text = minuteToHour(cvTimeoutTrackBar.Value)

        fvTimeoutTrackBar.Maximum = model.FvTimeoutMax
        fvTimeoutTrackBar.Minimum = model.FvTimeoutMin
        If model.FvTimeoutCheck Then
            fvCheckBox.Checked = True
        Else
            fvCheckBox.Checked = False
        End If

        model.FvTimeoutSetting = limitValue(model.FvTimeoutSetting, model.FvTimeoutMin, model.FvTimeoutMax)
        fvTimeoutTrackBar.Value = model.FvTimeoutSetting
        fvTimeoutMaskedTextBox.Text = minuteToHour(fvTimeoutTrackBar.Value)
    End Sub

    ''' <summary>
    ''' Index 0 and any unknown index both select the disable box. Only one box is set to checked
    ''' here; the other boxes are never unchecked by this method.
    ''' </summary>
    Private Sub initialTemperatureCompensation(ByVal index As Short)
        Select Case index
            Case 0
                disableCheckBox.Checked = True
            Case 1
                temperature1CheckBox.Checked = True
            Case 2
                temperature2CheckBox.Checked = True
            Case 3
                temperature3CheckBox.Checked = True
            Case Else
                disableCheckBox.Checked = True
        End Select
    End Sub

    ''' <summary>
    ''' Indexes outside 0..3 leave every curve box as it is here, while LoadDataToObjects falls back
    ''' to curve 1 in that case.
    ''' </summary>
    Private Sub initialCurveSelection(ByVal index As Short)
        curvePanel.Enabled = True
        curveSelectionDisabledLabel.Visible = False

        Select Case index
            Case 0
                curveUserDefineCheckBox.Checked = True
            Case 1
                curve1CheckBox.Checked = True
            Case 2
                curve2CheckBox.Checked = True
            Case 3
                curve3CheckBox.Checked = True
        End Select
    End Sub

    ''' <summary>
    ''' Reads the first eight entries of the array, so it must hold at least eight.
    ''' detectedAddressCount is reset to zero first because setAddressCheckBox adds to it. For
    ''' example, with addresses 0 and 2 detected, the count is 2, those two boxes are checked and
    ''' enabled, and the "all" box is enabled and checked. With none detected, the "all" box is
    ''' disabled and unchecked.
    ''' </summary>
    Private Sub initialAddress(ByVal address() As Boolean)
        addressCheckPanel.Enabled = True
        detectedAddressCount = 0

        setAddressCheckBox(address0CheckBox, address(0))
        setAddressCheckBox(address1CheckBox, address(1))
        setAddressCheckBox(address2CheckBox, address(2))
        setAddressCheckBox(address3CheckBox, address(3))
        setAddressCheckBox(address4CheckBox, address(4))
        setAddressCheckBox(address5CheckBox, address(5))
        setAddressCheckBox(address6CheckBox, address(6))
        setAddressCheckBox(address7CheckBox, address(7))
        addressAllCheckBox.Enabled = detectedAddressCount > 0
        addressAllCheckBox.Checked = detectedAddressCount > 0
    End Sub

    ''' <summary>
    ''' Clearing first means a box for an address that was not found always ends up disabled and
    ''' unchecked, whatever it showed before.
    ''' </summary>
    Private Sub setAddressCheckBox(ByVal addressCheck As CheckBox, ByVal detected As Boolean)
        addressCheck.Enabled = detected
        addressCheck.Checked = False

        If detected Then
            addressCheck.Checked = True
            detectedAddressCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Each argument is one tenth of the full scale. Gridlines are drawn every 20% and the top of
    ''' each axis sits at 110%. For example, 3 gives AxisY an interval of 6 and a maximum of 33.
    ''' </summary>
    Private Sub initialChartAxes(ByVal intervalCurrent As Single, ByVal intervalVoltage As Single)
        curveChart.ChartAreas("ChartArea1").AxisY.Interval = 2 * intervalCurrent
        curveChart.ChartAreas("ChartArea1").AxisY2.Interval = 2 * intervalVoltage
        curveChart.ChartAreas("ChartArea1").AxisY.Maximum = 11 * intervalCurrent
        curveChart.ChartAreas("ChartArea1").AxisY2.Maximum = 11 * intervalVoltage
    End Sub

    ''' <summary>
    ''' Enables or disables all the series-specific controls together. It sets the CC, CV and FV
    ''' timeout boxes and all four curve boxes to the same state, and their CheckedChanged handlers
    ''' update cTempProjectData as they fire.
    ''' </summary>
    Private Sub initialModelEnabledAndChecked(ByVal check As Boolean)
        stageComboBox.Enabled = check
        stageLabel.Enabled = check
        timeoutPanel.Enabled = check
        timeoutDisabledLabel.Visible = Not check

        curveCheckPanel.Enabled = check
        curveSelectionDisabledLabel.Visible = Not check

        addressCheckPanel.Enabled = check
        ccCheckBox.Checked = check
        cvCheckBox.Checked = check
        fvCheckBox.Checked = check
        curve1CheckBox.Checked = check
        curve2CheckBox.Checked = check
        curve3CheckBox.Checked = check
        curveUserDefineCheckBox.Checked = check
        timeoutDisabledLabel.Visible = Not check
        curveSelectionDisabledLabel.Visible = Not check
        addressDisabledLabel.Visible = Not check
    End Sub

    ''' <summary>
    ''' Asks for confirmation only when IsModified reports a difference between cProjectData and
    ''' cTempProjectData. Answering No keeps the page open with the COM port still open. Either exit
    ''' path closes the port and sets curvePageClose before Application.Exit.
    ''' </summary>
    Private Sub closeButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles closeButton.Click
        isSettingChanged = cProjectData.IsModified(cProjectData, cTempProjectData)
        If isSettingChanged Then
            yesNoDialog.setTitleMessage("CONFIRM", "Setting will be lost, continue?")
            If yesNoDialog.ShowDialog() = Windows.Forms.DialogResult.Yes Then
                closeCOMPort(SerialPort)
                curvePageClose = True
                Application.Exit()
            End If
        Else
            closeCOMPort(SerialPort)
            curvePageClose = True
            Application.Exit()
        End If
    End Sub

    ''' <summary>
    ''' Also fires on changes made in code, such as the two-stage branch unchecking this box. That
    ''' keeps cTempProjectData.FvTimeoutCheck in step with what the page shows.
    ''' </summary>
    Private Sub fvCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles fvCheckBox.CheckedChanged
        If fvCheckBox.Checked Then
            fvTimeoutMaskedTextBox.Enabled = True
            fvTimeoutTrackBar.Enabled = True
            cTempProjectData.FvTimeoutCheck = True
        Else
            fvTimeoutMaskedTextBox.Enabled = False
            fvTimeoutTrackBar.Enabled = False
            cTempProjectData.FvTimeoutCheck = False
        End If
    End Sub

    Private Sub cvCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cvCheckBox.CheckedChanged
        If cvCheckBox.Checked Then
            cvTimeoutMaskedTextBox.Enabled = True
            cvTimeoutTrackBar.Enabled = True
            cTempProjectData.CvTimeoutCheck = True
        Else
            cvTimeoutMaskedTextBox.Enabled = False
            cvTimeoutTrackBar.Enabled = False
            cTempProjectData.CvTimeoutCheck = False
        End If
    End Sub

    Private Sub ccCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ccCheckBox.CheckedChanged
        If ccCheckBox.Checked Then
            ccTimeoutMaskedTextBox.Enabled = True
            ccTimeoutTrackBar.Enabled = True
            cTempProjectData.CcTimeoutCheck = True
        Else
            ccTimeoutMaskedTextBox.Enabled = False
            ccTimeoutTrackBar.Enabled = False
            cTempProjectData.CcTimeoutCheck = False
        End If
    End Sub

    ''' <summary>
    ''' Turns the third-stage (FV) controls and the stage 3 label on or off as a group.
    ''' </summary>
    Private Sub stageSwitchStatus(ByVal check As Boolean)
        fvTrackBar.Enabled = check
        fvMaskedTextBox.Enabled = check
        fvLabel.Enabled = check
        fvCheckBox.Enabled = check
        fvUnitLabel.Enabled = check
        stage3Label.Visible = check
    End Sub

    ''' <summary>
    ''' The scale ratio is recomputed from the current auto-scale height on every change, so the
    ''' fixed label positions follow the display scaling. For example, a ratio of 1.5 moves
    ''' stage1Label to x 219. Text "2" selects the two-stage layout and anything else the
    ''' three-stage layout. Unchecking fvCheckBox also clears FvTimeoutCheck through its handler.
    ''' </summary>
    Private Sub stageComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles stageComboBox.SelectedIndexChanged
        displayScaleRatio = Me.CurrentAutoScaleDimensions.Height / displayBaseHeight

        If stageComboBox.Text = "2" Then
            fvTrackBar.BackColor = Color.Gainsboro
            stageSwitchStatus(False)
            fvCheckBox.Checked = False
            stage1Label.Location = New Point(146 * displayScaleRatio, 269 * displayScaleRatio)
            stage2Label.Location = New Point(356 * displayScaleRatio, 269 * displayScaleRatio)
            stage3Label.Location = New Point(406 * displayScaleRatio, 269 * displayScaleRatio)
        Else
            fvTrackBar.BackColor = Color.FromArgb(250, 156, 166)
            stageSwitchStatus(True)
            stage1Label.Location = New Point(106 * displayScaleRatio, 269 * displayScaleRatio)
            stage2Label.Location = New Point(256 * displayScaleRatio, 269 * displayScaleRatio)
            stage3Label.Location = New Point(406 * displayScaleRatio, 269 * displayScaleRatio)
        End If

        ' Index 0 maps to stage 2 and index 1 to stage 3, the same mapping LoadDataToObjects uses
        ' with StageIndex + 2.
        updateCurveChart(stageComboBox.SelectedIndex + 2, modelComboBox.SelectedIndex)
        cTempProjectData.StageIndex = stageComboBox.SelectedIndex
    End Sub

    ''' <summary>
    ''' Fills in the series and model names from their indexes, then passes the file data to
    ''' cProjectData.Read and cProjectData.Write before any control changes. A different model first
    ''' goes through switchSeries so the limits are in place. Offset 0 makes the progress run from 2
    ''' to 13 of 13. Copying the open dialog's file name into the save dialog makes a later Save
    ''' write back to the same file without asking.
    ''' </summary>
    Private Sub loadFromFile(ByVal isDifferentModel As Boolean)
        cReadProjectData.SeriesName = cReadProjectData.GetSeriesName(cReadProjectData.SeriesIndex)
        cReadProjectData.ModelName = cReadProjectData.GetModelName(cReadProjectData.ModelIndex)
        cProjectData.Read(cReadProjectData)
        cProjectData.Write(cTempProjectData)

        If isDifferentModel Then
            switchSeries(cReadProjectData)
        End If

        LoadDataToObjects(cProjectData, 0)
        SaveFileDialog.FileName = OpenFileDialog.FileName
    End Sub

    ''' <summary>
    ''' CommunicationTimer stays off and isLoadingSetting stays set from before the dialog until the
    ''' end, whatever the outcome. If readFromFile returns False, nothing is loaded and no message
    ''' is shown.
    ''' </summary>
    Private Sub openButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles openButton.Click
        OpenFileDialog.Filter = "Battery Charger file(*.csv)|*.csv"
        OpenFileDialog.Title = "Open File"
        OpenFileDialog.DefaultExt = ".csv"

        CommunicationTimer.Enabled = False
        isLoadingSetting = True

        If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            cFileHandle.FilePath = OpenFileDialog.FileName
            If cFileHandle.readFromFile(cReadProjectData) Then
                ' Not binds more loosely than "=", so this is true when either the series index or
                ' the model index differs.
                If Not cReadProjectData.SeriesIndex = cProjectData.SeriesIndex Or Not cReadProjectData.ModelIndex = cProjectData.ModelIndex Then
                    yesNoDialog.setTitleMessage("OPEN", "The loading charger model does not match current model. Continue?")
                    If yesNoDialog.ShowDialog = Windows.Forms.DialogResult.Yes Then
                        ' A different model closes the COM port and rebuilds the page for the
                        ' file's series before its values are loaded.
                        closeCOMPort(SerialPort)
                        detectingCharger = False
                        initialCurvePage(cReadProjectData.SeriesIndex, cReadProjectData)
                        loadFromFile(True)
                        okDialog.Show("OPEN", "Data loaded!")
                    End If
                Else
                    yesNoDialog.setTitleMessage("OPEN", "The setting will be lost, continue?")
                    If yesNoDialog.ShowDialog() = Windows.Forms.DialogResult.Yes Then
                        detectingCharger = False
                        loadFromFile(False)
                        okDialog.Show("OPEN", "Data loaded!")
                    End If
                End If
            End If
        End If

        CommunicationTimer.Enabled = True
        isLoadingSetting = False
    End Sub

    ''' <summary>
    ''' Index 0 or -1 means no model has been chosen, so nothing is written. Once
    ''' SaveFileDialog.FileName has a value (from an earlier save or open), Save writes to that path
    ''' without showing the dialog.
    ''' </summary>
    Private Sub saveButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles saveButton.Click
        If modelComboBox.SelectedIndex = 0 Or modelComboBox.SelectedIndex = -1 Then
            okDialog.Show("Model", "Please select a model ...")
        Else
            SaveFileDialog.Filter = "Battery Charger file(*.csv)|*.csv"
            SaveFileDialog.Title = "Save File"
            SaveFileDialog.DefaultExt = ".csv"

            CommunicationTimer.Enabled = False

            If Not SaveFileDialog.FileName = "" Then
                cFileHandle.FilePath = SaveFileDialog.FileName
                cFileHandle.writeToFile(cTempProjectData)
            ElseIf SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then

                Try
                    cFileHandle.FilePath = SaveFileDialog.FileName
                    cFileHandle.writeToFile(cTempProjectData)
                Catch ex As Exception

                End Try
            End If
            CommunicationTimer.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Always asks for a path. The chosen name stays in SaveFileDialog.FileName, so later plain
    ''' Saves reuse it.
    ''' </summary>
    Private Sub saveAsButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles saveAsButton.Click
        If modelComboBox.SelectedIndex = 0 Or modelComboBox.SelectedIndex = -1 Then
            okDialog.Show("Model", "Please select a model ...")
        Else
            SaveFileDialog.Filter = "Battery Charger file(*.csv)|*.csv"
            SaveFileDialog.Title = "Save File"
            SaveFileDialog.DefaultExt = ".csv"
            CommunicationTimer.Enabled = False

            If SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                cFileHandle.FilePath = SaveFileDialog.FileName
                cFileHandle.writeToFile(cTempProjectData)
            End If

            CommunicationTimer.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Initial receives a combined key of series times 10 plus model; for example, series 6, model
    ''' 2 gives 62. setModelItems fills the model combo before FindString looks up the model name.
    ''' FindString returns -1 when the name is absent, which leaves no entry selected.
    ''' </summary>
    Private Sub switchSeries(ByVal model As ProjectDataClass)
        model.Initial(model.SeriesIndex * 10 + model.ModelIndex)
        initialSettingValues(model)
        modelLabel.Text = model.SeriesName + "-" + model.ModelName
        previousModel = model.ModelName
        setModelItems(model.SeriesName)
        modelComboBox.SelectedIndex = modelComboBox.FindString(model.ModelName)
    End Sub

    Private Sub LoadProjectNames(ByVal model As ProjectDataClass)
        clientNameTextBox.Text = model.ClientName
        projectNameTextBox.Text = model.ProjectName
    End Sub

    ''' <summary>
    ''' The progress dialog advances one step after each control group. offset raises both the step
    ''' and the total, so a caller can reserve earlier steps. Any exception stops the remaining
    ''' steps and reports the error through showComplete.
    ''' </summary>
    Private Sub LoadDataToObjects(ByVal model As ProjectDataClass, ByVal offset As Short)
        Try
            LoadProjectNames(model)
            ProgressDialog.setProgressBarValue(2 + offset, 13 + offset)
            updateCC(model.CcSetting)
            ProgressDialog.setProgressBarValue(3 + offset, 13 + offset)
            updateTC(model.TcSetting)
            ProgressDialog.setProgressBarValue(4 + offset, 13 + offset)
            updateCV(model.CvSetting)
            ProgressDialog.setProgressBarValue(5 + offset, 13 + offset)
            updateFV(model.FvSetting)
            ProgressDialog.setProgressBarValue(6 + offset, 13 + offset)
            ' Raises the stage handler only if the index changes, which is why the chart is
            ' redrawn again at the end with every value in place.
            stageComboBox.SelectedIndex = model.StageIndex
            ProgressDialog.setProgressBarValue(7 + offset, 13 + offset)

            ' All three timeouts are clamped before the trackbar assignments below, so values from
            ' a file cannot fall outside the trackbar ranges.
            model.CcTimeoutSetting = limitValue(model.CcTimeoutSetting, model.CcTimeoutMin, model.CcTimeoutMax)
            model.CvTimeoutSetting = limitValue(model.CvTimeoutSetting, model.CvTimeoutMin, model.CvTimeoutMax)
            model.FvTimeoutSetting = limitValue(model.FvTimeoutSetting, model.FvTimeoutMin, model.FvTimeoutMax)
            ccCheckBox.Checked = model.CcTimeoutCheck
            ccTimeoutTrackBar.Value = model.CcTimeoutSetting
            ccTimeoutMaskedTextBox.Text = minuteToHour(model.CcTimeoutSetting)

            ProgressDialog.setProgressBarValue(8 + offset, 13 + offset)
            cvCheckBox.Checked = model.CvTimeoutCheck
            cvTimeoutTrackBar.Value = model.CvTimeoutSetting
            cvTimeoutMaskedTextBox.Text = minuteToHour(model.CvTimeoutSetting)

            ProgressDialog.setProgressBarValue(9 + offset, 13 + offset)
            fvCheckBox.Checked = model.FvTimeoutCheck
            fvTimeoutTrackBar.Value = model.FvTimeoutSetting
            fvTimeoutMaskedTextBox.Text = minuteToHour(model.FvTimeoutSetting)

            ProgressDialog.setProgressBarValue(10 + offset, 13 + offset)
            initialTemperatureCompensation(model.TemperatureCompensation)
            ProgressDialog.setProgressBarValue(11 + offset, 13 + offset)
            ' Curve selection is applied only while its panel is enabled, which is the case for
            ' series 5 through 12. An unknown index selects curve 1.
            If curveCheckPanel.Enabled Then
                Select Case model.CurveDefine
                    Case 0
                        curveUserDefineCheckBox.Checked = True
                    Case 1
                        curve1CheckBox.Checked = True
                    Case 2
                        curve2CheckBox.Checked = True
                    Case 3
                        curve3CheckBox.Checked = True
                    Case Else
                        curve1CheckBox.Checked = True
                End Select
            End If

            ProgressDialog.setProgressBarValue(12 + offset, 13 + offset)
            updateCurveChart(model.StageIndex + 2, model.ModelIndex)
            ProgressDialog.setProgressBarValue(13 + offset, 13 + offset)
        Catch
            ProgressDialog.showComplete("Load data error! Please retry again!")
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same changed-settings prompt as closeButton_Click. Here the page closes and the
    ''' home page fades in instead of the application exiting.
    ''' </summary>
    Private Sub mainMenuButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mainMenuButton.Click
        isSettingChanged = cProjectData.IsModified(cProjectData, cTempProjectData)

        If isSettingChanged Then
            yesNoDialog.setTitleMessage("CONFIRM", "Setting will be lost, continue?")

            If yesNoDialog.ShowDialog() = Windows.Forms.DialogResult.Yes Then
                curvePageClose = True
                Me.Close()
                showHomePage()
            End If
        Else
            curvePageClose = True
            Me.Close()
            showHomePage()
        End If
    End Sub

    ''' <summary>
    ''' Opacity is set to 0 before Show so the home page does not appear at full strength. Ten steps
    ''' of 0.1, 20 ms apart, fade it in over about 200 ms. DoEvents lets it repaint during the loop,
    ''' which runs on the UI thread.
    ''' </summary>
    Private Sub showHomePage()
        closeCOMPort(SerialPort)
        HomePage.Opacity = 0

        HomePage.Show()
        For i As Integer = 1 To 10
            HomePage.Opacity = i * 0.1
            Application.DoEvents()
            Thread.Sleep(20)
        Next
    End Sub

    ''' <summary>
    ''' Shows the information page as a modal dialog and disposes it as soon as it closes.
    ''' </summary>
    Private Sub showInformationPage()
        informationPage = New InformationPage
        informationPage.ShowDialog()
        informationPage.Dispose()
    End Sub

    ''' <summary>
    ''' Draws the charge profile from cTempProjectData. In two-stage mode, CC runs from x 0 to 1.5
    ''' and the curve ends at 3. In three-stage mode, the breaks are at 1, 2 and 3. For example, in
    ''' stage 3 with CcSetting 1000 and TcSetting 300, the current points are (0,10), (1,10), (2,3),
    ''' (2,2.9) and (3,1). Any exception is swallowed and leaves the chart as far as it got.
    ''' </summary>
    Private Sub updateCurveChart(ByVal stage As Short, ByVal type As Short)
        Dim modelPickSize As Single
        Dim zeroAxisX As Single = 0.0
        Dim firstAxisX As Single = 3.0

        Dim secondCurrentX As Single
        Dim thirdAxisX As Single
        Dim secondVoltageY As Single
        Dim thirdAxisY As Single

        If stage = 2 Then
            secondCurrentX = 1.5
            thirdAxisX = 3.0
            secondVoltageY = 0.6
            thirdAxisY = 0.0
        Else
            secondCurrentX = 1
            thirdAxisX = 2
            secondVoltageY = 0.4
            thirdAxisY = 0.3
        End If

        If type = 2 Then
            modelPickSize = 1
        ElseIf type = 3 Then
            modelPickSize = 0.6
        Else
            modelPickSize = 2
        End If

        Try
            clearChartPoint()

            ' Current values are divided by 100 and voltages by 10, the same scales as the text
            ' boxes. The voltage line rises from CvMin at x 0 to CvSetting at the CC/CV boundary.
            curveChart.Series("currentSeries").Points.AddXY(zeroAxisX, cTempProjectData.CcSetting / 100)
            curveChart.Series("currentSeries").Points.AddXY(secondCurrentX, cTempProjectData.CcSetting / 100)
            curveChart.Series("currentSeries").Points.AddXY(thirdAxisX, cTempProjectData.TcSetting / 100)
            curveChart.Series("voltageSeries").Points.AddXY(zeroAxisX, cTempProjectData.CvMin / 10)
            curveChart.Series("voltageSeries").Points.AddXY(secondCurrentX, cTempProjectData.CvSetting / 10)
            curveChart.Series("voltageSeries").Points.AddXY(thirdAxisX, cTempProjectData.CvSetting / 10)
            ' A vertical dotted line at the CC/CV boundary spans AxisY from Maximum to Minimum.
            ' The Maximum comes from initialChartAxes.
            curveChart.Series("ccTimeoutDotLineSeries").Points.AddXY(secondCurrentX, curveChart.ChartAreas("ChartArea1").AxisY.Maximum)
            curveChart.Series("ccTimeoutDotLineSeries").Points.AddXY(secondCurrentX, curveChart.ChartAreas("ChartArea1").AxisY.Minimum)

            ' The three-stage curve steps the voltage from CV down to FV at x 2. The current ends
            ' at one third of TcSetting, and a second dotted line marks x 2.
            If Not stage = 2 Then
                curveChart.Series("currentSeries").Points.AddXY(thirdAxisX, cTempProjectData.TcSetting / 100 - 0.1)
                curveChart.Series("currentSeries").Points.AddXY(firstAxisX, cTempProjectData.TcSetting / 300)
                curveChart.Series("voltageSeries").Points.AddXY(thirdAxisX, cTempProjectData.FvSetting / 10)
                curveChart.Series("voltageSeries").Points.AddXY(firstAxisX, cTempProjectData.FvSetting / 10)
                curveChart.Series("cvTimeoutDotLineSeries").Points.AddXY(thirdAxisX, curveChart.ChartAreas("ChartArea1").AxisY.Minimum)
                curveChart.Series("cvTimeoutDotLineSeries").Points.AddXY(thirdAxisX, curveChart.ChartAreas("ChartArea1").AxisY.Maximum)
            End If

            curveChart.Series("currentSeries").IsValueShownAsLabel = False
            curveChart.Series("voltageSeries").IsValueShownAsLabel = False
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clears six series, including two that updateCurveChart does not refill, so those stay empty
    ''' after a redraw.
    ''' </summary>
    Private Sub clearChartPoint()
        curveChart.Series("currentSeries").Points.Clear()
        curveChart.Series("ccToTCSeries").Points.Clear()
        curveChart.Series("taperCurrentSeries").Points.Clear()
        curveChart.Series("voltageSeries").Points.Clear()
        curveChart.Series("ccTimeoutDotLineSeries").Points.Clear()
        curveChart.Series("cvTimeoutDotLineSeries").Points.Clear()
    End Sub

    ''' <summary>
    ''' Clamps value into min..max and returns it as a Short. The tests check max before min, so
    ''' when min is greater than max the result is max.
    ''' </summary>
    Private Function limitValue(ByVal value As UInt32, ByVal min As UInt16, ByVal max As UInt16) As Int16
        If value > max Then
            Return max
        ElseIf value < min Then
            Return min
        End If
        Return value
    End Function

    ''' <summary>
    ''' Takes a value in hundredths. It is rounded to two decimals through a formatted string,
    ''' clamped to cTempProjectData's CcMin..CcMax, then snapped down to a multiple of SmallChange
    ''' by integer division. For example, 1257 with a step of 10 becomes 1250 and shows "012.50".
    ''' </summary>
    Private Sub updateCC(ByVal value As UInt32)
        ccTrackBar.Value = (limitValue(Format(value / 100, ".00") * 100, cTempProjectData.CcMin, cTempProjectData.CcMax) \ ccTrackBar.SmallChange) * ccTrackBar.SmallChange
        ' The snapped trackbar value is the source for both the text and the stored setting, so
        ' all three agree.
        ccMaskedTextBox.Text = Format(ccTrackBar.Value / 100, "000.00")
        cTempProjectData.CcSetting = ccTrackBar.Value
    End Sub
End Class
