Partial Public Class CurvePage
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The information and help buttons share this one handler, so both open the same information
    ''' page.
    ''' </summary>
    Private Sub informationButton_Click(sender As Object, e As EventArgs) Handles informationButton.Click, helpButton.Click
        showInformationPage()
    End Sub

    Private Sub minimizeButton_Click(sender As Object, e As EventArgs) Handles minimizeButton.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub CurvePage_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        ' Maximizing is undone right away, so the form only ever shows at its normal size or
        ' minimized.
        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
        End If
    End Sub

    ''' <summary>
    ''' Close and Main Menu set curvePageClose first; any other close ends the program, as Close does.
    ''' </summary>
    Private Sub CurvePage_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' The port is closed before the program exits, which also stops readTimer and writeTimer
        ' and clears the detection, upload and download flags.
        If Not curvePageClose Then
            closeCOMPort(SerialPort)
            Application.Exit()
        End If
    End Sub

    Private Sub connectButton_Click(sender As Object, e As EventArgs) Handles connectButton.Click
        ' The flag is raised only around this call, so detectAndConnectCOMPort shows its "not
        ' found" dialog only for a click and stays silent for other callers.
        connectClicked = True
        detectAndConnectCOMPort()
        connectClicked = False
    End Sub

    Private Sub disconnectButton_Click(sender As Object, e As EventArgs) Handles disconnectButton.Click
        closeCOMPort(SerialPort)
    End Sub

    ''' <summary>
    ''' Check model: the box is set up again, as it may have been restarted, and the chargers found anew.
    ''' </summary>
    Private Sub reconnectButton_Click(sender As Object, e As EventArgs) Handles reconnectButton.Click
        ' The result is not used; when initialSBP fails it has already closed the port, and
        ' CommunicationTimer then turns the connect button back on.
        initialSBP()
    End Sub

    ''' <summary>
    ''' Keeps each communication button enabled only while it can act.
    ''' </summary>
    Private Sub CommunicationTimer_Tick(sender As Object, e As EventArgs) Handles CommunicationTimer.Tick
        ' Detection, upload and download all count as busy. While any of them runs, every
        ' communication button is off. With an open port, upload on PMBus or CANBus needs exactly
        ' one ticked address and download needs at least one; UART needs neither.
        displayWaitCursor = detectingCharger Or uploading Or downloading
        Dim ready As Boolean = SerialPort.IsOpen And Not displayWaitCursor
        connectButton.Enabled = Not SerialPort.IsOpen And Not displayWaitCursor
        disconnectButton.Enabled = ready
        reconnectButton.Enabled = ready
        uploadButton.Enabled = ready And Not noCharger And (communicateBy = CommunicateInterface.Uart OrElse isUploadButtonEnable())
        downloadButton.Enabled = ready And Not noCharger And (communicateBy = CommunicateInterface.Uart OrElse checkingAddressCheckCount() > 0)
        Me.Cursor = IIf(displayWaitCursor, Cursors.WaitCursor, Cursors.Default)
    End Sub

    ''' <summary>
    ''' The bus address of address box n: PMBus addresses start at 64.
    ''' </summary>
    Private Function busAddress(ByVal n As Integer) As Byte
        ' E.g. box 3 gives 67 on PMBus and 3 on CANBus or UART.
        Return CByte(n + IIf(communicateBy = CommunicateInterface.PMBus, 64, 0))
    End Function

    Private Function curveItemCount() As Integer
        ' pollStep follows the Choose order in downloadRegister, so UART covers only items 0 to 4
        ' (CC, TC, CV, FV, Config) and never the three timeouts.
        Return IIf(communicateBy = CommunicateInterface.Uart, 5, 8)
    End Function

    ''' <summary>
    ''' Sends frame to a charger and returns its answer, or Nothing when none or a wrong one comes.
    ''' </summary>
    Private Function askCharger(ByVal frame As Byte()) As Byte()
        ' The expected length comes from the command code; with CANBusCommandClass, the two
        ' model-name halves answer in 8 bytes and everything else in 4.
        Dim length As Integer = cCommand.replyLength(frame(0))
        Try
            ' Stale bytes are dropped first, so the read that follows sees only the answer to this
            ' frame.
            SerialPort.DiscardInBuffer()
            cUartCommunicate.write(frame, SerialPort, uartWaitTime)
            Dim reply As Byte() = cUartCommunicate.read(New Byte(length - 1) {}, length, SerialPort)
            ' A reply counts only when byte 0 is the reply code for the frame's command and byte 1
            ' equals byte 1 of the frame. Any exception, such as from the write or the read, also
            ' ends in Nothing.
            If reply(0) = cCommand.replyCode(frame(0)) And reply(1) = frame(1) Then
                Return reply
            End If
        Catch ex As Exception
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' No answer is read here. A failure only raises sendError, which writeTimer_Tick turns into a
    ''' failed address.
    ''' </summary>
    Private Sub sendCharger(ByVal frame As Byte())
        Try
            cUartCommunicate.write(frame, SerialPort, uartWaitTime)
        Catch ex As Exception
            sendError = True
        End Try
    End Sub

    ''' <summary>
    ''' One step of the charger detection that detectCharger starts, or of an upload.
    ''' </summary>
    Private Sub readTimer_Tick(sender As Object, e As EventArgs) Handles readTimer.Tick
        ' The timer is stopped while a step talks to the port and is re-enabled only at the end.
        ' Every path that should continue must turn it back on, or the sequence stops.
        readTimer.Enabled = False
        ' Upload and detection share readTimer; while uploading is set, the detection steps are
        ' skipped.
        If uploading Then
            uploadStep()
            Exit Sub
        End If
        Dim reply As Byte()
        ' During detection, pollStep holds the command code of the next request. The steps set it
        ' to 200 to end through Case Else.
        Select Case pollStep
            Case ENCUartCommand.ReadChargerID ' UART: the ENC's ID
                reply = askCharger(cCommand.readFrame(ENCUartCommand.ReadChargerID, 0))
                noCharger = reply Is Nothing
                If Not noCharger Then
                    ' Byte 2 of the reply is the ID; setCharger turns it into tempSeriesIndex and
                    ' tempModelIndex.
                    detectChargerID = reply(2)
                    setCharger(detectChargerID, tempSeriesIndex, tempModelIndex)
                End If
                pollStep = 200
            Case PMBusCommand.MFRModel ' PMBus: the model name at nextAddress, 64 to 71
                reply = askCharger(cCommand.readFrame(PMBusCommand.MFRModel, nextAddress))
                If reply IsNot Nothing Then
                    ' Addresses 64 to 71 map to flags 0 to 7. When several chargers answer, the
                    ' name from the last one is kept.
                    detectedAddress(nextAddress - 64) = True
                    detectChargerName = ICommand.text(reply)
                End If
                ' Each tick asks one address whether or not it answered; after 71, pollStep
                ' becomes 200 and the next tick finishes.
                nextAddress += 1
                pollStep = IIf(nextAddress > 71, 200, PMBusCommand.MFRModel)
            Case CANBusCommand.MFRModelB0B5 ' CANBus: the first half of the model name at nextAddress, 0 to 7
                tempDetectedModelBuffer = askCharger(cCommand.readFrame(CANBusCommand.MFRModelB0B5, nextAddress))
                ' With no first half, the address is skipped without asking for the second half.
                If tempDetectedModelBuffer Is Nothing Then
                    nextAddress += 1
                    pollStep = IIf(nextAddress > 7, 200, CANBusCommand.MFRModelB0B5)
                Else
                    pollStep = CANBusCommand.MFRModelB6B11
                End If
            Case CANBusCommand.MFRModelB6B11 ' CANBus: its second half
                reply = askCharger(cCommand.readFrame(CANBusCommand.MFRModelB6B11, nextAddress))
                ' If the second half fails, the address stays unmarked and the first half is
                ' dropped.
                If reply IsNot Nothing Then
                    detectedAddress(nextAddress) = True
                    detectChargerName = ICommand.text(tempDetectedModelBuffer) & ICommand.text(reply)
                End If
                nextAddress += 1
                pollStep = IIf(nextAddress > 7, 200, CANBusCommand.MFRModelB0B5)
            Case Else
                ' The timer is not re-enabled here, so detection stops.
                finishDetection()
                Exit Sub
        End Select
        readTimer.Enabled = True
    End Sub

    ''' <summary>
    ''' Shows what was found: the address boxes, and a switch to the charger's model when it differs.
    ''' </summary>
    Private Sub finishDetection()
        ' Clearing this lets CommunicationTimer enable the buttons again.
        detectingCharger = False
        If Not communicateBy = CommunicateInterface.Uart Then
            ' On PMBus and CANBus, noCharger comes from the address flags; on UART it was already
            ' set in readTimer_Tick.
            noCharger = Not detectedAddress.Contains(True)
            If Not noCharger Then
                ' A name such as "RPB-1600-48"; the CANBus entries follow the PMBus ones on the home page.
                Dim dash As Integer = detectChargerName.LastIndexOf("-")
                ' E.g. "RPB-1600-48": the dash at index 8 gives the series lookup " RPB-1600" and
                ' the model text "48". CANBus adds 2 to the series index.
                tempSeriesIndex = cProjectData.GetSeriesIndex(" " & Strings.Left(detectChargerName, dash)) + IIf(communicateBy = CommunicateInterface.CANBus, 2, 0)
                ' Array.IndexOf gives -1 when the text after the dash is not in defaultModelItems.
                tempModelIndex = CShort(Array.IndexOf(defaultModelItems, detectChargerName.Substring(dash + 1)))
            End If
            initialAddress(detectedAddress)
        End If

        ' There are three outcomes. With no charger, a message is shown. If the series differs, or
        ' a model other than 0 is chosen and differs, the user is asked first. If only the model
        ' differs while ModelIndex is 0, the page switches without asking.
        If noCharger Then
            okDialog.Show("CHECK MODEL", "No charger is found!")
        ElseIf cProjectData.GetSeriesName(tempSeriesIndex) <> cProjectData.SeriesName Or
                (cProjectData.ModelIndex <> 0 And tempModelIndex <> cProjectData.ModelIndex) Then
            yesNoDialog.setTitleMessage("CHECK MODEL", "The charger is" & cProjectData.GetSeriesName(tempSeriesIndex) & "-" &
                                        cProjectData.GetModelName(tempModelIndex) & ". Switch to it?")
            If yesNoDialog.ShowDialog() = Windows.Forms.DialogResult.Yes Then
                switchToDetectedModel()
            End If
        ElseIf tempModelIndex <> cProjectData.ModelIndex Then
            switchToDetectedModel()
        End If
    End Sub

    Private Sub switchToDetectedModel()
        ' An empty previousModel makes modelComboBox_SelectedIndexChanged switch without its
        ' "setting will be lost" prompt.
        previousModel = ""
        cProjectData.SeriesIndex = tempSeriesIndex
        ' The list is rebuilt for the series before FindString searches it.
        setModelItems(cProjectData.GetSeriesName(tempSeriesIndex))
        modelComboBox.SelectedIndex = modelComboBox.FindString(cProjectData.GetModelName(tempModelIndex))
    End Sub

    Private Sub uploadButton_Click(sender As Object, e As EventArgs) Handles uploadButton.Click
        ' UART always uses address 0. The bus modes use the first ticked box, e.g. box 2 on PMBus
        ' gives 66.
        nextAddress = busAddress(IIf(communicateBy = CommunicateInterface.Uart, 0, Array.FindIndex(addressCheckBoxes(), Function(box) box.Checked)))
        ' The read copy starts from the edited settings, so any item not read (the timeouts on
        ' UART) keeps its edited value.
        cTempProjectData.Write(cReadProjectData)
        ' Here pollStep is a curve item index from 0, and sentCount counts failed tries in a row.
        pollStep = 0
        sentCount = 0
        uploading = True
        readTimer.Enabled = True
    End Sub

    ''' <summary>
    ''' Reads curve item pollStep from the charger at nextAddress; after the last, the page shows them.
    ''' </summary>
    Private Sub uploadStep()
        Dim reply As Byte() = askCharger(cCommand.readFrame(cCommand.readCodes(pollStep), nextAddress))
        If reply Is Nothing Then
            ' One item may fail three times in a row before the upload is abandoned; a success
            ' resets the count.
            sentCount += 1
            If sentCount < 3 Then
                readTimer.Enabled = True
            Else
                uploading = False
                ProgressDialog.showComplete("Upload failed! Please check the charger and retry.")
            End If
            Exit Sub
        End If
        sentCount = 0
        ' The register value is converted to a setting with the limits held in cProjectData.
        Dim setting As Integer = cCommand.toSetting(pollStep, ICommand.value(reply), cProjectData)
        Select Case pollStep
            Case ICommand.CurveItem.CC : cReadProjectData.CcSetting = setting
            Case ICommand.CurveItem.TC : cReadProjectData.TcSetting = setting
            Case ICommand.CurveItem.CV : cReadProjectData.CvSetting = setting
            Case ICommand.CurveItem.FV : cReadProjectData.FvSetting = setting
            Case ICommand.CurveItem.Config : ICommand.setConfig(cReadProjectData, setting)
            Case ICommand.CurveItem.CCTimeout : cReadProjectData.CcTimeoutSetting = setting
            Case ICommand.CurveItem.CVTimeout : cReadProjectData.CvTimeoutSetting = setting
            Case ICommand.CurveItem.FVTimeout : cReadProjectData.FvTimeoutSetting = setting
        End Select
        pollStep += 1
        ProgressDialog.setProgressBarValue(pollStep, 13 + curveItemCount())
        If pollStep < curveItemCount() Then
            readTimer.Enabled = True
        Else
            uploading = False
            ' The page shows the read values only after the last item has been read.
            LoadDataToObjects(cReadProjectData, curveItemCount())
        End If
    End Sub

    Private Sub downloadButton_Click(sender As Object, e As EventArgs) Handles downloadButton.Click
        ' Box indices, not bus addresses, are kept; busAddress converts each one when it is sent.
        ' UART always downloads to index 0.
        checkedAddress = addressCheckBoxes().Select(Function(box) box.Checked).ToArray()
        downloadAddress = Enumerable.Range(0, 8).Where(Function(n) checkedAddress(n)).Select(Function(n) CShort(n)).ToArray()
        If communicateBy = CommunicateInterface.Uart Then
            downloadAddress = {0}
        End If
        downloadAddressCount = downloadAddress.Length
        ' The settings are copied now, so edits made during the download change neither what is
        ' written nor what the check compares against.
        tempCCSetting = cTempProjectData.CcSetting
        tempTCSetting = cTempProjectData.TcSetting
        tempCVSetting = cTempProjectData.CvSetting
        tempFVSetting = cTempProjectData.FvSetting
        tempConfig = ICommand.configValue(cTempProjectData)
        tempCCTimeout = cTempProjectData.CcTimeoutSetting
        tempCVTimeout = cTempProjectData.CvTimeoutSetting
        tempFVTimeout = cTempProjectData.FvTimeoutSetting
        downloadedCount = 0
        downloadSuccess = ""
        downloadFail = ""
        pollStep = 0
        checkEEPROM = False
        sendError = False
        downloading = True
        writeTimer.Enabled = True
    End Sub

    ''' <summary>
    ''' The register value of curve item pollStep, from the copies that downloadButton_Click took.
    ''' </summary>
    Private Function downloadRegister() As Integer
        ' Choose counts from 1, hence pollStep + 1: pollStep 0 picks CC, 4 picks the config value,
        ' and 7 picks the float voltage timeout.
        Return cCommand.toRegister(pollStep, Choose(pollStep + 1, tempCCSetting, tempTCSetting, tempCVSetting, tempFVSetting,
                                                    tempConfig, tempCCTimeout, tempCVTimeout, tempFVTimeout), cProjectData)
    End Function

    ''' <summary>
    ''' Writes curve item pollStep to the address being downloaded, or, once all are written
    ''' (checkEEPROM), reads it back to check it; then the next address, and at the end the report.
    ''' </summary>
    Private Sub writeTimer_Tick(sender As Object, e As EventArgs) Handles writeTimer.Tick
        writeTimer.Enabled = False
        ' E.g. index 5 on PMBus gives address 69.
        Dim address As Byte = busAddress(downloadAddress(downloadedCount))
        If Not checkEEPROM Then
            sendCharger(cCommand.writeFrame(cCommand.writeCodes(pollStep), address, downloadRegister()))
        Else
            Dim reply As Byte() = askCharger(cCommand.readFrame(cCommand.readCodes(pollStep), address))
            ' The read-back is compared with the same register value that was written. A missing
            ' reply or a mismatch marks the address as failed, as does any write error from the
            ' first pass, since sendError is only reset per address.
            If reply Is Nothing OrElse ICommand.value(reply) <> downloadRegister() Then
                sendError = True
            End If
        End If

        pollStep += 1
        ' Each address takes two passes over the items, first writing and then checking. On UART,
        ' a Recheck command is sent between the two passes.
        If pollStep = curveItemCount() Then
            pollStep = 0
            If Not checkEEPROM Then
                checkEEPROM = True
                If communicateBy = CommunicateInterface.Uart Then
                    sendCharger(cCommand.writeFrame(ENCUartCommand.Recheck, address, 0))
                End If
            Else
                checkEEPROM = False
                If sendError Then
                    ' Addresses are listed as box indices separated by spaces.
                    downloadFail &= " " & downloadAddress(downloadedCount)
                Else
                    downloadSuccess &= " " & downloadAddress(downloadedCount)
                End If
                sendError = False
                downloadedCount += 1
            End If
        End If

        If downloadedCount < downloadAddressCount Then
            ' E.g. two addresses on UART (5 items) give a total of 20. The second address's check
            ' pass at pollStep 3 gives (1*2+1)*5+3 = 18.
            ProgressDialog.setProgressBarValue((downloadedCount * 2 + IIf(checkEEPROM, 1, 0)) * curveItemCount() + pollStep,
                                               downloadAddressCount * 2 * curveItemCount())
            writeTimer.Enabled = True
        Else
            downloading = False
            ProgressDialog.showComplete("Download complete!" & vbCrLf & "Succeeded address:" & downloadSuccess & vbCrLf &
                                        "Failed address:" & downloadFail)
        End If
    End Sub
End Class
