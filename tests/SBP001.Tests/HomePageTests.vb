''' <summary>
''' Drives the home form: its series list, and the picture for the chosen series. It checks that
''' entering with no series is refused, and that entering opens a curve page whose label, model
''' list, command object and starting current follow the series. The last test clicks cancel and
''' expects no form left open.
''' </summary>
Public Class HomePageTests
    <Fact>
    Public Sub StartShowsTheSeriesList()
        Run(Sub()
                Home.Show()
                Assert.Equal(" PLEASE SELECT A SERIES ...", Home.modelComboBox.Items(0))
                ' The list holds the prompt and twelve series.
                Assert.Equal(13, Home.modelComboBox.Items.Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub PictureFollowsTheSeries()
        Run(Sub()
                Home.modelComboBox.SelectedIndex = 7
                Assert.NotNull(Find(Of PictureBox)(Home, "modelPictureBox").Image)
                Home.modelComboBox.SelectedIndex = 0
                ' Index 0, the prompt, clears the picture.
                Assert.Null(Find(Of PictureBox)(Home, "modelPictureBox").Image)
            End Sub)
    End Sub

    <Fact>
    Public Sub EnterWithoutSeriesAsksForOne()
        Run(Sub()
                Home.Show()
                Home.modelComboBox.SelectedIndex = 0
                Dim before = Home.curvePage
                Answer(Of OKDialog)("okButton")
                Click(Home, "enterButton")
                Assert.Contains("Please select a series ...", Answered.Last())
                ' The same curvePage object as before shows that no page was opened.
                Assert.Same(before, Home.curvePage)
            End Sub)
    End Sub

    <Fact>
    Public Sub EnterOpensTheCurvePageOfTheSeries()
        Run(Sub()
                ' With the box stopped, the page opens with its port closed.
                Box.Stop()
                Dim page = OpenCurvePage(3)
                Assert.True(page.Visible And Not Home.Visible)
                Assert.Equal(" ENC-240", Find(Of Label)(page, "modelLabel").Text)
                Assert.Equal({"", "12", "24", "48"}, Find(Of ComboBox)(page, "modelComboBox").Items.Cast(Of String))
                Assert.Same(page.cUartCommand, page.cCommand)
                ' Series 3 is ENC-240 on UART, with models 12, 24 and 48 and a starting CC of 480.
                Assert.Equal(480, page.cTempProjectData.CcSetting)
                Assert.False(page.SerialPort.IsOpen)
            End Sub)
    End Sub

    <Fact>
    Public Sub SeriesNameGivesInterfaceAndModels()
        Run(Sub()
                Dim page = OpenCurvePage(12)
                Assert.Equal(" DBU-3200", Find(Of Label)(page, "modelLabel").Text)
                Assert.Equal({"", "24", "48"}, Find(Of ComboBox)(page, "modelComboBox").Items.Cast(Of String))
                Assert.Same(page.cCANBusCommand, page.cCommand)
                ' Series 12 uses CAN and series 5 uses PMBus; Home.curvePage is the page opened
                ' last.
                Assert.Same(OpenCurvePage(5).cPMBusCommand, Home.curvePage.cCommand)
            End Sub)
    End Sub

    <Fact>
    Public Sub CancelEndsTheProgram()
        Run(Sub()
                Home.Show()
                Click(Home, "cancelCloseButton")
                Assert.Empty(Application.OpenForms)
            End Sub)
    End Sub
End Class
