Imports System.IO

''' <summary>
''' These tests drive the settings dialog and IniWriter, checking what each container's own file
''' keeps.
''' </summary>
Public Class SettingsTests
    Inherits ProgramTest

    ''' <summary>
    ''' Finds the Save button by its caption. Saving writes to the file of whichever container is
    ''' current.
    ''' </summary>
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
        ' .AVI has nothing saved yet, so retrieveFormat falls back to the 640x480 from its set
        ' sub.
        AppSettings.CONTAINER = ".AVI"
        ' The default form instance is used without showing it; retrieveFormat only touches
        ' AppSettings and the INI files.
        Global.FreeVimeoDownloader.My.MyProject.Forms.MainForm.retrieveFormat()
        Assert.Equal("640x480", AppSettings.SIZE)
        ' CONTAINER is now .AVI, so this save goes to the .AVI file and leaves the .MP4 value
        ' untouched.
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
        ' The file did not exist before, so its absence shows that Close wrote nothing.
        Assert.False(File.Exists(saved))

        SaveSettings("1920x1080")
        Assert.Equal("1920x1080", IniWriter.getSetIni(".MP4" & UiStrings.formatfile, UiStrings.inisize, ""))
    End Sub

    <Fact>
    Public Sub SaveWritesEachChoiceUnderItsOwnKeyAndSkipsAnAudioBitrateThatIsNoNumber()
        Using dialog As New settings
            dialog.Show()
            dialog.AspectCombo.Text = "4:3"
            dialog.FpsCombo.Text = "30"
            dialog.FrequencyCombo.Text = "48000"
            dialog.ChannelCombo.Text = "1"
            ' With no item selected the audio bitrate is not a number, so no value is written.
            dialog.ABitrateCombo.SelectedIndex = -1
            dialog.Controls.OfType(Of Button)().First(Function(button) button.Text = UiStrings.tab_save).PerformClick()
            Assert.False(dialog.Visible)
        End Using
        Dim saved As String = ".MP4" & UiStrings.formatfile
        ' The size was not touched, so it keeps the .MP4 default.
        Assert.Equal("640x360", IniWriter.getSetIni(saved, UiStrings.inisize, ""))
        Assert.Equal("4:3", IniWriter.getSetIni(saved, UiStrings.iniaspect, ""))
        Assert.Equal("30", IniWriter.getSetIni(saved, UiStrings.inifps, ""))
        Assert.Equal("48000", IniWriter.getSetIni(saved, UiStrings.inisample_rate, ""))
        Assert.Equal("1", IniWriter.getSetIni(saved, UiStrings.inichannel, ""))
        ' retrieveFormat reads ABITRATE under inivbitrate, so this checks that the key is absent.
        Assert.Equal("none", IniWriter.getSetIni(saved, UiStrings.inivbitrate, "none"))
        Assert.Equal("128", AppSettings.ABITRATE)
    End Sub

    <Fact>
    Public Sub IniReadsDefaultsUntilWrittenAndOverwritesInPlace()
        Assert.Equal("none", IniWriter.getSetIni("missing.ini", "key", "none"))
        IniWriter.setSetIni("missing.ini", "key", "first")
        Assert.Equal("none", IniWriter.getSetIni("missing.ini", "other", "none"))
        ' ReadValue uses another file and section, so this write does not leak into it.
        Assert.Equal("none", IniWriter.ReadValue("reg_append", "key", "none"))
        ' Keys match regardless of case, so this replaces the existing line instead of adding one.
        IniWriter.setSetIni("missing.ini", "KEY", "second")
        Assert.Equal("second", IniWriter.getSetIni("missing.ini", "key", "none"))
        ' The line is rewritten in place as KEY=second, leaving exactly one line.
        Assert.Single(File.ReadAllLines(Path.Combine(Application.StartupPath, "missing.ini")), Function(line) line.Contains("second"))
    End Sub

End Class
