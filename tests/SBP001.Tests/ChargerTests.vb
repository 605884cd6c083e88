''' <summary>
''' The page against the SBP-001 stand-in and its chargers (stubs/), on /dev/ttyUSB0.
''' </summary>
Public Class ChargerTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Box.Stop()
    End Sub

    ''' <summary>
    ''' Starts the stand-in, opens a page of series and waits for its detection to end.
    ''' </summary>
    Private Shared Function Connect(options As String, series As Integer, Optional answer As String = Nothing) As CurvePage
        Box.Start(options)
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
                Dim page = Connect("--id 5", 5)
                Assert.False(page.SerialPort.IsOpen)
            End Sub)
    End Sub

    <Fact>
    Public Sub FindsTheEncChargerOverUart()
        Run(Sub()
                Assert.Equal(" ENC-240-24", Find(Of Label)(Connect("--enc ENC-240-24", 3), "modelLabel").Text)
                Dim page = Connect("--enc ENC-240-24", 1, "yesButton")
                Assert.Contains("The charger is ENC-240-24. Switch to it?", Answered.Last())
                Assert.Equal(" ENC-240-24", Find(Of Label)(page, "modelLabel").Text)
                Assert.Equal(3, page.cProjectData.SeriesIndex)
            End Sub)
    End Sub

    <Fact>
    Public Sub FindsThePMBusUnitsAndChecksAgain()
        Run(Sub()
                Dim page = Connect("--unit 0:RPB-1600-48 --unit 3:RPB-1600-48", 5)
                Assert.Equal({0, 3}, Ticked(page))
                Assert.False(Find(Of CheckBox)(page, "address1CheckBox").Enabled)
                Assert.Equal(" RPB-1600-48", Find(Of Label)(page, "modelLabel").Text)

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
                Dim page = Connect("--unit 2:DBR-3200-24", 11)
                Assert.Equal({2}, Ticked(page))
                Assert.Equal(" DBR-3200-24", Find(Of Label)(page, "modelLabel").Text)
            End Sub)
    End Sub
End Class
