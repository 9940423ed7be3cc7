Imports System.IO

''' <summary>
''' These tests drive MainForm end to end, entering URLs through ManualURL and polling the list
''' until every row reaches Done or Failed.
''' </summary>
Public Class DownloadTests
    Inherits ProgramTest

    ''' <summary>
    ''' One-second clips made by ffmpeg, once; their names are the titles that the plug-in gives.
    ''' </summary>
    Private Shared ReadOnly Clip As String = MakeClip(), OtherClip As String = MakeClip()

    ''' <summary>
    ''' Each clip is one second of a lavfi test pattern with a sine tone, saved under a random temp
    ''' name.
    ''' </summary>
    Private Shared Function MakeClip() As String
        Dim file As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".mp4")
        ' WaitForExit makes sure the file is complete before any test uses it.
        Process.Start("ffmpeg", "-loglevel error -f lavfi -i testsrc=duration=1:size=640x360 -f lavfi -i sine=duration=1 " & file).WaitForExit()
        Return file
    End Function

    ''' <summary>
    ''' Enters urls in ManualURL as a user would.
    ''' </summary>
    Private Shared Function AddUrls(ByVal urls As String) As MainForm
        Dim window As MainForm = ShowMainForm()
        ' Clicking the menu item opens ManualURL modally; AddDownloads runs only after the
        ' callback presses OK and the dialog closes.
        WithDialog(Of ManualURL)(Sub() window.AddUrlMenuItem.PerformClick(),
            Sub(dialog)
                dialog.UrlTextBox.Text = urls
                dialog.OkButton.PerformClick()
            End Sub)
        Return window
    End Function

    ''' <summary>
    ''' Reads the status column of each row, in the order the rows were added.
    ''' </summary>
    Private Shared Function Status(ByVal window As MainForm) As String()
        Return window.DownloadList.Items.Cast(Of ListViewItem)().Select(Function(row) row.SubItems(2).Text).ToArray()
    End Function

    Private Shared Function WaitUntilEnded(ByVal window As MainForm) As MainForm
        ' After 60 seconds the loop gives up, and the test's assertions then see a row that is
        ' still running.
        Dim deadline As Date = Now.AddSeconds(60)
        Do While Status(window).Any(Function(text) text <> "Done" AndAlso text <> "Failed") AndAlso Now < deadline
            ' Worker results arrive through BeginInvoke, which only runs while the UI thread pumps
            ' messages; without this the statuses would never change.
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return window
    End Function

    Private Shared Function Download(ByVal urls As String) As MainForm
        Return WaitUntilEnded(AddUrls(urls))
    End Function

    <Fact>
    Public Sub CancelAddsNothingAndDownloadsPastTheLimitWait()
        ' A limit of one makes StartWaiting start only the first URL; the second starts when
        ' Finish calls StartWaiting again.
        IniWriter.WriteKeyValue("reg_append", "MaxCurrentDownload", "1")
        Using window As MainForm = ShowMainForm()
            ' Cancel leaves a single Nothing in PendingUrls, so AddDownloads adds no row.
            WithDialog(Of ManualURL)(Sub() window.AddUrlMenuItem.PerformClick(), Sub(dialog) dialog.CancelButton.PerformClick())
            Assert.Empty(Status(window))
        End Using
        Using window As MainForm = AddUrls("test:" & Clip & vbLf & "test:" & OtherClip)
            Assert.Equal({"Searching", "Waiting"}, Status(window))
            Assert.Equal({"Done", "Done"}, Status(WaitUntilEnded(window)))
        End Using
    End Sub

    <Fact>
    Public Sub ShowInfoShowsThePageAndItsVideoLink()
        ' With ShowInfo set to 1, Download opens one infoURL window once the link is found; Single
        ' checks that exactly one is open.
        IniWriter.WriteKeyValue("reg_append", "ShowInfo", "1")
        Using window As MainForm = Download("test:" & Clip)
            Dim info As infoURL = Application.OpenForms.OfType(Of infoURL)().Single()
            Assert.Equal("test:" & Clip, info.UrlTextBox.Text)
            Assert.Equal(Clip, info.VideoTextBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub UrlsBecomeConvertedFilesInTheDataFolder()
        ' The size is saved in the .MP4 container's own file and read by retrieveFormat during
        ' MainForm_Load, and it is expected to appear in the converter log.
        IniWriter.setSetIni(".MP4" & UiStrings.formatfile, UiStrings.inisize, "320x240")
        Using window As MainForm = Download("test:" & Clip & vbCrLf & vbCrLf & "test:" & OtherClip)
            ' The blank line between the URLs stays as an empty entry, which AddDownloads skips,
            ' so only two rows appear.
            Assert.Equal({"test:" & Clip, "", "test:" & OtherClip}, DownloadHelpers.PendingUrls)
            Assert.Equal({"Done", "Done"}, Status(window))
            ' ShowProgress caps current at maximum, so a finished conversion reads 100%.
            Assert.StartsWith("100%", window.DownloadList.Items(0).SubItems(1).Text)
            Assert.Equal(2, Directory.GetFiles(DataFolder, "*.mp4").Length)
            Assert.Contains("320x240", window.ConverterLog.LogTextBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub UrlsWithoutLinkOrWhoseConverterFailsGoToTheErrorLog()
        ' The first URL fails because no plug-in returns a link; the second gets a link but its
        ' converter fails on the missing source.
        Using window As MainForm = Download("elsewhere:video" & vbLf & "test:" & Path.Combine(DataFolder, "missing.mp4"))
            Assert.Equal({"Failed", "Failed"}, Status(window))
            WithDialog(Of LogError)(Sub() window.ErrorLogMenuItem.PerformClick(),
                Sub(dialog)
                    Assert.Contains("elsewhere:video", dialog.LogTextBox.Text)
                    Assert.Contains("missing.mp4", dialog.LogTextBox.Text)
                    dialog.Close()
                End Sub)
            ' The failure callback deletes the empty output file that was reserved for it, so
            ' nothing is left in the folder.
            Assert.Empty(Directory.GetFiles(DataFolder))
        End Using
    End Sub

    <Fact>
    Public Sub AdvancedModeFillsTheTemplate()
        ' Advanced mode takes the extension from advanced_format and fills [URL] and [OUTPUT_FILE]
        ' in the template; with -c copy, ffmpeg's log marks the streams as (copy).
        IniWriter.setSetIni(UiStrings.settings_ini, UiStrings.default_format, UiStrings.advanced_default)
        IniWriter.setSetIni(UiStrings.settings_ini, UiStrings.advanced_format, "mkv")
        IniWriter.setSetIni(UiStrings.settings_ini, UiStrings.advanced_force, "-i [URL] -c copy [OUTPUT_FILE]")
        Using window As MainForm = Download("test:" & Clip)
            Assert.Equal("Done", window.DownloadList.Items(0).SubItems(2).Text)
            Assert.Single(Directory.GetFiles(DataFolder, "*.mkv"))
            Assert.Contains("(copy)", window.ConverterLog.LogTextBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub HostFindsTextFromTheStartGivenAndIgnoresCaseOnlyWhenAsked()
        Dim host As Interfaces.IHost = New DefaultHost
        Dim page As String = "<b>one</b><B>two</B>"
        Assert.Equal("one", host.hostRGetString(page, "<b>", "</b>"))
        ' Starting at 4 passes the lowercase tag, and without ignoring case the uppercase one does
        ' not match.
        Assert.Equal("", host.hostRGetString(page, "<b>", "</b>", 4))
        Assert.Equal("two", host.hostRGetString(page, "<b>", "</b>", 4, True))
        Assert.Equal("", host.hostRGetString(page, "<i>", "</i>"))
    End Sub

End Class
