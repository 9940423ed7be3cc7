Module AppSettings
    ''' <summary>
    ''' These are declared but not created here; each stays Nothing until assigned, so any use
    ''' before then throws.
    ''' </summary>
    Public QueueItems, PendingItems, CompletedItems, FailedItems, SkippedItems, HistoryItems As Collection
    Public ApplicationName As String = StringDecoder.js(-702814638)
    Public ChunkSize As Long = 650, BufferSize As Long = 128
    Public TempFolder As String = String.Empty, OutputFolder As String = String.Empty, LogFolder As String = String.Empty,
    CookieFile As String = String.Empty, UserAgent As String = String.Empty, Referer As String = String.Empty,
    Language As String = String.Empty, SettingsFileName As String = StringDecoder.js(-702814265), LogFileName As String = StringDecoder.js(-702814632), AutoUpdateEnabled As Boolean = False
End Module
