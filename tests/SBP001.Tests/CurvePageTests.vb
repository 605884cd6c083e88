Imports System.Windows.Forms.DataVisualization.Charting

Public Class CurvePageTests
    ''' <summary>
    ''' Reads the Y values of the named chart series, in point order.
    ''' </summary>
    Private Shared Function Chart(page As CurvePage, series As String) As Double()
        Return page.curveChart.Series(series).Points.Select(Function(p) p.YValues(0)).ToArray()
    End Function

    <Fact>
    Public Sub CurveFollowsSlidersAndTypedValues()
        Run(Sub()
                Dim page = OpenCurvePage(5)
                Dim cc = Find(Of TrackBar)(page, "ccTrackBar")
                cc.Value = 3000
                Raise(cc, "OnScroll")
                Assert.Equal(3000, page.cTempProjectData.CcSetting)
                ' The current chart plots the setting over 100: 3000 gives 30.0 at point 0.
                Assert.Equal(30.0, Chart(page, "currentSeries")(0))

                Type(Find(Of MaskedTextBox)(page, "cvMaskedTextBox"), "012.0")
                Assert.Equal(120, page.cTempProjectData.CvSetting)
                ' Voltage settings are in tenths: 012.0 stores 120 and draws 12.0 at the second
                ' voltage point.
                Assert.Equal(12.0, Chart(page, "voltageSeries")(1))

                Dim fv = Find(Of MaskedTextBox)(page, "fvMaskedTextBox")
                ' The text is taken once OnLeave is raised; 011.5 becomes 115.
                fv.Text = "011.5"
                Raise(fv, "OnLeave")
                Assert.Equal(115, page.cTempProjectData.FvSetting)
            End Sub)
    End Sub

    <Fact>
    Public Sub TaperAndFloatAreHeldUnderConstantCurrentAndVoltage()
        Run(Sub()
                Dim page = OpenCurvePage(5)
                Type(Find(Of MaskedTextBox)(page, "ccMaskedTextBox"), "025.00")
                ' Taper current cannot pass constant current, so 28.00 against a CC of 25.00 is
                ' held at 2500.
                Type(Find(Of MaskedTextBox)(page, "tcMaskedTextBox"), "028.00")
                Assert.Equal(2500, page.cTempProjectData.TcSetting)
                ' Lowering CC to 021.10 stores 2100, and TC follows it down to 2100.
                Type(Find(Of MaskedTextBox)(page, "ccMaskedTextBox"), "021.10")
                Assert.Equal(2100, page.cTempProjectData.CcSetting)
                Assert.Equal(2100, page.cTempProjectData.TcSetting)

                Type(Find(Of MaskedTextBox)(page, "cvMaskedTextBox"), "014.0")
                ' Float voltage is held under CV the same way. 14.5 against 14.0 stays at 140, and
                ' CV at 13.0 pulls it to 130.
                Type(Find(Of MaskedTextBox)(page, "fvMaskedTextBox"), "014.5")
                Assert.Equal(140, page.cTempProjectData.FvSetting)
                Type(Find(Of MaskedTextBox)(page, "cvMaskedTextBox"), "013.0")
                Assert.Equal(130, page.cTempProjectData.FvSetting)
                ' A CV of 20.0 is stored as 150, not 200.
                Type(Find(Of MaskedTextBox)(page, "cvMaskedTextBox"), "020.0")
                Assert.Equal(150, page.cTempProjectData.CvSetting)
            End Sub)
    End Sub

    <Fact>
    Public Sub TwoStagesDropTheFloatStage()
        Run(Sub()
                Dim page = OpenCurvePage(5)
                ' Three stages give five voltage points. Stage index 0, two stages, drops float:
                ' its slider is disabled and three points remain.
                Assert.Equal(5, Chart(page, "voltageSeries").Length)
                Find(Of ComboBox)(page, "stageComboBox").SelectedIndex = 0
                Assert.Equal(0, page.cTempProjectData.StageIndex)
                Assert.False(Find(Of TrackBar)(page, "fvTrackBar").Enabled)
                Assert.Equal(3, Chart(page, "voltageSeries").Length)
            End Sub)
    End Sub

    <Fact>
    Public Sub ModelChangeAsksBeforeLosingSettings()
        Run(Sub()
                Dim page = OpenCurvePage(11)
                Dim model = Find(Of ComboBox)(page, "modelComboBox")
                ' On this series 11 page, index 1 is 24: the label becomes DBR-3200-24 and CC
                ' starts at 11000.
                model.SelectedIndex = 1
                Assert.Equal(" DBR-3200-24", Find(Of Label)(page, "modelLabel").Text)
                Assert.Equal(11000, page.cTempProjectData.CcSetting)

                ' No is set before the change, and the combo goes back to 24.
                Answer(Of YesNoDialog)("noButton")
                model.SelectedIndex = 2
                Assert.Contains("The setting will be lost, continue?", Answered.Last())
                Assert.Equal("24", model.Text)
                Assert.Equal(2, page.cProjectData.ModelIndex)

                ' Yes lets the same change through, giving DBR-3200-48 with CC 5500.
                Answer(Of YesNoDialog)("yesButton")
                model.SelectedIndex = 2
                Assert.Equal(" DBR-3200-48", Find(Of Label)(page, "modelLabel").Text)
                Assert.Equal(5500, page.cTempProjectData.CcSetting)
            End Sub)
    End Sub

    <Fact>
    Public Sub SettingTabSetsTimeoutsCompensationAndCurve()
        Run(Sub()
                Dim page = OpenCurvePage(6)
                Click(page, "settingButton")
                ' Each button shows its own panel and hides the other.
                Assert.True(page.settingPanel.Visible And Not page.curveProfilePanel.Visible)
                Click(page, "curveProfileButton")
                Assert.True(page.curveProfilePanel.Visible And Not page.settingPanel.Visible)

                Find(Of CheckBox)(page, "ccCheckBox").Checked = True
                Assert.True(page.cTempProjectData.CcTimeoutCheck)
                Dim slider = Find(Of TrackBar)(page, "ccTimeoutTrackBar")
                ' Timeouts are in seconds: the slider at 125 stores 125, as does 002:05 (2*60+5).
                slider.Value = 125
                Raise(slider, "OnScroll")
                Assert.Equal(125, page.cTempProjectData.CcTimeoutSetting)
                Dim text = Find(Of MaskedTextBox)(page, "cvTimeoutMaskedTextBox")
                text.Text = "002:05"
                Assert.Equal(125, page.cTempProjectData.CvTimeoutSetting)
                ' 120:70 is 7270 seconds, over the cap of 6000. So 6000 is stored and the box
                ' shows 100 minutes, 00 seconds.
                text.Text = "120:70"
                Assert.Equal(6000, page.cTempProjectData.CvTimeoutSetting)
                Assert.Equal("10000", text.Text)

                ' The compensation boxes act as one choice, and so do the curve boxes. Ticking 3
                ' unticks 1, and ticking curve 2 unticks user define.
                Find(Of CheckBox)(page, "temperature3CheckBox").Checked = True
                Assert.Equal(3, page.cTempProjectData.TemperatureCompensation)
                Assert.False(Find(Of CheckBox)(page, "temperature1CheckBox").Checked)
                Find(Of CheckBox)(page, "curve2CheckBox").Checked = True
                Assert.Equal(2, page.cTempProjectData.CurveDefine)
                Assert.False(Find(Of CheckBox)(page, "curveUserDefineCheckBox").Checked)
            End Sub)
    End Sub

    <Fact>
    Public Sub ClientAndProjectNames()
        Run(Sub()
                Dim page = OpenCurvePage(1)
                ' The names are taken as typed, without raising OnLeave.
                Find(Of TextBox)(page, "clientNameTextBox").Text = "ACME"
                Find(Of TextBox)(page, "projectNameTextBox").Text = "Forklift"
                Assert.Equal({"ACME", "Forklift"}, {page.cTempProjectData.ClientName, page.cTempProjectData.ProjectName})
            End Sub)
    End Sub
End Class
