<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PAram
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PAram))
        Me.Label1 = New System.Windows.Forms.Label
        Me.maxdownload = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.maxconvert = New System.Windows.Forms.ComboBox
        Me.OK_Button = New System.Windows.Forms.Button
        Me.cbInformation = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label1.Location = New System.Drawing.Point(12, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(244, 17)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Maximum Concurrent Download"
        '
        'maxdownload
        '
        Me.maxdownload.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.maxdownload.FormattingEnabled = True
        Me.maxdownload.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19"})
        Me.maxdownload.Location = New System.Drawing.Point(15, 51)
        Me.maxdownload.Name = "maxdownload"
        Me.maxdownload.Size = New System.Drawing.Size(236, 21)
        Me.maxdownload.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Image = CType(resources.GetObject("Label2.Image"), System.Drawing.Image)
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Location = New System.Drawing.Point(12, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(146, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Maximum Concurrent Convert"
        Me.Label2.Visible = False
        '
        'maxconvert
        '
        Me.maxconvert.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.maxconvert.FormattingEnabled = True
        Me.maxconvert.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19"})
        Me.maxconvert.Location = New System.Drawing.Point(163, 6)
        Me.maxconvert.Name = "maxconvert"
        Me.maxconvert.Size = New System.Drawing.Size(88, 21)
        Me.maxconvert.TabIndex = 4
        Me.maxconvert.Visible = False
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(15, 134)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(241, 35)
        Me.OK_Button.TabIndex = 5
        Me.OK_Button.Text = "OK"
        '
        'cbInformation
        '
        Me.cbInformation.Location = New System.Drawing.Point(15, 86)
        Me.cbInformation.Name = "cbInformation"
        Me.cbInformation.Size = New System.Drawing.Size(235, 34)
        Me.cbInformation.TabIndex = 6
        Me.cbInformation.Text = "information"
        Me.cbInformation.UseVisualStyleBackColor = True
        '
        'PAram
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(268, 197)
        Me.Controls.Add(Me.cbInformation)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.maxconvert)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.maxdownload)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PAram"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Parameters"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents maxdownload As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents maxconvert As System.Windows.Forms.ComboBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents cbInformation As System.Windows.Forms.CheckBox

End Class
