''' <summary>
''' A dialog that collects download URLs and hands them to the rest of the program through the
''' shared DownloadHelpers.PendingUrls array before closing. Load clears the box and sets the
''' captions, OK fills the array, and Cancel overwrites it.
''' </summary>
Public Class ManualURL

    Dim thdFreeVimeoDownloaderStarter As Threading.Thread
    Dim mainWindow As MainForm

    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        ' New String(0) {} is a one-element array whose only entry is Nothing, not an empty array,
        ' so readers of PendingUrls still see Length 1.
        DownloadHelpers.PendingUrls = New String(0) {}
        Me.Close()
    End Sub

    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        ' Empty text keeps the dialog open and leaves PendingUrls unchanged.
        If UrlTextBox.Text <> String.Empty Then
            ' Each CRLF-separated line becomes one entry, and a trailing newline adds an empty
            ' last entry: "a" CRLF "b" CRLF gives three entries.
            DownloadHelpers.PendingUrls = Split(UrlTextBox.Text, vbCrLf)
            Me.Close()
        End If

    End Sub

    Private Sub ManualURL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        UrlTextBox.Text = String.Empty
        PromptLabel.Text = UiStrings.UrlPrompt
        CancelButton.Text = UiStrings.ButtonCancel
        OkButton.Text = UiStrings.ButtonStart
    End Sub

End Class
