<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class settings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(settings))
        Me.OkButton = New System.Windows.Forms.Button
        Me.CancelButton = New System.Windows.Forms.Button
        Me.DefaultsButton = New System.Windows.Forms.Button
        Me.MainTabControl = New System.Windows.Forms.TabControl
        Me.GeneralTabPage = New System.Windows.Forms.TabPage
        Me.ABitrateCombo = New System.Windows.Forms.ComboBox
        Me.VideoPanel = New System.Windows.Forms.Panel
        Me.BitrateValueLabel = New System.Windows.Forms.Label
        Me.BitrateTrackBar = New System.Windows.Forms.TrackBar
        Me.SliderLabel = New System.Windows.Forms.Label
        Me.FpsCombo = New System.Windows.Forms.ComboBox
        Me.FpsLabel = New System.Windows.Forms.Label
        Me.AspectCombo = New System.Windows.Forms.ComboBox
        Me.AspectLabel = New System.Windows.Forms.Label
        Me.SizeCombo = New System.Windows.Forms.ComboBox
        Me.SizeLabel = New System.Windows.Forms.Label
        Me.VCodecCombo = New System.Windows.Forms.ComboBox
        Me.VCodecLabel = New System.Windows.Forms.Label
        Me.ABitrateLabel = New System.Windows.Forms.Label
        Me.ChannelCombo = New System.Windows.Forms.ComboBox
        Me.ChannelLabel = New System.Windows.Forms.Label
        Me.FrequencyCombo = New System.Windows.Forms.ComboBox
        Me.FrequencyLabel = New System.Windows.Forms.Label
        Me.AudioCodecCombo = New System.Windows.Forms.ComboBox
        Me.AudioCodecLabel = New System.Windows.Forms.Label
        Me.AdvancedTabPage = New System.Windows.Forms.TabPage
        Me.AdvancedFormatTextBox = New System.Windows.Forms.TextBox
        Me.NoticeLabel = New System.Windows.Forms.Label
        Me.AdvancedCodecTextBox = New System.Windows.Forms.TextBox
        Me.AdvancedCheckBox = New System.Windows.Forms.CheckBox
        Me.MainTabControl.SuspendLayout()
        Me.GeneralTabPage.SuspendLayout()
        Me.VideoPanel.SuspendLayout()
        CType(Me.BitrateTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AdvancedTabPage.SuspendLayout()
        Me.SuspendLayout()
        '
        'OkButton
        '
        Me.OkButton.Location = New System.Drawing.Point(255, 345)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(78, 25)
        Me.OkButton.TabIndex = 18
        Me.OkButton.Text = "Cancel"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.Location = New System.Drawing.Point(12, 345)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(77, 25)
        Me.CancelButton.TabIndex = 19
        Me.CancelButton.Text = "Save"
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'DefaultsButton
        '
        Me.DefaultsButton.Location = New System.Drawing.Point(157, 345)
        Me.DefaultsButton.Name = "DefaultsButton"
        Me.DefaultsButton.Size = New System.Drawing.Size(92, 25)
        Me.DefaultsButton.TabIndex = 24
        Me.DefaultsButton.Text = "Reset To Default"
        Me.DefaultsButton.UseVisualStyleBackColor = True
        '
        'MainTabControl
        '
        Me.MainTabControl.Controls.Add(Me.GeneralTabPage)
        Me.MainTabControl.Controls.Add(Me.AdvancedTabPage)
        Me.MainTabControl.Location = New System.Drawing.Point(12, 12)
        Me.MainTabControl.Name = "MainTabControl"
        Me.MainTabControl.SelectedIndex = 0
        Me.MainTabControl.Size = New System.Drawing.Size(321, 327)
        Me.MainTabControl.TabIndex = 25
        '
        'GeneralTabPage
        '
        Me.GeneralTabPage.Controls.Add(Me.ABitrateCombo)
        Me.GeneralTabPage.Controls.Add(Me.VideoPanel)
        Me.GeneralTabPage.Controls.Add(Me.ABitrateLabel)
        Me.GeneralTabPage.Controls.Add(Me.ChannelCombo)
        Me.GeneralTabPage.Controls.Add(Me.ChannelLabel)
        Me.GeneralTabPage.Controls.Add(Me.FrequencyCombo)
        Me.GeneralTabPage.Controls.Add(Me.FrequencyLabel)
        Me.GeneralTabPage.Controls.Add(Me.AudioCodecCombo)
        Me.GeneralTabPage.Controls.Add(Me.AudioCodecLabel)
        Me.GeneralTabPage.Location = New System.Drawing.Point(4, 22)
        Me.GeneralTabPage.Name = "GeneralTabPage"
        Me.GeneralTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.GeneralTabPage.Size = New System.Drawing.Size(313, 301)
        Me.GeneralTabPage.TabIndex = 0
        Me.GeneralTabPage.Text = "Simple"
        Me.GeneralTabPage.UseVisualStyleBackColor = True
        '
        'ABitrateCombo
        '
        Me.ABitrateCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ABitrateCombo.FormattingEnabled = True
        Me.ABitrateCombo.Location = New System.Drawing.Point(90, 248)
        Me.ABitrateCombo.Name = "ABitrateCombo"
        Me.ABitrateCombo.Size = New System.Drawing.Size(170, 21)
        Me.ABitrateCombo.TabIndex = 45
        '
        'VideoPanel
        '
        Me.VideoPanel.Controls.Add(Me.BitrateValueLabel)
        Me.VideoPanel.Controls.Add(Me.BitrateTrackBar)
        Me.VideoPanel.Controls.Add(Me.SliderLabel)
        Me.VideoPanel.Controls.Add(Me.FpsCombo)
        Me.VideoPanel.Controls.Add(Me.FpsLabel)
        Me.VideoPanel.Controls.Add(Me.AspectCombo)
        Me.VideoPanel.Controls.Add(Me.AspectLabel)
        Me.VideoPanel.Controls.Add(Me.SizeCombo)
        Me.VideoPanel.Controls.Add(Me.SizeLabel)
        Me.VideoPanel.Controls.Add(Me.VCodecCombo)
        Me.VideoPanel.Controls.Add(Me.VCodecLabel)
        Me.VideoPanel.Location = New System.Drawing.Point(0, -4)
        Me.VideoPanel.Name = "VideoPanel"
        Me.VideoPanel.Size = New System.Drawing.Size(314, 161)
        Me.VideoPanel.TabIndex = 44
        '
        'BitrateValueLabel
        '
        Me.BitrateValueLabel.AutoSize = True
        Me.BitrateValueLabel.Location = New System.Drawing.Point(217, 130)
        Me.BitrateValueLabel.Name = "BitrateValueLabel"
        Me.BitrateValueLabel.Size = New System.Drawing.Size(53, 13)
        Me.BitrateValueLabel.TabIndex = 53
        Me.BitrateValueLabel.Text = "Quality %"
        '
        'BitrateTrackBar
        '
        Me.BitrateTrackBar.BackColor = System.Drawing.Color.White
        Me.BitrateTrackBar.LargeChange = 1
        Me.BitrateTrackBar.Location = New System.Drawing.Point(91, 126)
        Me.BitrateTrackBar.Maximum = 15000
        Me.BitrateTrackBar.Minimum = 160
        Me.BitrateTrackBar.Name = "BitrateTrackBar"
        Me.BitrateTrackBar.Size = New System.Drawing.Size(122, 45)
        Me.BitrateTrackBar.TabIndex = 52
        Me.BitrateTrackBar.TickFrequency = 1000
        Me.BitrateTrackBar.Value = 650
        '
        'SliderLabel
        '
        Me.SliderLabel.Location = New System.Drawing.Point(16, 127)
        Me.SliderLabel.Name = "SliderLabel"
        Me.SliderLabel.Size = New System.Drawing.Size(71, 16)
        Me.SliderLabel.TabIndex = 51
        Me.SliderLabel.Text = "Video Bitrate"
        '
        'FpsCombo
        '
        Me.FpsCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FpsCombo.FormattingEnabled = True
        Me.FpsCombo.Location = New System.Drawing.Point(90, 97)
        Me.FpsCombo.Name = "FpsCombo"
        Me.FpsCombo.Size = New System.Drawing.Size(170, 21)
        Me.FpsCombo.TabIndex = 50
        '
        'FpsLabel
        '
        Me.FpsLabel.Location = New System.Drawing.Point(16, 100)
        Me.FpsLabel.Name = "FpsLabel"
        Me.FpsLabel.Size = New System.Drawing.Size(71, 18)
        Me.FpsLabel.TabIndex = 49
        Me.FpsLabel.Text = "Fps"
        '
        'AspectCombo
        '
        Me.AspectCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AspectCombo.FormattingEnabled = True
        Me.AspectCombo.Location = New System.Drawing.Point(90, 70)
        Me.AspectCombo.Name = "AspectCombo"
        Me.AspectCombo.Size = New System.Drawing.Size(170, 21)
        Me.AspectCombo.TabIndex = 48
        '
        'AspectLabel
        '
        Me.AspectLabel.Location = New System.Drawing.Point(16, 73)
        Me.AspectLabel.Name = "AspectLabel"
        Me.AspectLabel.Size = New System.Drawing.Size(71, 18)
        Me.AspectLabel.TabIndex = 47
        Me.AspectLabel.Text = "Aspect"
        '
        'SizeCombo
        '
        Me.SizeCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SizeCombo.FormattingEnabled = True
        Me.SizeCombo.Location = New System.Drawing.Point(90, 43)
        Me.SizeCombo.Name = "SizeCombo"
        Me.SizeCombo.Size = New System.Drawing.Size(170, 21)
        Me.SizeCombo.TabIndex = 46
        '
        'SizeLabel
        '
        Me.SizeLabel.Location = New System.Drawing.Point(16, 46)
        Me.SizeLabel.Name = "SizeLabel"
        Me.SizeLabel.Size = New System.Drawing.Size(71, 18)
        Me.SizeLabel.TabIndex = 45
        Me.SizeLabel.Text = "Size"
        '
        'VCodecCombo
        '
        Me.VCodecCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.VCodecCombo.FormattingEnabled = True
        Me.VCodecCombo.Location = New System.Drawing.Point(90, 16)
        Me.VCodecCombo.Name = "VCodecCombo"
        Me.VCodecCombo.Size = New System.Drawing.Size(170, 21)
        Me.VCodecCombo.TabIndex = 44
        '
        'VCodecLabel
        '
        Me.VCodecLabel.Location = New System.Drawing.Point(16, 19)
        Me.VCodecLabel.Name = "VCodecLabel"
        Me.VCodecLabel.Size = New System.Drawing.Size(71, 13)
        Me.VCodecLabel.TabIndex = 43
        Me.VCodecLabel.Text = "Video Codec"
        '
        'ABitrateLabel
        '
        Me.ABitrateLabel.Location = New System.Drawing.Point(16, 254)
        Me.ABitrateLabel.Name = "ABitrateLabel"
        Me.ABitrateLabel.Size = New System.Drawing.Size(71, 13)
        Me.ABitrateLabel.TabIndex = 39
        Me.ABitrateLabel.Text = "Audio Bitrate"
        '
        'ChannelCombo
        '
        Me.ChannelCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ChannelCombo.FormattingEnabled = True
        Me.ChannelCombo.Location = New System.Drawing.Point(90, 221)
        Me.ChannelCombo.Name = "ChannelCombo"
        Me.ChannelCombo.Size = New System.Drawing.Size(170, 21)
        Me.ChannelCombo.TabIndex = 38
        '
        'ChannelLabel
        '
        Me.ChannelLabel.Location = New System.Drawing.Point(16, 224)
        Me.ChannelLabel.Name = "ChannelLabel"
        Me.ChannelLabel.Size = New System.Drawing.Size(71, 18)
        Me.ChannelLabel.TabIndex = 37
        Me.ChannelLabel.Text = "Audio Channel"
        '
        'FrequencyCombo
        '
        Me.FrequencyCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FrequencyCombo.FormattingEnabled = True
        Me.FrequencyCombo.Location = New System.Drawing.Point(90, 194)
        Me.FrequencyCombo.Name = "FrequencyCombo"
        Me.FrequencyCombo.Size = New System.Drawing.Size(170, 21)
        Me.FrequencyCombo.TabIndex = 36
        '
        'FrequencyLabel
        '
        Me.FrequencyLabel.Location = New System.Drawing.Point(16, 197)
        Me.FrequencyLabel.Name = "FrequencyLabel"
        Me.FrequencyLabel.Size = New System.Drawing.Size(71, 18)
        Me.FrequencyLabel.TabIndex = 35
        Me.FrequencyLabel.Text = "Audio Rate"
        '
        'AudioCodecCombo
        '
        Me.AudioCodecCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AudioCodecCombo.FormattingEnabled = True
        Me.AudioCodecCombo.Location = New System.Drawing.Point(90, 167)
        Me.AudioCodecCombo.Name = "AudioCodecCombo"
        Me.AudioCodecCombo.Size = New System.Drawing.Size(170, 21)
        Me.AudioCodecCombo.TabIndex = 34
        '
        'AudioCodecLabel
        '
        Me.AudioCodecLabel.Location = New System.Drawing.Point(16, 170)
        Me.AudioCodecLabel.Name = "AudioCodecLabel"
        Me.AudioCodecLabel.Size = New System.Drawing.Size(71, 13)
        Me.AudioCodecLabel.TabIndex = 33
        Me.AudioCodecLabel.Text = "Audio Codec"
        '
        'AdvancedTabPage
        '
        Me.AdvancedTabPage.Controls.Add(Me.AdvancedFormatTextBox)
        Me.AdvancedTabPage.Controls.Add(Me.NoticeLabel)
        Me.AdvancedTabPage.Controls.Add(Me.AdvancedCodecTextBox)
        Me.AdvancedTabPage.Controls.Add(Me.AdvancedCheckBox)
        Me.AdvancedTabPage.Location = New System.Drawing.Point(4, 22)
        Me.AdvancedTabPage.Name = "AdvancedTabPage"
        Me.AdvancedTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.AdvancedTabPage.Size = New System.Drawing.Size(313, 301)
        Me.AdvancedTabPage.TabIndex = 1
        Me.AdvancedTabPage.Text = "Advanced"
        Me.AdvancedTabPage.UseVisualStyleBackColor = True
        '
        'AdvancedFormatTextBox
        '
        Me.AdvancedFormatTextBox.Location = New System.Drawing.Point(261, 12)
        Me.AdvancedFormatTextBox.Name = "AdvancedFormatTextBox"
        Me.AdvancedFormatTextBox.Size = New System.Drawing.Size(40, 20)
        Me.AdvancedFormatTextBox.TabIndex = 3
        Me.AdvancedFormatTextBox.Text = "mp4"
        '
        'NoticeLabel
        '
        Me.NoticeLabel.Location = New System.Drawing.Point(154, 15)
        Me.NoticeLabel.Name = "NoticeLabel"
        Me.NoticeLabel.Size = New System.Drawing.Size(101, 17)
        Me.NoticeLabel.TabIndex = 2
        Me.NoticeLabel.Text = "Advanced file type:"
        '
        'AdvancedCodecTextBox
        '
        Me.AdvancedCodecTextBox.Location = New System.Drawing.Point(13, 39)
        Me.AdvancedCodecTextBox.Multiline = True
        Me.AdvancedCodecTextBox.Name = "AdvancedCodecTextBox"
        Me.AdvancedCodecTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.AdvancedCodecTextBox.Size = New System.Drawing.Size(289, 247)
        Me.AdvancedCodecTextBox.TabIndex = 1
        Me.AdvancedCodecTextBox.Text = "-i [URL] -c copy [OUTPUT_FILE]"
        '
        'AdvancedCheckBox
        '
        Me.AdvancedCheckBox.Location = New System.Drawing.Point(12, 14)
        Me.AdvancedCheckBox.Name = "AdvancedCheckBox"
        Me.AdvancedCheckBox.Size = New System.Drawing.Size(136, 19)
        Me.AdvancedCheckBox.TabIndex = 0
        Me.AdvancedCheckBox.Text = "Enable advanced mode"
        Me.AdvancedCheckBox.UseVisualStyleBackColor = True
        '
        'settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(342, 376)
        Me.Controls.Add(Me.MainTabControl)
        Me.Controls.Add(Me.DefaultsButton)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.OkButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "settings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Settings"
        Me.TopMost = True
        Me.MainTabControl.ResumeLayout(False)
        Me.GeneralTabPage.ResumeLayout(False)
        Me.VideoPanel.ResumeLayout(False)
        Me.VideoPanel.PerformLayout()
        CType(Me.BitrateTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AdvancedTabPage.ResumeLayout(False)
        Me.AdvancedTabPage.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend Shadows WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents DefaultsButton As System.Windows.Forms.Button
    Friend WithEvents MainTabControl As System.Windows.Forms.TabControl
    Friend WithEvents GeneralTabPage As System.Windows.Forms.TabPage
    Friend WithEvents ABitrateLabel As System.Windows.Forms.Label
    Friend WithEvents ChannelCombo As System.Windows.Forms.ComboBox
    Friend WithEvents ChannelLabel As System.Windows.Forms.Label
    Friend WithEvents FrequencyCombo As System.Windows.Forms.ComboBox
    Friend WithEvents FrequencyLabel As System.Windows.Forms.Label
    Friend WithEvents AudioCodecCombo As System.Windows.Forms.ComboBox
    Friend WithEvents AudioCodecLabel As System.Windows.Forms.Label
    Friend WithEvents AdvancedTabPage As System.Windows.Forms.TabPage
    Friend WithEvents AdvancedCodecTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AdvancedCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents VideoPanel As System.Windows.Forms.Panel
    Friend WithEvents BitrateValueLabel As System.Windows.Forms.Label
    Friend WithEvents BitrateTrackBar As System.Windows.Forms.TrackBar
    Friend WithEvents SliderLabel As System.Windows.Forms.Label
    Friend WithEvents FpsCombo As System.Windows.Forms.ComboBox
    Friend WithEvents FpsLabel As System.Windows.Forms.Label
    Friend WithEvents AspectCombo As System.Windows.Forms.ComboBox
    Friend WithEvents AspectLabel As System.Windows.Forms.Label
    Friend WithEvents SizeCombo As System.Windows.Forms.ComboBox
    Friend WithEvents SizeLabel As System.Windows.Forms.Label
    Friend WithEvents VCodecCombo As System.Windows.Forms.ComboBox
    Friend WithEvents VCodecLabel As System.Windows.Forms.Label
    Friend WithEvents AdvancedFormatTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NoticeLabel As System.Windows.Forms.Label
    Friend WithEvents ABitrateCombo As System.Windows.Forms.ComboBox
End Class
