<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MainMenu = New System.Windows.Forms.MenuStrip
        Me.DownloadsMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.AddUrlMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VideoInfoMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ErrorLogMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ConverterLogMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OptionsMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.SettingsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ParametersMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PluginsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.NewVersionMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContainerLabel = New System.Windows.Forms.Label
        Me.ComboContainer = New System.Windows.Forms.ComboBox
        Me.DownloadList = New System.Windows.Forms.ListView
        Me.VideoColumn = New System.Windows.Forms.ColumnHeader
        Me.ProgressColumn = New System.Windows.Forms.ColumnHeader
        Me.StatusColumn = New System.Windows.Forms.ColumnHeader
        Me.MainMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu
        '
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DownloadsMenu, Me.OptionsMenu, Me.HelpMenu})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.Size = New System.Drawing.Size(584, 24)
        Me.MainMenu.TabIndex = 0
        '
        'DownloadsMenu
        '
        Me.DownloadsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddUrlMenuItem, Me.VideoInfoMenuItem, Me.ErrorLogMenuItem, Me.ConverterLogMenuItem})
        Me.DownloadsMenu.Name = "DownloadsMenu"
        Me.DownloadsMenu.Text = "&Downloads"
        '
        'AddUrlMenuItem
        '
        Me.AddUrlMenuItem.Name = "AddUrlMenuItem"
        Me.AddUrlMenuItem.Text = "&Add URLs..."
        '
        'VideoInfoMenuItem
        '
        Me.VideoInfoMenuItem.Name = "VideoInfoMenuItem"
        Me.VideoInfoMenuItem.Text = "Video &info..."
        '
        'ErrorLogMenuItem
        '
        Me.ErrorLogMenuItem.Name = "ErrorLogMenuItem"
        Me.ErrorLogMenuItem.Text = "&Error log..."
        '
        'ConverterLogMenuItem
        '
        Me.ConverterLogMenuItem.Name = "ConverterLogMenuItem"
        Me.ConverterLogMenuItem.Text = "&FFmpeg log..."
        '
        'OptionsMenu
        '
        Me.OptionsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SettingsMenuItem, Me.ParametersMenuItem, Me.PluginsMenuItem})
        Me.OptionsMenu.Name = "OptionsMenu"
        Me.OptionsMenu.Text = "&Options"
        '
        'SettingsMenuItem
        '
        Me.SettingsMenuItem.Name = "SettingsMenuItem"
        Me.SettingsMenuItem.Text = "&Settings..."
        '
        'ParametersMenuItem
        '
        Me.ParametersMenuItem.Name = "ParametersMenuItem"
        Me.ParametersMenuItem.Text = "&Parameters..."
        '
        'PluginsMenuItem
        '
        Me.PluginsMenuItem.Name = "PluginsMenuItem"
        Me.PluginsMenuItem.Text = "P&lugins..."
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewVersionMenuItem, Me.AboutMenuItem})
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Text = "&Help"
        '
        'NewVersionMenuItem
        '
        Me.NewVersionMenuItem.Name = "NewVersionMenuItem"
        Me.NewVersionMenuItem.Text = "&New version..."
        '
        'AboutMenuItem
        '
        Me.AboutMenuItem.Name = "AboutMenuItem"
        Me.AboutMenuItem.Text = "&About..."
        '
        'ContainerLabel
        '
        Me.ContainerLabel.Location = New System.Drawing.Point(12, 33)
        Me.ContainerLabel.Name = "ContainerLabel"
        Me.ContainerLabel.Size = New System.Drawing.Size(62, 17)
        Me.ContainerLabel.TabIndex = 1
        Me.ContainerLabel.Text = "Container:"
        '
        'ComboContainer
        '
        Me.ComboContainer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboContainer.FormattingEnabled = True
        Me.ComboContainer.Items.AddRange(New Object() {".MP4", ".WMV", ".FLV", ".FLAC", ".MP3", ".WMA", ".AAC", ".3GP", ".AVI", ".OGG", ".WAV", ".MP2", ".3G2", ".M4V", ".M4A", ".MPEG", ".AC3", "Advanced"})
        Me.ComboContainer.Location = New System.Drawing.Point(80, 30)
        Me.ComboContainer.Name = "ComboContainer"
        Me.ComboContainer.Size = New System.Drawing.Size(121, 21)
        Me.ComboContainer.TabIndex = 2
        '
        'DownloadList
        '
        Me.DownloadList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DownloadList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.VideoColumn, Me.ProgressColumn, Me.StatusColumn})
        Me.DownloadList.FullRowSelect = True
        Me.DownloadList.GridLines = True
        Me.DownloadList.HideSelection = False
        Me.DownloadList.Location = New System.Drawing.Point(12, 57)
        Me.DownloadList.MultiSelect = False
        Me.DownloadList.Name = "DownloadList"
        Me.DownloadList.Size = New System.Drawing.Size(560, 292)
        Me.DownloadList.TabIndex = 3
        Me.DownloadList.UseCompatibleStateImageBehavior = False
        Me.DownloadList.View = System.Windows.Forms.View.Details
        '
        'VideoColumn
        '
        Me.VideoColumn.Text = "Video"
        Me.VideoColumn.Width = 320
        '
        'ProgressColumn
        '
        Me.ProgressColumn.Text = "Progress"
        Me.ProgressColumn.Width = 140
        '
        'StatusColumn
        '
        Me.StatusColumn.Text = "Status"
        Me.StatusColumn.Width = 90
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 361)
        Me.Controls.Add(Me.DownloadList)
        Me.Controls.Add(Me.ComboContainer)
        Me.Controls.Add(Me.ContainerLabel)
        Me.Controls.Add(Me.MainMenu)
        Me.MainMenuStrip = Me.MainMenu
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FreeVimeoDownloader"
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents DownloadsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddUrlMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VideoInfoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ErrorLogMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConverterLogMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParametersMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PluginsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewVersionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContainerLabel As System.Windows.Forms.Label
    Friend WithEvents ComboContainer As System.Windows.Forms.ComboBox
    Friend WithEvents DownloadList As System.Windows.Forms.ListView
    Friend WithEvents VideoColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents ProgressColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents StatusColumn As System.Windows.Forms.ColumnHeader
End Class
