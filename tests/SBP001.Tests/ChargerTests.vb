''' <summary>
''' The page against the SBP-001 stand-in and its chargers (stubs/), on /dev/ttyUSB0.
''' </summary>
Public Class ChargerTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a fresh instance for each test and disposes it afterwards, so the box is
    ''' stopped after every test in this class.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Box.Stop()
    End Sub

    ''' <summary>
    ''' Starts the stand-in, opens a page of series and waits for its detection to end.
    ''' </summary>
    Private Shared Function Connect(options As String, series As Integer, Optional answer As String = Nothing) As CurvePage
        Box.Start(options)
        ' Only okButton and yesButton are handled; any other value sets no answer. The answer is
        ' set before OpenCurvePage, ahead of the detection that opening the page starts.
        If answer = "okButton" Then Ui.Answer(Of OKDialog)(answer)
        If answer = "yesButton" Then Ui.Answer(Of YesNoDialog)(answer)
        Dim page = OpenCurvePage(series)
        WaitUntil(Function() Not page.readTimer.Enabled)
        Return page
    End Function

    Private Shared Function Ticked(page As CurvePage) As Integer()
        Return Enumerable.Range(0, 8).Where(Function(n) Find(Of CheckBox)(page, "address" & n & "CheckBox").Checked).ToArray()
    End Function

    <Fact>
    Public Sub ConnectsReadsTheFirmwareAndDisconnects()
        Run(Sub()
                ' The box sends firmware 12.3 as the digits 1, 2 and 3. That gives byte 0x12, then
                ' 3*16+14 = 0x3E with ID 14 in the low nibble, which the page shows as REV  12.3.
                ' No charger is given, so the page reports none.
                Dim page = Connect("--firmware 12.3", 5, "okButton")
                Assert.Contains("No charger is found!", Answered.Last())
                Assert.True(page.SerialPort.IsOpen)
                Assert.Equal("REV  12.3", CurvePage.sbpFWVersion)
                Click(page, "disconnectButton")
                Assert.False(page.SerialPort.IsOpen)
                Answer(Of OKDialog)("okButton")
                Click(page, "connectButton")
                Assert.True(page.SerialPort.IsOpen)
            End Sub)
    End Sub

    <Fact>
    Public Sub RefusesABoxWithAnotherId()
        Run(Sub()
                ' With --id 5 the low nibble of the ID reply is 5, not 14, so the page does not
                ' keep the port open.
                Dim page = Connect("--id 5", 5)
                Assert.False(page.SerialPort.IsOpen)
            End Sub)
    End Sub

    <Fact>
    Public Sub FindsTheEncChargerOverUart()
        Run(Sub()
                ' On UART the box answers only address 0. ENC-240-24 is sent as (1<<2)*16 + (1<<1)
                ' = 0x42, from the positions of 240 and 24 in the box's lookup lists.
                Assert.Equal(" ENC-240-24", Find(Of Label)(Connect("--enc ENC-240-24", 3), "modelLabel").Text)
                ' A series 1 page that meets the ENC charger asks to switch, and on Yes becomes
                ' series 3.
                Dim page = Connect("--enc ENC-240-24", 1, "yesButton")
                Assert.Contains("The charger is ENC-240-24. Switch to it?", Answered.Last())
                Assert.Equal(" ENC-240-24", Find(Of Label)(page, "modelLabel").Text)
                Assert.Equal(3, page.cProjectData.SeriesIndex)
            End Sub)
    End Sub

    <Fact>
    Public Sub FindsThePMBusUnitsAndChecksAgain()
        Run(Sub()
                ' On PMBus the box finds unit n at address n + 64 and returns its model as 12
                ' padded ASCII bytes. So only 0 and 3 answer, and address 1 stays disabled.
                Dim page = Connect("--unit 0:RPB-1600-48 --unit 3:RPB-1600-48", 5)
                Assert.Equal({0, 3}, Ticked(page))
                Assert.False(Find(Of CheckBox)(page, "address1CheckBox").Enabled)
                Assert.Equal(" RPB-1600-48", Find(Of Label)(page, "modelLabel").Text)

                ' Restarts the box with only a 24 V unit at 5. Reconnecting must drop 0 and 3 and
                ' take the new model.
                Box.Start("--unit 5:RPB-1600-24")
                Answer(Of YesNoDialog)("yesButton")
                Click(page, "reconnectButton")
                WaitUntil(Function() Not page.readTimer.Enabled)
                Assert.Equal({5}, Ticked(page))
                Assert.Equal(" RPB-1600-24", Find(Of Label)(page, "modelLabel").Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub FindsTheCANBusUnits()
        Run(Sub()
                ' On CAN the address is the box address itself. The model comes in two six-byte
                ' halves: DBR-32, then 00-24 with a padding space.
                Dim page = Connect("--unit 2:DBR-3200-24", 11)
                Assert.Equal({2}, Ticked(page))
                Assert.Equal(" DBR-3200-24", Find(Of Label)(page, "modelLabel").Text)
            End Sub)
    End Sub

    Private Shared Function Download(page As CurvePage) As String
        ' The OK answer is set first. writeTimer stopping marks the end of the download, and the
        ' last dialog text is its report.
        Answer(Of OKDialog)("okButton")
        Click(page, "downloadButton")
        WaitUntil(Function() Not page.writeTimer.Enabled)
        Return Answered.Last()
    End Function

    Private Shared Sub Scroll(page As CurvePage, name As String, value As Integer)
        ' Setting Value alone raises no Scroll event in WinForms, so OnScroll is raised for the
        ' page to take the value.
        Dim slider = Find(Of TrackBar)(page, name)
        slider.Value = value
        Raise(slider, "OnScroll")
    End Sub

    <Theory>
    <InlineData("--unit 0:RPB-1600-48 --unit 3:RPB-1600-48", 5, "0 3")>
    <InlineData("--enc ENC-240-24", 3, "0")>
    <InlineData("--unit 2:DBR-3200-24", 11, "2")>
    Public Sub DownloadedCurveUploadsBack(options As String, series As Integer, addresses As String)
        Run(Sub()
                Dim page = Connect(options, series)
                Dim sent = page.cTempProjectData
                ' The current sliders move by SmallChange steps; the voltage sliders move by raw
                ' units, 3 and 1.
                Dim steps As Integer = Find(Of TrackBar)(page, "ccTrackBar").SmallChange
                Scroll(page, "ccTrackBar", sent.CcMin + 2 * steps)
                Scroll(page, "tcTrackBar", sent.TcMin + steps)
                Scroll(page, "cvTrackBar", sent.CvMin + 3)
                Scroll(page, "fvTrackBar", sent.FvMin + 1)
                Find(Of CheckBox)(page, "temperature2CheckBox").Checked = True
                If series > 4 Then
                    Find(Of ComboBox)(page, "stageComboBox").SelectedIndex = 0
                    Find(Of CheckBox)(page, "curve3CheckBox").Checked = True
                    Find(Of CheckBox)(page, "ccCheckBox").Checked = True
                    ' 002:05 is 2*60+5 = 125 seconds.
                    Find(Of MaskedTextBox)(page, "cvTimeoutMaskedTextBox").Text = "002:05"
                End If
                Dim report As String = Download(page)
                Assert.Contains("Succeeded address: " & addresses & vbCrLf & "Failed address:|", report)

                ' A fresh page knows nothing of the download, so the upload must read the
                ' registers the box kept, low byte first.
                page = OpenCurvePage(series)
                WaitUntil(Function() Not page.readTimer.Enabled)
                If series = 5 Then
                    ' With two units ticked, the wait expects upload off and download on.
                    ' Unticking address 0 leaves unit 3 to upload from.
                    WaitUntil(Function() Not Find(Of Button)(page, "uploadButton").Enabled And Find(Of Button)(page, "downloadButton").Enabled)
                    Find(Of CheckBox)(page, "address0CheckBox").Checked = False
                End If
                Click(page, "uploadButton")
                WaitUntil(Function() Not page.readTimer.Enabled)
                Dim read = page.cTempProjectData
                Assert.Equal({sent.CcSetting, sent.TcSetting, sent.CvSetting, sent.FvSetting, sent.StageIndex, sent.TemperatureCompensation, sent.CurveDefine},
                             {read.CcSetting, read.TcSetting, read.CvSetting, read.FvSetting, read.StageIndex, read.TemperatureCompensation, read.CurveDefine})
                Assert.Equal({sent.CcTimeoutCheck, sent.CvTimeoutCheck}, {read.CcTimeoutCheck, read.CvTimeoutCheck})
                Assert.Equal(sent.CvTimeoutSetting, read.CvTimeoutSetting)
                Assert.Equal(sent.CcSetting, Find(Of TrackBar)(page, "ccTrackBar").Value)
                Assert.Equal(sent.StageIndex, Find(Of ComboBox)(page, "stageComboBox").SelectedIndex)
                Assert.Equal(sent.TemperatureCompensation = 2, Find(Of CheckBox)(page, "temperature2CheckBox").Checked)
            End Sub)
    End Sub

    <Fact>
    Public Sub DownloadReportsAUnitWhoseReadBackDiffers()
        Run(Sub()
                ' --drop 3 makes unit 3 ignore writes and keep its model values, so its read-back
                ' cannot match a current of 1000.
                Dim page = Connect("--unit 0:RPB-1600-48 --unit 3:RPB-1600-48 --drop 3", 5)
                Scroll(page, "ccTrackBar", 1000)
                Assert.Contains("Succeeded address: 0" & vbCrLf & "Failed address: 3|", Download(page))
            End Sub)
    End Sub

    <Fact>
    Public Sub UploadFromAUnitThatIsGoneFails()
        Run(Sub()
                Dim page = Connect("--unit 3:RCB-1600-12", 6)
                ' The box now holds only unit 0. A request to address 3 gets no reply, because the
                ' box answers only chargers it has.
                Box.Start("--unit 0:RCB-1600-12")
                Answer(Of OKDialog)("okButton")
                Click(page, "uploadButton")
                WaitUntil(Function() Not page.readTimer.Enabled)
                Assert.Contains("Upload failed!", Answered.Last())
            End Sub)
    End Sub
End Class
