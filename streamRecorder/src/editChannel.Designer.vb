<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class editChannel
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
        Me.FieldLayout = New System.Windows.Forms.TableLayoutPanel
        Me.TitleLabel = New System.Windows.Forms.Label
        Me.TitleBox = New System.Windows.Forms.TextBox
        Me.SwfUrlLabel = New System.Windows.Forms.Label
        Me.SwfUrlBox = New System.Windows.Forms.TextBox
        Me.LinkLabel = New System.Windows.Forms.Label
        Me.LinkBox = New System.Windows.Forms.TextBox
        Me.PageUrlLabel = New System.Windows.Forms.Label
        Me.PageUrlBox = New System.Windows.Forms.TextBox
        Me.PlayPathLabel = New System.Windows.Forms.Label
        Me.PlayPathBox = New System.Windows.Forms.TextBox
        Me.LanguageLabel = New System.Windows.Forms.Label
        Me.LanguageBox = New System.Windows.Forms.TextBox
        Me.XtraLabel = New System.Windows.Forms.Label
        Me.XtraBox = New System.Windows.Forms.TextBox
        Me.SwfVfyLabel = New System.Windows.Forms.Label
        Me.SwfVfyBox = New System.Windows.Forms.TextBox
        Me.DescriptionLabel = New System.Windows.Forms.Label
        Me.DescriptionBox = New System.Windows.Forms.TextBox
        Me.ImgUrlLabel = New System.Windows.Forms.Label
        Me.ImgUrlBox = New System.Windows.Forms.TextBox
        Me.UidLabel = New System.Windows.Forms.Label
        Me.UidBox = New System.Windows.Forms.TextBox
        Me.FavoriteCheckBox = New System.Windows.Forms.CheckBox
        Me.OkButton = New System.Windows.Forms.Button
        Me.CloseButton = New System.Windows.Forms.Button
        Me.FieldLayout.SuspendLayout()
        Me.SuspendLayout()
        '
        'FieldLayout
        '
        Me.FieldLayout.ColumnCount = 2
        Me.FieldLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.FieldLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.FieldLayout.Controls.Add(Me.TitleLabel, 0, 0)
        Me.FieldLayout.Controls.Add(Me.TitleBox, 1, 0)
        Me.FieldLayout.Controls.Add(Me.SwfUrlLabel, 0, 1)
        Me.FieldLayout.Controls.Add(Me.SwfUrlBox, 1, 1)
        Me.FieldLayout.Controls.Add(Me.LinkLabel, 0, 2)
        Me.FieldLayout.Controls.Add(Me.LinkBox, 1, 2)
        Me.FieldLayout.Controls.Add(Me.PageUrlLabel, 0, 3)
        Me.FieldLayout.Controls.Add(Me.PageUrlBox, 1, 3)
        Me.FieldLayout.Controls.Add(Me.PlayPathLabel, 0, 4)
        Me.FieldLayout.Controls.Add(Me.PlayPathBox, 1, 4)
        Me.FieldLayout.Controls.Add(Me.LanguageLabel, 0, 5)
        Me.FieldLayout.Controls.Add(Me.LanguageBox, 1, 5)
        Me.FieldLayout.Controls.Add(Me.XtraLabel, 0, 6)
        Me.FieldLayout.Controls.Add(Me.XtraBox, 1, 6)
        Me.FieldLayout.Controls.Add(Me.SwfVfyLabel, 0, 7)
        Me.FieldLayout.Controls.Add(Me.SwfVfyBox, 1, 7)
        Me.FieldLayout.Controls.Add(Me.DescriptionLabel, 0, 8)
        Me.FieldLayout.Controls.Add(Me.DescriptionBox, 1, 8)
        Me.FieldLayout.Controls.Add(Me.ImgUrlLabel, 0, 9)
        Me.FieldLayout.Controls.Add(Me.ImgUrlBox, 1, 9)
        Me.FieldLayout.Controls.Add(Me.UidLabel, 0, 10)
        Me.FieldLayout.Controls.Add(Me.UidBox, 1, 10)
        Me.FieldLayout.Controls.Add(Me.FavoriteCheckBox, 1, 11)
        Me.FieldLayout.Controls.Add(Me.CloseButton, 0, 12)
        Me.FieldLayout.Controls.Add(Me.OkButton, 1, 12)
        Me.FieldLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FieldLayout.Location = New System.Drawing.Point(0, 0)
        Me.FieldLayout.Name = "FieldLayout"
        Me.FieldLayout.RowCount = 13
        Me.FieldLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.FieldLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.FieldLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.FieldLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.FieldLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.FieldLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.FieldLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.FieldLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.FieldLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.FieldLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.FieldLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.FieldLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.FieldLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.FieldLayout.Size = New System.Drawing.Size(420, 346)
        Me.FieldLayout.TabIndex = 0
        '
        'TitleLabel
        '
        Me.TitleLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Text = "title"
        '
        'TitleBox
        '
        Me.TitleBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TitleBox.Name = "TitleBox"
        Me.TitleBox.TabIndex = 0
        '
        'SwfUrlLabel
        '
        Me.SwfUrlLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.SwfUrlLabel.AutoSize = True
        Me.SwfUrlLabel.Name = "SwfUrlLabel"
        Me.SwfUrlLabel.Text = "swfURL"
        '
        'SwfUrlBox
        '
        Me.SwfUrlBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SwfUrlBox.Name = "SwfUrlBox"
        Me.SwfUrlBox.TabIndex = 1
        '
        'LinkLabel
        '
        Me.LinkLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LinkLabel.AutoSize = True
        Me.LinkLabel.Name = "LinkLabel"
        Me.LinkLabel.Text = "link"
        '
        'LinkBox
        '
        Me.LinkBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LinkBox.Name = "LinkBox"
        Me.LinkBox.TabIndex = 2
        '
        'PageUrlLabel
        '
        Me.PageUrlLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.PageUrlLabel.AutoSize = True
        Me.PageUrlLabel.Name = "PageUrlLabel"
        Me.PageUrlLabel.Text = "pageURL"
        '
        'PageUrlBox
        '
        Me.PageUrlBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PageUrlBox.Name = "PageUrlBox"
        Me.PageUrlBox.TabIndex = 3
        '
        'PlayPathLabel
        '
        Me.PlayPathLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.PlayPathLabel.AutoSize = True
        Me.PlayPathLabel.Name = "PlayPathLabel"
        Me.PlayPathLabel.Text = "playPath"
        '
        'PlayPathBox
        '
        Me.PlayPathBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PlayPathBox.Name = "PlayPathBox"
        Me.PlayPathBox.TabIndex = 4
        '
        'LanguageLabel
        '
        Me.LanguageLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LanguageLabel.AutoSize = True
        Me.LanguageLabel.Name = "LanguageLabel"
        Me.LanguageLabel.Text = "language"
        '
        'LanguageBox
        '
        Me.LanguageBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LanguageBox.Name = "LanguageBox"
        Me.LanguageBox.TabIndex = 5
        '
        'XtraLabel
        '
        Me.XtraLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.XtraLabel.AutoSize = True
        Me.XtraLabel.Name = "XtraLabel"
        Me.XtraLabel.Text = "xtra"
        '
        'XtraBox
        '
        Me.XtraBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraBox.Name = "XtraBox"
        Me.XtraBox.TabIndex = 6
        '
        'SwfVfyLabel
        '
        Me.SwfVfyLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.SwfVfyLabel.AutoSize = True
        Me.SwfVfyLabel.Name = "SwfVfyLabel"
        Me.SwfVfyLabel.Text = "swfVfy"
        '
        'SwfVfyBox
        '
        Me.SwfVfyBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SwfVfyBox.Name = "SwfVfyBox"
        Me.SwfVfyBox.TabIndex = 7
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.DescriptionLabel.AutoSize = True
        Me.DescriptionLabel.Name = "DescriptionLabel"
        Me.DescriptionLabel.Text = "description"
        '
        'DescriptionBox
        '
        Me.DescriptionBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DescriptionBox.Name = "DescriptionBox"
        Me.DescriptionBox.TabIndex = 8
        '
        'ImgUrlLabel
        '
        Me.ImgUrlLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ImgUrlLabel.AutoSize = True
        Me.ImgUrlLabel.Name = "ImgUrlLabel"
        Me.ImgUrlLabel.Text = "imgURL"
        '
        'ImgUrlBox
        '
        Me.ImgUrlBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ImgUrlBox.Name = "ImgUrlBox"
        Me.ImgUrlBox.TabIndex = 9
        '
        'UidLabel
        '
        Me.UidLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.UidLabel.AutoSize = True
        Me.UidLabel.Name = "UidLabel"
        Me.UidLabel.Text = "uid"
        '
        'UidBox
        '
        Me.UidBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UidBox.Name = "UidBox"
        Me.UidBox.TabIndex = 10
        '
        'FavoriteCheckBox
        '
        Me.FavoriteCheckBox.AutoSize = True
        Me.FavoriteCheckBox.Name = "FavoriteCheckBox"
        Me.FavoriteCheckBox.TabIndex = 11
        Me.FavoriteCheckBox.Text = "favorite"
        '
        'OkButton
        '
        Me.OkButton.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(100, 23)
        Me.OkButton.TabIndex = 12
        Me.OkButton.Text = "OK"
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CloseButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(80, 23)
        Me.CloseButton.TabIndex = 13
        Me.CloseButton.Text = "Cancel"
        '
        'editChannel
        '
        Me.AcceptButton = Me.OkButton
        Me.CancelButton = Me.CloseButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 346)
        Me.Controls.Add(Me.FieldLayout)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "editChannel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Stream"
        Me.FieldLayout.ResumeLayout(False)
        Me.FieldLayout.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FieldLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents TitleBox As System.Windows.Forms.TextBox
    Friend WithEvents SwfUrlLabel As System.Windows.Forms.Label
    Friend WithEvents SwfUrlBox As System.Windows.Forms.TextBox
    Friend WithEvents LinkLabel As System.Windows.Forms.Label
    Friend WithEvents LinkBox As System.Windows.Forms.TextBox
    Friend WithEvents PageUrlLabel As System.Windows.Forms.Label
    Friend WithEvents PageUrlBox As System.Windows.Forms.TextBox
    Friend WithEvents PlayPathLabel As System.Windows.Forms.Label
    Friend WithEvents PlayPathBox As System.Windows.Forms.TextBox
    Friend WithEvents LanguageLabel As System.Windows.Forms.Label
    Friend WithEvents LanguageBox As System.Windows.Forms.TextBox
    Friend WithEvents XtraLabel As System.Windows.Forms.Label
    Friend WithEvents XtraBox As System.Windows.Forms.TextBox
    Friend WithEvents SwfVfyLabel As System.Windows.Forms.Label
    Friend WithEvents SwfVfyBox As System.Windows.Forms.TextBox
    Friend WithEvents DescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents DescriptionBox As System.Windows.Forms.TextBox
    Friend WithEvents ImgUrlLabel As System.Windows.Forms.Label
    Friend WithEvents ImgUrlBox As System.Windows.Forms.TextBox
    Friend WithEvents UidLabel As System.Windows.Forms.Label
    Friend WithEvents UidBox As System.Windows.Forms.TextBox
    Friend WithEvents FavoriteCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents CloseButton As System.Windows.Forms.Button

End Class
