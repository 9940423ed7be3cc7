''' <summary>
''' Initialize is the only place the IHost arrives, so keep it for getDownloadLink, which returns
''' its results through ByRef outLink and outTitle.
''' </summary>
Public Interface IScript

    ''' <summary>
    ''' Initialisierung des Hosts
    ''' </summary>
    ''' <param name="Host">Host</param>
    Sub Initialize(ByVal Host As IHost)

    ''' <summary>
    ''' Diese Subroutine enthält die eigentlichen Scripte.
    ''' </summary>
    ''' <param name="inURL">Eingangs-URL</param>
    ''' <param name="outLink">Link zum Video</param>
    ''' <param name="outTitle">Titel des Videos</param>
    Sub getDownloadLink(ByVal inURL As String, ByRef outLink As String, ByRef outTitle As String)

End Interface
