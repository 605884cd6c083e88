Imports SBP_001.CurvePage

''' <summary>
''' The PMBus commands (see ICommand for the frames). A model name is twelve bytes. Currents are sent
''' as amperes times currentPMBusScale with the exponent bits of currentPMBusFormat, voltages as volts
''' times voltagePMBusScale, as the PMBus tables of ProjectDataClass hold them.
''' </summary>
Public Class PMBusCommandClass
    Inherits ICommand

    Public Sub New()
        writeCodes = {PMBusCommand.CurveICHG, PMBusCommand.CurveITaper, PMBusCommand.CurveVBST, PMBusCommand.CurveVFloat,
                      PMBusCommand.CurveConfig, PMBusCommand.CurveCCTimeout, PMBusCommand.CurveCVTimeout, PMBusCommand.CurveFloatTimeout}
        readCodes = {PMBusCommand.ReadCurveICHG, PMBusCommand.ReadCurveITaper, PMBusCommand.ReadCurveVBST, PMBusCommand.ReadCurveVFloat,
                     PMBusCommand.ReadCurveConfig, PMBusCommand.ReadCurveCCTimeout, PMBusCommand.ReadCurveCVTimeout, PMBusCommand.ReadCurveFloatTimeout}
    End Sub

    Public Overrides Function replyLength(ByVal code As Byte) As Integer
        If code = PMBusCommand.MFRModel Then
            Return 14
        End If
        Return 4
    End Function

    Public Overrides Function toRegister(ByVal item As CurveItem, ByVal setting As Integer, ByVal model As ProjectDataClass) As Integer
        Select Case item
            Case CurveItem.CC, CurveItem.TC
                Return model.currentPMBusFormat Or (setting * model.currentPMBusScale \ 100)
            Case CurveItem.CV, CurveItem.FV
                Return setting * model.voltagePMBusScale \ 10
            Case Else
                Return setting
        End Select
    End Function

    Public Overrides Function toSetting(ByVal item As CurveItem, ByVal register As Integer, ByVal model As ProjectDataClass) As Integer
        Select Case item
            Case CurveItem.CC, CurveItem.TC
                Return CInt(Math.Round((register And Not model.currentPMBusFormat) * 100 / model.currentPMBusScale))
            Case CurveItem.CV, CurveItem.FV
                Return CInt(Math.Round(register * 10 / model.voltagePMBusScale))
            Case Else
                Return register
        End Select
    End Function
End Class
