''' <summary>
''' Checks the model tables against the register conversion, and checks that the file reader refuses
''' bad files. The theory rebuilds each model from its code and compares toRegister results with its
''' PMBus tables. The fact writes bad project files to a temp path and expects readFromFile to fail
''' after showing an OK dialog.
''' </summary>
Public Class RulesTests
    ''' <summary>
    ''' A model's default settings, minimums and maximums give the registers of its PMBus tables;
    ''' a voltage table's DefaultValue is its default setting's register rounded up.
    ''' </summary>
    <Theory>
    <InlineData(51)>
    <InlineData(62)>
    <InlineData(93)>
    <InlineData(102)>
    Public Sub PMBusRegistersMatchTheModelTables(code As Short)
        Dim model As New ProjectDataClass(code)
        Dim command As New PMBusCommandClass
        Dim register = Function(item As ICommand.CurveItem, setting As Integer) command.toRegister(item, setting, model)
        ' Only the low 12 bits of each CC register are compared, since the top four bits are
        ' masked off.
        Assert.Equal({model.CcPMBus.SpecValue, model.CcPMBus.Max, model.CcPMBus.Min},
                     {register(ICommand.CurveItem.CC, model.CcSetting), register(ICommand.CurveItem.CC, model.CcMax), register(ICommand.CurveItem.CC, model.CcMin)}.Select(Function(r) r And &HFFF))
        ' A TC register's top four bits must all be set.
        Assert.Equal(&HF000, register(ICommand.CurveItem.TC, model.TcSetting) And &HF000)
        Assert.Equal({model.TcPMBus.SpecValue, model.TcPMBus.Max}, {register(ICommand.CurveItem.TC, model.TcSetting) And &HFFF, register(ICommand.CurveItem.TC, model.TcMax) And &HFFF})
        Assert.Equal({model.CvPMBus.SpecValue, model.CvPMBus.Max, model.CvPMBus.Min, model.FvPMBus.SpecValue},
                     {register(ICommand.CurveItem.CV, model.CvSetting), register(ICommand.CurveItem.CV, model.CvMax), register(ICommand.CurveItem.CV, model.CvMin), register(ICommand.CurveItem.FV, model.FvSetting)})
        ' For example, a setting of 123 with a scale of 2 gives 24.6, which rounds up to 25.
        Assert.Equal({model.CvSetting, model.FvSetting}.Select(Function(v) CInt(Math.Ceiling(v * model.voltagePMBusScale / 10))), {model.CvPMBus.DefaultValue, model.FvPMBus.DefaultValue})
        ' Converting the CV spec register back must give exactly the default setting.
        Assert.Equal(model.CvSetting, command.toSetting(ICommand.CurveItem.CV, model.CvPMBus.SpecValue, model))
    End Sub

    <Fact>
    Public Sub OpenRefusesAnUnknownModelAndABrokenLine()
        Run(Sub()
                Dim file As New FileHandleClass With {.FilePath = IO.Path.GetTempFileName()}
                ' Each pair gives the file's lines and the text expected in the error dialog; the
                ' last file lacks any value after CC Setting=.
                For Each lines In {({"Software Name=,SBP-001,", "Series=,13,"}, "This is not a valid model!"),
                                   ({"Software Name=,SBP-001,", "Series=,9,", "Model=,4,"}, "This is not a valid model!"),
                                   ({"Software Name=,SBP-001,", "CC Setting="}, "Read data error!")}
                    IO.File.WriteAllLines(file.FilePath, lines.Item1)
                    ' This is armed before the read, because the error dialog is modal and would
                    ' otherwise block it.
                    Answer(Of OKDialog)("okButton")
                    Assert.False(file.readFromFile(New ProjectDataClass))
                    Assert.Contains(lines.Item2, Answered.Last())
                Next
            End Sub)
    End Sub
End Class
