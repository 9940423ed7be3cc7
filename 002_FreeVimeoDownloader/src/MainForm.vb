Imports System.Reflection

''' <summary>
''' The main window: the container choice, the list of downloads and the menu that opens every
''' other screen. Downloads run in worker threads and report back through BeginInvoke.
''' </summary>
Public Class MainForm

    ''' <summary>
    ''' The one converter log, which every DownloadTask writes into.
    ''' </summary>
    Friend ReadOnly ConverterLog As New FFmpegLog

    ''' <summary>
    ''' Held while a download takes the name of its output file.
    ''' </summary>
    Private ReadOnly outputNames As New Object

    ''' <summary>
    ''' Loads what the screens saved: the data folder, PAram's values and settings.vb's format.
    ''' </summary>
    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DownloadHelpers.OwnerWindow = Me
        DownloadHelpers.InitializeDataFolder()
        DownloadHelpers.FailedUrls = New String(0) {}
        DownloadHelpers.MaxDownloads = Val(IniWriter.ReadValue("reg_append", "MaxCurrentDownload", DownloadHelpers.MaxDownloads.ToString))
        DownloadHelpers.MaxConversions = Val(IniWriter.ReadValue("reg_append", "MaxCurrentConvert", DownloadHelpers.MaxConversions.ToString))

        ' settings.vb saves the advanced container here, or empty to keep the default container.
        Dim format As String = IniWriter.getSetIni(UiStrings.settings_ini, UiStrings.default_format, UiStrings.empty)
        If format <> UiStrings.empty Then AppSettings.CONTAINER = format
        AppSettings.ADVANCED_FORMAT = IniWriter.getSetIni(UiStrings.settings_ini, UiStrings.advanced_format, AppSettings.ADVANCED_FORMAT)
        AppSettings.AD_CODEC = IniWriter.getSetIni(UiStrings.settings_ini, UiStrings.advanced_force, AppSettings.AD_CODEC)

        ComboContainer.Text = AppSettings.CONTAINER
        retrieveFormat()
    End Sub

    Private Sub ComboContainer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboContainer.SelectedIndexChanged
        AppSettings.CONTAINER = ComboContainer.Text
        retrieveFormat()
    End Sub

    ''' <summary>
    ''' Loads the current container's choices: each value that settings.vb saved in the container's
    ''' own file, read under the key it was written under, else the container's default from its
    ''' set sub in AppSettings.
    ''' </summary>
    Public Sub retrieveFormat()
        Dim setDefaults As MethodInfo = GetType(AppSettings).GetMethod("set" & AppSettings.CONTAINER.TrimStart("."c), BindingFlags.Public Or BindingFlags.Static Or BindingFlags.IgnoreCase)
        If setDefaults IsNot Nothing Then setDefaults.Invoke(Nothing, Nothing)

        Dim file As String = AppSettings.CONTAINER + UiStrings.formatfile
        AppSettings.VCODEC = IniWriter.getSetIni(file, UiStrings.inibitrate, AppSettings.VCODEC)
        AppSettings.SIZE = IniWriter.getSetIni(file, UiStrings.inisize, AppSettings.SIZE)
        AppSettings.ASPECT = IniWriter.getSetIni(file, UiStrings.iniaspect, AppSettings.ASPECT)
        AppSettings.FPS = IniWriter.getSetIni(file, UiStrings.inifps, AppSettings.FPS)
        AppSettings.QUALITY = CInt(IniWriter.getSetIni(file, UiStrings.iniquality, AppSettings.QUALITY.ToString))
        AppSettings.ACODEC = IniWriter.getSetIni(file, UiStrings.inirate, AppSettings.ACODEC)
        AppSettings.sample_rate = IniWriter.getSetIni(file, UiStrings.inisample_rate, AppSettings.sample_rate)
        AppSettings.CHANNEL = IniWriter.getSetIni(file, UiStrings.inichannel, AppSettings.CHANNEL)
        AppSettings.ABITRATE = IniWriter.getSetIni(file, UiStrings.inivbitrate, AppSettings.ABITRATE)
    End Sub

#Region "Menu"

    Private Sub ShowScreen(ByVal screen As Form)
        Using screen
            screen.ShowDialog(Me)
        End Using
    End Sub

    Private Sub AddUrlMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddUrlMenuItem.Click
        DownloadHelpers.PendingUrls = Nothing
        ShowScreen(New ManualURL)
        AddDownloads()
    End Sub

    Private Sub VideoInfoMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VideoInfoMenuItem.Click
        If DownloadList.SelectedItems.Count = 0 Then Exit Sub
        ShowVideoInfo(DownloadHelpers.Entries(DownloadList.SelectedItems(0).Index))
    End Sub

    Private Sub ErrorLogMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ErrorLogMenuItem.Click
        ShowScreen(New LogError)
    End Sub

    Private Sub ConverterLogMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConverterLogMenuItem.Click
        ConverterLog.ShowDialog(Me)
    End Sub

    Private Sub SettingsMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsMenuItem.Click
        ShowScreen(New settings)
    End Sub

    Private Sub ParametersMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ParametersMenuItem.Click
        ShowScreen(New PAram)
    End Sub

    Private Sub PluginsMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PluginsMenuItem.Click
        ShowScreen(New plugins)
    End Sub

    Private Sub NewVersionMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewVersionMenuItem.Click
        ShowScreen(New NewVersion)
    End Sub

    Private Sub AboutMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutMenuItem.Click
        ShowScreen(New About)
    End Sub

#End Region

#Region "Downloads"

    ''' <summary>
    ''' Turns every non-empty line of what ManualURL left in PendingUrls into a download. Cancel
    ''' leaves one Nothing, and one entry may hold several lines.
    ''' </summary>
    Private Sub AddDownloads()
        If DownloadHelpers.PendingUrls Is Nothing Then Exit Sub
        For Each entry As String In DownloadHelpers.PendingUrls
            If entry IsNot Nothing Then
                For Each line As String In entry.Split(New Char() {ControlChars.Cr, ControlChars.Lf})
                    If line.Trim <> String.Empty Then AddDownload(line.Trim)
                Next
            End If
        Next
        If DownloadHelpers.Entries IsNot Nothing Then StartWaiting()
    End Sub

    Private Sub AddDownload(ByVal url As String)
        Dim record As New DataRecord
        record.Url = url
        If DownloadHelpers.Entries Is Nothing Then
            ReDim DownloadHelpers.Entries(0)
        Else
            ReDim Preserve DownloadHelpers.Entries(DownloadHelpers.Entries.Length)
        End If
        record.Ordinal = DownloadHelpers.Entries.Length - 1
        DownloadHelpers.Entries(record.Ordinal) = record
        DownloadList.Items.Add(New ListViewItem(New String() {url, String.Empty, "Waiting"}))
    End Sub

    ''' <summary>
    ''' Starts waiting downloads while fewer than MaxDownloads run.
    ''' </summary>
    Private Sub StartWaiting()
        Dim running As Integer = 0
        For Each record As DataRecord In DownloadHelpers.Entries
            If record.Started And Not record.Finished Then running += 1
        Next
        For Each record As DataRecord In DownloadHelpers.Entries
            If running >= DownloadHelpers.MaxDownloads Then Exit For
            If Not record.Started Then
                record.Started = True
                running += 1
                DownloadList.Items(record.Ordinal).SubItems(2).Text = "Searching"
                Dim worker As New Threading.Thread(AddressOf Download)
                worker.IsBackground = True
                worker.Start(record)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Worker thread: asks the plug-ins for the video link and title, then hands the link to the
    ''' converter.
    ''' </summary>
    Private Sub Download(ByVal state As Object)
        Dim record As DataRecord = CType(state, DataRecord)
        Dim link As String = String.Empty, title As String = String.Empty
        If Not ScriptLoader.GetDownloadLink(record.Url, link, title) Then
            BeginInvoke(New MethodInvoker(Sub() Finish(record, False)))
            Exit Sub
        End If
        record.VideoLink = link
        record.TitleText = title
        If IniWriter.ReadValue("reg_append", "ShowInfo", String.Empty) = "1" Then
            BeginInvoke(New MethodInvoker(Sub() ShowVideoInfo(record)))
        End If

        Dim extension As String = AppSettings.CONTAINER.ToLower
        If AppSettings.CONTAINER.ToUpper = UiStrings.advanced_key Then extension = "." & AppSettings.ADVANCED_FORMAT
        record.myConverter = New DownloadTask
        record.myConverter.SourceUrl = link
        record.myConverter.FileTitle = title
        ' The name is taken at once, so that a download running beside this one can't take it too.
        SyncLock outputNames
            record.myConverter.OutputPath = DownloadHelpers.GetUniqueFileName(DownloadHelpers.DataFolder & DownloadHelpers.RemoveInvalidFileNameChars(DownloadHelpers.ApplyReplacements(title)) & extension)
            IO.File.Create(record.myConverter.OutputPath).Dispose()
        End SyncLock
        record.myConverter.Start(
            Sub() BeginInvoke(New MethodInvoker(Sub() Finish(record, True))),
            Sub(current As Integer, maximum As Integer, bytes As Long) BeginInvoke(New MethodInvoker(Sub() ShowProgress(record, current, maximum, bytes))),
            Sub()
                ' A failed download gives back the name it took, unless the converter wrote to it.
                SyncLock outputNames
                    Dim output As New IO.FileInfo(record.myConverter.OutputPath)
                    If output.Exists AndAlso output.Length = 0 Then output.Delete()
                End SyncLock
                BeginInvoke(New MethodInvoker(Sub() Finish(record, False)))
            End Sub)
    End Sub

    Private Sub ShowProgress(ByVal record As DataRecord, ByVal current As Integer, ByVal maximum As Integer, ByVal bytes As Long)
        Dim row As ListViewItem = DownloadList.Items(record.Ordinal)
        row.Text = record.TitleText
        row.SubItems(1).Text = If(maximum > 0, CInt(100 * Math.Min(current, maximum) / maximum) & "%, ", String.Empty) & (bytes \ 1024) & " KB"
        row.SubItems(2).Text = "Converting"
    End Sub

    ''' <summary>
    ''' Ends a download; a failed one goes into FailedUrls, which LogError lists.
    ''' </summary>
    Private Sub Finish(ByVal record As DataRecord, ByVal completed As Boolean)
        record.Finished = True
        If completed Then
            DownloadList.Items(record.Ordinal).SubItems(2).Text = "Done"
        Else
            DownloadList.Items(record.Ordinal).SubItems(2).Text = "Failed"
            ReDim Preserve DownloadHelpers.FailedUrls(DownloadHelpers.FailedUrls.Length)
            DownloadHelpers.FailedUrls(DownloadHelpers.FailedUrls.Length - 1) = record.Url
        End If
        StartWaiting()
    End Sub

    Private Sub ShowVideoInfo(ByVal record As DataRecord)
        Dim info As New infoURL
        info.UrlTextBox.Text = record.Url
        info.VideoTextBox.Text = record.VideoLink
        info.Show(Me)
    End Sub

    ''' <summary>
    ''' Called by the converter's thread with each line of its output.
    ''' </summary>
    Friend Sub WriteConverterLog(ByVal line As String)
        BeginInvoke(New MethodInvoker(Sub() ConverterLog.LogTextBox.AppendText(line & vbCrLf)))
    End Sub

#End Region

End Class
