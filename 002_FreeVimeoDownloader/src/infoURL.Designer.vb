<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class infoURL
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(infoURL))
        Me.CloseButton = New System.Windows.Forms.Button
        Me.IntroLabel = New System.Windows.Forms.Label
        Me.UrlTextBox = New System.Windows.Forms.TextBox
        Me.VideoTextBox = New System.Windows.Forms.TextBox
        Me.VideoLabel = New System.Windows.Forms.Label
        Me.UrlIcon = New System.Windows.Forms.Label
        Me.VideoIcon = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.CloseButton.Location = New System.Drawing.Point(140, 255)
        Me.CloseButton.Name = "Button1"
        Me.CloseButton.Size = New System.Drawing.Size(100, 30)
        Me.CloseButton.TabIndex = 0
        Me.CloseButton.Text = "close"
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.IntroLabel.Location = New System.Drawing.Point(38, 18)
        Me.IntroLabel.Name = "Label1"
        Me.IntroLabel.Size = New System.Drawing.Size(331, 13)
        Me.IntroLabel.TabIndex = 1
        Me.IntroLabel.Text = "Si quiere poder navegar al video haga clic en el url de abajo"
        '
        'url
        '
        Me.UrlTextBox.Location = New System.Drawing.Point(12, 34)
        Me.UrlTextBox.Multiline = True
        Me.UrlTextBox.Name = "url"
        Me.UrlTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.UrlTextBox.Size = New System.Drawing.Size(357, 72)
        Me.UrlTextBox.TabIndex = 2
        '
        'video
        '
        Me.VideoTextBox.Location = New System.Drawing.Point(12, 155)
        Me.VideoTextBox.Multiline = True
        Me.VideoTextBox.Name = "video"
        Me.VideoTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.VideoTextBox.Size = New System.Drawing.Size(357, 72)
        Me.VideoTextBox.TabIndex = 4
        '
        'Label2
        '
        Me.VideoLabel.Location = New System.Drawing.Point(39, 139)
        Me.VideoLabel.Name = "Label2"
        Me.VideoLabel.Size = New System.Drawing.Size(330, 13)
        Me.VideoLabel.TabIndex = 3
        Me.VideoLabel.Text = "Si quiere descargar el video haga clic en el url de abajo"
        '
        'Label3
        '
        Me.UrlIcon.Image = CType(resources.GetObject("Label3.Image"), System.Drawing.Image)
        Me.UrlIcon.Location = New System.Drawing.Point(12, 15)
        Me.UrlIcon.Name = "Label3"
        Me.UrlIcon.Size = New System.Drawing.Size(27, 21)
        Me.UrlIcon.TabIndex = 5
        '
        'Label4
        '
        Me.VideoIcon.Image = CType(resources.GetObject("Label4.Image"), System.Drawing.Image)
        Me.VideoIcon.Location = New System.Drawing.Point(12, 135)
        Me.VideoIcon.Name = "Label4"
        Me.VideoIcon.Size = New System.Drawing.Size(27, 21)
        Me.VideoIcon.TabIndex = 6
        '
        'infoURL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(381, 297)
        Me.Controls.Add(Me.VideoTextBox)
        Me.Controls.Add(Me.VideoIcon)
        Me.Controls.Add(Me.UrlTextBox)
        Me.Controls.Add(Me.UrlIcon)
        Me.Controls.Add(Me.VideoLabel)
        Me.Controls.Add(Me.IntroLabel)
        Me.Controls.Add(Me.CloseButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "infoURL"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Si quiere navegar o descargar haga clic en el que corresponda"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents IntroLabel As System.Windows.Forms.Label
    Friend WithEvents UrlTextBox As System.Windows.Forms.TextBox
    Friend WithEvents VideoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents VideoLabel As System.Windows.Forms.Label
    Friend WithEvents UrlIcon As System.Windows.Forms.Label
    Friend WithEvents VideoIcon As System.Windows.Forms.Label

End Class
