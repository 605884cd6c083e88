' Stand-in for the SBP-001 programmer box and the chargers behind it, a device this machine lacks.
' It talks on the pty named by its first argument, whose other end stubs/sbp001-box.sh links where the
' program's port search finds it. It answers the box's own commands (CurvePage.SBPCommand), and in
' normal mode hands the other frames, laid out as ICommand says, to its chargers on the interface set
' with F2. Each charger keeps its registers, starting from its model's values: a write is stored and
' a read answers what is stored. Options, after the pty:
'   --firmware 12.3     the version that F7 reports (01.0)      --id 14    the ID nibble (14 is an SBP-001)
'   --enc ENC-240-24    the ENC charger on UART                 --unit 3:RPB-1600-48   a unit at address box 3
'   --drop 3            the unit (or, with 0, the ENC) that drops writes
Imports SBP_001
Imports SBP_001.CurvePage

Module SBP001Box

    Class Charger
        Public Model As String
        Public DropsWrites As Boolean
        Public Registers(7) As Integer
    End Class

    Dim firmware As String = "01.0"
    Dim boxId As Integer = &HE
    Dim enc As Charger
    ReadOnly units As New Dictionary(Of Integer, Charger)
    Dim configMode As Boolean
    Dim interfaceBytes() As Byte = {0, 0}
    Dim command As ICommand
    ReadOnly names As New ProjectDataClass
    Dim port As IO.FileStream

    Sub Main(args As String())
        Dim dropped As Integer = -1
        For i As Integer = 1 To args.Length - 2 Step 2
            Select Case args(i)
                Case "--firmware" : firmware = args(i + 1)
                Case "--id" : boxId = CInt(args(i + 1))
                Case "--enc" : enc = New Charger With {.Model = args(i + 1)}
                Case "--unit" : units(CInt(args(i + 1).Split(":"c)(0))) = New Charger With {.Model = args(i + 1).Split(":"c)(1)}
                Case "--drop" : dropped = CInt(args(i + 1))
            End Select
        Next
        If units.ContainsKey(dropped) Then units(dropped).DropsWrites = True
        If enc IsNot Nothing And dropped = 0 Then enc.DropsWrites = True

        port = New IO.FileStream(args(0), IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.ReadWrite, 1)
        Dim received As New List(Of Byte)
        Dim chunk(255) As Byte
        Do
            Dim count As Integer = port.Read(chunk, 0, chunk.Length)
            If count = 0 Then Exit Do
            received.AddRange(chunk.Take(count))
            While received.Count >= 2 AndAlso received.Count >= frameLength(received(0))
                Dim frame As Byte() = received.Take(frameLength(received(0))).ToArray()
                received.RemoveRange(0, frame.Length)
                Console.Error.WriteLine("frame " & BitConverter.ToString(frame))
                handle(frame)
            End While
        Loop
    End Sub

    Function frameLength(code As Byte) As Integer
        If code = SBPCommand.ConfigMode Or code = SBPCommand.SetInterface Or code < &H40 Or (code >= &HB0 And code <= &HBF) Then
            Return 4
        End If
        Return 2
    End Function

    Sub answer(ParamArray bytes As Byte())
        port.Write(bytes, 0, bytes.Length)
        port.Flush()
    End Sub

    Sub handle(frame As Byte())
        Select Case frame(0)
            Case SBPCommand.ConfigMode
                configMode = frame(2) = 1
            Case SBPCommand.ReadMode
                answer(frame(0), 0, CByte(IIf(configMode, 1, 0)), 0, 0, 0)
            Case SBPCommand.SetInterface
                If frame(1) <> interfaceBytes(0) Or frame(2) <> interfaceBytes(1) Then
                    interfaceBytes = {frame(1), frame(2)}
                    setInterface()
                End If
            Case SBPCommand.ReadInterface
                answer(frame(0), interfaceBytes(0), interfaceBytes(1), 0, 0, 0)
            Case SBPCommand.ReadSBPID
                Dim digits As String = firmware.Replace(".", "").PadLeft(3, "0"c)
                answer(frame(0), CByte(Val(digits(0)) * 16 + Val(digits(1))), CByte(Val(digits(2)) * 16 + boxId), 0, 0, 0)
            Case Else
                If Not configMode And command IsNot Nothing Then
                    toCharger(frame)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Takes the interface that F2 changed to, and starts each charger's registers from its model's values.
    ''' </summary>
    Sub setInterface()
        Select Case interfaceBytes(0)
            Case 1 : command = New UartCommandClass
            Case 6 : command = New CANBusCommandClass
            Case Else : command = New PMBusCommandClass
        End Select
        For Each charger In units.Values.Concat({enc}).Where(Function(c) c IsNot Nothing)
            Dim name As String = charger.Model
            Dim model As New ProjectDataClass(CShort(names.GetSeriesIndex(" " & name.Substring(0, name.LastIndexOf("-"))) * 10 +
                                                     Array.IndexOf({"", "12", "24", "48"}, name.Substring(name.LastIndexOf("-") + 1))))
            Dim settings As Integer() = {model.CcSetting, model.TcSetting, model.CvSetting, model.FvSetting, ICommand.configValue(model),
                                         model.CcTimeoutSetting, model.CvTimeoutSetting, model.FvTimeoutSetting}
            For item As Integer = 0 To 7
                charger.Registers(item) = command.toRegister(item, settings(item), model)
            Next
        Next
    End Sub

    Sub toCharger(frame As Byte())
        Dim code As Byte = frame(0)
        Dim address As Byte = frame(1)
        Dim charger As Charger = Nothing
        If TypeOf command Is UartCommandClass Then
            charger = If(address = 0, enc, Nothing)
        ElseIf TypeOf command Is PMBusCommandClass Then
            units.TryGetValue(address - 64, charger)
        Else
            units.TryGetValue(address, charger)
        End If
        If charger Is Nothing Then Exit Sub

        Dim reply As New List(Of Byte) From {command.replyCode(code), address}
        Dim name As String = charger.Model.PadRight(12)
        If frame.Length = 4 Then
            Dim item As Integer = Array.IndexOf(command.writeCodes, code)
            If item >= 0 And Not charger.DropsWrites Then charger.Registers(item) = frame(2) Or (CInt(frame(3)) << 8)
            Exit Sub
        ElseIf code = ENCUartCommand.ReadChargerID And TypeOf command Is UartCommandClass Then
            Dim power As Integer = Array.IndexOf({"120", "180", "240", "360"}, name.Substring(4, 3))
            reply.AddRange({CByte((1 << power) * 16 + (1 << Array.IndexOf({"12", "24", "48"}, name.Substring(8, 2)))), 0})
        ElseIf code = PMBusCommand.MFRModel And TypeOf command Is PMBusCommandClass Then
            reply.AddRange(System.Text.Encoding.ASCII.GetBytes(name))
        ElseIf code = CANBusCommand.MFRModelB0B5 Or code = CANBusCommand.MFRModelB6B11 Then
            reply.AddRange(System.Text.Encoding.ASCII.GetBytes(name.Substring(IIf(code = CANBusCommand.MFRModelB0B5, 0, 6), 6)))
        ElseIf Array.IndexOf(command.readCodes, code) >= 0 Then
            Dim register As Integer = charger.Registers(Array.IndexOf(command.readCodes, code))
            reply.AddRange({CByte(register And &HFF), CByte(register >> 8)})
        Else
            Exit Sub
        End If
        answer(reply.ToArray())
    End Sub
End Module
