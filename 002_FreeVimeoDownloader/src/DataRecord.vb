' Holds one item's state as public fields with no methods of its own, under strict typing, plus a
' DownloadTask reference declared WithEvents and a private callback taking two strings.
Option Strict On
Imports System.Text.Encoding
Imports Interfaces

Public NotInheritable Class DataRecord
    Public Url, VideoLink, TertiaryText, QuaternaryText As String
    Public FirstLength, SecondLength As Long
    Public IsFlagged As Boolean
    Public NoteText, AltNoteText As String
    Public FirstTicks, SecondTicks, TickLimit As Long
    Public CodeText As String
    Public TickStamp As Long
    Public Timestamp As Date
    Public Started, Finished, FlagThree, FlagFour, FlagFive As Boolean
    Public TitleText As String
    Public Ordinal As Integer
    Public SubtitleText As String
    ''' <summary>
    ''' Because this field is WithEvents, any Handles clauses for its events follow whichever task
    ''' is assigned here.
    ''' </summary>
    Friend WithEvents myConverter As DownloadTask
    Public LevelCount, LevelLimit As Integer
    Public SizeTotal As Long
    Private Delegate Sub TextHandler(ByVal p0 As String, ByVal p1 As String)
    Private textCallback As TextHandler
    Private stateFlag As Boolean
End Class
