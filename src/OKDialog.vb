''' <summary>
''' A modal message box: Show fills the title and message labels, then blocks in ShowDialog until
''' either button sets an OK result and closes the form. The form can be dragged from anywhere in
''' its client area and is kept from maximizing.
''' </summary>
Public Class OKDialog
    Public Sub Show(ByVal title As String, ByVal message As String)
        Me.titleLabel.Text = title
        Me.messageLabel.Text = message
        ' Any exception from ShowDialog is discarded, so Show returns normally either way.
        Try
            Me.ShowDialog()
        Catch : End Try
    End Sub

    Private Sub closeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles closeButton.Click
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub okButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles okButton.Click
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Protected Overrides Sub WndProc(ByRef message As Message)
        ' A non-client double-click reported as caption inside the client area is turned into a
        ' client hit, so the fake caption below cannot maximize the window.
        If (message.Msg = &HA3 _
                    AndAlso Me.ClientRectangle.Contains(Me.PointToClient(New Point(message.LParam.ToInt32())))) _
                    AndAlso (message.WParam.ToInt32 = 2) Then
            message.WParam = CType(1, IntPtr)
        End If
        MyBase.WndProc(message)
        ' Client-area hit tests are reported as caption, which lets the user drag the window from
        ' any point.
        If (message.Msg = &H84) AndAlso (message.Result.ToInt32 = 1) Then
            message.Result = CType(2, IntPtr)
        End If
    End Sub

    Private Sub OKDialog_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        ' Undoes any maximize that gets through, such as one from the system menu or a keyboard
        ' shortcut.
        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
        End If
    End Sub
End Class
