' Settings dialog for concurrent download and conversion limits and a show-info flag. On load it
' fills its controls from DownloadHelpers and the reg_append section of the INI file. Each later
' change is written back at once to both, so there is no separate apply step.
Option Explicit On

Public Class PAram

    Private Sub OKButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub CancelButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub PAram_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        maxdownload.Text = DownloadHelpers.MaxDownloads
        maxconvert.Text = DownloadHelpers.MaxConversions
        ' A missing or empty ShowInfo key is seeded with "0" so the read below finds a stored
        ' value.
        If IniWriter.ReadValue("reg_append", "ShowInfo", String.Empty) = String.Empty Then
            IniWriter.WriteKeyValue("reg_append", "ShowInfo", "0")
        End If
        ' Only the exact string "1" ticks the box; any other stored value leaves it unchecked.
        If IniWriter.ReadValue("reg_append", "ShowInfo", String.Empty) = "1" Then
            cbInformation.Checked = True
        Else
            cbInformation.Checked = False
        End If
        cbInformation.Text = UiStrings.infobtnprogres
        Label1.Text = UiStrings.concurrentdl
        OK_Button.Text = UiStrings.btnclose
    End Sub

    Private Sub maxdownload_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles maxdownload.SelectedIndexChanged
        ' Val takes the leading number of the text, so "3" gives 3 and non-numeric text gives 0.
        DownloadHelpers.MaxDownloads = Val(maxdownload.Text)
        IniWriter.WriteKeyValue("reg_append", "MaxCurrentDownload", DownloadHelpers.MaxDownloads.ToString.Trim)
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' The dialog closes without setting DialogResult, so a modal caller sees Cancel.
        Me.Close()
    End Sub

    Private Sub maxconvert_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles maxconvert.SelectedIndexChanged
        DownloadHelpers.MaxConversions = Val(maxconvert.Text)
        IniWriter.WriteKeyValue("reg_append", "MaxCurrentConvert", DownloadHelpers.MaxConversions.ToString.Trim)
    End Sub

    Private Sub cbInformation_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbInformation.CheckedChanged
        ' Setting Checked during load also raises this handler, which rewrites the same value.
        If cbInformation.Checked = True Then
            IniWriter.WriteKeyValue("reg_append", "ShowInfo", "1")
        Else
            IniWriter.WriteKeyValue("reg_append", "ShowInfo", "0")
        End If
    End Sub


End Class
