''' <summary>
''' These tests cover MainForm's start-up and the dialogs it opens. Each test first writes INI
''' values the way the screens would, then opens the main window or a dialog and checks AppSettings,
''' DownloadHelpers or the controls. MainForm_Load reads these values, so they must be written
''' before ShowMainForm is called. Other tests check the plug-in list, and check that a
''' double-clicked plug-in reaches the system opener with a usable path.
''' </summary>
Public Class MainFormTests
    Inherits ProgramTest

    <Fact>
    Public Sub StartLoadsWhatTheScreensSaved()
        IniWriter.setSetIni(UiStrings.settings_ini, UiStrings.default_format, UiStrings.advanced_default)
        IniWriter.setSetIni(UiStrings.settings_ini, UiStrings.advanced_format, "mkv")
        IniWriter.setSetIni(UiStrings.settings_ini, UiStrings.advanced_force, "-i [URL] [OUTPUT_FILE]")
        ' MainForm_Load reads this value with Val, so the string "7" becomes 7.
        IniWriter.WriteKeyValue("reg_append", "MaxCurrentDownload", "7")
        Using window As MainForm = ShowMainForm()
            Assert.Equal(UiStrings.advanced_container, AppSettings.CONTAINER)
            Assert.Equal(UiStrings.advanced_container, window.ComboContainer.Text)
            Assert.Equal("mkv", AppSettings.ADVANCED_FORMAT)
            Assert.Equal("-i [URL] [OUTPUT_FILE]", AppSettings.AD_CODEC)
            Assert.Equal(7, DownloadHelpers.MaxDownloads)
            ' Only the start of the path is compared.
            Assert.Equal(DataFolder, DownloadHelpers.DataFolder.Substring(0, DataFolder.Length))
            ' FailedUrls starts with one empty slot, so anything past it would be a failed URL.
            Assert.Empty(DownloadHelpers.FailedUrls.Skip(1))
        End Using
    End Sub

    <Fact>
    Public Sub ChoosingAContainerLoadsItsChoices()
        IniWriter.setSetIni(".WMV" & UiStrings.formatfile, UiStrings.iniaspect, "16:9")
        Using window As MainForm = ShowMainForm()
            ' Setting Text fires SelectedIndexChanged. VCODEC then comes from the set sub's
            ' default for the container, and ASPECT comes from the value saved in the container's
            ' own file.
            window.ComboContainer.Text = ".WMV"
            Assert.Equal(".WMV", AppSettings.CONTAINER)
            Assert.Equal(UiStrings.wmv_normal, AppSettings.VCODEC)
            Assert.Equal("16:9", AppSettings.ASPECT)
        End Using
    End Sub

    <Fact>
    Public Sub ParametersAreKeptAcrossARestart()
        Using dialog As New PAram
            dialog.Show()
            dialog.maxdownload.Text = "5"
            ' No button is pressed, so the test expects PAram to save these values without one.
            dialog.cbInformation.Checked = True
        End Using
        ' Setting a different value first proves that 5 comes from the file through MainForm_Load.
        DownloadHelpers.MaxDownloads = 2
        ShowMainForm().Dispose()
        Assert.Equal(5, DownloadHelpers.MaxDownloads)
        Using dialog As New PAram
            dialog.Show()
            Assert.Equal("5", dialog.maxdownload.Text)
            Assert.True(dialog.cbInformation.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub PluginListShowsAuthorAndVersion()
        Using dialog As New plugins
            dialog.Show()
            Dim item As ListViewItem = dialog.ListView1.Items.Cast(Of ListViewItem)().Single(Function(row) row.Text = "TestSite")
            Assert.Equal(" Test Author", item.SubItems(1).Text)
            Assert.Equal(" 2.5", item.SubItems(2).Text)
        End Using
    End Sub

    <Fact>
    Public Sub DoubleClickOnAPluginOpensItsFile()
        Dim opened As String = IO.Path.GetTempFileName()
        ' The test expects the opener seen by this process to write each path it receives into the
        ' file named here.
        Environment.SetEnvironmentVariable("XDG_OPEN_LOG", opened)
        Using dialog As New plugins
            dialog.Show()
            dialog.ListView1.Items.Cast(Of ListViewItem)().Single(Function(row) row.Text = "TestSite").Selected = True
            ' OnDoubleClick is protected, so it is called by reflection to raise the event without
            ' a mouse.
            GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dialog.ListView1, {EventArgs.Empty})
        End Using
        Dim deadline As Date = Now.AddSeconds(10)
        ' The opener runs as a separate process, so the test polls for up to ten seconds.
        Do While IO.File.ReadAllText(opened) = String.Empty AndAlso Now < deadline
            Threading.Thread.Sleep(20)
        Loop
        Dim path As String = IO.File.ReadAllLines(opened).Single()
        ' Mono maps backslashes for its own calls alone, so the opener must get none.
        Assert.EndsWith("/plugin/TestSite.vb", path)
        ' The path exists only because ShellExecute replaced backslashes with the system
        ' separator.
        Assert.True(IO.File.Exists(path), path)
    End Sub

End Class
