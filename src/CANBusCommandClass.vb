Imports SBP_001.CurvePage

''' <summary>
''' The CANBus commands (see ICommand for the frames). A model name comes in two halves of six bytes.
''' </summary>
Public Class CANBusCommandClass
    Inherits ICommand

    Public Sub New()
        writeCodes = {CANBusCommand.CurveICHG, CANBusCommand.CurveITaper, CANBusCommand.CurveVBST, CANBusCommand.CurveVFloat,
                      CANBusCommand.CurveConfig, CANBusCommand.CurveCCTimeout, CANBusCommand.CurveCVTimeout, CANBusCommand.CurveFVTimeout}
        readCodes = {CANBusCommand.ReadCurveICHG, CANBusCommand.ReadCurveITaper, CANBusCommand.ReadCurveVBST, CANBusCommand.ReadCurveVFloat,
                     CANBusCommand.ReadCurveConfig, CANBusCommand.ReadCurveCCTimeout, CANBusCommand.ReadCurveCVTimeout, CANBusCommand.ReadCurveFVTimeout}
    End Sub

    Public Overrides Function replyLength(ByVal code As Byte) As Integer
        If code = CANBusCommand.MFRModelB0B5 Or code = CANBusCommand.MFRModelB6B11 Then
            Return 8
        End If
        Return 4
    End Function
End Class
