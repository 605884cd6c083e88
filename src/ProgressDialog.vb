Public Class ProgressDialog
    ''' <summary>
    ''' Shows the dialog, without waiting, at value of maximum steps; the last step hides it.
    ''' </summary>
    Public Sub setProgressBarValue(ByVal value As Integer, ByVal maximum As Integer)
        Me.okButton.Visible = False
        Me.messageLabel.Text = "Please wait ..."
        Me.progressBar.Maximum = maximum
        Me.progressBar.Value = Math.Min(value, maximum)
        If value >= maximum Then
            Me.Hide()
        ElseIf Not Me.Visible Then
            Me.Show()
        End If
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Shows message with an OK button and waits for it.
    ''' </summary>
    Public Sub showComplete(ByVal message As String)
        Me.Hide()
        Me.messageLabel.Text = message
        Me.okButton.Visible = True
        Me.ShowDialog()
    End Sub
End Class
