Imports System.IO

Public Class SettingsTests
    Inherits ProgramTest

    Private Shared Sub SaveSettings(ByVal size As String)
        Using dialog As New settings
            dialog.Show()
            dialog.SizeCombo.Text = size
            dialog.Controls.OfType(Of Button)().First(Function(button) button.Text = UiStrings.tab_save).PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub EachContainerKeepsItsOwnSavedChoices()
        SaveSettings("1280x720")
        AppSettings.CONTAINER = ".AVI"
        Global.FreeVimeoDownloader.My.MyProject.Forms.MainForm.retrieveFormat()
        Assert.Equal("640x480", AppSettings.SIZE)
        SaveSettings("320x240")

        AppSettings.CONTAINER = ".MP4"
        Global.FreeVimeoDownloader.My.MyProject.Forms.MainForm.retrieveFormat()
        Assert.Equal("1280x720", AppSettings.SIZE)
        AppSettings.CONTAINER = ".AVI"
        Global.FreeVimeoDownloader.My.MyProject.Forms.MainForm.retrieveFormat()
        Assert.Equal("320x240", AppSettings.SIZE)
    End Sub

    <Fact>
    Public Sub SaveButtonSavesAndCloseButtonDoesNot()
        Dim saved As String = Path.Combine(Application.StartupPath, ".MP4" & UiStrings.formatfile)
        Using dialog As New settings
            dialog.Show()
            dialog.Controls.OfType(Of Button)().First(Function(button) button.Text = UiStrings.close).PerformClick()
            Assert.False(dialog.Visible)
        End Using
        Assert.False(File.Exists(saved))

        SaveSettings("1920x1080")
        Assert.Equal("1920x1080", IniWriter.getSetIni(".MP4" & UiStrings.formatfile, UiStrings.iniaspect, ""))
    End Sub

    <Fact>
    Public Sub IniReadsDefaultsUntilWrittenAndOverwritesInPlace()
        Assert.Equal("none", IniWriter.getSetIni("missing.ini", "key", "none"))
        IniWriter.setSetIni("missing.ini", "key", "first")
        Assert.Equal("none", IniWriter.getSetIni("missing.ini", "other", "none"))
        Assert.Equal("none", IniWriter.ReadValue("reg_append", "key", "none"))
        IniWriter.setSetIni("missing.ini", "KEY", "second")
        Assert.Equal("second", IniWriter.getSetIni("missing.ini", "key", "none"))
        Assert.Single(File.ReadAllLines(Path.Combine(Application.StartupPath, "missing.ini")), Function(line) line.Contains("second"))
    End Sub

End Class
