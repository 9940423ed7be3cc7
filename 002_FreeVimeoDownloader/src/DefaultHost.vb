''' <summary>
''' Sealed and without fields, so instances carry no state: each service hands on to the helpers in
''' DownloadHelpers.
''' </summary>
Public NotInheritable Class DefaultHost
    Implements Interfaces.IHost

    Public Sub hostShowMessage(ByVal Message As String) Implements Interfaces.IHost.hostShowMessage
        MsgBox(Message)
    End Sub

    Public Function hostRemoveInvalidChar(ByVal filename As String) As String Implements Interfaces.IHost.hostRemoveInvalidChar
        Return DownloadHelpers.RemoveInvalidFileNameChars(filename)
    End Function

    Public Function hostDecodeHTML(ByVal myString As String) As String Implements Interfaces.IHost.hostDecodeHTML
        Return DownloadHelpers.ApplyReplacements(myString)
    End Function

    ''' <summary>
    ''' The text between StringBefore and StringAfter, where StringBefore is found at or after the
    ''' 1-based position StringLoop; "" when either is not found.
    ''' </summary>
    Public Function hostRGetString(ByRef MainString As String, ByRef StringBefore As String, ByRef StringAfter As String, Optional ByRef StringLoop As Short = 1, Optional ByRef CapsSensetive As Boolean = False) As String Implements Interfaces.IHost.hostRGetString
        Dim compare As CompareMethod = If(CapsSensetive, CompareMethod.Text, CompareMethod.Binary)
        Dim first As Integer = InStr(StringLoop, MainString, StringBefore, compare)
        If first = 0 Then Return String.Empty
        first += Len(StringBefore)
        Dim last As Integer = InStr(first, MainString, StringAfter, compare)
        If last = 0 Then Return String.Empty
        Return Mid(MainString, first, last - first)
    End Function

    Public Function hostReplaceHtmlCode(ByRef VideoSource As String) As String Implements Interfaces.IHost.hostReplaceHtmlCode
        Return DownloadHelpers.ApplyReplacements(VideoSource)
    End Function

    Public Function hostDownloadURLSource(ByVal URL As String) As String Implements Interfaces.IHost.hostDownloadURLSource
        Return DownloadHelpers.FetchUrlText(URL)
    End Function

End Class
