''' <summary>
''' Checks how the curve page is left. Each test runs on the form thread through Run and opens the
''' page for home-page entry 4. Answer is armed before the Click that opens a modal dialog, because
''' Click only returns once the timer has answered that dialog. Answered.Last() then holds that
''' dialog's label texts joined by "|".
''' </summary>
Public Class NavigationTests
    <Fact>
    Public Sub MainMenuAsksWhenSettingsWouldBeLost()
        Run(Sub()
                Dim page = OpenCurvePage(4)
                ' The edit makes the page prompt before leaving, as the assertions below expect.
                Find(Of TextBox)(page, "projectNameTextBox").Text = "Changed"
                Answer(Of YesNoDialog)("noButton")
                Click(page, "mainMenuButton")
                Assert.Contains("Setting will be lost, continue?", Answered.Last())
                Assert.True(page.Visible)
                Answer(Of YesNoDialog)("yesButton")
                Click(page, "mainMenuButton")
                Assert.True(page.IsDisposed And Home.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub CloseAsksThenEndsTheProgram()
        Run(Sub()
                Dim page = OpenCurvePage(4)
                Find(Of TextBox)(page, "projectNameTextBox").Text = "Changed"
                Answer(Of YesNoDialog)("noButton")
                Click(page, "closeButton")
                Assert.True(page.Visible)
                Answer(Of YesNoDialog)("yesButton")
                Click(page, "closeButton")
                Assert.Empty(Application.OpenForms)
            End Sub)
    End Sub

    <Fact>
    Public Sub ClosingThePageAnotherWayEndsTheProgram()
        Run(Sub()
                ' No answer is armed here, so if a prompt opened, Run would wait two minutes and
                ' then end the process.
                OpenCurvePage(4).Close()
                Assert.Empty(Application.OpenForms)
            End Sub)
    End Sub

    <Fact>
    Public Sub InformationPageShowsTheVersions()
        Run(Sub()
                Dim page = OpenCurvePage(4)
                Answer(Of InformationPage)("closeButton")
                Click(page, "informationButton")
                Assert.Contains(CurvePage.sbpSWVersion, Answered.Last())
                Assert.Contains(CurvePage.sbpFWVersion, Answered.Last())
            End Sub)
    End Sub
End Class
