Public NotInheritable Class DownloadTask
    Public BytesReceived As Long
    Public BytesTotal As Long
    Public BytesResumed As Long
    Public BytesCached As Long

    Public SourceUrl As String
    Public OutputPath As String
    Public FileTitle As String

    Private workerThread As Threading.Thread
    ''' <summary>
    ''' Auto lets the runtime pick the ANSI or Unicode export; cchBuffer is the StringBuilder's
    ''' capacity in characters.
    ''' </summary>
    Private Declare Auto Function GetShortPathName Lib "kernel32.dll" (ByVal lpszLongPath As String, ByVal lpszShortPath As System.Text.StringBuilder, ByVal cchBuffer As Integer) As Integer
    Private Declare Auto Function GetLongPathName Lib "kernel32.dll" (ByVal lpszShortPath As String, ByVal lpszLongPath As System.Text.StringBuilder, ByVal cchBuffer As Integer) As Integer
    Dim converterProcess As New System.Diagnostics.Process

    Dim isBusy As Boolean = False
    Dim stepIndex As Integer

    Public StatusText As String = "\FFmpeg\ffmpeg.exe"

    Delegate Sub CompletedHandler()
    ''' <summary>
    ''' Byte counts travel as Long so that sizes above 2 GB do not overflow an Integer.
    ''' </summary>
    Delegate Sub ProgressHandler(ByVal current As Integer, ByVal maximum As Integer, ByVal bytes As Long)
    Delegate Sub FailedHandler()
    Dim completedCallback As CompletedHandler
    Dim progressCallback As ProgressHandler
    Dim failedCallback As FailedHandler

End Class
