Imports System.IO

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test starts from no saved settings, a data folder of its own, the test plug-in in plugin\
''' and the default container.
''' </summary>
Public MustInherit Class ProgramTest

    Protected ReadOnly DataFolder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()) & "/"

    ''' <summary>
    ''' Knows the URLs "test:" & a file: its link is the file and its title the file's name.
    ''' </summary>
    Private Const TestPlugin As String =
        "#If False Then" & vbLf & "[author] Test Author" & vbLf & "[version] 2.5" & vbLf & "#End If" & vbLf &
        "Public Class TestSite : Implements Interfaces.IScript" & vbLf &
        "    Public Sub Initialize(ByVal Host As Interfaces.IHost) Implements Interfaces.IScript.Initialize : End Sub" & vbLf &
        "    Public Sub getDownloadLink(ByVal inURL As String, ByRef outLink As String, ByRef outTitle As String) Implements Interfaces.IScript.getDownloadLink" & vbLf &
        "        If Not inURL.StartsWith(""test:"") Then Exit Sub" & vbLf &
        "        outLink = inURL.Substring(5) : outTitle = System.IO.Path.GetFileNameWithoutExtension(outLink)" & vbLf &
        "    End Sub" & vbLf & "End Class" & vbLf

    Protected Sub New()
        For Each file As String In Directory.GetFiles(Application.StartupPath, "*.ini")
            System.IO.File.Delete(file)
        Next
        System.IO.File.Delete(Path.Combine(Application.StartupPath, AppSettings.SettingsFileName))
        Directory.CreateDirectory(Path.Combine(Application.StartupPath, "plugin"))
        System.IO.File.WriteAllText(Path.Combine(Application.StartupPath, "plugin", "TestSite.vb"), TestPlugin)
        Directory.CreateDirectory(DataFolder)
        IniWriter.WriteKeyValue(StringDecoder.js(-702819021), StringDecoder.js(-702819010), DataFolder)
        DownloadHelpers.Entries = Nothing
        AppSettings.CONTAINER = ".MP4"
        AppSettings.setMP4()
    End Sub

    ''' <summary>
    ''' Runs click, and action on the dialog of type T that click opens.
    ''' </summary>
    Protected Shared Sub WithDialog(Of T As Form)(ByVal click As Action, ByVal action As Action(Of T))
        Dim timer As New Timer
        timer.Interval = 50
        AddHandler timer.Tick,
            Sub()
                For Each form As Form In Application.OpenForms
                    If TypeOf form Is T AndAlso form.Visible Then
                        timer.Stop()
                        action(CType(form, T))
                        Exit For
                    End If
                Next
            End Sub
        timer.Start()
        click()
        timer.Dispose()
    End Sub

    Protected Shared Function ShowMainForm() As MainForm
        Dim window As New MainForm
        window.Show()
        Application.DoEvents()
        Return window
    End Function

End Class
