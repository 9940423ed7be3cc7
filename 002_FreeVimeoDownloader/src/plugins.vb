' Lists the plugin script files found in the "plugin" folder under the application's startup path,
' with each file's name and the author and version read from inside it. On load, the form takes
' its captions from UiStrings, clears the list and scans the folder. Double-clicking a row, or
' clicking Label3, passes a path to IniWriter.OpenInFolder.
Imports System.IO
Imports System.Windows.Forms

Public Class plugins

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads every line of the file. A line whose first characters are "[author]" or "[version]" in
    ''' any case sets that ByRef value to the line without the marker. A later matching line
    ''' overwrites an earlier one, and if no line matches, the caller's value is left as it was.
    ''' </summary>
    Sub LoadInfo(ByVal plugins As String, ByRef author As String, ByRef version As String)
        Dim sr As StreamReader = File.OpenText(plugins)
        Dim sCurrentLine As String
        While sr.EndOfStream = False
            sCurrentLine = sr.ReadLine
            If Mid(sCurrentLine, 1, 8).ToLower = "[author]" Then author = Replace(sCurrentLine, "[author]", String.Empty)
            If Mid(sCurrentLine, 1, 9).ToLower = "[version]" Then version = Replace(sCurrentLine, "[version]", String.Empty)
        End While
        sr.Close()
    End Sub

    Private Sub LoadPlugin()
        Dim nPlugIns As Integer = 0
        ' Dir with these attribute flags returns the first folder entry, and each Dir() call
        ' further down returns the next one until it returns an empty string.
        Dim s As String = Dir(Application.StartupPath & "\plugin\", Microsoft.VisualBasic.FileAttribute.Directory Or Microsoft.VisualBasic.FileAttribute.Archive Or Microsoft.VisualBasic.FileAttribute.Hidden Or Microsoft.VisualBasic.FileAttribute.System)
        While Not s = String.Empty
            If Not s = "." And Not s = ".." Then
                ' The flags above also return subfolders, so any entry with the Directory
                ' attribute is skipped here.
                If (GetAttr(Application.StartupPath & "\plugin\" & s) And Microsoft.VisualBasic.FileAttribute.Directory) <> Microsoft.VisualBasic.FileAttribute.Directory Then
                    ' Compares the last three characters, so "Foo.vb" gives Mid(s, 4, 3) = ".vb".
                    If Mid(s, Len(s) - 2, 3) = ".vb" Then
                        Dim sPluginName As String = String.Empty
                        Dim sVersion As String = String.Empty
                        LoadInfo(Application.StartupPath & "\plugin\" & s, sPluginName, sVersion)

                        Dim item As New ListViewItem()
                        ' Drops the three-character extension, so "Foo.vb" is shown as "Foo".
                        item.Text = Mid(s, 1, Len(s) - 3)
                        ' Keeps the full path for the double-click handler.
                        item.Tag = Application.StartupPath & "\plugin\" & s
                        item.ImageIndex = 0

                        ' Sub items are added in column order: author in column 1, then version in
                        ' column 2.
                        Dim subItem As New ListViewItem.ListViewSubItem()
                        subItem.Text = sPluginName
                        item.SubItems.Add(subItem)

                        Dim subItem1 As New ListViewItem.ListViewSubItem()
                        subItem1.Text = sVersion
                        item.SubItems.Add(subItem1)
                        ListView1.Items.Add(item)

                    End If
                End If
            End If
            s = Dir()
        End While
    End Sub

    Private Sub plugins_Translate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = UiStrings.PluginsTitle
        Label1.Text = UiStrings.PluginsIntro
        Label3.Text = UiStrings.PluginsWebsite
        ListView1.Columns(0).Text = UiStrings.PluginColumn
        ListView1.Columns(1).Text = UiStrings.AuthorColumn
        ListView1.Columns(2).Text = UiStrings.VersionColumn
        Label2.Text = UiStrings.PluginsFolderNote
        Button1.Text = UiStrings.PluginsClose
        ' The list is cleared before scanning so that rows are not duplicated.
        ListView1.Items.Clear()
        LoadPlugin()
    End Sub

    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        If ListView1.SelectedItems Is Nothing Then Exit Sub
        If ListView1.SelectedItems.Count = 0 Then Exit Sub
        IniWriter.OpenInFolder(CStr(ListView1.SelectedItems(0).Tag), Application.StartupPath & "\plugin\", String.Empty)
    End Sub

    Private Sub Label3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.Click
        IniWriter.OpenInFolder(Application.StartupPath & "\plugin\", Application.StartupPath & "\plugin\", String.Empty)
    End Sub
End Class
