''' <summary>
''' A dialog shown when a new version is offered. OK passes a fixed address to
''' IniWriter.OpenProgram, sets the OK result and ends the application. Cancel only closes the
''' dialog with the Cancel result. Load sets the captions from UiStrings.
''' </summary>
Public Class NewVersion

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        IniWriter.OpenProgram("http://www.vendor.example/temp.php?s=13", String.Empty, String.Empty)
        MyBase.DialogResult = System.Windows.Forms.DialogResult.OK
        ' Application.Exit ends the whole program, not just this dialog, so choosing OK closes the
        ' downloader once OpenProgram has been called.
        Application.Exit()
        Me.Close()
    End Sub

    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        MyBase.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub NewVersion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CancelButton.Text = UiStrings.ButtonStop
        OK_Button.Text = UiStrings.ButtonNewVersion
        Me.Text = UiStrings.Version
    End Sub
End Class
