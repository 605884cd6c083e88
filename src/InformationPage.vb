Public Class InformationPage

  Private Sub InformationPage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    If My.Application.Info.Title <> "" Then

    Else

    End If
    firmwareVersionLabel.Text = CurvePage.sbpFWVersion
    softwareVersionLabel.Text = CurvePage.sbpSWVersion
  End Sub
  Private Sub closeButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles closeButton.Click
    Me.Close()
    ' Statements after Close still run, so the main window is re-enabled here.
    HomePage.Enabled = True
  End Sub

  Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles websiteLabel.Click, PictureBox1.Click
    Me.Close()
    HomePage.Enabled = True
    Try
      Call System.Diagnostics.Process.Start("http://www.maker.example")
    Catch
      '(Do nothing if exception was thrown if no default browser set.)
    End Try
  End Sub

  Protected Overrides Sub WndProc(ByRef message As Message)
    ' The drag trick below makes body double-clicks arrive as caption double-clicks, which would
    ' maximize; demote them to client clicks.
    If message.Msg = &HA3 AndAlso Me.ClientRectangle.Contains(PointToClient(New Point(message.LParam.ToInt32()))) AndAlso message.WParam.ToInt32() = 2 Then 'WM_NCLBUTTONDBLCLK = 0X00A3
      'HTCAPTION = 2
      'We are in a caption bar. 
      'Disable doubleclick in caption bar. 
      message.WParam = New IntPtr(1)
      'HTCLIENT = 1, 
      'HTCAPTION = 2,  
    End If
    ' Must run before the rewrite below, which changes the result this base hit test produces.
    MyBase.WndProc(message)
    ' Reporting client area as caption lets the borderless window be dragged by its body.
    If message.Msg = &H84 AndAlso message.Result.ToInt32() = 1 Then 'WM_NCHITTEST = 0x0084
      message.Result = New IntPtr(2) 'Replace return value HTCLIENT (=1) with HTCAPTION (=2)
      'HTCLIENT = 1, 
      'HTCAPTION = 2,  
    End If
  End Sub
  Private Sub InformationPage_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
    ' Check state
    If Me.WindowState = FormWindowState.Maximized Then
      ' Non cliccabile
      Me.WindowState = FormWindowState.Normal
    End If
  End Sub
End Class
