Public Class ProgressDialog
    ''' <summary>
    ''' Shows the dialog, without waiting, at value of maximum steps; the last step hides it.
    ''' </summary>
    Public Sub setProgressBarValue(ByVal value As Integer, ByVal maximum As Integer)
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
    ''' Hides the progress and shows message in an OK dialog.
    ''' </summary>
    Public Sub showComplete(ByVal message As String)
        Me.Hide()
        Dim okDialog As New OKDialog
        okDialog.Show(Me.titleLabel.Text, message)
    End Sub
End Class
