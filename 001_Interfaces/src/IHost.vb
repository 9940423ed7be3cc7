''' <summary>
''' Services the host offers to script plug-ins. hostRGetString and hostReplaceHtmlCode take their
''' arguments ByRef, so an implementation can reassign the caller's variables. StringLoop is a
''' Short, so the search start cannot go above 32767, and it defaults to 1 when omitted.
''' </summary>
Public Interface IHost

    ''' <summary>
    ''' gibt eine MessageBox zur verfügung
    ''' </summary>
    ''' <param name="Message">Nachricht für die Messagebox</param>
    Sub hostShowMessage(ByVal Message As String)


    ''' <summary>
    ''' entfernt ungültige Zeichen in dem uebergebenen String
    ''' </summary>
    ''' <param name="filename">Dateiname</param>
    Function hostRemoveInvalidChar(ByVal filename As String) As String


    ''' <summary>
    ''' erstetzt die HTML-zeichen mit lesbaren
    ''' </summary>
    ''' <param name="myString">Zu behandelnder String</param>
    Function hostDecodeHTML(ByVal myString As String) As String

    ''' <summary>
    ''' holt aus einem String ein gewünschtes Rückgabestrings
    ''' </summary>
    ''' <param name="MainString">Zu behandelnden String</param>
    ''' <param name="StringBefore">String vor dem gewünschtes Rückgabestrings</param>
    ''' <param name="StringAfter">String nach dem gewünschtes Rückgabestrings</param>
    ''' <param name="StringLoop">Start der Suche </param>
    ''' <param name="CapsSensetive">True prueft "A" und "a" als gleich, False unterscheidet zwischen Groß und Kleinschreibung</param>
    Function hostRGetString(ByRef MainString As String, ByRef StringBefore As String, ByRef StringAfter As String, Optional ByRef StringLoop As Short = 1, Optional ByRef CapsSensetive As Boolean = False) As String

    ''' <summary>
    ''' Ersetzt html-codierte Zeichen durch lesbare Zeichen
    ''' </summary>
    ''' <param name="VideoSource">Zu behandelnden String</param>
    Function hostReplaceHtmlCode(ByRef VideoSource As String) As String

    ''' <summary>
    ''' ruft die Source einer angegebenen Webseite ab
    ''' </summary>
    ''' <param name="URL">URL der Webseite</param>
    Function hostDownloadURLSource(ByVal URL As String) As String

End Interface
