''' <summary>
''' Builds the charger frames that the curve page sends through the SBP-001 in normal mode. The box
''' hands each frame to the interface set with F2 and sends the charger's answer back.
'''
''' Frame layout (the SBP-001 stand-in in stubs/ decodes the same):
'''   read    {code, address}                 the charger answers replyLength(code) bytes
'''   write   {code, address, low, high}      a 16-bit value, low byte first; no answer. The write
'''                                           codes are the set commands: below &amp;H40, or &amp;HB0 to &amp;HBF
'''   answer  {reply code, address, data...}  a value in data bytes 0 and 1, low byte first; a model
'''                                           name as ASCII text in all the data bytes
''' The reply code is the code itself, except on the ENC's UART (UartCommandClass). A charger that is
''' not at the address gives no answer. The ENC has one charger, at address 0.
'''
''' The curve config word: bits 0-1 curve (CurveDefine), bits 2-3 temperature compensation, bit 4
''' three stages, bits 5, 6 and 7 the CC, CV and FV timeout checks.
''' </summary>
Public MustInherit Class ICommand

    ''' <summary>
    ''' The curve's registers, in the order of writeCodes and readCodes. The ENC has the first five.
    ''' </summary>
    Public Enum CurveItem
        CC
        TC
        CV
        FV
        Config
        CCTimeout
        CVTimeout
        FVTimeout
    End Enum

    Public writeCodes() As Byte
    Public readCodes() As Byte

    Public Function readFrame(ByVal code As Byte, ByVal address As Byte) As Byte()
        Return {code, address}
    End Function

    Public Function writeFrame(ByVal code As Byte, ByVal address As Byte, ByVal value As Integer) As Byte()
        Return {code, address, CByte(value And &HFF), CByte((value >> 8) And &HFF)}
    End Function

    Public Overridable Function replyCode(ByVal code As Byte) As Byte
        Return code
    End Function

    ''' <summary>
    ''' The answer's length: reply code, address and data bytes.
    ''' </summary>
    Public Overridable Function replyLength(ByVal code As Byte) As Integer
        Return 4
    End Function

    Public Shared Function value(ByVal reply As Byte()) As Integer
        Return reply(2) Or (CInt(reply(3)) << 8)
    End Function

    Public Shared Function text(ByVal reply As Byte()) As String
        Return System.Text.Encoding.ASCII.GetString(reply, 2, reply.Length - 2).Trim(ChrW(0), " "c)
    End Function

    ''' <summary>
    ''' A register's value for the page's setting (currents in hundredths of an ampere, voltages in
    ''' tenths of a volt, timeouts in minutes); model gives the PMBus scales.
    ''' </summary>
    Public Overridable Function toRegister(ByVal item As CurveItem, ByVal setting As Integer, ByVal model As ProjectDataClass) As Integer
        Return setting
    End Function

    Public Overridable Function toSetting(ByVal item As CurveItem, ByVal register As Integer, ByVal model As ProjectDataClass) As Integer
        Return register
    End Function

    Public Shared Function configValue(ByVal model As ProjectDataClass) As Integer
        Return model.CurveDefine Or (model.TemperatureCompensation << 2) Or (model.StageIndex << 4) Or
            (IIf(model.CcTimeoutCheck, &H20, 0)) Or (IIf(model.CvTimeoutCheck, &H40, 0)) Or (IIf(model.FvTimeoutCheck, &H80, 0))
    End Function

    Public Shared Sub setConfig(ByVal model As ProjectDataClass, ByVal config As Integer)
        model.CurveDefine = CShort(config And 3)
        model.TemperatureCompensation = CShort((config >> 2) And 3)
        model.StageIndex = CShort((config >> 4) And 1)
        model.CcTimeoutCheck = (config And &H20) <> 0
        model.CvTimeoutCheck = (config And &H40) <> 0
        model.FvTimeoutCheck = (config And &H80) <> 0
    End Sub
End Class
