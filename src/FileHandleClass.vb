' This file collects a form's track-bar scroll wiring, the command codes for its three charger
' links, and a class that saves and loads a charger project as text lines shaped like
' "key=,value,". Both voltage bars route to updateVoltageTrackBar and both current bars route to
' updateCurrentTrackBar. FileHandleClass works on the file at FilePath and moves values between it
' and a ProjectDataClass. Currents are kept as hundredths and voltages as tenths, and they are
' written out as decimals. readFromFile needs the Series line before the Model line, because the
' model step combines the two, and writeToFile writes them in that order. Failures are shown
' through okDialog rather than thrown.
Partial Public Class CurvePage
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One handler serves two voltage bars, so a scroll on either one refreshes the same voltage
    ''' display logic.
    ''' </summary>
    Private Sub fvTrackBar_Scroll(sender As Object, e As EventArgs) Handles fvTrackBar.Scroll, cvTrackBar.Scroll
        updateVoltageTrackBar()
    End Sub

    ''' <summary>
    ''' The constant-current and taper-current bars share this handler, just as the voltage pair
    ''' does above.
    ''' </summary>
    Private Sub ccTrackBar_Scroll(sender As Object, e As EventArgs) Handles ccTrackBar.Scroll, tcTrackBar.Scroll
        updateCurrentTrackBar()
    End Sub

    ''' <summary>
    ''' Members have no explicit values, so they take 0, 1 and 2 in declaration order. Reordering
    ''' them changes any number stored or compared elsewhere.
    ''' </summary>
    Public Enum CommunicateInterface
        Uart
        PMBus
        CANBus
    End Enum

    Public Enum SBPCommand
        ConfigMode = &HF0
        ReadMode = &HF1
        SetInterface = &HF2
        ReadInterface = &HF3
        ReadSBPID = &HF7
    End Enum

    ''' <summary>
    ''' Each curve write code from &amp;HB0 to &amp;HB8 has a read counterpart at that code plus
    ''' &amp;H10. For example, CurveVBST &amp;HB1 pairs with ReadCurveVBST &amp;HC1.
    ''' </summary>
    Public Enum PMBusCommand
        SendStop = 0

        'Control 
        Operation = &H1
        OnOffConfig = &H2

        'Output 
        Capability = &H19

        VoutMode = &H20
        VoutCommand = &H21
        VoutTrim = &H22

        'Safety 
        IoutOCFaultLimit = &H46
        IoutOCFaultResponse = &H47

        'Status 
        StatusWord = &H79
        StatusVout = &H7A
        StatusIout = &H7B
        StatusInput = &H7C
        StatusTemperature = &H7D
        StatusCML = &H7E
        StatusMFRSpecific = &H80
        StatusFans12 = &H81

        'Monitoring 
        ReadVin = &H88
        ReadVout = &H8B
        ReadIout = &H8C
        ReadTemperature1 = &H8D
        ReadFanSpeed1 = &H90
        ReadFanSpeed2 = &H91

        'MFR ID 
        PMBusRevision = &H98
        MFRId = &H99
        MFRModel = &H9A
        MFRRevision = &H9B
        MFRLocation = &H9C
        MFRDate = &H9D
        MFRSerial = &H9E

        'Power Converter 
        CurveICHG = &HB0
        CurveVBST = &HB1
        CurveVFloat = &HB2
        CurveITaper = &HB3
        CurveConfig = &HB4
        CurveCCTimeout = &HB5
        CurveCVTimeout = &HB6
        CurveFloatTimeout = &HB7

        CHGStatus = &HB8

        ReadCurveICHG = &HC0
        ReadCurveVBST = &HC1
        ReadCurveVFloat = &HC2
        ReadCurveITaper = &HC3
        ReadCurveConfig = &HC4
        ReadCurveCCTimeout = &HC5
        ReadCurveCVTimeout = &HC6
        ReadCurveFloatTimeout = &HC7

        ReadCHGStatus = &HC8
    End Enum

    ''' <summary>
    ''' Register writes &amp;H01–&amp;H05, reads &amp;H41–&amp;H4A and replies &amp;H81–&amp;H8A are
    ''' each offset by &amp;H40. For example, ReadVout &amp;H47 is answered by ReplyReadVout
    ''' &amp;H87.
    ''' </summary>
    Public Enum ENCUartCommand
        SendStop = 0

        'set register 
        CurveConstantCurrent = &H1
        CurveConstantVoltage = &H2
        curveFloatVoltage = &H3
        CurveTaperCurrent = &H4
        CurveConfig = &H5

        Recheck = &H20

        'read register 
        ReadCurveConstantCurrent = &H41
        ReadCurveConstantVoltage = &H42
        ReadCurveFloatVoltage = &H43
        ReadCurveTaperCurrent = &H44
        ReadCurveConfig = &H45
        ReadChargerStatus = &H46
        ReadVout = &H47
        ReadIout = &H48
        ReadChargerID = &H49
        ReadBatteryTemperature = &H4A

        ReplyReadCurveConstantCurrent = &H81
        ReplyReadCurveConstantVoltage = &H82
        ReplyReadcurveFloatVoltage = &H83
        ReplyReadCurveTaperCurrent = &H84
        ReplyReadCurveConfig = &H85
        ReplyReadChargerStatus = &H86
        ReplyReadVout = &H87
        ReplyReadIout = &H88
        ReplyReadChargerID = &H89
        ReplyReadBatteryTemperature = &H8A

        Debug = &HF0

    End Enum

    ''' <summary>
    ''' The curve write and read codes here follow the same &amp;H10 offset as PMBusCommand. Several
    ''' identification fields are split across two consecutive codes, B0B5 and B6B11.
    ''' </summary>
    Public Enum CANBusCommand
        SendStop = 0

        Operation = &H10

        ' Read 
        VoutSet = &H20
        IoutSet = &H30
        FaultStauts = &H40

        'Monitoring 
        ReadVin = &H50
        ReadVout = &H60
        ReadIout = &H61
        ReadTemperature = &H62
        ReadFanSpeed1 = &H70
        ReadFanSpeed2 = &H71

        'MFR ID 
        MFRIDB0B5 = &H80
        MFRIDB6B11 = &H81
        MFRModelB0B5 = &H82
        MFRModelB6B11 = &H83
        MFRRevision = &H84
        MFRLocation = &H85
        MFRDate = &H86
        MFRSerialB0B5 = &H87
        MFRSerialB6B11 = &H88

        'write 
        CurveICHG = &HB0
        CurveVBST = &HB1
        CurveVFloat = &HB2
        CurveITaper = &HB3
        CurveConfig = &HB4
        CurveCCTimeout = &HB5
        CurveCVTimeout = &HB6
        CurveFVTimeout = &HB7
        ChargerStatus = &HB8

        'Read 
        ReadCurveICHG = &HC0
        ReadCurveVBST = &HC1
        ReadCurveVFloat = &HC2
        ReadCurveITaper = &HC3
        ReadCurveConfig = &HC4
        ReadCurveCCTimeout = &HC5
        ReadCurveCVTimeout = &HC6
        ReadCurveFVTimeout = &HC7
        ReadCHGStatus = &HC8

    End Enum

End Class

Public Class FileHandleClass

    Public Property FileName As String
    Public Property FilePath As String

    ''' <summary>
    ''' A single dialog instance shows every open and save message from this handler.
    ''' </summary>
    Public okDialog As New OKDialog

    Public Sub New()
        Initial()
    End Sub

    ''' <summary>
    ''' Only FilePath is used by readFromFile and writeToFile. Both properties start empty.
    ''' </summary>
    Public Sub Initial()
        FileName = ""
        FilePath = ""
    End Sub

    ''' <summary>
    ''' Returns True only after the whole file is read. It returns False on a wrong software name, a
    ''' series outside 1–12, a model outside 1–3, or any exception. Unknown keys such as "Software
    ''' Version=" are skipped. Values already stored before a failure remain in cProjectData.
    ''' </summary>
    Public Function readFromFile(
                                cProjectData As ProjectDataClass) As Boolean

        Dim sLine As String = ""
        Dim sWords() As String
        Dim separator(0) As Char : separator(0) = ","
        Dim sInfo As String

        Dim file2Read As System.IO.StreamReader = Nothing
        Try
            ' The second argument turns off byte-order-mark encoding detection.
            file2Read = New System.IO.StreamReader(FilePath, False)

            While Not file2Read.EndOfStream
                ' read line by line 
                sLine = file2Read.ReadLine()

                ' StringSplitOptions.None keeps empty entries. For example, "CC Setting=,012.50,"
                ' splits into three words, and the last one is empty.
                sWords = sLine.Split(separator, StringSplitOptions.None) ' Split each line to array by comma 

                ' A key line with no comma has no sWords(1). Reading that index throws, and the
                ' Catch turns it into a False result.
                sInfo = sWords(0)

                If sInfo = "Software Name=" Then
                    If sWords(1) <> "SBP-001" Then
                        okDialog.Show("OPEN", "This is not a SBP-001 file! Please reselect a SBP-001 file!")
                        file2Read.Close()
                        FileClose(1)
                        readFromFile = False
                        Exit Function
                    End If
                ElseIf sInfo = "Series=" Then
                    ' Val reads the leading number and gives 0 for non-numeric text. Such text
                    ' therefore fails the 1–12 check.
                    cProjectData.SeriesIndex = CShort(Val(sWords(1)))
                    If cProjectData.SeriesIndex < 1 Or cProjectData.SeriesIndex > 12 Then
                        okDialog.Show("OPEN", "This is not a valid model! Please reselect a SBP-001 file!")
                        file2Read.Close()
                        FileClose(1)
                        readFromFile = False
                        Exit Function
                    End If
                ElseIf sInfo = "Model=" Then
                    cProjectData.ModelIndex = CShort(Val(sWords(1)))
                    ' Initial receives series times ten plus model. For example, Series 4 and
                    ' Model 2 give 42. This is why Series must already have been read.
                    If cProjectData.ModelIndex > 0 And cProjectData.ModelIndex < 4 Then
                        cProjectData.Initial(cProjectData.SeriesIndex * 10 + cProjectData.ModelIndex)
                    Else
                        okDialog.Show("OPEN", "This is not a valid model! Please reselect a SBP-001 file!")
                        file2Read.Close()
                        FileClose(1)
                        readFromFile = False
                        Exit Function
                    End If
                ElseIf sInfo = "Client Name=" Then
                    ' A name may hold commas, so it runs up to the comma that ends the line.
                    cProjectData.ClientName = String.Join(separator(0), sWords, 1, Math.Max(1, sWords.Length - 2))

                ElseIf sInfo = "Project Name=" Then
                    ' "Project Name=,A,B," splits into four words, so two are joined, giving
                    ' "A,B". A line without a trailing comma, such as "Project Name=,X", still
                    ' yields "X" because of Math.Max.
                    cProjectData.ProjectName = String.Join(separator(0), sWords, 1, Math.Max(1, sWords.Length - 2))

                ElseIf sInfo = "CC Setting=" Then
                    ' The value is stored in hundredths: "012.50" becomes 1250. Any value above
                    ' 327.67 overflows Short and ends in the Catch.
                    cProjectData.CcSetting = CShort(Val(sWords(1)) * 100)

                ElseIf sInfo = "TC Setting=" Then
                    cProjectData.TcSetting = CShort(Val(sWords(1)) * 100)

                ElseIf sInfo = "CV Setting=" Then
                    ' The value is stored in tenths: "14.4" becomes 144.
                    cProjectData.CvSetting = CShort(Val(sWords(1)) * 10)

                ElseIf sInfo = "FV Setting=" Then
                    cProjectData.FvSetting = CShort(Val(sWords(1)) * 10)

                ElseIf sInfo = "Stage=" Then
                    ' The file stores the stage index plus two, which writeToFile adds back. A
                    ' file value of 3 gives index 1.
                    cProjectData.StageIndex = CShort(Val(sWords(1)) - 2)

                ElseIf sInfo = "CC Timeout Check=" Then
                    ' CBool parses the "True" or "False" text that writeToFile produces. Any other
                    ' non-numeric text throws and is handled by the Catch.
                    cProjectData.CcTimeoutCheck = CBool(sWords(1))

                ElseIf sInfo = "CC Timeout=" Then
                    ' Val followed by CInt truncates nothing here but rounds a fractional text
                    ' such as "10.6" to 11.
                    cProjectData.CcTimeoutSetting = CInt(Val(sWords(1)))

                ElseIf sInfo = "CV Timeout Check=" Then
                    cProjectData.CvTimeoutCheck = CBool(sWords(1))

                ElseIf sInfo = "CV Timeout=" Then
                    cProjectData.CvTimeoutSetting = CInt(Val(sWords(1)))

                ElseIf sInfo = "FV Timeout Check=" Then
                    cProjectData.FvTimeoutCheck = CBool(sWords(1))

                ElseIf sInfo = "FV Timeout=" Then
                    cProjectData.FvTimeoutSetting = CInt(Val(sWords(1)))

                ElseIf sInfo = "Temperature Compensation=" Then
                    cProjectData.TemperatureCompensation = CShort(Val(sWords(1)))

                ElseIf sInfo = "Curve Define=" Then
                    cProjectData.CurveDefine = CShort(Val(sWords(1)))
                End If


            End While
            ' The success path is reached only when every line has been processed without a
            ' rejected key.
            file2Read.Close()
            FileClose(1)
            Return True

        Catch ex As Exception
            ' file2Read stays Nothing if the constructor threw, so it is closed only when it was
            ' actually opened.
            If file2Read IsNot Nothing Then file2Read.Close()
            okDialog.Show("OPEN", "Read data error! Please recheck if the file is opened by other software!")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Overwrites the file rather than appending. Success and failure are reported only through the
    ''' dialog, with no return value.
    ''' </summary>
    Public Sub writeToFile(cProjectData As ProjectDataClass)
        Dim sLine As String = ""
        ' A fixed en-US culture always writes "." as the decimal separator. Val in readFromFile
        ' parses that separator regardless of the machine's culture.
        Dim myCultureInfo = New System.Globalization.CultureInfo("en-US")

        Try
            Dim file2write = New System.IO.StreamWriter(FilePath, False)
            file2write.WriteLine("Software Name=,SBP-001,")
            ' readFromFile has no branch for this key, so the version text is informational only.
            file2write.WriteLine("Software Version=,V" & My.Application.Info.Version.Major.ToString & "." & My.Application.Info.Version.Minor.ToString & "_2018-07-20")
            file2write.WriteLine("Series=," & cProjectData.SeriesIndex & ",")
            file2write.WriteLine("Model=," & cProjectData.ModelIndex & ",")
            ' A name containing commas reads back intact because readFromFile rejoins every word
            ' up to the final comma.
            file2write.WriteLine("Client Name=," & cProjectData.ClientName & ",")
            file2write.WriteLine("Project Name=," & cProjectData.ProjectName & ",")
            ' Adds two to the stage index, the inverse of the subtraction in readFromFile.
            file2write.WriteLine("Stage=," & (cProjectData.StageIndex + 2).ToString & ",")
            ' The division yields a Double, so 1250 becomes 12.5 and is formatted as "012.50". The
            ' tens digit is padded to three places.
            file2write.WriteLine("CC Setting=," & (cProjectData.CcSetting / 100).ToString("000.00", myCultureInfo) & ",")
            file2write.WriteLine("TC Setting=," & (cProjectData.TcSetting / 100).ToString("000.00", myCultureInfo) & ",")
            ' 144 divided by 10 gives 14.4, which is formatted as "14.4".
            file2write.WriteLine("CV Setting=," & (cProjectData.CvSetting / 10).ToString("00.0", myCultureInfo) & ",")
            file2write.WriteLine("FV Setting=," & (cProjectData.FvSetting / 10).ToString("00.0", myCultureInfo) & ",")
            ' Concatenating a Boolean writes "True" or "False", which CBool parses back on read.
            file2write.WriteLine("CC Timeout Check=," & cProjectData.CcTimeoutCheck & ",")
            file2write.WriteLine("CC Timeout=," & cProjectData.CcTimeoutSetting & ",")
            file2write.WriteLine("CV Timeout Check=," & cProjectData.CvTimeoutCheck & ",")
            file2write.WriteLine("CV Timeout=," & cProjectData.CvTimeoutSetting & ",")
            file2write.WriteLine("FV Timeout Check=," & cProjectData.FvTimeoutCheck & ",")
            file2write.WriteLine("FV Timeout=," & cProjectData.FvTimeoutSetting & ",")
            file2write.WriteLine("Temperature Compensation=," & cProjectData.TemperatureCompensation & ",")
            file2write.WriteLine("Curve Define=," & cProjectData.CurveDefine & ",")
            file2write.Close()
            FileClose(1)
            ' The success message appears only after every line has been written and the writer
            ' closed.
            okDialog.Show("SAVE", "File saved!")

        Catch ex As Exception
            okDialog.Show("SAVE", "Write data error! Please recheck if the file is opened by other software!")
        End Try

    End Sub

End Class
