<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class About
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(About))
        Me.WebsiteLink = New System.Windows.Forms.LinkLabel
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.HeaderLabel = New System.Windows.Forms.Label
        Me.AppNameLabel = New System.Windows.Forms.Label
        Me.OkButton = New System.Windows.Forms.Button
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox
        Me.DescriptionLabel = New System.Windows.Forms.Label
        Me.ContactLink = New System.Windows.Forms.LinkLabel
        Me.NoteLabel = New System.Windows.Forms.Label
        Me.ForumLink = New System.Windows.Forms.LinkLabel
        Me.IconPictureBox = New System.Windows.Forms.PictureBox
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IconPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WebsiteLink
        '
        Me.WebsiteLink.BackColor = System.Drawing.Color.White
        Me.WebsiteLink.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WebsiteLink.Location = New System.Drawing.Point(201, 72)
        Me.WebsiteLink.Name = "WebsiteLink"
        Me.WebsiteLink.Size = New System.Drawing.Size(199, 16)
        Me.WebsiteLink.TabIndex = 4
        Me.WebsiteLink.TabStop = True
        Me.WebsiteLink.Text = "http://www.author-site.example"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.BackColor = System.Drawing.Color.White
        Me.LinkLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.Location = New System.Drawing.Point(201, 88)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(185, 14)
        Me.LinkLabel2.TabIndex = 5
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "https://github.com/sample-user"
        '
        'HeaderLabel
        '
        Me.HeaderLabel.BackColor = System.Drawing.Color.White
        Me.HeaderLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeaderLabel.ForeColor = System.Drawing.Color.Gray
        Me.HeaderLabel.Location = New System.Drawing.Point(402, 10)
        Me.HeaderLabel.Name = "HeaderLabel"
        Me.HeaderLabel.Size = New System.Drawing.Size(54, 22)
        Me.HeaderLabel.TabIndex = 14
        Me.HeaderLabel.Text = "2.1"
        Me.HeaderLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'AppNameLabel
        '
        Me.AppNameLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AppNameLabel.Location = New System.Drawing.Point(156, 9)
        Me.AppNameLabel.Name = "AppNameLabel"
        Me.AppNameLabel.Size = New System.Drawing.Size(256, 22)
        Me.AppNameLabel.TabIndex = 17
        Me.AppNameLabel.Text = "FreeVimeoDownloader"
        '
        'OkButton
        '
        Me.OkButton.Location = New System.Drawing.Point(247, 209)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(109, 30)
        Me.OkButton.TabIndex = 31
        Me.OkButton.Text = "Close"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.LogoPictureBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.LogoPictureBox.Location = New System.Drawing.Point(-3, -3)
        Me.LogoPictureBox.Name = "LogoPictureBox"
        Me.LogoPictureBox.Size = New System.Drawing.Size(165, 322)
        Me.LogoPictureBox.TabIndex = 34
        Me.LogoPictureBox.TabStop = False
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescriptionLabel.Location = New System.Drawing.Point(168, 120)
        Me.DescriptionLabel.Name = "DescriptionLabel"
        Me.DescriptionLabel.Size = New System.Drawing.Size(286, 43)
        Me.DescriptionLabel.TabIndex = 35
        Me.DescriptionLabel.Text = "All information and images in this application are copyrighted by their respective" & _
            " owners."
        '
        'ContactLink
        '
        Me.ContactLink.BackColor = System.Drawing.Color.White
        Me.ContactLink.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContactLink.Location = New System.Drawing.Point(168, 145)
        Me.ContactLink.Name = "ContactLink"
        Me.ContactLink.Size = New System.Drawing.Size(120, 15)
        Me.ContactLink.TabIndex = 36
        Me.ContactLink.TabStop = True
        Me.ContactLink.Text = "http://www.artist-site.example"
        '
        'NoteLabel
        '
        Me.NoteLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteLabel.Location = New System.Drawing.Point(168, 163)
        Me.NoteLabel.Name = "NoteLabel"
        Me.NoteLabel.Size = New System.Drawing.Size(286, 15)
        Me.NoteLabel.TabIndex = 38
        Me.NoteLabel.Text = "Copyright © 2008-2009 - Sample Author (Sampler) - All Rights Reserved"
        '
        'ForumLink
        '
        Me.ForumLink.BackColor = System.Drawing.Color.White
        Me.ForumLink.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForumLink.Location = New System.Drawing.Point(168, 176)
        Me.ForumLink.Name = "ForumLink"
        Me.ForumLink.Size = New System.Drawing.Size(244, 13)
        Me.ForumLink.TabIndex = 39
        Me.ForumLink.TabStop = True
        Me.ForumLink.Text = "http://www.alfasp.com"
        '
        'IconPictureBox
        '
        Me.IconPictureBox.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.IconPictureBox.Location = New System.Drawing.Point(171, 76)
        Me.IconPictureBox.Name = "IconPictureBox"
        Me.IconPictureBox.Size = New System.Drawing.Size(26, 31)
        Me.IconPictureBox.TabIndex = 40
        Me.IconPictureBox.TabStop = False
        '
        'About
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(466, 251)
        Me.Controls.Add(Me.IconPictureBox)
        Me.Controls.Add(Me.ForumLink)
        Me.Controls.Add(Me.NoteLabel)
        Me.Controls.Add(Me.ContactLink)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.WebsiteLink)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Controls.Add(Me.AppNameLabel)
        Me.Controls.Add(Me.HeaderLabel)
        Me.Controls.Add(Me.LogoPictureBox)
        Me.Controls.Add(Me.DescriptionLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "About"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Free Vimeo / Downloader"
        Me.TopMost = True
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IconPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents WebsiteLink As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents HeaderLabel As System.Windows.Forms.Label
    Friend WithEvents AppNameLabel As System.Windows.Forms.Label
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents LogoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents DescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents ContactLink As System.Windows.Forms.LinkLabel
    Friend WithEvents NoteLabel As System.Windows.Forms.Label
    Friend WithEvents ForumLink As System.Windows.Forms.LinkLabel
    Friend WithEvents IconPictureBox As System.Windows.Forms.PictureBox

End Class
