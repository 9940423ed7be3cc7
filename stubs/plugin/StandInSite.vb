#If False Then
[author] stand-in
[version] 1.0
#End If
' Stand-in plug-in for the stand-in video site in stubs/site, which the start command serves on
' this machine: it reads a page under /video/ with System.Net.WebClient, and the host finds the
' page's title and the link of its video.
Imports Interfaces

Public Class StandInSite
    Implements IScript

    Private scriptHost As IHost

    Public Sub Initialize(ByVal Host As IHost) Implements IScript.Initialize
        scriptHost = Host
    End Sub

    Public Sub getDownloadLink(ByVal inURL As String, ByRef outLink As String, ByRef outTitle As String) Implements IScript.getDownloadLink
        If Not inURL.Contains("/video/") Then Exit Sub
        Dim page As String = New System.Net.WebClient().DownloadString(inURL)
        Dim link As String = scriptHost.hostRGetString(page, "<video src=""", """", 1, True)
        If link = String.Empty Then Exit Sub
        outLink = New System.Uri(New System.Uri(inURL), link).ToString()
        outTitle = scriptHost.hostDecodeHTML(scriptHost.hostRGetString(page, "<title>", "</title>", 1, True))
    End Sub

End Class
