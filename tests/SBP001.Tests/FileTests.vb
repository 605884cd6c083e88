''' <summary>
''' Checks saving and opening curve files on a curve page: a save needs a model, and Save As writes
''' Key=,value, lines that Open reads back. It also checks that Open switches to a file's model
''' after asking, or refuses a file from another program. Files go to a sbp001-tests folder under
''' the temp path. The file path and the dialog answers are set before the click that needs them,
''' and Open returns the texts of the last dialogs answered.
''' </summary>
Public Class FileTests
    ''' <summary>
    ''' Made once, when the class is first used; CreateDirectory leaves an existing folder as it is.
    ''' </summary>
    Private Shared ReadOnly folder As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "sbp001-tests")).FullName

    ''' <summary>
    ''' Writes the lines to open.csv, gives that path to the file dialog and sets one answer per
    ''' expected dialog, in order. It then clicks Open and returns those dialogs' texts joined by
    ''' LF.
    ''' </summary>
    Private Shared Function Open(page As CurvePage, lines As String(), ParamArray answers As String()) As String
        Dim path As String = IO.Path.Combine(folder, "open.csv")
        IO.File.WriteAllLines(path, lines)
        AnswerFile(path)
        For Each button In answers
            If button = "okButton" Then Answer(Of OKDialog)(button) Else Answer(Of YesNoDialog)(button)
        Next
        Click(page, "openButton")
        Return String.Join(vbLf, Answered.Skip(Answered.Count - answers.Length))
    End Function

    <Fact>
    Public Sub SaveNeedsAModel()
        Run(Sub()
                Dim page = OpenCurvePage(2)
                Answer(Of OKDialog)("okButton")
                Click(page, "saveButton")
                Assert.Contains("Please select a model ...", Answered.Last())
            End Sub)
    End Sub

    <Fact>
    Public Sub SaveAsWritesTheCurveAndOpenReadsItBack()
        Run(Sub()
                Dim page = OpenCurvePage(3)
                Find(Of ComboBox)(page, "modelComboBox").SelectedIndex = 2
                Type(Find(Of MaskedTextBox)(page, "ccMaskedTextBox"), "006.0")
                Find(Of TextBox)(page, "clientNameTextBox").Text = "ACME, Inc."
                Dim path As String = IO.Path.Combine(folder, "saved.csv")
                ' Deleted first, so the asserts read only this save.
                IO.File.Delete(path)
                AnswerFile(path)
                Answer(Of OKDialog)("okButton")
                Click(page, "saveAsButton")
                Assert.Contains("File saved!", Answered.Last())
                Dim saved As String() = IO.File.ReadAllLines(path)
                Assert.Contains("Series=,3,", saved)
                Assert.Contains("Model=,2,", saved)
                ' Typed 006.0 is saved as 006.00 and read back as 600, and the client name keeps
                ' its comma.
                Assert.Contains("CC Setting=,006.00,", saved)
                Assert.Contains("Client Name=,ACME, Inc.,", saved)

                ' CC is changed, so opening warns that the setting will be lost.
                Type(Find(Of MaskedTextBox)(page, "ccMaskedTextBox"), "007.0")
                Dim said As String = Open(page, saved, "yesButton", "okButton")
                Assert.Contains("The setting will be lost, continue?", said)
                Assert.Contains("Data loaded!", said)
                Assert.Equal(600, page.cTempProjectData.CcSetting)
                Assert.Equal(600, Find(Of TrackBar)(page, "ccTrackBar").Value)
                Assert.Equal("ACME, Inc.", Find(Of TextBox)(page, "clientNameTextBox").Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub OpenAnotherModelAsksThenSwitches()
        Run(Sub()
                Dim page = OpenCurvePage(1)
                ' A series 3, model 3 file on a series 1 page switches to ENC-240-48 after Yes. CV
                ' 50.5 becomes 505, and Stage 2 gives stage index 0.
                Dim said As String = Open(page, {"Software Name=,SBP-001,", "Series=,3,", "Model=,3,", "CV Setting=,50.5,", "Stage=,2,"}, "yesButton", "okButton")
                Assert.Contains("does not match current model", said)
                Assert.Equal(" ENC-240-48", Find(Of Label)(page, "modelLabel").Text)
                Assert.Equal("48", Find(Of ComboBox)(page, "modelComboBox").Text)
                Assert.Equal(505, page.cTempProjectData.CvSetting)
                Assert.Equal(0, page.cTempProjectData.StageIndex)
            End Sub)
    End Sub

    <Fact>
    Public Sub OpenRefusesAFileOfAnotherProgram()
        Run(Sub()
                Dim page = OpenCurvePage(3)
                Dim said As String = Open(page, {"Software Name=,OTHER,", "Series=,1,", "Model=,1,"}, "okButton")
                Assert.Contains("This is not a SBP-001 file!", said)
                ' The page is left as it was, with no model picked.
                Assert.Equal(" ENC-240", Find(Of Label)(page, "modelLabel").Text)
                Assert.Equal(0, page.cProjectData.ModelIndex)
            End Sub)
    End Sub
End Class
