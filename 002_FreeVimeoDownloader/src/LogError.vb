Public Class LogError


    Private Sub LogError_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Escribimos errores en el log
        Dim i As Integer = 1
        ' Starts at index 1, so FailedUrls(0) is never listed; each later entry gets its own
        ' CRLF-ended line.
        Do While i <= DownloadHelpers.FailedUrls.Length - 1
            LogTextBox.Text = LogTextBox.Text & DownloadHelpers.FailedUrls(i) & " " & Chr(13) & Chr(10)
            i = i + 1
        Loop
        Me.Text = UiStrings.M_LOG
    End Sub

    Private Sub LogTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogTextBox.TextChanged

    End Sub
End Class
