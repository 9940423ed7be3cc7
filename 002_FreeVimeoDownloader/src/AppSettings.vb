''' <summary>
''' Shared state for the whole program: the item collections, folder and file settings, and the
''' conversion choices that DownloadTask.ConverterArguments reads when it builds the converter's
''' command line. Each set* preset overwrites all nine choices at once through SetChoices. The
''' module constructor applies the MP4 preset, so the choices always start matching the initial
''' CONTAINER of ".MP4".
''' </summary>
Module AppSettings
    ''' <summary>
    ''' Declared without New, so each collection stays Nothing until other code assigns it.
    ''' </summary>
    Public QueueItems, PendingItems, CompletedItems, FailedItems, SkippedItems, HistoryItems As Collection
    Public ApplicationName As String = StringDecoder.js(-702814638)
    Public ChunkSize As Long = 650, BufferSize As Long = 128
    ''' <summary>
    ''' These stay empty until set elsewhere. The two file names and ApplicationName are taken from
    ''' StringDecoder.js when the module is first initialised.
    ''' </summary>
    Public TempFolder As String = String.Empty, OutputFolder As String = String.Empty, LogFolder As String = String.Empty,
    CookieFile As String = String.Empty, UserAgent As String = String.Empty, Referer As String = String.Empty,
    Language As String = String.Empty, SettingsFileName As String = StringDecoder.js(-702814265), LogFileName As String = StringDecoder.js(-702814632), AutoUpdateEnabled As Boolean = False

    ''' <summary>
    ''' The container chosen on the main window and the choices that the converter is given for it.
    ''' In advanced mode AD_CODEC is the converter's command line and ADVANCED_FORMAT the extension.
    ''' </summary>
    Public CONTAINER As String = ".MP4"
    ''' <summary>
    ''' Video bitrate in kbit/s: ConverterArguments appends "k", so the MP4 preset's 650 becomes
    ''' "-b:v 650k".
    ''' </summary>
    Public QUALITY As Integer
    ''' <summary>
    ''' These reach the command line as -s SIZE, -aspect ASPECT, -r FPS, -ar sample_rate, -ac
    ''' CHANNEL and -b:a ABITRATE followed by "k".
    ''' </summary>
    Public VCODEC, ACODEC, SIZE, ASPECT, FPS, sample_rate, CHANNEL, ABITRATE As String
    ''' <summary>
    ''' ConverterArguments replaces [URL] and [OUTPUT_FILE] with the quoted paths and prefixes "-y
    ''' ". The default therefore becomes -y -i "source" -c copy "output".
    ''' </summary>
    Public AD_CODEC As String = "-i [URL] -c copy [OUTPUT_FILE]", ADVANCED_FORMAT As String = "mp4"

    ''' <summary>
    ''' The items of the settings dialog's size, aspect, fps, audio rate, channel and audio bitrate
    ''' lists, 1-based like every VB Collection.
    ''' </summary>
    Public FORMAT_SIZE As Collection = Items("320x240", "640x360", "640x480", "1280x720", "1920x1080")
    ''' <summary>
    ''' Items keeps argument order, so FORMAT_ASPECT(2) is "16:9".
    ''' </summary>
    Public FORMAT_ASPECT As Collection = Items("4:3", "16:9")
    Public FORMAT_FPS As Collection = Items("15", "25", "30")
    Public FORMAT_RATE As Collection = Items("22050", "44100", "48000")
    Public FORMAT_CHANNEL As Collection = Items("1", "2")
    Public FORMAT_ABITRATE As Collection = Items("64", "96", "128", "192")

    ''' <summary>
    ''' A module's Sub New runs once, before first use of any member and after all field
    ''' initialisers, so the FORMAT_* lists already exist when setMP4 runs.
    ''' </summary>
    Sub New()
        setMP4()
    End Sub

    ''' <summary>
    ''' Adds the values in the order given; with no arguments it returns an empty Collection rather
    ''' than Nothing.
    ''' </summary>
    Private Function Items(ByVal ParamArray values() As String) As Collection
        Items = New Collection
        For Each value As String In values
            Items.Add(value)
        Next
    End Function

    ''' <summary>
    ''' Sets every choice at once; the codec choices are items of the container's own lists in
    ''' settings.vb, the rest items of the FORMAT_* lists, and quality lies within 160 to 15000.
    ''' </summary>
    Private Sub SetChoices(ByVal videoCodec As String, ByVal audioCodec As String, ByVal videoBitrate As Integer, ByVal frameSize As String, ByVal frameAspect As String, ByVal frameRate As String, ByVal audioRate As String, ByVal audioChannels As String, ByVal audioBitrate As String)
        VCODEC = videoCodec
        ACODEC = audioCodec
        QUALITY = videoBitrate
        SIZE = frameSize
        ASPECT = frameAspect
        FPS = frameRate
        sample_rate = audioRate
        CHANNEL = audioChannels
        ABITRATE = audioBitrate
    End Sub

    ''' <summary>
    ''' The presets change only the nine choices and never CONTAINER, so the caller must set
    ''' CONTAINER to match.
    ''' </summary>
    Public Sub setMP4()
        SetChoices(UiStrings.normal, UiStrings.b44100, 650, "640x360", "16:9", "25", "44100", "2", "128")
    End Sub

    Public Sub setWMV()
        SetChoices(UiStrings.wmv_normal, UiStrings.wmvARate, 650, "640x480", "4:3", "25", "44100", "2", "128")
    End Sub

    Public Sub setFLV()
        SetChoices(".FLV", UiStrings.b16000, 500, "320x240", "4:3", "25", "22050", "1", "64")
    End Sub

    Public Sub setFLAC()
        SetChoices(".FLAC", UiStrings.fh128, 160, "320x240", "4:3", "25", "44100", "2", "128")
    End Sub

    Public Sub setMP3()
        SetChoices(".MP3", UiStrings.b44100, 160, "320x240", "4:3", "25", "44100", "2", "128")
    End Sub

    Public Sub setWMA()
        SetChoices(".MP3", UiStrings.b44100, 160, "320x240", "4:3", "25", "44100", "2", "128")
    End Sub

    Public Sub setAAC()
        SetChoices(".AAC", UiStrings.b16000, 160, "320x240", "4:3", "25", "44100", "2", "128")
    End Sub

    ''' <summary>
    ''' Empties both codec choices. In advanced mode ConverterArguments uses AD_CODEC instead of
    ''' these values.
    ''' </summary>
    Public Sub setAdvanced()
        SetChoices(String.Empty, String.Empty, 650, "640x360", "16:9", "25", "44100", "2", "128")
    End Sub

    Public Sub set3GP()
        ' Traced through ConverterArguments, this gives -s 320x240 -aspect 4:3 -r 15 -b:v 200k -ar
        ' 22050 -ac 1 -b:a 64k.
        SetChoices(UiStrings.h128, UiStrings.b44100, 200, "320x240", "4:3", "15", "22050", "1", "64")
    End Sub

    Public Sub setAVI()
        SetChoices(UiStrings.h128, UiStrings.b44100, 650, "640x480", "4:3", "25", "44100", "2", "128")
    End Sub

    Public Sub setOGG()
        SetChoices(UiStrings.h128, UiStrings.b44100, 650, "640x360", "16:9", "25", "44100", "2", "128")
    End Sub

    Public Sub setWAV()
        SetChoices(".MP3", UiStrings.b44100, 160, "320x240", "4:3", "25", "44100", "2", "128")
    End Sub

    Public Sub setMP2()
        SetChoices(UiStrings.high, UiStrings.b44100, 650, "640x480", "4:3", "25", "44100", "2", "192")
    End Sub

    Public Sub set3G2()
        SetChoices(UiStrings.h128, UiStrings.b44100, 200, "320x240", "4:3", "15", "22050", "1", "64")
    End Sub

    Public Sub setM4V()
        SetChoices(".FLAC", UiStrings.fh128, 650, "640x360", "16:9", "25", "44100", "2", "128")
    End Sub

    Public Sub setM4A()
        SetChoices(".FLAC", UiStrings.fh128, 160, "320x240", "4:3", "25", "44100", "2", "128")
    End Sub

    Public Sub setMPEG()
        ' Leaves VCODEC empty while still setting every other choice.
        SetChoices(String.Empty, UiStrings.b16000, 650, "640x480", "4:3", "25", "44100", "2", "128")
    End Sub
End Module
