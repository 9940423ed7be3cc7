''' <summary>
''' Lets the user view and change the encoding options for the container held in
''' AppSettings.CONTAINER, and saves them to INI files. On load it sets the captions, fills the
''' option lists from the AppSettings FORMAT collections and from a codec list chosen by container,
''' and then SetSetting copies the current AppSettings values into the controls. The defaults button
''' resets AppSettings for that container and runs SetSetting again. The OK button writes the
''' control values through IniWriter and calls MainForm.retrieveFormat. The quality slider writes
''' AppSettings.QUALITY as it moves.
''' </summary>
Public Class settings

    ''' <summary>
    ''' Closes without any INI write, but a quality change made with the slider is already in
    ''' AppSettings.QUALITY and stays there.
    ''' </summary>
    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on each load: the list items are rebuilt from scratch, and then the stored values are
    ''' put into the controls.
    ''' </summary>
    Private Sub settings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.Text = UiStrings.settings_name

        ' Tab pages are addressed by index: 0 is the simple page and 1 is the advanced page.
        Me.MainTabControl.TabPages.Item(0).Text = UiStrings.tab_simple

        VCodecLabel.Text = UiStrings.tab_video
        SizeLabel.Text = UiStrings.tab_size
        AspectLabel.Text = UiStrings.tab_aspect
        FpsLabel.Text = UiStrings.tab_fps
        SliderLabel.Text = UiStrings.tab_bitrate
        AudioCodecLabel.Text = UiStrings.tab_audio_codec
        FrequencyLabel.Text = UiStrings.tab_audio_rate
        ChannelLabel.Text = UiStrings.tab_audio_channel
        ABitrateLabel.Text = UiStrings.tab_audio_bitrate

        CancelButton.Text = UiStrings.close

        DefaultsButton.Text = UiStrings.tab_reset

        OkButton.Text = UiStrings.tab_save

        Me.MainTabControl.TabPages.Item(1).Text = UiStrings.tab_advanced
        AdvancedCheckBox.Text = UiStrings.tab_advanced_enable
        NoticeLabel.Text = UiStrings.advanced_file

        ' Clearing first leaves each list holding only the entries added below, with no duplicates
        ' from an earlier load or from items set in the designer.
        SizeCombo.Items.Clear()
        AspectCombo.Items.Clear()
        FpsCombo.Items.Clear()
        FrequencyCombo.Items.Clear()
        ChannelCombo.Items.Clear()
        ABitrateCombo.Items.Clear()

        ' Reads entries 1 through Count, so these collections are read as indexed from 1, and a
        ' FORMAT collection with no entries leaves its combo empty.
        For i As Integer = 1 To AppSettings.FORMAT_SIZE.Count Step 1
            SizeCombo.Items.Add(AppSettings.FORMAT_SIZE.Item(i))
        Next

        For i As Integer = 1 To AppSettings.FORMAT_ASPECT.Count Step 1
            AspectCombo.Items.Add(AppSettings.FORMAT_ASPECT.Item(i))
        Next

        For i As Integer = 1 To AppSettings.FORMAT_FPS.Count Step 1
            FpsCombo.Items.Add(AppSettings.FORMAT_FPS.Item(i))
        Next

        For i As Integer = 1 To AppSettings.FORMAT_RATE.Count Step 1
            FrequencyCombo.Items.Add(AppSettings.FORMAT_RATE.Item(i))
        Next

        For i As Integer = 1 To AppSettings.FORMAT_CHANNEL.Count Step 1
            ChannelCombo.Items.Add(AppSettings.FORMAT_CHANNEL.Item(i))
        Next

        For i As Integer = 1 To AppSettings.FORMAT_ABITRATE.Count Step 1
            ABitrateCombo.Items.Add(AppSettings.FORMAT_ABITRATE.Item(i))
        Next

        ' These defaults are set before the Select so that single cases can override them: the
        ' advanced key switches the tab and ticks the box, while MPEG and other_format hide the
        ' video panel.
        MainTabControl.SelectedTab = GeneralTabPage

        VCodecCombo.Items.Clear()
        AudioCodecCombo.Items.Clear()

        AdvancedCheckBox.Checked = False

        VideoPanel.Visible = True

        ' The container is compared in upper case, so ".mp4" and ".MP4" take the same branch. Only
        ' the first matching Case runs, and a container with no Case leaves both codec lists empty
        ' with the video panel shown.
        Select Case AppSettings.CONTAINER.ToUpper
            Case ".MP4"
                VCodecCombo.Items.Add(UiStrings.low)
                VCodecCombo.Items.Add(UiStrings.normal)
                VCodecCombo.Items.Add(UiStrings.high)
                VCodecCombo.Items.Add(UiStrings.vhigh)
                VCodecCombo.Items.Add(UiStrings.h128)
                VCodecCombo.Items.Add(UiStrings.h160)
                VCodecCombo.Items.Add(UiStrings.sub_h256)
                VCodecCombo.Items.Add(UiStrings.sub_h320)

                AudioCodecCombo.Items.Add(UiStrings.b8000)
                AudioCodecCombo.Items.Add(UiStrings.b16000)
                AudioCodecCombo.Items.Add(UiStrings.b44100)


            Case ".WMV"
                VCodecCombo.Items.Add(UiStrings.wmv_low)
                VCodecCombo.Items.Add(UiStrings.wmv_normal)
                AudioCodecCombo.Items.Add(UiStrings.wmvARate)
            Case ".FLV"
                VCodecCombo.Items.Add(".FLV")
                AudioCodecCombo.Items.Add(UiStrings.b8000)
                AudioCodecCombo.Items.Add(UiStrings.b16000)
            Case ".FLAC"
                VCodecCombo.Items.Add(".FLAC")
                AudioCodecCombo.Items.Add(UiStrings.fh128)
                AudioCodecCombo.Items.Add(UiStrings.b8000)
            Case ".MP3"
                VCodecCombo.Items.Add(UiStrings.high)
                VCodecCombo.Items.Add(".MP3")
                VCodecCombo.Items.Add(UiStrings.h128)
                AudioCodecCombo.Items.Add(UiStrings.b44100)
            Case ".WMA"
                VCodecCombo.Items.Add(".MP3")
                VCodecCombo.Items.Add(UiStrings.h128)
                AudioCodecCombo.Items.Add(UiStrings.b44100)
            Case ".AAC"
                VCodecCombo.Items.Add(".AAC")
                AudioCodecCombo.Items.Add(UiStrings.b16000)
            Case ".3GP"
                VCodecCombo.Items.Add(".MP3")
                VCodecCombo.Items.Add(UiStrings.h128)
                AudioCodecCombo.Items.Add(UiStrings.b44100)
            Case ".AVI"
                VCodecCombo.Items.Add(".MP3")
                VCodecCombo.Items.Add(UiStrings.h128)
                AudioCodecCombo.Items.Add(UiStrings.b44100)
            Case ".OGG"
                VCodecCombo.Items.Add(".MP3")
                VCodecCombo.Items.Add(UiStrings.h128)
                AudioCodecCombo.Items.Add(UiStrings.b44100)
            Case ".WAV"
                VCodecCombo.Items.Add(".MP3")
                VCodecCombo.Items.Add(UiStrings.h128)
                AudioCodecCombo.Items.Add(UiStrings.b44100)
            Case ".MP2"
                VCodecCombo.Items.Add(UiStrings.low)
                VCodecCombo.Items.Add(UiStrings.high)
                VCodecCombo.Items.Add(".MP3")
                VCodecCombo.Items.Add(UiStrings.h128)
                AudioCodecCombo.Items.Add(UiStrings.b44100)
            Case ".3G2"
                VCodecCombo.Items.Add(".MP3")
                VCodecCombo.Items.Add(UiStrings.h128)
                AudioCodecCombo.Items.Add(UiStrings.b44100)

            Case ".M4V"
                VCodecCombo.Items.Add(".FLAC")
                AudioCodecCombo.Items.Add(UiStrings.fh128)
                AudioCodecCombo.Items.Add(UiStrings.b8000)

            Case ".M4A"
                VCodecCombo.Items.Add(".FLAC")
                AudioCodecCombo.Items.Add(UiStrings.fh128)
                AudioCodecCombo.Items.Add(UiStrings.b8000)

            ' Matches only when the upper-cased container equals this key; both codec lists stay
            ' empty in this branch.
            Case UiStrings.advanced_key
                MainTabControl.SelectedTab = AdvancedTabPage
                AdvancedCheckBox.Checked = True
            ' MPEG and other_format fill only the audio list and hide the video panel.
            Case ".MPEG"
                VideoPanel.Visible = False
                AudioCodecCombo.Items.Add(UiStrings.b16000)
            Case UiStrings.other_format
                VideoPanel.Visible = False
                AudioCodecCombo.Items.Add(UiStrings.b44100)
        End Select

        ' Filled for every container, not only the advanced one, so OK always writes these boxes
        ' back.
        AdvancedCodecTextBox.Text = AppSettings.AD_CODEC
        AdvancedFormatTextBox.Text = AppSettings.ADVANCED_FORMAT

        ' Called after the lists are filled, so the stored values are set against the items just
        ' loaded.
        SetSetting()

    End Sub

    ''' <summary>
    ''' Copies the current AppSettings values into the controls. Load and the defaults button both
    ''' use it, so both show the same state.
    ''' </summary>
    Private Sub SetSetting()
        ' TrackBar.Value throws if QUALITY is outside Minimum..Maximum (160..15000 in the
        ' designer).
        BitrateTrackBar.Value = AppSettings.QUALITY
        ' For example, a QUALITY of 500 shows as "500%".
        BitrateValueLabel.Text = AppSettings.QUALITY.ToString + "%"

        VCodecCombo.Text = AppSettings.VCODEC
        AudioCodecCombo.Text = AppSettings.ACODEC
        SizeCombo.Text = AppSettings.SIZE
        AspectCombo.Text = AppSettings.ASPECT
        FpsCombo.Text = AppSettings.FPS
        FrequencyCombo.Text = AppSettings.sample_rate
        ChannelCombo.Text = AppSettings.CHANNEL
        ABitrateCombo.Text = AppSettings.ABITRATE

    End Sub

    ''' <summary>
    ''' Each If tests the upper-cased container against one key and calls that container's reset in
    ''' AppSettings. A container with no matching key changes nothing, but the controls are still
    ''' reloaded and MainForm is still called.
    ''' </summary>
    Private Sub DefaultsButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefaultsButton.Click
        If AppSettings.CONTAINER.ToUpper = ".MP4" Then
            AppSettings.setMP4()
        End If
        If AppSettings.CONTAINER.ToUpper = ".WMV" Then
            AppSettings.setWMV()
        End If
        If AppSettings.CONTAINER.ToUpper = ".FLV" Then
            AppSettings.setFLV()
        End If
        If AppSettings.CONTAINER.ToUpper = ".FLAC" Then
            AppSettings.setFLAC()
        End If
        If AppSettings.CONTAINER.ToUpper = ".MP3" Then
            AppSettings.setMP3()
        End If
        If AppSettings.CONTAINER.ToUpper = ".WMA" Then
            AppSettings.setWMA()
        End If
        If AppSettings.CONTAINER.ToUpper = ".AAC" Then
            AppSettings.setAAC()
        End If
        If AppSettings.CONTAINER.ToUpper = UiStrings.advanced_reset_key Then
            AppSettings.setAdvanced()
        End If
        If AppSettings.CONTAINER.ToUpper = ".3GP" Then
            AppSettings.set3GP()
        End If
        If AppSettings.CONTAINER.ToUpper = ".AVI" Then
            AppSettings.setAVI()
        End If
        If AppSettings.CONTAINER.ToUpper = ".OGG" Then
            AppSettings.setOGG()
        End If
        If AppSettings.CONTAINER.ToUpper = ".WAV" Then
            AppSettings.setWAV()
        End If
        If AppSettings.CONTAINER.ToUpper = ".MP2" Then
            AppSettings.setMP2()
        End If
        If AppSettings.CONTAINER.ToUpper = ".3G2" Then
            AppSettings.set3G2()
        End If
        If AppSettings.CONTAINER.ToUpper = ".M4V" Then
            AppSettings.setM4V()
        End If
        If AppSettings.CONTAINER.ToUpper = ".M4A" Then
            AppSettings.setM4A()
        End If
        If AppSettings.CONTAINER.ToUpper = ".MPEG" Then
            AppSettings.setMPEG()
        End If
        ' Reloads the controls from the reset values; the list items added at load stay as they
        ' were.
        SetSetting()

        ' Called only after the reset has been applied to AppSettings and shown in the controls.
        MainForm.retrieveFormat()
    End Sub

    ''' <summary>
    ''' Every value goes into the file named by the container plus UiStrings.formatfile. CONTAINER
    ''' is read here before the advanced branch can overwrite it, so these values belong to the
    ''' container the form was opened for.
    ''' </summary>
    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click

        IniWriter.setSetIni(AppSettings.CONTAINER + UiStrings.formatfile, UiStrings.inisize, SizeCombo.Text)
        IniWriter.setSetIni(AppSettings.CONTAINER + UiStrings.formatfile, UiStrings.iniaspect, AspectCombo.Text)
        IniWriter.setSetIni(AppSettings.CONTAINER + UiStrings.formatfile, UiStrings.inifps, FpsCombo.Text)
        ' The video combo's text is stored under the key UiStrings.inibitrate.
        IniWriter.setSetIni(AppSettings.CONTAINER + UiStrings.formatfile, UiStrings.inibitrate, VCodecCombo.Text)
        ' Str puts a leading space before a non-negative number, and Trim removes it: a value of
        ' 500 becomes " 500" and then "500".
        IniWriter.setSetIni(AppSettings.CONTAINER + UiStrings.formatfile, UiStrings.iniquality, Trim(Str(BitrateTrackBar.Value)))
        IniWriter.setSetIni(AppSettings.CONTAINER + UiStrings.formatfile, UiStrings.inirate, AudioCodecCombo.Text)
        IniWriter.setSetIni(AppSettings.CONTAINER + UiStrings.formatfile, UiStrings.inichannel, ChannelCombo.Text)
        IniWriter.setSetIni(AppSettings.CONTAINER + UiStrings.formatfile, UiStrings.inisample_rate, FrequencyCombo.Text)
        ' Str converts the text to a number first, so the audio bitrate is written only when the
        ' text is one; with no selection the saved value stays.
        If IsNumeric(ABitrateCombo.Text) Then IniWriter.setSetIni(AppSettings.CONTAINER + UiStrings.formatfile, UiStrings.inivbitrate, Trim(Str(ABitrateCombo.Text)))

        ' When the box is ticked, the container in memory and in the main form's combo switches to
        ' the advanced one, and settings_ini records the advanced default. Otherwise
        ' default_format is written as UiStrings.empty.
        If AdvancedCheckBox.Checked = True Then

            AppSettings.CONTAINER = UiStrings.advanced_container
            MainForm.ComboContainer.Text = UiStrings.advanced_container

            IniWriter.setSetIni(UiStrings.settings_ini, UiStrings.default_format, UiStrings.advanced_default)
        Else
            IniWriter.setSetIni(UiStrings.settings_ini, UiStrings.default_format, UiStrings.empty)
        End If

        ' The advanced codec and format are kept in memory and in settings_ini whether or not the
        ' box is ticked.
        AppSettings.AD_CODEC = AdvancedCodecTextBox.Text
        AppSettings.ADVANCED_FORMAT = AdvancedFormatTextBox.Text

        IniWriter.setSetIni(UiStrings.settings_ini, UiStrings.advanced_format, AdvancedFormatTextBox.Text)
        IniWriter.setSetIni(UiStrings.settings_ini, UiStrings.advanced_force, AdvancedCodecTextBox.Text)

        ' Runs only after every INI write above; the main form's container combo is then redrawn
        ' before this form closes.
        MainForm.retrieveFormat()


        MainForm.ComboContainer.Refresh()


        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes AppSettings.QUALITY on each scroll step, so the value in memory changes before OK is
    ''' pressed. OK reads the slider itself when saving.
    ''' </summary>
    Private Sub BitrateTrackBar_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BitrateTrackBar.Scroll

        AppSettings.QUALITY = BitrateTrackBar.Value
        BitrateValueLabel.Text = AppSettings.QUALITY.ToString + "%"
    End Sub

  
End Class
