''' <summary>
''' Runs the external converter as a child process on a background thread and turns its error-stream
''' text into progress reports. Start stores the three callbacks, builds the command line from
''' AppSettings and launches Convert on the thread. Convert reads each line for the total duration,
''' bytes written and time reached, then calls exactly one of completed or failed. All callbacks run
''' on the worker thread, so UI code they touch must marshal back itself.
''' </summary>
Public NotInheritable Class DownloadTask
    ''' <summary>
    ''' Written by the worker thread from each "size=" value in kilobytes times 1024.
    ''' </summary>
    Public BytesReceived As Long
    Public BytesTotal As Long
    Public BytesResumed As Long
    Public BytesCached As Long

    Public SourceUrl As String
    Public OutputPath As String
    Public FileTitle As String

    Private workerThread As Threading.Thread
    Private Declare Auto Function GetShortPathName Lib "kernel32.dll" (ByVal lpszLongPath As String, ByVal lpszShortPath As System.Text.StringBuilder, ByVal cchBuffer As Integer) As Integer
    Private Declare Auto Function GetLongPathName Lib "kernel32.dll" (ByVal lpszShortPath As String, ByVal lpszLongPath As System.Text.StringBuilder, ByVal cchBuffer As Integer) As Integer
    ''' <summary>
    ''' One Process object per task; Start configures it and Convert runs it.
    ''' </summary>
    Dim converterProcess As New System.Diagnostics.Process

    ''' <summary>
    ''' True from Start until Convert ends; it is cleared before either end callback runs.
    ''' </summary>
    Dim isBusy As Boolean = False
    Dim secondsDone As Integer

    ''' <summary>
    ''' Appended directly to Application.StartupPath, so the value must begin with a backslash.
    ''' </summary>
    Public ConverterPath As String = "\FFmpeg\ffmpeg.exe"

    Delegate Sub CompletedHandler()
    Delegate Sub ProgressHandler(ByVal current As Integer, ByVal maximum As Integer, ByVal bytes As Long)
    Delegate Sub FailedHandler()
    Dim completedCallback As CompletedHandler
    Dim progressCallback As ProgressHandler
    Dim failedCallback As FailedHandler

    ''' <summary>
    ''' Runs the converter on SourceUrl into OutputPath in the worker thread. progress gets the
    ''' seconds done and in all and the bytes written; completed follows exit code 0, failed any
    ''' other end.
    ''' </summary>
    Public Sub Start(ByVal completed As CompletedHandler, ByVal progress As ProgressHandler, ByVal failed As FailedHandler)
        completedCallback = completed
        progressCallback = progress
        failedCallback = failed
        converterProcess.StartInfo = New ProcessStartInfo(Application.StartupPath & ConverterPath, ConverterArguments())
        converterProcess.StartInfo.UseShellExecute = False
        converterProcess.StartInfo.CreateNoWindow = True
        converterProcess.StartInfo.RedirectStandardInput = True
        ' The converter writes its progress to the error stream, which Convert reads line by line.
        converterProcess.StartInfo.RedirectStandardError = True
        isBusy = True
        workerThread = New Threading.Thread(AddressOf Convert)
        ' A background thread does not keep the application alive once its windows close.
        workerThread.IsBackground = True
        workerThread.Start()
    End Sub

    ''' <summary>
    ''' Advanced mode fills AD_CODEC's template; simple mode passes the settings' choices and lets
    ''' the output's extension pick the codecs. The paths are quoted, and -y lets the converter
    ''' write over the empty file that holds OutputPath's name.
    ''' </summary>
    Private Function ConverterArguments() As String
        ' Chr(34) quotes each path so that spaces do not split it into several arguments.
        Dim source As String = Chr(34) & SourceUrl & Chr(34), output As String = Chr(34) & OutputPath & Chr(34)
        If AppSettings.CONTAINER.ToUpper = UiStrings.advanced_key Then
            Return "-y " & AppSettings.AD_CODEC.Replace("[URL]", source).Replace("[OUTPUT_FILE]", output)
        End If
        Return "-y -i " & source & " -s " & AppSettings.SIZE & " -aspect " & AppSettings.ASPECT & " -r " & AppSettings.FPS &
            " -b:v " & AppSettings.QUALITY & "k -ar " & AppSettings.sample_rate & " -ac " & AppSettings.CHANNEL &
            " -b:a " & AppSettings.ABITRATE & "k " & output
    End Function

    Private Sub Convert()
        Dim duration As Integer = 0, converted As Boolean = False
        Try
            converterProcess.Start()
            ' Reading until ReadLine returns Nothing drains the stream before WaitForExit, so a
            ' full pipe cannot stall the converter.
            Dim line As String = converterProcess.StandardError.ReadLine()
            Do While line IsNot Nothing
                DownloadHelpers.OwnerWindow.WriteConverterLog(line)
                Dim found As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(line, "Duration: (\d+):(\d+):(\d+)")
                ' Until a Duration line is seen, progress reports pass a maximum of 0.
                If found.Success Then duration = Seconds(found)
                found = Text.RegularExpressions.Regex.Match(line, "size=\s*(\d+)\s*k")
                ' For example, "size=    2048kB" gives 2048 * 1024 = 2097152 bytes.
                If found.Success Then BytesReceived = CLng(found.Groups(1).Value) * 1024
                found = Text.RegularExpressions.Regex.Match(line, "time=(\d+):(\d+):(\d+)")
                If found.Success Then
                    secondsDone = Seconds(found)
                    ' Progress is reported only on lines with time=, carrying the latest byte
                    ' count.
                    progressCallback(secondsDone, duration, BytesReceived)
                End If
                line = converterProcess.StandardError.ReadLine()
            Loop
            converterProcess.WaitForExit()
            ' Any exception, including a failure to start, skips this line and leaves converted
            ' False, so failed is called.
            converted = converterProcess.ExitCode = 0
        Catch ex As Exception
            DownloadHelpers.OwnerWindow.WriteConverterLog(ex.Message)
        End Try
        isBusy = False
        If converted Then
            completedCallback()
        Else
            failedCallback()
        End If
    End Sub

    Private Shared Function Seconds(ByVal found As Text.RegularExpressions.Match) As Integer
        ' For example, 01:02:03 gives 1*3600 + 2*60 + 3 = 3723 seconds.
        Return CInt(found.Groups(1).Value) * 3600 + CInt(found.Groups(2).Value) * 60 + CInt(found.Groups(3).Value)
    End Function

End Class
