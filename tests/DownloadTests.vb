Imports System.IO

Public Class DownloadTests
    Inherits ProgramTest

    ''' <summary>
    ''' One-second clips made by ffmpeg, once; their names are the titles that the plug-in gives.
    ''' </summary>
    Private Shared ReadOnly Clip As String = MakeClip(), OtherClip As String = MakeClip()

    Private Shared Function MakeClip() As String
        Dim file As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".mp4")
        Process.Start("ffmpeg", "-loglevel error -f lavfi -i testsrc=duration=1:size=640x360 -f lavfi -i sine=duration=1 " & file).WaitForExit()
        Return file
    End Function

    ''' <summary>
    ''' Enters urls in ManualURL as a user would and waits until every row has ended.
    ''' </summary>
    Private Shared Function Download(ByVal urls As String) As MainForm
        Dim window As MainForm = ShowMainForm()
        WithDialog(Of ManualURL)(Sub() window.AddUrlMenuItem.PerformClick(),
            Sub(dialog)
                dialog.UrlTextBox.Text = urls
                dialog.OkButton.PerformClick()
            End Sub)
        Dim deadline As Date = Now.AddSeconds(60)
        Do While window.DownloadList.Items.Cast(Of ListViewItem)().Any(Function(row) row.SubItems(2).Text <> "Done" AndAlso row.SubItems(2).Text <> "Failed") AndAlso Now < deadline
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return window
    End Function

    <Fact>
    Public Sub UrlsBecomeConvertedFilesInTheDataFolder()
        IniWriter.setSetIni(".MP4" & UiStrings.formatfile, UiStrings.iniaspect, "320x240")
        Using window As MainForm = Download("test:" & Clip & vbLf & vbLf & "test:" & OtherClip)
            Assert.Equal(2, window.DownloadList.Items.Count)
            Assert.All(window.DownloadList.Items.Cast(Of ListViewItem)(), Sub(row) Assert.Equal("Done", row.SubItems(2).Text))
            Assert.StartsWith("100%", window.DownloadList.Items(0).SubItems(1).Text)
            Assert.Equal(2, Directory.GetFiles(DataFolder, "*.mp4").Length)
            Assert.Contains("320x240", window.ConverterLog.LogTextBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub UrlsWithoutLinkOrWhoseConverterFailsGoToTheErrorLog()
        Using window As MainForm = Download("elsewhere:video" & vbLf & "test:" & Path.Combine(DataFolder, "missing.mp4"))
            Assert.All(window.DownloadList.Items.Cast(Of ListViewItem)(), Sub(row) Assert.Equal("Failed", row.SubItems(2).Text))
            WithDialog(Of LogError)(Sub() window.ErrorLogMenuItem.PerformClick(),
                Sub(dialog)
                    Assert.Contains("elsewhere:video", dialog.LogTextBox.Text)
                    Assert.Contains("missing.mp4", dialog.LogTextBox.Text)
                    dialog.Close()
                End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub AdvancedModeFillsTheTemplate()
        IniWriter.setSetIni(UiStrings.settings_ini, UiStrings.default_format, UiStrings.advanced_default)
        IniWriter.setSetIni(UiStrings.settings_ini, UiStrings.advanced_format, "mkv")
        Using window As MainForm = Download("test:" & Clip)
            Assert.Equal("Done", window.DownloadList.Items(0).SubItems(2).Text)
            Assert.Single(Directory.GetFiles(DataFolder, "*.mkv"))
        End Using
    End Sub

    <Fact>
    Public Sub HostFindsTextFromTheStartGivenAndIgnoresCaseOnlyWhenAsked()
        Dim host As Interfaces.IHost = New DefaultHost
        Dim page As String = "<b>one</b><B>two</B>"
        Assert.Equal("one", host.hostRGetString(page, "<b>", "</b>"))
        Assert.Equal("", host.hostRGetString(page, "<b>", "</b>", 4))
        Assert.Equal("two", host.hostRGetString(page, "<b>", "</b>", 4, True))
        Assert.Equal("", host.hostRGetString(page, "<i>", "</i>"))
    End Sub

End Class
