' Backs the About dialog: on load it takes the window title and close-button caption from
' UiStrings, each link label hands a URL to IniWriter.ShellExecute, and the close button ends the
' dialog with an OK result. Two links use fixed site addresses, while the forum link and
' LinkLabel2 use their own displayed text as the target, so editing that label text changes where
' the link leads. Most link handlers swallow any exception, so a failed launch leaves the dialog
' open with no message.
Imports System.Windows.Forms
Imports System.Resources

Public Class About
    Sub New()

        InitializeComponent()

    End Sub

    Private Sub WebsiteLink_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles WebsiteLink.LinkClicked
        Try
            IniWriter.ShellExecute("http://www.author-site.example", "", "")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        IniWriter.ShellExecute(LinkLabel2.Text, "", "")

    End Sub

    Private Sub About_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = UiStrings.AboutTitle
        OkButton.Text = UiStrings.Close
    End Sub

    Private Sub About_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
    End Sub

    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        ' Setting DialogResult before Close lets a caller that used ShowDialog read OK as the
        ' result.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub ContactLink_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ContactLink.LinkClicked
        Try
            IniWriter.ShellExecute("http://www.artist-site.example", "", "")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ForumLink_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ForumLink.LinkClicked
        Try
            IniWriter.ShellExecute(ForumLink.Text, "", "")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub LogoPictureBox_Click(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Try
            Process.Start("http://www.author-site.example")
        Catch ex As Exception
        End Try
    End Sub

End Class
