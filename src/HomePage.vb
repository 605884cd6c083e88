''' <summary>
''' A start form where the user picks a series from a combo box, previews a matching picture and
''' opens a CurvePage for that series. The enter button rejects index 0. For any other choice, the
''' form fades out, the CurvePage fades in, and the page gets the combo text for its model items and
''' communication type before it looks for a COM port. Every selection change also copies the index
''' into a shared field. WndProc and Resize keep the window from maximizing and let the client area
''' drag it.
''' </summary>
Public Class HomePage
    Enum Model As Short
        ENC_120_12 = 1
        ENC_120_24 = 2
        ENC_120_48 = 3
        ENC_180_12 = 11
        ENC_180_24 = 12
        ENC_180_48 = 13
        ENC_240_12 = 21
        ENC_240_24 = 22
        ENC_240_48 = 23
        ENC_360_12 = 31
        ENC_360_24 = 32
        ENC_360_48 = 33
    End Enum

    ''' <summary>
    ''' Shared, so it can be read without an instance of this form. It is reset to 0 at start and
    ''' updated on every selection change.
    ''' </summary>
    Public Shared modelSelectedIndex As Short
    Public curvePage As CurvePage
    Public okDialog As OKDialog = New OKDialog()

    Public Sub New()
        ' 此為設計工具所需的呼叫。
        InitializeComponent()
        initialHomePage()
    End Sub

    Private Sub initialHomePage()
        modelComboBox.SelectedIndex = 0
        modelSelectedIndex = 0
    End Sub

    Private Sub showCurvePage()
        ' Index 0 never gets here, because enterButton_Click exits first for it.
        curvePage = New CurvePage(CShort(modelComboBox.SelectedIndex()))
        ' Fades out over 11 steps, from 1.0 to 0.0. DoEvents repaints between the 10 ms sleeps,
        ' which block the UI thread.
        For i As Integer = 10 To 0 Step -1
            Me.Opacity = i * 0.1
            Application.DoEvents()
            System.Threading.Thread.Sleep(10)
        Next
        Me.Hide()
        ' Opacity is restored after hiding, so the form appears fully if shown again.
        Me.Opacity = 1
        curvePage.Opacity = 0
        curvePage.Show()
        ' Any error during the fade-in is swallowed, so the setup calls below still run.
        Try
            For i As Integer = 0 To 10
                curvePage.Opacity = i * 0.1
                Application.DoEvents()
                System.Threading.Thread.Sleep(20)
            Next
        Catch
        End Try

        ' Re-enabled here because enterButton_Click disabled it to block repeat clicks during the
        ' fades.
        enterButton.Enabled = True

        ' Both calls receive the displayed text, not the index.
        curvePage.setModelItems(modelComboBox.Text)
        curvePage.setCommunicationType(modelComboBox.Text)
        curvePage.detectAndConnectCOMPort()
    End Sub

    Private Sub cancelButton_Click(sender As Object, e As EventArgs) Handles cancelCloseButton.Click
        Application.Exit()
    End Sub

    Private Sub enterButton_Click(sender As Object, e As EventArgs) Handles enterButton.Click
        If modelComboBox.SelectedIndex = 0 Then
            okDialog.Show("SERIES", "Please select a series ...")
            Exit Sub
        End If

        enterButton.Enabled = False

        showCurvePage()
    End Sub

    Private Sub modelComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles modelComboBox.SelectedIndexChanged
        modelSelectedIndex = CShort(modelComboBox.SelectedIndex)
        modelPictureChange()
    End Sub

    Private Sub modelPictureChange()

        Select Case modelComboBox.SelectedIndex
            ' Indexes 1 to 4 share one image, and 5 to 12 map in odd/even pairs. Index 0 clears
            ' the picture.
            Case 1, 2, 3, 4
                modelPictureBox.Image = My.Resources.p0_ENC去背
            Case 5, 7
                modelPictureBox.Image = My.Resources.RPB_16002
            Case 6, 8
                modelPictureBox.Image = My.Resources.RCB_16002
            Case 9, 11
                modelPictureBox.Image = My.Resources.DRP_32001
            Case 10, 12
                modelPictureBox.Image = My.Resources.DPU_32001
            Case Else
                modelPictureBox.Image = Nothing
        End Select
    End Sub

    Private Sub HomePage_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Starts invisible and fades in over 11 steps of 20 ms each.
        Me.Opacity = 0
        For i As Integer = 0 To 10
            Me.Opacity = i * 0.1
            Application.DoEvents()
            System.Threading.Thread.Sleep(20)
        Next i
    End Sub

    Protected Overrides Sub WndProc(ByRef message As System.Windows.Forms.Message)
        Const WM_NCLBUTTONDBLCLK As Integer = &HA3
        Const HTCLIENT As Integer = 1
        Const HTCAPTION As Integer = 2

        Select Case message.Msg
            Case WM_NCLBUTTONDBLCLK
                ' LParam carries the screen point. A caption double-click inside the client area
                ' is reported as a client hit, so it does not maximize.
                If Me.ClientRectangle.Contains(Me.PointToClient(New Point(message.LParam.ToInt32))) AndAlso message.WParam.ToInt32 = HTCAPTION Then
                    message.WParam = HTCLIENT
                End If
        End Select

        MyBase.WndProc(message)

        ' After default hit-testing (WM_NCHITTEST), a client result (1) becomes caption (2), so
        ' dragging anywhere in the client area moves the window.
        If message.Msg = &H84 AndAlso message.Result.ToInt32 = 1 Then
            message.Result = 2
        End If
    End Sub


    Private Sub HomePage_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
        End If
    End Sub

End Class
