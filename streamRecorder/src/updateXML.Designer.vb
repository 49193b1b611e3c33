<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class updateXML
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(updateXML))
        Me.MainRibbon = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.VideoCountItem = New DevExpress.XtraBars.BarStaticItem()
        Me.DefaultButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.SecondaryButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.DownloadStatusItem = New DevExpress.XtraBars.BarStaticItem()
        Me.LanguageListItem = New DevExpress.XtraBars.BarListItem()
        Me.ChannelBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.CancelButton = New DevExpress.XtraEditors.SimpleButton()
        Me.UpdateButton = New DevExpress.XtraEditors.SimpleButton()
        Me.UpdateTitleLabel = New System.Windows.Forms.Label()
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox()
        Me.SubtitleLabel = New System.Windows.Forms.Label()
        Me.ChannelTreeList = New DevExpress.XtraTreeList.TreeList()
        Me.ChannelColumn = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.LanguageColumn = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.UidColumn = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.GreenProgressBar = New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar()
        Me.GrayProgressBar = New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar()
        Me.SlateProgressBar = New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar()
        Me.SmallGlyphList = New System.Windows.Forms.ImageList(Me.components)
        Me.VersionCaptionLabel = New DevExpress.XtraEditors.LabelControl()
        Me.DateCaptionLabel = New DevExpress.XtraEditors.LabelControl()
        Me.VersionLabel = New DevExpress.XtraEditors.LabelControl()
        Me.DateLabel = New DevExpress.XtraEditors.LabelControl()
        Me.ChannelCountLabel = New DevExpress.XtraEditors.LabelControl()
        Me.ChannelPanel = New System.Windows.Forms.Panel()
        Me.HeaderPanel = New System.Windows.Forms.Panel()
        CType(Me.MainRibbon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChannelBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChannelTreeList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GreenProgressBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrayProgressBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SlateProgressBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ChannelPanel.SuspendLayout()
        Me.HeaderPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainRibbon
        '
        Me.MainRibbon.ApplicationCaption = "Video List Update"
        Me.MainRibbon.AutoSizeItems = True
        Me.MainRibbon.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MainRibbon.ColorScheme = DevExpress.XtraBars.Ribbon.RibbonControlColorScheme.Yellow
        Me.MainRibbon.ExpandCollapseItem.Id = 0
        Me.MainRibbon.ExpandCollapseItem.Name = String.Empty
        Me.MainRibbon.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainRibbon.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.MainRibbon.ExpandCollapseItem, Me.VideoCountItem, Me.DefaultButtonItem, Me.SecondaryButtonItem, Me.DownloadStatusItem, Me.LanguageListItem})
        Me.MainRibbon.Location = New System.Drawing.Point(0, 0)
        Me.MainRibbon.MaxItemId = 33
        Me.MainRibbon.Name = "RibbonControl1"
        Me.MainRibbon.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Office2010
        Me.MainRibbon.ShowApplicationButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.MainRibbon.ShowCategoryInCaption = False
        Me.MainRibbon.ShowExpandCollapseButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.MainRibbon.ShowPageHeadersMode = DevExpress.XtraBars.Ribbon.ShowPageHeadersMode.Hide
        Me.MainRibbon.ShowToolbarCustomizeItem = False
        Me.MainRibbon.Size = New System.Drawing.Size(318, 49)
        Me.MainRibbon.Toolbar.ShowCustomizeItem = False
        Me.MainRibbon.ToolbarLocation = DevExpress.XtraBars.Ribbon.RibbonQuickAccessToolbarLocation.Above
        '
        'VideoCountItem
        '
        Me.VideoCountItem.Id = 21
        Me.VideoCountItem.Name = "statusBarNbVideo"
        Me.VideoCountItem.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'DefaultButtonItem
        '
        Me.DefaultButtonItem.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.DefaultButtonItem.Caption = "About"
        Me.DefaultButtonItem.Id = 22
        Me.DefaultButtonItem.Name = "BarButtonItem3"
        '
        'SecondaryButtonItem
        '
        Me.SecondaryButtonItem.Caption = "BarButtonItem10"
        Me.SecondaryButtonItem.Id = 25
        Me.SecondaryButtonItem.Name = "BarButtonItem10"
        '
        'DownloadStatusItem
        '
        Me.DownloadStatusItem.Id = 29
        Me.DownloadStatusItem.Name = "BarStaticDownload"
        Me.DownloadStatusItem.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'LanguageListItem
        '
        Me.LanguageListItem.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.LanguageListItem.Caption = "Language"
        Me.LanguageListItem.Id = 31
        Me.LanguageListItem.Name = "BarListLangue"
        Me.LanguageListItem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.LanguageListItem.Strings.AddRange(New Object() {"Library"})
        '
        'CancelButton
        '
        Me.CancelButton.Location = New System.Drawing.Point(11, 302)
        Me.CancelButton.Name = "SimpleButton2"
        Me.CancelButton.Size = New System.Drawing.Size(112, 27)
        Me.CancelButton.TabIndex = 31
        Me.CancelButton.Text = "Cancel"
        '
        'UpdateButton
        '
        Me.UpdateButton.Location = New System.Drawing.Point(196, 302)
        Me.UpdateButton.Name = "btnUpdate"
        Me.UpdateButton.Size = New System.Drawing.Size(112, 27)
        Me.UpdateButton.TabIndex = 30
        Me.UpdateButton.Text = "Update"
        '
        'UpdateTitleLabel
        '
        Me.UpdateTitleLabel.AutoSize = True
        Me.UpdateTitleLabel.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UpdateTitleLabel.Location = New System.Drawing.Point(55, 7)
        Me.UpdateTitleLabel.Name = "LblUpdateTitle"
        Me.UpdateTitleLabel.Size = New System.Drawing.Size(202, 23)
        Me.UpdateTitleLabel.TabIndex = 32
        Me.UpdateTitleLabel.Text = "Update available"
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.BackColor = System.Drawing.Color.Transparent
        Me.LogoPictureBox.Image = ImageResources.update
        Me.LogoPictureBox.Location = New System.Drawing.Point(3, 5)
        Me.LogoPictureBox.Name = "PictureBox1"
        Me.LogoPictureBox.Size = New System.Drawing.Size(48, 48)
        Me.LogoPictureBox.TabIndex = 33
        Me.LogoPictureBox.TabStop = False
        '
        'SubtitleLabel
        '
        Me.SubtitleLabel.AutoSize = True
        Me.SubtitleLabel.Location = New System.Drawing.Point(57, 29)
        Me.SubtitleLabel.Name = "Label1"
        Me.SubtitleLabel.Size = New System.Drawing.Size(247, 13)
        Me.SubtitleLabel.TabIndex = 35
        Me.SubtitleLabel.Text = "Do you want to update with this following library ?"
        '
        'ChannelTreeList
        '
        Me.ChannelTreeList.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ChannelTreeList.Appearance.FocusedRow.Options.UseBackColor = True
        Me.ChannelTreeList.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ChannelTreeList.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.ChannelTreeList.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ChannelTreeList.Appearance.SelectedRow.Options.UseBackColor = True
        Me.ChannelTreeList.Columns.AddRange(New DevExpress.XtraTreeList.Columns.TreeListColumn() {Me.ChannelColumn, Me.LanguageColumn, Me.UidColumn})
        Me.ChannelTreeList.FixedLineWidth = 1
        Me.ChannelTreeList.Location = New System.Drawing.Point(11, 103)
        Me.ChannelTreeList.Margin = New System.Windows.Forms.Padding(0)
        Me.ChannelTreeList.Name = "viewList"
        Me.ChannelTreeList.OptionsBehavior.AllowIncrementalSearch = True
        Me.ChannelTreeList.OptionsBehavior.AutoNodeHeight = False
        Me.ChannelTreeList.OptionsBehavior.CloseEditorOnLostFocus = False
        Me.ChannelTreeList.OptionsBehavior.Editable = False
        Me.ChannelTreeList.OptionsBehavior.SmartMouseHover = False
        Me.ChannelTreeList.OptionsLayout.AddNewColumns = False
        Me.ChannelTreeList.OptionsLayout.StoreAppearance = True
        Me.ChannelTreeList.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.ChannelTreeList.OptionsSelection.MultiSelect = True
        Me.ChannelTreeList.OptionsSelection.UseIndicatorForSelection = True
        Me.ChannelTreeList.OptionsView.EnableAppearanceEvenRow = True
        Me.ChannelTreeList.OptionsView.ShowFocusedFrame = False
        Me.ChannelTreeList.OptionsView.ShowHorzLines = False
        Me.ChannelTreeList.OptionsView.ShowIndentAsRowStyle = True
        Me.ChannelTreeList.OptionsView.ShowIndicator = False
        Me.ChannelTreeList.OptionsView.ShowRoot = False
        Me.ChannelTreeList.OptionsView.ShowVertLines = False
        Me.ChannelTreeList.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.ChannelTreeList.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.GreenProgressBar, Me.GrayProgressBar, Me.SlateProgressBar})
        Me.ChannelTreeList.SelectImageList = Me.SmallGlyphList
        Me.ChannelTreeList.ShowButtonMode = DevExpress.XtraTreeList.ShowButtonModeEnum.ShowAlways
        Me.ChannelTreeList.Size = New System.Drawing.Size(297, 192)
        Me.ChannelTreeList.TabIndex = 37
        Me.ChannelTreeList.TreeLineStyle = DevExpress.XtraTreeList.LineStyle.Percent50
        '
        'ChannelColumn
        '
        Me.ChannelColumn.Caption = "Channel"
        Me.ChannelColumn.FieldName = "Channel"
        Me.ChannelColumn.ImageAlignment = System.Drawing.StringAlignment.Far
        Me.ChannelColumn.ImageIndex = 0
        Me.ChannelColumn.MinWidth = 65
        Me.ChannelColumn.Name = "Channel"
        Me.ChannelColumn.Visible = True
        Me.ChannelColumn.VisibleIndex = 0
        Me.ChannelColumn.Width = 144
        '
        'LanguageColumn
        '
        Me.LanguageColumn.Caption = "Language"
        Me.LanguageColumn.FieldName = "Language"
        Me.LanguageColumn.Name = "Language"
        Me.LanguageColumn.Visible = True
        Me.LanguageColumn.VisibleIndex = 1
        Me.LanguageColumn.Width = 55
        '
        'UidColumn
        '
        Me.UidColumn.Caption = "uid"
        Me.UidColumn.FieldName = "uid"
        Me.UidColumn.Name = "uid"
        '
        'GreenProgressBar
        '
        Me.GreenProgressBar.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GreenProgressBar.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.GreenProgressBar.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GreenProgressBar.EndColor = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.GreenProgressBar.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.GreenProgressBar.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GreenProgressBar.Name = "RepositoryItemProgressBar1"
        Me.GreenProgressBar.NullText = "Downloading..."
        Me.GreenProgressBar.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Solid
        Me.GreenProgressBar.ReadOnly = True
        Me.GreenProgressBar.ShowTitle = True
        Me.GreenProgressBar.StartColor = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.GreenProgressBar.UseParentBackground = True
        '
        'GrayProgressBar
        '
        Me.GrayProgressBar.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GrayProgressBar.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.GrayProgressBar.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GrayProgressBar.EndColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.GrayProgressBar.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.GrayProgressBar.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GrayProgressBar.Name = "RepositoryItemProgressBar2"
        Me.GrayProgressBar.NullText = "Downloading..."
        Me.GrayProgressBar.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Solid
        Me.GrayProgressBar.ReadOnly = True
        Me.GrayProgressBar.ShowTitle = True
        Me.GrayProgressBar.StartColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.GrayProgressBar.UseParentBackground = True
        '
        'SlateProgressBar
        '
        Me.SlateProgressBar.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.SlateProgressBar.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.SlateProgressBar.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SlateProgressBar.EndColor = System.Drawing.Color.FromArgb(CType(CType(162, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.SlateProgressBar.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.SlateProgressBar.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SlateProgressBar.Name = "RepositoryItemProgressBar3"
        Me.SlateProgressBar.NullText = "Downloading..."
        Me.SlateProgressBar.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Solid
        Me.SlateProgressBar.ReadOnly = True
        Me.SlateProgressBar.ShowTitle = True
        Me.SlateProgressBar.StartColor = System.Drawing.Color.FromArgb(CType(CType(162, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.SlateProgressBar.UseParentBackground = True
        '
        'SmallGlyphList
        '
        Me.SmallGlyphList.ImageStream = CType(resources.GetObject("smallGlyph.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.SmallGlyphList.TransparentColor = System.Drawing.Color.Transparent
        ' The icons are not in these sources: 2 blank placeholders take their places and keys.
        Me.SmallGlyphList.Images.AddStrip(New System.Drawing.Bitmap(16 * 2, 16))
        Me.SmallGlyphList.Images.SetKeyName(0, "channelIco.ico")
        Me.SmallGlyphList.Images.SetKeyName(1, "channelIco2.ico")
        '
        'VersionCaptionLabel
        '
        Me.VersionCaptionLabel.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VersionCaptionLabel.Location = New System.Drawing.Point(11, 64)
        Me.VersionCaptionLabel.Name = "LabelControl1"
        Me.VersionCaptionLabel.Size = New System.Drawing.Size(62, 18)
        Me.VersionCaptionLabel.TabIndex = 38
        Me.VersionCaptionLabel.Text = "Version :"
        '
        'DateCaptionLabel
        '
        Me.DateCaptionLabel.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateCaptionLabel.Location = New System.Drawing.Point(11, 83)
        Me.DateCaptionLabel.Name = "LabelControl2"
        Me.DateCaptionLabel.Size = New System.Drawing.Size(40, 18)
        Me.DateCaptionLabel.TabIndex = 39
        Me.DateCaptionLabel.Text = "Date :"
        '
        'VersionLabel
        '
        Me.VersionLabel.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VersionLabel.Location = New System.Drawing.Point(79, 64)
        Me.VersionLabel.Name = "lblVersion"
        Me.VersionLabel.Size = New System.Drawing.Size(10, 18)
        Me.VersionLabel.TabIndex = 40
        Me.VersionLabel.Text = "0"
        '
        'DateLabel
        '
        Me.DateLabel.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateLabel.Location = New System.Drawing.Point(79, 83)
        Me.DateLabel.Name = "lblDate"
        Me.DateLabel.Size = New System.Drawing.Size(98, 18)
        Me.DateLabel.TabIndex = 41
        Me.DateLabel.Text = "07/03/2010"
        '
        'ChannelCountLabel
        '
        Me.ChannelCountLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChannelCountLabel.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ChannelCountLabel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.ChannelCountLabel.Location = New System.Drawing.Point(240, 85)
        Me.ChannelCountLabel.Name = "lblChanCount"
        Me.ChannelCountLabel.Size = New System.Drawing.Size(68, 18)
        Me.ChannelCountLabel.TabIndex = 42
        Me.ChannelCountLabel.Text = "X Library"
        '
        'ChannelPanel
        '
        Me.ChannelPanel.Controls.Add(Me.HeaderPanel)
        Me.ChannelPanel.Controls.Add(Me.ChannelTreeList)
        Me.ChannelPanel.Controls.Add(Me.ChannelCountLabel)
        Me.ChannelPanel.Controls.Add(Me.UpdateButton)
        Me.ChannelPanel.Controls.Add(Me.DateLabel)
        Me.ChannelPanel.Controls.Add(Me.CancelButton)
        Me.ChannelPanel.Controls.Add(Me.VersionLabel)
        Me.ChannelPanel.Controls.Add(Me.DateCaptionLabel)
        Me.ChannelPanel.Controls.Add(Me.VersionCaptionLabel)
        Me.ChannelPanel.Location = New System.Drawing.Point(0, 46)
        Me.ChannelPanel.Name = "Panel1"
        Me.ChannelPanel.Size = New System.Drawing.Size(320, 336)
        Me.ChannelPanel.TabIndex = 44
        '
        'HeaderPanel
        '
        Me.HeaderPanel.BackColor = System.Drawing.Color.Gainsboro
        Me.HeaderPanel.Controls.Add(Me.LogoPictureBox)
        Me.HeaderPanel.Controls.Add(Me.UpdateTitleLabel)
        Me.HeaderPanel.Controls.Add(Me.SubtitleLabel)
        Me.HeaderPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeaderPanel.Location = New System.Drawing.Point(0, 0)
        Me.HeaderPanel.Name = "Panel2"
        Me.HeaderPanel.Size = New System.Drawing.Size(320, 58)
        Me.HeaderPanel.TabIndex = 43
        '
        'updateXML
        '
        Me.AllowFormGlass = DevExpress.Utils.DefaultBoolean.[False]
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(318, 383)
        Me.ControlBox = False
        Me.Controls.Add(Me.ChannelPanel)
        Me.Controls.Add(Me.MainRibbon)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "updateXML"
        Me.Ribbon = Me.MainRibbon
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Video List Update"
        CType(Me.MainRibbon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChannelBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChannelTreeList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GreenProgressBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrayProgressBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SlateProgressBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ChannelPanel.ResumeLayout(False)
        Me.ChannelPanel.PerformLayout()
        Me.HeaderPanel.ResumeLayout(False)
        Me.HeaderPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainRibbon As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents VideoCountItem As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents DefaultButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SecondaryButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents DownloadStatusItem As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents LanguageListItem As DevExpress.XtraBars.BarListItem
    Friend WithEvents ChannelBindingSource As System.Windows.Forms.BindingSource
    Friend Shadows WithEvents CancelButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents UpdateButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents UpdateTitleLabel As System.Windows.Forms.Label
    Friend WithEvents LogoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents SubtitleLabel As System.Windows.Forms.Label
    Friend WithEvents ChannelTreeList As DevExpress.XtraTreeList.TreeList
    Friend WithEvents ChannelColumn As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents LanguageColumn As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents UidColumn As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents GreenProgressBar As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
    Friend WithEvents GrayProgressBar As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
    Friend WithEvents SlateProgressBar As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
    Friend WithEvents VersionCaptionLabel As DevExpress.XtraEditors.LabelControl
    Friend WithEvents DateCaptionLabel As DevExpress.XtraEditors.LabelControl
    Friend WithEvents VersionLabel As DevExpress.XtraEditors.LabelControl
    Friend WithEvents DateLabel As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ChannelCountLabel As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SmallGlyphList As System.Windows.Forms.ImageList
    Friend WithEvents ChannelPanel As System.Windows.Forms.Panel
    Friend WithEvents HeaderPanel As System.Windows.Forms.Panel
End Class
