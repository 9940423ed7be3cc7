' Shared settings, global state and Win32/WinINet helpers for fetching pages, building file names
' and locating the data folder. FetchUrlText pulls a whole response through WinINet in 1024-byte
' chunks. ApplyReplacements uses LookupCodeName as its substitution table.
' RemoveInvalidFileNameChars and GetUniqueFileName turn text into a file name that is not yet on
' disk. InitializeDataFolder reads the configured folder, falls back to GetDataFolder, and leaves
' the public DataFolder ending with the same suffix string that EnsureTrailingSeparator appends.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text
Imports Microsoft.VisualBasic.Compatibility.VB6

Module DownloadHelpers

#Region "Proprieta Globali"

    ''' <summary>
    ''' Default limits and counters held as module-wide public fields, so any part of the program
    ''' reads and changes the same values.
    ''' </summary>
    Public MaxLength As Long = 250
    Public TimeoutSeconds As Long = 15
    Public ProgressBytes As Long = 0
    ''' <summary>
    ''' Upper bounds held next to MaxConversions; the module only initializes them, leaving their
    ''' enforcement to the callers that read them.
    ''' </summary>
    Public MaxDownloads As Integer = 2
    Public MaxConversions As Integer = 1

#End Region

#Region "Proprieta Globali"

    ''' <summary>
    ''' InitializeDataFolder sets this, and EnsureDataFolderSeparator makes it end with the suffix
    ''' string.
    ''' </summary>
    Public DataFolder As String
    ''' <summary>
    ''' These arrays are Nothing until some caller assigns them, so code that reads them must check
    ''' for that or size them first.
    ''' </summary>
    Public Entries() As DataRecord
    Public PendingUrls() As String
    Public FailedUrls() As String
    ''' <summary>
    ''' A form reference shared through the module, available to any code that needs the main
    ''' window.
    ''' </summary>
    Public OwnerWindow As MainForm

#End Region

#Region "Dichiarazioni Win API Classiche"

    ''' <summary>
    ''' The "A" aliases select the ANSI entry points, so String arguments to these Declare functions
    ''' are marshaled as ANSI text.
    ''' </summary>
    Private Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal HWND As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer

    ''' <summary>
    ''' These WinINet calls return handles as Integer; a zero result means the open failed, which is
    ''' how FetchUrlText tests them.
    ''' </summary>
    Private Declare Function InternetOpen Lib "wininet.dll" Alias "InternetOpenA" (ByVal sAgent As String, ByVal lAccessType As Integer, ByVal sProxyName As String, ByVal sProxyBypass As String, ByVal lFlags As Integer) As Integer
    Private Declare Function InternetOpenUrl Lib "wininet.dll" Alias "InternetOpenUrlA" (ByVal hInternetSession As Integer, ByVal sURL As String, ByVal sHeaders As String, ByVal lHeadersLength As Integer, ByVal lFlags As Integer, ByVal lContext As Integer) As Integer
    ''' <summary>
    ''' Writes up to lNumBytesToRead characters into sBuffer and reports the actual count through
    ''' the ByRef argument; a count of zero marks the end of the data.
    ''' </summary>
    Private Declare Function InternetReadFile Lib "wininet.dll" (ByVal hFile As Integer, ByVal sBuffer As String, ByVal lNumBytesToRead As Integer, ByRef lNumberOfBytesRead As Integer) As Short
    Private Declare Function InternetCloseHandle Lib "wininet.dll" (ByVal hInet As Integer) As Short

    Private Declare Function URLDownloadToFile Lib "urlmon" Alias "URLDownloadToFileA" (ByVal pCaller As Integer, ByVal szURL As String, ByVal szFileName As String, ByVal dwReserved As Integer, ByVal lpfnCB As Integer) As Integer
    Private Declare Function URLDownloadToCacheFile Lib "urlmon.dll" Alias "URLDownloadToCacheFileA" (ByVal lpUnkcaller As Integer, ByVal szURL As String, ByVal szFileName As String, ByVal cchFileName As Integer, ByVal dwReserved As Integer, ByVal pBSC As Integer) As Integer

    Private Declare Function InternetSetOption Lib "wininet.dll" Alias "InternetSetOptionA" (ByVal hInternet As Integer, ByVal dwOption As Integer, ByRef lpBuffer As IntPtr, ByVal dwBufferLength As Integer) As Integer

    ''' <summary>
    ''' SetLastError is True, so after a failed call the Win32 error code can be read with
    ''' Marshal.GetLastWin32Error.
    ''' </summary>
    <DllImport("kernel32.dll", EntryPoint:="GetShortPathName", CharSet:=CharSet.Auto, SetLastError:=True)>
    Private Function GetShortPathName(ByVal lpszLongPath As String, ByVal lpszShortPath As StringBuilder, ByVal cchBuffer As Integer) As Integer
    End Function

#End Region

#Region "String Functions"

    ''' <summary>
    ''' Keeps, in their original order, only the characters of s that occur somewhere in
    ''' allowedChars. For example, FilterChars("a1b2", "0123456789") returns "12". Both parameters
    ''' are ByRef but neither is changed.
    ''' </summary>
    Public Function FilterChars(ByRef s As String, ByRef allowedChars As String) As String
        Try
            Dim retVal As String = String.Empty
            ' Each character is tested on its own with IndexOf, so a multi-character allowedChars
            ' acts as a set of single characters.
            For i As Integer = 0 To s.Length - 1
                If allowedChars.IndexOf(s.Substring(i, 1)) >= 0 Then
                    retVal = retVal & s.Substring(i, 1)
                End If
            Next
            Return retVal
        Catch ex As Exception
            ' If anything in the loop throws, for example because s or allowedChars is Nothing,
            ' the input comes back unfiltered instead of raising an error.
            Return s
        End Try
    End Function

    ''' <summary>
    ''' Appends the StringDecoder.js(-702818534) suffix unless s already ends with it. Calling it
    ''' twice leaves the string as it was after the first call.
    ''' </summary>
    Public Sub EnsureTrailingSeparator(ByRef s As String)

        If Not Right(s, 1) = StringDecoder.js(-702818534) Then
            s = s & StringDecoder.js(-702818534)
        End If

    End Sub

    ''' <summary>
    ''' Returns the full response body for url, or Nothing if either open fails or a runtime error
    ''' occurs. Both WinINet handles are closed on every path.
    ''' </summary>
    Public Function FetchUrlText(ByVal url As String) As String

        Dim hINet As Integer, hSession As Integer

        Dim iReadSize As Integer

        ' The VB6 compatibility FixedLengthString supplies a 1024-character buffer. This size
        ' matches the read length passed to InternetReadFile.
        Dim sData As FixedLengthString

        Dim allContent As String

        sData = New FixedLengthString(1024)

        On Error GoTo Errore

        ' The comparison lowercases only the start of url, so a prefix in mixed case counts as
        ' present and is not added a second time.
        If LCase(Left(url, Len(StringDecoder.js(-702812497)))) <> StringDecoder.js(-702812497) Then
            url = StringDecoder.js(-702812497) & url
        End If

        ' Opened with access type 0 and no proxy names. The agent string comes from
        ' StringDecoder.js.
        hINet = InternetOpen(StringDecoder.js(-702812455), 0, vbNullString, vbNullString, 0)

        If hINet Then

            ' &H80000000 is WinINet's INTERNET_FLAG_RELOAD, which makes the request go to the
            ' server even when a cached copy exists.
            hSession = InternetOpenUrl(hINet, url, vbNullString, 0, &H80000000, 0)

            If hSession Then

                ' Only the first iReadSize characters of the buffer are kept, because leftover
                ' characters from an earlier read stay in the buffer. For a 2500-byte body the
                ' reads return 1024, 1024, 452 and then 0.
                InternetReadFile(hSession, sData.Value, 1024, iReadSize)

                allContent = Strings.Left(sData.Value, iReadSize)


                ' The loop stops after a read reports zero bytes. That last read appends an empty
                ' string.
                Do While iReadSize <> 0

                    InternetReadFile(hSession, sData.Value, 1024, iReadSize)

                    allContent = allContent & Strings.Left(sData.Value, iReadSize)

                Loop

                ' The success path closes both handles and returns here, so it never reaches the
                ' cleanup block below.
                InternetCloseHandle(hSession)
                InternetCloseHandle(hINet)

                Return allContent

            End If

        End If

' This label is reached by On Error, and also by fall-through when either open returned zero. In
' both cases the result is Nothing.
Errore:

        FetchUrlText = Nothing

        ' Handles default to 0, so only handles that were actually opened get closed.
        If hSession <> 0 Then
            InternetCloseHandle(hSession)
        End If

        If hINet <> 0 Then
            InternetCloseHandle(hINet)
        End If

    End Function

    ''' <summary>
    ''' Removes every occurrence of each of the 15 listed strings. Removal is sequential: each
    ''' Replace runs on the output of the one before, so the order of the array can matter.
    ''' </summary>
    Function RemoveInvalidFileNameChars(ByVal s As String) As String

        Dim replace_with As String = s

        Dim illegal_value() As String

        illegal_value = New String() {
                                                StringDecoder.js(-702818534),
                                                StringDecoder.js(-702819848),
                                                StringDecoder.js(-702823245),
                                                StringDecoder.js(-702812465),
                                                StringDecoder.js(-702812425),
                                                StringDecoder.js(-702823051),
                                                StringDecoder.js(-702812417),
                                                StringDecoder.js(-702812441),
                                                StringDecoder.js(-702823578), StringDecoder.js(-702812433),
                                                StringDecoder.js(-702812649),
                                                StringDecoder.js(-702812641),
                                                StringDecoder.js(-702812665), StringDecoder.js(-702812657), StringDecoder.js(-702818661)}

        ' String.Replace removes all matches in a single pass, so one iteration per entry is
        ' enough.
        For i As Integer = 0 To illegal_value.GetUpperBound(0)

            replace_with = replace_with.Replace(illegal_value(i), String.Empty)

        Next

        RemoveInvalidFileNameChars = replace_with

    End Function

    ''' <summary>
    ''' Asks the API for the short form of path s, using a 255-character buffer. The returned length
    ''' is not checked, so the result is simply whatever the builder holds after the call.
    ''' </summary>
    Public Function GetShortPath(ByVal s As String) As String

        Dim sPath As New System.Text.StringBuilder(255)

        GetShortPathName(s, sPath, sPath.Capacity)

        GetShortPath = sPath.ToString()

    End Function

#End Region

#Region "Path e File"

    ''' <summary>
    ''' Builds the Personal (Documents) folder path plus the StringDecoder.js(-702812617) subfolder,
    ''' creates that folder with MkDir if it is missing, and returns the path.
    ''' </summary>
    Public Function GetDataFolder() As String

        ' The suffix check below covers the case where the special folder path does not already
        ' end with that string.
        Dim sPath As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal)

        If Not Right(sPath, 1) = StringDecoder.js(-702818534) Then
            sPath = sPath & StringDecoder.js(-702818534)
        End If

        ' The returned path ends with this subfolder string and not with the suffix.
        ' InitializeDataFolder therefore calls EnsureDataFolderSeparator afterwards.
        sPath = sPath & StringDecoder.js(-702812617)

        If Not DirectoryExists(sPath) Then
            MkDir(sPath)
        End If

        GetDataFolder = sPath

    End Function

    Public Function DirectoryExists(ByVal path As String) As Boolean

        Dim objDir As New DirectoryInfo(path)

        Return objDir.Exists

    End Function

    ''' <summary>
    ''' Current local time formatted with a pattern taken from StringDecoder.js.
    ''' </summary>
    Public Function GetTimestamp() As String

        Dim sTimestamp As String = DateTime.Now.ToString(StringDecoder.js(-702812639))

        Return sTimestamp

    End Function

    ''' <summary>
    ''' Returns nff unchanged if no file has that name. Otherwise it tries numbered variants
    ''' starting at 0 until it finds a free name. The original name is assumed to end in a
    ''' three-character extension.
    ''' </summary>
    Public Function GetUniqueFileName(ByVal nff As String) As String

        GetUniqueFileName = nff

        Dim i As Integer = 0

        If System.IO.File.Exists(nff) Then

            While True

                If Not System.IO.File.Exists(nff) Then
                    Exit While
                End If

                ' Every candidate is built from the original name held in GetUniqueFileName, not
                ' from the previous candidate. For "clip.mp4" the result is "clip" &
                ' js(-702823374) & "0" & js(-702823366) & "mp4", then 1, 2, and so on.
                nff = GetUniqueFileName.Substring(0, GetUniqueFileName.Length - 4) & StringDecoder.js(-702823374) & i.ToString & StringDecoder.js(-702823366) & Right(GetUniqueFileName, 3)

                i = i + 1

            End While

        End If

        GetUniqueFileName = nff

    End Function

    ''' <summary>
    ''' Substitutes table entries from LookupCodeName into s until a full scan finds nothing left to
    ''' replace. Input shorter than five characters is returned unchanged.
    ''' </summary>
    Public Function ApplyReplacements(ByVal s As String) As String

Inizio:

        ' Length is measured again after each restart, because a replacement can change it.
        Dim len_string As Integer = Len(s)

        ' Positions are 1-based for Mid. For a 10-character string the scan covers positions 1 to
        ' 6, which covers every 5-character window.
        For i As Integer = 1 To len_string - 4

            ' At each position the 5-character key is checked before the 6-character one. A hit
            ' replaces every occurrence in the string and restarts the scan from the beginning.
            If Not LookupCodeName(Strings.Mid(s, i, 5)) = String.Empty Then
                s = Replace(s, Strings.Mid(s, i, 5), LookupCodeName(Strings.Mid(s, i, 5)))
                GoTo Inizio
            End If

            ' At the last position Mid returns only 5 characters, so a 6-character key cannot
            ' match there.
            If Not LookupCodeName(Strings.Mid(s, i, 6)) = String.Empty Then
                s = Replace(s, Strings.Mid(s, i, 6), LookupCodeName(Strings.Mid(s, i, 6)))
                GoTo Inizio
            End If


        Next

        ' Reached only after a complete pass with no matches. The loop ends only if no replacement
        ' value creates a new key in the text.
        ApplyReplacements = s

    End Function

    ''' <summary>
    ''' A fixed lookup table that maps each known key string to its replacement. Several keys share
    ''' the same replacement value.
    ''' </summary>
    Public Function LookupCodeName(ByVal s As String) As String

        ' Select Case compares the strings for exact equality, so a key only matches when case and
        ' length are the same.
        Select Case s

            Case StringDecoder.js(-702812590)
                Return StringDecoder.js(-702812417)

            Case StringDecoder.js(-702812577)
                Return StringDecoder.js(-702812441)

            Case StringDecoder.js(-702812604)
                Return StringDecoder.js(-702823051)

            ' This key and js(-702813801) return the same value. The values in the first four
            ' cases also appear in the list that RemoveInvalidFileNameChars deletes.
            Case StringDecoder.js(-702812553)
                Return StringDecoder.js(-702818661)

            Case StringDecoder.js(-702812573)
                Return StringDecoder.js(-702812561)

            Case StringDecoder.js(-702813801)
                Return StringDecoder.js(-702818661)

            Case StringDecoder.js(-702813821)
                Return StringDecoder.js(-702813810)

            Case StringDecoder.js(-702813771)
                Return StringDecoder.js(-702813792)

            Case StringDecoder.js(-702813784)
                Return StringDecoder.js(-702823293)

            Case StringDecoder.js(-702813733)
                Return StringDecoder.js(-702813754)

            Case StringDecoder.js(-702813747)
                Return StringDecoder.js(-702813704)

            Case StringDecoder.js(-702813721)
                Return StringDecoder.js(-702813934)

            Case StringDecoder.js(-702813927)
                Return StringDecoder.js(-702813948)

            Case StringDecoder.js(-702813901)
                Return StringDecoder.js(-702813890)

            Case StringDecoder.js(-702813915)
                Return StringDecoder.js(-702813872)

            Case StringDecoder.js(-702813857)
                Return StringDecoder.js(-702813878)

            Case StringDecoder.js(-702813839)
                Return StringDecoder.js(-702813828)

            Case StringDecoder.js(-702813845)
                Return StringDecoder.js(-702814058)

            Case StringDecoder.js(-702814051)
                Return StringDecoder.js(-702814072)

            Case StringDecoder.js(-702814025)
                Return StringDecoder.js(-702814046)

            Case StringDecoder.js(-702814039)
                Return StringDecoder.js(-702813996)

            Case StringDecoder.js(-702814013)
                Return StringDecoder.js(-702814002)

            ' This key and the next one both return js(-702823051), the same value as the
            ' js(-702812604) case above.
            Case StringDecoder.js(-702813963)
                Return StringDecoder.js(-702823051)

            Case StringDecoder.js(-702813984)
                Return StringDecoder.js(-702823051)

            Case StringDecoder.js(-702814189)
                Return StringDecoder.js(-702814178)

            Case StringDecoder.js(-702814203)
                Return StringDecoder.js(-702814160)

            Case StringDecoder.js(-702814145)
                Return StringDecoder.js(-702814166)

            Case StringDecoder.js(-702814127)
                Return StringDecoder.js(-702814116)

            Case StringDecoder.js(-702814133)
                Return StringDecoder.js(-702814090)

            Case StringDecoder.js(-702814083)
                Return StringDecoder.js(-702814104)

            Case StringDecoder.js(-702813289)
                Return StringDecoder.js(-702813310)

            Case StringDecoder.js(-702813303)
                Return StringDecoder.js(-702813260)

            Case StringDecoder.js(-702813277)
                Return StringDecoder.js(-702813266)

            Case StringDecoder.js(-702813227)
                Return StringDecoder.js(-702813248)

            Case StringDecoder.js(-702813233)
                Return StringDecoder.js(-702824087)

            Case StringDecoder.js(-702813190)
                Return StringDecoder.js(-702813211)

            Case StringDecoder.js(-702813203)
                Return StringDecoder.js(-702813416)

            Case StringDecoder.js(-702813440)
                Return StringDecoder.js(-702813389)

            Case StringDecoder.js(-702813381)
                Return StringDecoder.js(-702813402)

            Case StringDecoder.js(-702813394)
                Return StringDecoder.js(-702813351)

            Case StringDecoder.js(-702813375)
                Return StringDecoder.js(-702813364)

            Case StringDecoder.js(-702813324)
                Return StringDecoder.js(-702813337)

            Case StringDecoder.js(-702813329)
                Return StringDecoder.js(-702813542)

            Case StringDecoder.js(-702813566)
                Return StringDecoder.js(-702813555)

            Case StringDecoder.js(-702813515)
                Return StringDecoder.js(-702813536)

            Case StringDecoder.js(-702813528)
                Return StringDecoder.js(-702813477)

            Case StringDecoder.js(-702813501)
                Return StringDecoder.js(-702813490)

            Case StringDecoder.js(-702813450)
                Return StringDecoder.js(-702813471)

            Case StringDecoder.js(-702813463)
                Return StringDecoder.js(-702813676)

            Case StringDecoder.js(-702813668)
                Return StringDecoder.js(-702813681)

            Case StringDecoder.js(-702813641)
                Return StringDecoder.js(-702813662)

            Case StringDecoder.js(-702813654)
                Return StringDecoder.js(-702813611)

            Case StringDecoder.js(-702813603)
                Return StringDecoder.js(-702813624)

            Case StringDecoder.js(-702813584)
                Return StringDecoder.js(-702813597)

            Case StringDecoder.js(-702813589)
                Return StringDecoder.js(-702810730)

            Case StringDecoder.js(-702810722)
                Return StringDecoder.js(-702810743)

            Case StringDecoder.js(-702810703)
                Return StringDecoder.js(-702810692)

            Case StringDecoder.js(-702810716)
                Return StringDecoder.js(-702810665)

            Case StringDecoder.js(-702810657)
                Return StringDecoder.js(-702810678)

            Case StringDecoder.js(-702810638)
                Return StringDecoder.js(-702810627)

            Case StringDecoder.js(-702810651)
                Return StringDecoder.js(-702810864)

            Case StringDecoder.js(-702810856)
                Return StringDecoder.js(-702810869)

            Case StringDecoder.js(-702810829)
                Return StringDecoder.js(-702810818)

            Case StringDecoder.js(-702810842)
                Return StringDecoder.js(-702810799)

            Case StringDecoder.js(-702810791)
                Return StringDecoder.js(-702810812)

            Case StringDecoder.js(-702810804)
                Return StringDecoder.js(-702810753)

            Case StringDecoder.js(-702810777)
                Return StringDecoder.js(-702810990)

            Case StringDecoder.js(-702810982)
                Return StringDecoder.js(-702811003)

            Case StringDecoder.js(-702810995)
                Return StringDecoder.js(-702810952)

            Case StringDecoder.js(-702810976)
                Return StringDecoder.js(-702810925)

            Case StringDecoder.js(-702810917)
                Return StringDecoder.js(-702810938)

            Case StringDecoder.js(-702810930)
                Return StringDecoder.js(-702810887)

            Case StringDecoder.js(-702810911)
                Return StringDecoder.js(-702810900)

            Case StringDecoder.js(-702811116)
                Return StringDecoder.js(-702811129)

            Case StringDecoder.js(-702811121)
                Return StringDecoder.js(-702811078)

            Case StringDecoder.js(-702811102)
                Return StringDecoder.js(-702811091)

            Case StringDecoder.js(-702811051)
                Return StringDecoder.js(-702811072)

            Case StringDecoder.js(-702811064)
                Return StringDecoder.js(-702811013)

            Case StringDecoder.js(-702811037)
                Return StringDecoder.js(-702811026)

            Case StringDecoder.js(-702810218)
                Return StringDecoder.js(-702810239)

            Case StringDecoder.js(-702810231)
                Return StringDecoder.js(-702810188)

            Case StringDecoder.js(-702810180)
                Return StringDecoder.js(-702810193)

            Case StringDecoder.js(-702810153)
                Return StringDecoder.js(-702810174)

            Case StringDecoder.js(-702810166)
                Return StringDecoder.js(-702810123)

            Case StringDecoder.js(-702810115)
                Return StringDecoder.js(-702810136)

            Case StringDecoder.js(-702810352)
                Return StringDecoder.js(-702810365)

            Case StringDecoder.js(-702810357)
                Return StringDecoder.js(-702810314)

            Case StringDecoder.js(-702810306)
                Return StringDecoder.js(-702810327)

            Case StringDecoder.js(-702810287)
                Return StringDecoder.js(-702810276)

            Case StringDecoder.js(-702810300)
                Return StringDecoder.js(-702810249)

            Case StringDecoder.js(-702810241)
                Return StringDecoder.js(-702810262)

            Case StringDecoder.js(-702810478)
                Return StringDecoder.js(-702810467)

            Case StringDecoder.js(-702810491)
                Return StringDecoder.js(-702810448)

            Case StringDecoder.js(-702810440)
                Return StringDecoder.js(-702810453)

            Case StringDecoder.js(-702810413)
                Return StringDecoder.js(-702810402)

            Case StringDecoder.js(-702810426)
                Return StringDecoder.js(-702810383)

            Case StringDecoder.js(-702810375)
                Return StringDecoder.js(-702818753)

            Case StringDecoder.js(-702810396)
                Return StringDecoder.js(-702810601)

            Case StringDecoder.js(-702810593)
                Return StringDecoder.js(-702819952)

            Case StringDecoder.js(-702810614)
                Return StringDecoder.js(-702810571)

            Case StringDecoder.js(-702810563)
                Return StringDecoder.js(-702810584)

            Case StringDecoder.js(-702810544)
                Return StringDecoder.js(-702810557)

            Case StringDecoder.js(-702810549)
                Return StringDecoder.js(-702810506)

            Case StringDecoder.js(-702810498)
                Return StringDecoder.js(-702818702)

            Case StringDecoder.js(-702810519)
                Return StringDecoder.js(-702818770)

            Case StringDecoder.js(-702811756)
                Return StringDecoder.js(-702818808)

            Case StringDecoder.js(-702811769)
                Return StringDecoder.js(-702818719)

            Case StringDecoder.js(-702811726)
                Return StringDecoder.js(-702819961)

            Case StringDecoder.js(-702811715)
                Return StringDecoder.js(-702811736)

            Case StringDecoder.js(-702811696)
                Return StringDecoder.js(-702811709)

            Case StringDecoder.js(-702811701)
                Return StringDecoder.js(-702811658)

            Case StringDecoder.js(-702811650)
                Return StringDecoder.js(-702819914)

            Case StringDecoder.js(-702811671)
                Return StringDecoder.js(-702811884)

            Case StringDecoder.js(-702811876)
                Return StringDecoder.js(-702811889)

            Case StringDecoder.js(-702811849)
                Return StringDecoder.js(-702811870)

            Case StringDecoder.js(-702811862)
                Return StringDecoder.js(-702811819)

            Case StringDecoder.js(-702811811)
                Return StringDecoder.js(-702811832)

            Case StringDecoder.js(-702811792)
                Return StringDecoder.js(-702811805)

            Case StringDecoder.js(-702811797)
                Return StringDecoder.js(-702812010)

            Case StringDecoder.js(-702812002)
                Return StringDecoder.js(-702812023)

            Case StringDecoder.js(-702811983)
                Return StringDecoder.js(-702811972)

            Case StringDecoder.js(-702811996)
                Return StringDecoder.js(-702819931)

            Case StringDecoder.js(-702811945)
                Return StringDecoder.js(-702811966)

            Case StringDecoder.js(-702811958)
                Return StringDecoder.js(-702811915)

            Case StringDecoder.js(-702811907)
                Return StringDecoder.js(-702811928)

            Case StringDecoder.js(-702812144)
                Return StringDecoder.js(-702812157)

            Case StringDecoder.js(-702812149)
                Return StringDecoder.js(-702812106)

            Case StringDecoder.js(-702812098)
                Return StringDecoder.js(-702812119)


        End Select

        ' String.Empty is the "no match" signal that ApplyReplacements tests for.
        LookupCodeName = String.Empty

    End Function

#End Region

#Region "Cartelle"

    ''' <summary>
    ''' The call order is fixed: read the configured folder, replace it when it is blank or missing
    ''' on disk, then add the trailing suffix.
    ''' </summary>
    Public Sub InitializeDataFolder()

        ' The default String.Empty makes a missing INI entry go down the fallback branch below.
        DataFolder = IniWriter.ReadValue(StringDecoder.js(-702819021), StringDecoder.js(-702819010), String.Empty)

        ' A configured folder that no longer exists is also replaced with the Documents-based
        ' default, so DataFolder always names an existing directory or one just created.
        If DataFolder.Length = 0 Then
            DataFolder = GetDataFolder()
        ElseIf Not DirectoryExists(DataFolder) Then
            DataFolder = GetDataFolder()
        End If

        ' Needed because GetDataFolder returns a path that does not end with the suffix string.
        EnsureDataFolderSeparator()

    End Sub

    ''' <summary>
    ''' Applies the EnsureTrailingSeparator check to the shared DataFolder field, so code that reads
    ''' DataFolder can append a file name to it directly.
    ''' </summary>
    Public Sub EnsureDataFolderSeparator()

        If Not Right(DataFolder, 1) = StringDecoder.js(-702818534) Then
            DataFolder = DataFolder & StringDecoder.js(-702818534)
        End If
    End Sub

#End Region

End Module
