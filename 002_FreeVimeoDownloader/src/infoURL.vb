''' <summary>
''' Form that sets its title, two labels and button caption from UiStrings when it loads, and closes
''' when that button is clicked.
''' </summary>
Public Class infoURL

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    Private Sub infoURL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = UiStrings.M_URL
        IntroLabel.Text = UiStrings.M_URL_1
        VideoLabel.Text = UiStrings.M_URL_2
        CloseButton.Text = UiStrings.M_URL_3
    End Sub

End Class
