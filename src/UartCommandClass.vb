Imports SBP_001.CurvePage

''' <summary>
''' The ENC's UART commands (see ICommand for the frames). An answer's code is the read code plus &amp;H40.
''' </summary>
Public Class UartCommandClass
    Inherits ICommand

    Public Sub New()
        writeCodes = {ENCUartCommand.CurveConstantCurrent, ENCUartCommand.CurveTaperCurrent, ENCUartCommand.CurveConstantVoltage,
                      ENCUartCommand.curveFloatVoltage, ENCUartCommand.CurveConfig}
        readCodes = {ENCUartCommand.ReadCurveConstantCurrent, ENCUartCommand.ReadCurveTaperCurrent, ENCUartCommand.ReadCurveConstantVoltage,
                     ENCUartCommand.ReadCurveFloatVoltage, ENCUartCommand.ReadCurveConfig}
    End Sub

    Public Overrides Function replyCode(ByVal code As Byte) As Byte
        Return CByte(code + &H40)
    End Function
End Class
