<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class settings
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl
        Me.StatusVideoCountItem = New DevExpress.XtraBars.BarStaticItem
        Me.SecondaryButtonItem = New DevExpress.XtraBars.BarButtonItem
        Me.ToolbarButtonItem = New DevExpress.XtraBars.BarButtonItem
        Me.DownloadStatusItem = New DevExpress.XtraBars.BarStaticItem
        Me.LanguageListItem = New DevExpress.XtraBars.BarListItem
        Me.OkButton = New DevExpress.XtraEditors.SimpleButton
        Me.CancelButton = New DevExpress.XtraEditors.SimpleButton
        Me.ChannelBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.MainPanel = New System.Windows.Forms.Panel
        Me.ExportHintLabel = New System.Windows.Forms.Label
        Me.ExportButton = New DevExpress.XtraEditors.SimpleButton
        Me.AutoStartCheckBox = New System.Windows.Forms.CheckBox
        Me.HeaderPanel = New System.Windows.Forms.Panel
        Me.HeaderCaptionLabel = New System.Windows.Forms.Label
        Me.TitleLabel = New System.Windows.Forms.Label
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox
        Me.HintLabel = New System.Windows.Forms.Label
        Me.SubtitleLabel = New System.Windows.Forms.Label
        Me.BrowseOutputButton = New DevExpress.XtraEditors.SimpleButton
        Me.OutputPathLabel = New System.Windows.Forms.Label
        Me.OutputPathTextBox = New System.Windows.Forms.TextBox
        Me.ThumbsLabel = New System.Windows.Forms.Label
        Me.ClearThumbsButton = New DevExpress.XtraEditors.SimpleButton
        Me.BrowsePlayerButton = New DevExpress.XtraEditors.SimpleButton
        Me.PlayerLocationLabel = New System.Windows.Forms.Label
        Me.PlayerLocationTextBox = New System.Windows.Forms.TextBox
        Me.PlayerCheckBox = New System.Windows.Forms.CheckBox
        Me.FolderDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.SaveDialog = New System.Windows.Forms.SaveFileDialog
        Me.OpenDialog = New System.Windows.Forms.OpenFileDialog
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChannelBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.HeaderPanel.SuspendLayout()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RibbonControl1
        '
        Me.RibbonControl1.ApplicationCaption = "PARAMETRES"
        Me.RibbonControl1.AutoSizeItems = True
        Me.RibbonControl1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RibbonControl1.ColorScheme = CType(1, DevExpress.XtraBars.Ribbon.RibbonControlColorScheme)
        Me.RibbonControl1.ExpandCollapseItem.Id = 0
        Me.RibbonControl1.ExpandCollapseItem.Name = ""
        Me.RibbonControl1.Font = New System.Drawing.Font("Verdana", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem, Me.StatusVideoCountItem, Me.SecondaryButtonItem, Me.ToolbarButtonItem, Me.DownloadStatusItem, Me.LanguageListItem})
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.MaxItemId = 33
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Office2010
        Me.RibbonControl1.ShowApplicationButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.RibbonControl1.ShowCategoryInCaption = False
        Me.RibbonControl1.ShowExpandCollapseButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.RibbonControl1.ShowPageHeadersMode = DevExpress.XtraBars.Ribbon.ShowPageHeadersMode.Hide
        Me.RibbonControl1.ShowToolbarCustomizeItem = False
        Me.RibbonControl1.Size = New System.Drawing.Size(549, 49)
        Me.RibbonControl1.Toolbar.ShowCustomizeItem = False
        Me.RibbonControl1.ToolbarLocation = DevExpress.XtraBars.Ribbon.RibbonQuickAccessToolbarLocation.Above
        '
        'StatusVideoCountItem
        '
        Me.StatusVideoCountItem.Id = 21
        Me.StatusVideoCountItem.Name = "StatusVideoCountItem"
        Me.StatusVideoCountItem.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'SecondaryButtonItem
        '
        Me.SecondaryButtonItem.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.SecondaryButtonItem.Caption = "Fermer"
        Me.SecondaryButtonItem.Id = 22
        Me.SecondaryButtonItem.Name = "SecondaryButtonItem"
        '
        'ToolbarButtonItem
        '
        Me.ToolbarButtonItem.Caption = "BarButtonItem10"
        Me.ToolbarButtonItem.Id = 25
        Me.ToolbarButtonItem.Name = "ToolbarButtonItem"
        '
        'DownloadStatusItem
        '
        Me.DownloadStatusItem.Id = 29
        Me.DownloadStatusItem.Name = "DownloadStatusItem"
        Me.DownloadStatusItem.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'LanguageListItem
        '
        Me.LanguageListItem.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.LanguageListItem.Caption = "Langue"
        Me.LanguageListItem.Id = 31
        Me.LanguageListItem.Name = "LanguageListItem"
        Me.LanguageListItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.LanguageListItem.Strings.AddRange(New Object() {"Francais"})
        '
        'OkButton
        '
        Me.OkButton.Location = New System.Drawing.Point(430, 345)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(112, 27)
        Me.OkButton.TabIndex = 25
        Me.OkButton.Text = "Sauvegarder"
        '
        'CancelButton
        '
        Me.CancelButton.Location = New System.Drawing.Point(312, 345)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(112, 27)
        Me.CancelButton.TabIndex = 26
        Me.CancelButton.Text = "Annuler"
        '
        'ChannelBindingSource
        '
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.ExportHintLabel)
        Me.MainPanel.Controls.Add(Me.ExportButton)
        Me.MainPanel.Controls.Add(Me.AutoStartCheckBox)
        Me.MainPanel.Controls.Add(Me.HeaderPanel)
        Me.MainPanel.Controls.Add(Me.HintLabel)
        Me.MainPanel.Controls.Add(Me.SubtitleLabel)
        Me.MainPanel.Controls.Add(Me.BrowseOutputButton)
        Me.MainPanel.Controls.Add(Me.OutputPathLabel)
        Me.MainPanel.Controls.Add(Me.OutputPathTextBox)
        Me.MainPanel.Controls.Add(Me.ThumbsLabel)
        Me.MainPanel.Controls.Add(Me.ClearThumbsButton)
        Me.MainPanel.Controls.Add(Me.BrowsePlayerButton)
        Me.MainPanel.Controls.Add(Me.PlayerLocationLabel)
        Me.MainPanel.Controls.Add(Me.PlayerLocationTextBox)
        Me.MainPanel.Controls.Add(Me.PlayerCheckBox)
        Me.MainPanel.Controls.Add(Me.CancelButton)
        Me.MainPanel.Controls.Add(Me.OkButton)
        Me.MainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainPanel.Location = New System.Drawing.Point(0, 49)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(549, 384)
        Me.MainPanel.TabIndex = 28
        '
        'ExportHintLabel
        '
        Me.ExportHintLabel.AutoSize = True
        Me.ExportHintLabel.Location = New System.Drawing.Point(13, 305)
        Me.ExportHintLabel.Name = "ExportHintLabel"
        Me.ExportHintLabel.Size = New System.Drawing.Size(43, 13)
        Me.ExportHintLabel.TabIndex = 60
        Me.ExportHintLabel.Text = "Export"
        '
        'ExportButton
        '
        Me.ExportButton.Location = New System.Drawing.Point(141, 301)
        Me.ExportButton.Name = "ExportButton"
        Me.ExportButton.Size = New System.Drawing.Size(398, 23)
        Me.ExportButton.TabIndex = 59
        Me.ExportButton.Text = "Exporter la liste des chaînes (XML)"
        '
        'AutoStartCheckBox
        '
        Me.AutoStartCheckBox.AutoSize = True
        Me.AutoStartCheckBox.Location = New System.Drawing.Point(141, 239)
        Me.AutoStartCheckBox.Name = "AutoStartCheckBox"
        Me.AutoStartCheckBox.Size = New System.Drawing.Size(283, 17)
        Me.AutoStartCheckBox.TabIndex = 58
        Me.AutoStartCheckBox.Text = "Démarer les enregistrement lors du lancement"
        Me.AutoStartCheckBox.UseVisualStyleBackColor = True
        '
        'HeaderPanel
        '
        Me.HeaderPanel.BackColor = System.Drawing.Color.Gray
        Me.HeaderPanel.Controls.Add(Me.HeaderCaptionLabel)
        Me.HeaderPanel.Controls.Add(Me.TitleLabel)
        Me.HeaderPanel.Controls.Add(Me.LogoPictureBox)
        Me.HeaderPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeaderPanel.Location = New System.Drawing.Point(0, 0)
        Me.HeaderPanel.Name = "HeaderPanel"
        Me.HeaderPanel.Size = New System.Drawing.Size(549, 76)
        Me.HeaderPanel.TabIndex = 57
        '
        'HeaderCaptionLabel
        '
        Me.HeaderCaptionLabel.AutoSize = True
        Me.HeaderCaptionLabel.ForeColor = System.Drawing.Color.White
        Me.HeaderCaptionLabel.Location = New System.Drawing.Point(78, 44)
        Me.HeaderCaptionLabel.Name = "HeaderCaptionLabel"
        Me.HeaderCaptionLabel.Size = New System.Drawing.Size(400, 13)
        Me.HeaderCaptionLabel.TabIndex = 40
        Me.HeaderCaptionLabel.Text = "Configurez votre player, la langue, et autre paramètres ici"
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Font = New System.Drawing.Font("Verdana", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.Color.Gainsboro
        Me.TitleLabel.Location = New System.Drawing.Point(73, 18)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(185, 25)
        Me.TitleLabel.TabIndex = 39
        Me.TitleLabel.Text = "Parametres ++"
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.BackgroundImage = Global.ImageResources.settings
        Me.LogoPictureBox.Location = New System.Drawing.Point(6, 6)
        Me.LogoPictureBox.Name = "LogoPictureBox"
        Me.LogoPictureBox.Size = New System.Drawing.Size(61, 64)
        Me.LogoPictureBox.TabIndex = 38
        Me.LogoPictureBox.TabStop = False
        '
        'HintLabel
        '
        Me.HintLabel.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HintLabel.ForeColor = System.Drawing.Color.Gray
        Me.HintLabel.Location = New System.Drawing.Point(139, 144)
        Me.HintLabel.Name = "HintLabel"
        Me.HintLabel.Size = New System.Drawing.Size(398, 27)
        Me.HintLabel.TabIndex = 37
        Me.HintLabel.Text = "C'est ici vous pourrez paramétrer vos dossiers de travail."
        '
        'SubtitleLabel
        '
        Me.SubtitleLabel.AutoSize = True
        Me.SubtitleLabel.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SubtitleLabel.ForeColor = System.Drawing.Color.Gray
        Me.SubtitleLabel.Location = New System.Drawing.Point(139, 212)
        Me.SubtitleLabel.Name = "SubtitleLabel"
        Me.SubtitleLabel.Size = New System.Drawing.Size(119, 11)
        Me.SubtitleLabel.TabIndex = 36
        Me.SubtitleLabel.Text = "Localisation de votre player"
        '
        'BrowseOutputButton
        '
        Me.BrowseOutputButton.Location = New System.Drawing.Point(506, 191)
        Me.BrowseOutputButton.Name = "BrowseOutputButton"
        Me.BrowseOutputButton.Size = New System.Drawing.Size(31, 21)
        Me.BrowseOutputButton.TabIndex = 35
        Me.BrowseOutputButton.Text = "..."
        '
        'OutputPathLabel
        '
        Me.OutputPathLabel.AutoSize = True
        Me.OutputPathLabel.Location = New System.Drawing.Point(11, 194)
        Me.OutputPathLabel.Name = "OutputPathLabel"
        Me.OutputPathLabel.Size = New System.Drawing.Size(70, 13)
        Me.OutputPathLabel.TabIndex = 34
        Me.OutputPathLabel.Text = "Dossier cible"
        '
        'OutputPathTextBox
        '
        Me.OutputPathTextBox.Location = New System.Drawing.Point(141, 191)
        Me.OutputPathTextBox.Name = "OutputPathTextBox"
        Me.OutputPathTextBox.Size = New System.Drawing.Size(359, 21)
        Me.OutputPathTextBox.TabIndex = 33
        '
        'ThumbsLabel
        '
        Me.ThumbsLabel.AutoSize = True
        Me.ThumbsLabel.Location = New System.Drawing.Point(13, 278)
        Me.ThumbsLabel.Name = "ThumbsLabel"
        Me.ThumbsLabel.Size = New System.Drawing.Size(122, 13)
        Me.ThumbsLabel.TabIndex = 32
        Me.ThumbsLabel.Text = "Mise a jour des thumbs"
        '
        'ClearThumbsButton
        '
        Me.ClearThumbsButton.Location = New System.Drawing.Point(141, 272)
        Me.ClearThumbsButton.Name = "ClearThumbsButton"
        Me.ClearThumbsButton.Size = New System.Drawing.Size(398, 23)
        Me.ClearThumbsButton.TabIndex = 31
        Me.ClearThumbsButton.Text = "Mettre à jour tout les thumbs"
        '
        'BrowsePlayerButton
        '
        Me.BrowsePlayerButton.Enabled = False
        Me.BrowsePlayerButton.Location = New System.Drawing.Point(506, 123)
        Me.BrowsePlayerButton.Name = "BrowsePlayerButton"
        Me.BrowsePlayerButton.Size = New System.Drawing.Size(31, 21)
        Me.BrowsePlayerButton.TabIndex = 30
        Me.BrowsePlayerButton.Text = "..."
        '
        'PlayerLocationLabel
        '
        Me.PlayerLocationLabel.AutoSize = True
        Me.PlayerLocationLabel.Location = New System.Drawing.Point(11, 126)
        Me.PlayerLocationLabel.Name = "PlayerLocationLabel"
        Me.PlayerLocationLabel.Size = New System.Drawing.Size(124, 13)
        Me.PlayerLocationLabel.TabIndex = 29
        Me.PlayerLocationLabel.Text = "Localisation du lecteur"
        '
        'PlayerLocationTextBox
        '
        Me.PlayerLocationTextBox.Enabled = False
        Me.PlayerLocationTextBox.Location = New System.Drawing.Point(141, 123)
        Me.PlayerLocationTextBox.Name = "PlayerLocationTextBox"
        Me.PlayerLocationTextBox.Size = New System.Drawing.Size(359, 21)
        Me.PlayerLocationTextBox.TabIndex = 28
        '
        'PlayerCheckBox
        '
        Me.PlayerCheckBox.AutoSize = True
        Me.PlayerCheckBox.Checked = True
        Me.PlayerCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.PlayerCheckBox.Location = New System.Drawing.Point(141, 100)
        Me.PlayerCheckBox.Name = "PlayerCheckBox"
        Me.PlayerCheckBox.Size = New System.Drawing.Size(168, 17)
        Me.PlayerCheckBox.TabIndex = 27
        Me.PlayerCheckBox.Text = "Utiliser le player par defaut"
        Me.PlayerCheckBox.UseVisualStyleBackColor = True
        '
        'SaveDialog
        '
        '
        'settings
        '
        Me.AllowFormGlass = DevExpress.Utils.DefaultBoolean.[False]
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(549, 433)
        Me.ControlBox = False
        Me.Controls.Add(Me.MainPanel)
        Me.Controls.Add(Me.RibbonControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "settings"
        Me.Ribbon = Me.RibbonControl1
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PARAMETRES"
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChannelBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanel.PerformLayout()
        Me.HeaderPanel.ResumeLayout(False)
        Me.HeaderPanel.PerformLayout()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RibbonControl1 As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents StatusVideoCountItem As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents SecondaryButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ToolbarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents DownloadStatusItem As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents LanguageListItem As DevExpress.XtraBars.BarListItem
    Friend WithEvents OkButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CancelButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ChannelBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents MainPanel As System.Windows.Forms.Panel
    Friend WithEvents BrowsePlayerButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PlayerLocationLabel As System.Windows.Forms.Label
    Friend WithEvents PlayerLocationTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PlayerCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ClearThumbsButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ThumbsLabel As System.Windows.Forms.Label
    Friend WithEvents SubtitleLabel As System.Windows.Forms.Label
    Friend WithEvents BrowseOutputButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents OutputPathLabel As System.Windows.Forms.Label
    Friend WithEvents OutputPathTextBox As System.Windows.Forms.TextBox
    Friend WithEvents HintLabel As System.Windows.Forms.Label
    Friend WithEvents FolderDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents LogoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents HeaderPanel As System.Windows.Forms.Panel
    Friend WithEvents HeaderCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents AutoStartCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ExportHintLabel As System.Windows.Forms.Label
    Friend WithEvents ExportButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SaveDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenDialog As System.Windows.Forms.OpenFileDialog

End Class
