Public Class YesNoDialog
    ''' <summary>
    ''' Sets the texts shown by the next ShowDialog, which answers Yes or No (the close button is No).
    ''' </summary>
    Public Sub setTitleMessage(ByVal title As String, ByVal message As String)
        Me.titleLabel.Text = title
        Me.messageLabel.Text = message
    End Sub
End Class
