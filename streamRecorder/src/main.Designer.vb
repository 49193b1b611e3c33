Imports DevExpress.XtraNavBar
Imports DevExpress.XtraEditors

Partial Public Class main
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(main))
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.SetPendingActionTimer(New System.Windows.Forms.Timer(Me.components))
        Me.SetHideFileProgressBar(New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar())
        Me.SetRecorderProgressBar(New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar())
        Me.SetPlaylistProgressBar(New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar())
        Me.SetMainRibbon(New DevExpress.XtraBars.Ribbon.RibbonControl())
        Me.SetAddStreamToolbarButton(New DevExpress.XtraBars.BarButtonItem())
        Me.SetOptionsToolbarButton(New DevExpress.XtraBars.BarButtonItem())
        Me.SetAboutToolbarButton(New DevExpress.XtraBars.BarButtonItem())
        Me.SetRefreshSourceButton(New DevExpress.XtraBars.BarButtonItem())
        Me.SetCloseSourceButton(New DevExpress.XtraBars.BarButtonItem())
        Me.SetImageProcList(New DevExpress.XtraBars.BarListItem())
        Me.SetCheckConnectionButton(New DevExpress.XtraBars.BarButtonItem())
        Me.SetRemoveStreamButton(New DevExpress.XtraBars.BarButtonItem())
        Me.SetRibbonStatusBar(New DevExpress.XtraBars.Ribbon.RibbonStatusBar())
        Me.SetRefreshSourceStatusButton(New DevExpress.XtraBars.BarButtonItem())
        Me.SetMessageItem(New DevExpress.XtraBars.BarStaticItem())
        Me.SetTimerItem(New DevExpress.XtraBars.BarStaticItem())
        Me.SetExitButton(New DevExpress.XtraBars.BarButtonItem())
        Me.SetOptionsButton(New DevExpress.XtraBars.BarButtonItem())
        Me.SetAboutButton(New DevExpress.XtraBars.BarButtonItem())
        Me.SetCloseButton(New DevExpress.XtraBars.BarButtonItem())
        Me.SetSplitContainer(New DevExpress.XtraEditors.SplitContainerControl())
        Me.SetNavBar(New DevExpress.XtraNavBar.NavBarControl())
        Me.SetVideoGroup(New DevExpress.XtraNavBar.NavBarGroup())
        Me.SetGroupContainer(New DevExpress.XtraNavBar.NavBarGroupControlContainer())
        Me.SetMainLayout(New System.Windows.Forms.TableLayoutPanel())
        Me.SetStreamTree(New DevExpress.XtraTreeList.TreeList())
        Me.SetTitleColumn(New DevExpress.XtraTreeList.Columns.TreeListColumn())
        Me.SetLanguageColumn(New DevExpress.XtraTreeList.Columns.TreeListColumn())
        Me.SetUidColumn(New DevExpress.XtraTreeList.Columns.TreeListColumn())
        Me.SetListMenu(New System.Windows.Forms.ContextMenuStrip(Me.components))
        Me.SetEditSourceMenuItem(New System.Windows.Forms.ToolStripMenuItem())
        Me.SetScheduleMenuItem(New System.Windows.Forms.ToolStripMenuItem())
        Me.SetTraySeparator(New System.Windows.Forms.ToolStripSeparator())
        Me.SetRenameMenuItem(New System.Windows.Forms.ToolStripMenuItem())
        Me.SetRemoveSourceMenuItem(New System.Windows.Forms.ToolStripMenuItem())
        Me.SetEditSeparator(New System.Windows.Forms.ToolStripSeparator())
        Me.SetFavoriteMenuItem(New System.Windows.Forms.ToolStripMenuItem())
        Me.SetCutSeparator(New System.Windows.Forms.ToolStripSeparator())
        Me.SetPlayMenuItem(New System.Windows.Forms.ToolStripMenuItem())
        Me.SetUnfavoriteMenuItem(New System.Windows.Forms.ToolStripMenuItem())
        Me.SetFirstSeparator(New System.Windows.Forms.ToolStripSeparator())
        Me.SetSettingsMenuItem(New System.Windows.Forms.ToolStripMenuItem())
        Me.SetRecordProgressBar(New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar())
        Me.SetUploadProgressBar(New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar())
        Me.SetStatusProgressBar(New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar())
        Me.SetIconImageList(New System.Windows.Forms.ImageList(Me.components))
        Me.SetInfoTablePanel(New System.Windows.Forms.TableLayoutPanel())
        Me.SetLanguageFilter(New System.Windows.Forms.ComboBox())
        Me.SetStatusLabel(New System.Windows.Forms.Label())
        Me.SetButtonsTablePanel(New System.Windows.Forms.TableLayoutPanel())
        Me.SetFavoritesOnlyCheck(New DevExpress.XtraEditors.CheckEdit())
        Me.SetHiddenNavItem(New DevExpress.XtraNavBar.NavBarItem())
        Me.SetFileGroup(New DevExpress.XtraNavBar.NavBarGroup())
        Me.SetFileNavItem(New DevExpress.XtraNavBar.NavBarItem())
        Me.SetStreamNavItem(New DevExpress.XtraNavBar.NavBarItem())
        Me.SetNewNavItem(New DevExpress.XtraNavBar.NavBarItem())
        Me.SetDeleteNavItem(New DevExpress.XtraNavBar.NavBarItem())
        Me.SetNavBarItem6(New DevExpress.XtraNavBar.NavBarItem())
        Me.SetNavBarItem7(New DevExpress.XtraNavBar.NavBarItem())
        Me.SetNavBarItem8(New DevExpress.XtraNavBar.NavBarItem())
        Me.SetPreviewLayout(New System.Windows.Forms.TableLayoutPanel())
        Me.SetControlBarPanel(New System.Windows.Forms.TableLayoutPanel())
        Me.SetCoverPicture(New System.Windows.Forms.PictureBox())
        Me.SetStatusPicture(New System.Windows.Forms.PictureBox())
        Me.SetRecordPicture(New System.Windows.Forms.PictureBox())
        Me.SetLoadingPanel(New System.Windows.Forms.TableLayoutPanel())
        Me.SetRemainingLabel(New System.Windows.Forms.Label())
        Me.SetElapsedLabel(New System.Windows.Forms.Label())
        Me.SetPreviewPanel(New System.Windows.Forms.Panel())
        Me.SetPreviewPicture(New System.Windows.Forms.PictureBox())
        Me.SetLookAndFeel(New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components))
        Me.SetAddStreamButton(New DevExpress.XtraBars.BarButtonItem())
        Me.SetRefreshTimer(New System.Windows.Forms.Timer(Me.components))
        Me.SetTrayIcon(New System.Windows.Forms.NotifyIcon(Me.components))
        Me.SetTrayMenu(New System.Windows.Forms.ContextMenuStrip(Me.components))
        Me.SetTrayShowMenuItem(New System.Windows.Forms.ToolStripMenuItem())
        Me.SetTrayMenuSeparator(New System.Windows.Forms.ToolStripSeparator())
        Me.SetTrayExitMenuItem(New System.Windows.Forms.ToolStripMenuItem())
        Me.SetRecordingNavItem(New DevExpress.XtraNavBar.NavBarItem())
        CType(Me.GetHideFileProgressBar(), System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GetRecorderProgressBar(), System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GetPlaylistProgressBar(), System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GetMainRibbon(), System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GetSplitContainer(), System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GetSplitContainer().SuspendLayout()
        CType(Me.GetNavBar(), System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GetNavBar().SuspendLayout()
        Me.GetGroupContainer().SuspendLayout()
        Me.GetMainLayout().SuspendLayout()
        CType(Me.GetStreamTree(), System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GetListMenu().SuspendLayout()
        CType(Me.GetRecordProgressBar(), System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GetUploadProgressBar(), System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GetStatusProgressBar(), System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GetInfoTablePanel().SuspendLayout()
        Me.GetButtonsTablePanel().SuspendLayout()
        CType(Me.GetFavoritesOnlyCheck().Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GetPreviewLayout().SuspendLayout()
        Me.GetControlBarPanel().SuspendLayout()
        CType(Me.GetCoverPicture(), System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GetStatusPicture(), System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GetRecordPicture(), System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GetLoadingPanel().SuspendLayout()
        Me.GetPreviewPanel().SuspendLayout()
        CType(Me.GetPreviewPicture(), System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GetTrayMenu().SuspendLayout()
        Me.SuspendLayout()
        '
        'hideTimer
        '
        Me.GetPendingActionTimer().Enabled = True
        Me.GetPendingActionTimer().Interval = 500
        '
        'rpbHideFile
        '
        Me.GetHideFileProgressBar().Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GetHideFileProgressBar().Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.GetHideFileProgressBar().BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GetHideFileProgressBar().EndColor = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.GetHideFileProgressBar().LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.GetHideFileProgressBar().LookAndFeel.UseDefaultLookAndFeel = False
        Me.GetHideFileProgressBar().Name = StringTable.GetString(1064334969)
        Me.GetHideFileProgressBar().NullText = StringTable.GetString(1064334880)
        Me.GetHideFileProgressBar().ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Solid
        Me.GetHideFileProgressBar().ReadOnly = True
        Me.GetHideFileProgressBar().ShowTitle = True
        Me.GetHideFileProgressBar().StartColor = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.GetHideFileProgressBar().UseParentBackground = True
        '
        'rpbRecorder
        '
        Me.GetRecorderProgressBar().Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GetRecorderProgressBar().Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.GetRecorderProgressBar().BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GetRecorderProgressBar().EndColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.GetRecorderProgressBar().LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.GetRecorderProgressBar().LookAndFeel.UseDefaultLookAndFeel = False
        Me.GetRecorderProgressBar().Name = StringTable.GetString(1064334889)
        Me.GetRecorderProgressBar().NullText = StringTable.GetString(1064334880)
        Me.GetRecorderProgressBar().ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Solid
        Me.GetRecorderProgressBar().ReadOnly = True
        Me.GetRecorderProgressBar().ShowTitle = True
        Me.GetRecorderProgressBar().StartColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.GetRecorderProgressBar().UseParentBackground = True
        '
        'rpbPlaylist
        '
        Me.GetPlaylistProgressBar().Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GetPlaylistProgressBar().Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.GetPlaylistProgressBar().BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GetPlaylistProgressBar().EndColor = System.Drawing.Color.FromArgb(CType(CType(162, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.GetPlaylistProgressBar().LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.GetPlaylistProgressBar().LookAndFeel.UseDefaultLookAndFeel = False
        Me.GetPlaylistProgressBar().Name = StringTable.GetString(1064334865)
        Me.GetPlaylistProgressBar().NullText = StringTable.GetString(1064334880)
        Me.GetPlaylistProgressBar().ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Solid
        Me.GetPlaylistProgressBar().ReadOnly = True
        Me.GetPlaylistProgressBar().ShowTitle = True
        Me.GetPlaylistProgressBar().StartColor = System.Drawing.Color.FromArgb(CType(CType(162, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.GetPlaylistProgressBar().UseParentBackground = True
        '
        'Ribbon
        '
        Me.GetMainRibbon().ApplicationCaption = StringTable.GetString(1064335101)
        Me.GetMainRibbon().ApplicationIcon = ImageResources.IconPrimary1_322074()
        Me.GetMainRibbon().AutoSizeItems = True
        Me.GetMainRibbon().BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GetMainRibbon().ColorScheme = DevExpress.XtraBars.Ribbon.RibbonControlColorScheme.Yellow
        Me.GetMainRibbon().ExpandCollapseItem.Id = 0
        Me.GetMainRibbon().ExpandCollapseItem.Name = String.Empty
        Me.GetMainRibbon().Font = New System.Drawing.Font(StringTable.GetString(1064335699), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetMainRibbon().Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.GetMainRibbon().ExpandCollapseItem, Me.GetAddStreamToolbarButton(), Me.GetOptionsToolbarButton(), Me.GetAboutToolbarButton(), Me.GetRefreshSourceButton(), Me.GetCloseSourceButton(), Me.GetImageProcList(), Me.GetCheckConnectionButton(), Me.GetRemoveStreamButton()})
        Me.GetMainRibbon().Location = New System.Drawing.Point(0, 0)
        Me.GetMainRibbon().MaxItemId = 37
        Me.GetMainRibbon().Name = StringTable.GetString(1064336764)
        Me.GetMainRibbon().RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Office2010
        Me.GetMainRibbon().ShowApplicationButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.GetMainRibbon().ShowCategoryInCaption = False
        Me.GetMainRibbon().ShowExpandCollapseButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.GetMainRibbon().ShowPageHeadersMode = DevExpress.XtraBars.Ribbon.ShowPageHeadersMode.Hide
        Me.GetMainRibbon().ShowToolbarCustomizeItem = False
        Me.GetMainRibbon().Size = New System.Drawing.Size(841, 49)
        Me.GetMainRibbon().StatusBar = Me.GetRibbonStatusBar()
        Me.GetMainRibbon().Toolbar.ItemLinks.Add(Me.GetAboutToolbarButton())
        Me.GetMainRibbon().Toolbar.ItemLinks.Add(Me.GetRemoveStreamButton())
        Me.GetMainRibbon().Toolbar.ItemLinks.Add(Me.GetAddStreamToolbarButton())
        Me.GetMainRibbon().Toolbar.ItemLinks.Add(Me.GetOptionsToolbarButton())
        Me.GetMainRibbon().Toolbar.ShowCustomizeItem = False
        Me.GetMainRibbon().ToolbarLocation = DevExpress.XtraBars.Ribbon.RibbonQuickAccessToolbarLocation.Above
        '
        'BarSubItem1
        '
        Me.GetAddStreamToolbarButton().Caption = StringTable.GetString(1064335056)
        Me.GetAddStreamToolbarButton().Glyph = ImageResources.Application_24x24()
        Me.GetAddStreamToolbarButton().Id = 15
        Me.GetAddStreamToolbarButton().Name = StringTable.GetString(1064335010)
        ToolTipTitleItem1.Text = StringTable.GetString(1064334983)
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = StringTable.GetString(1064334984)
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.GetAddStreamToolbarButton().SuperTip = SuperToolTip1
        '
        'cmbRes
        '
        Me.GetOptionsToolbarButton().Caption = StringTable.GetString(1064333931)
        Me.GetOptionsToolbarButton().Glyph = ImageResources.Start_24x24()
        Me.GetOptionsToolbarButton().Id = 20
        Me.GetOptionsToolbarButton().Name = StringTable.GetString(1064335187)
        ToolTipTitleItem2.Text = StringTable.GetString(1064334983)
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = StringTable.GetString(1064335151)
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.GetOptionsToolbarButton().SuperTip = SuperToolTip2
        '
        'ccSource
        '
        Me.GetAboutToolbarButton().Caption = StringTable.GetString(1064335107)
        Me.GetAboutToolbarButton().Description = StringTable.GetString(1064335107)
        Me.GetAboutToolbarButton().Glyph = ImageResources.MakeCall_16x16()
        Me.GetAboutToolbarButton().Id = 30
        Me.GetAboutToolbarButton().Name = StringTable.GetString(1064335134)
        ToolTipTitleItem3.Text = StringTable.GetString(1064334983)
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = StringTable.GetString(1064335337)
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.GetAboutToolbarButton().SuperTip = SuperToolTip3
        '
        'btnRefreshSource
        '
        Me.GetRefreshSourceButton().Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.GetRefreshSourceButton().Caption = StringTable.GetString(1064336701)
        Me.GetRefreshSourceButton().Id = 22
        Me.GetRefreshSourceButton().Name = StringTable.GetString(1064336658)
        '
        'btnCloseSource
        '
        Me.GetCloseSourceButton().Caption = StringTable.GetString(1064336835)
        Me.GetCloseSourceButton().Id = 25
        Me.GetCloseSourceButton().Name = StringTable.GetString(1064336835)
        '
        'ddl_ImageProc
        '
        Me.GetImageProcList().Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.GetImageProcList().Caption = StringTable.GetString(1064334026)
        Me.GetImageProcList().Id = 31
        Me.GetImageProcList().Name = StringTable.GetString(1064334045)
        Me.GetImageProcList().PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.GetImageProcList().Strings.AddRange(New Object() {StringTable.GetString(1064333993)})
        '
        'btnDevOpt
        '
        Me.GetCheckConnectionButton().Caption = StringTable.GetString(1064335312)
        Me.GetCheckConnectionButton().Glyph = ImageResources.DoNotFragmentDeclaration_16x16()
        Me.GetCheckConnectionButton().Id = 34
        Me.GetCheckConnectionButton().Name = StringTable.GetString(1064335270)
        '
        'BarButtonItem8
        '
        Me.GetRemoveStreamButton().Caption = StringTable.GetString(1064335283)
        Me.GetRemoveStreamButton().Glyph = ImageResources.DoNotFragmentDeclaration_16x16()
        Me.GetRemoveStreamButton().Id = 36
        Me.GetRemoveStreamButton().Name = StringTable.GetString(1064335234)
        ToolTipTitleItem4.Text = StringTable.GetString(1064334983)
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = StringTable.GetString(1064335263)
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        Me.GetRemoveStreamButton().SuperTip = SuperToolTip4
        '
        'RibbonStatusBar
        '
        Me.GetRibbonStatusBar().ItemLinks.Add(Me.GetRefreshSourceStatusButton())
        Me.GetRibbonStatusBar().ItemLinks.Add(Me.GetCheckConnectionButton())
        Me.GetRibbonStatusBar().ItemLinks.Add(Me.GetMessageItem())
        Me.GetRibbonStatusBar().Location = New System.Drawing.Point(0, 512)
        Me.GetRibbonStatusBar().Name = StringTable.GetString(1064334450)
        Me.GetRibbonStatusBar().Ribbon = Me.GetMainRibbon()
        Me.GetRibbonStatusBar().Size = New System.Drawing.Size(841, 31)
        '
        'btnCloseFile
        '
        Me.GetRefreshSourceStatusButton().Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.GetRefreshSourceStatusButton().Caption = StringTable.GetString(1064336701)
        Me.GetRefreshSourceStatusButton().Id = 22
        Me.GetRefreshSourceStatusButton().Name = StringTable.GetString(1064334413)
        '
        'barMsg
        '
        Me.GetMessageItem().Id = 21
        Me.GetMessageItem().Name = StringTable.GetString(1064334374)
        Me.GetMessageItem().TextAlignment = System.Drawing.StringAlignment.Near
        '
        'barTimer
        '
        Me.GetTimerItem().Caption = StringTable.GetString(1064334387)
        Me.GetTimerItem().Id = 29
        Me.GetTimerItem().Name = StringTable.GetString(1064334344)
        Me.GetTimerItem().TextAlignment = System.Drawing.StringAlignment.Near
        '
        'btnExit
        '
        Me.GetExitButton().Caption = StringTable.GetString(1064335056)
        Me.GetExitButton().Id = 15
        Me.GetExitButton().Name = StringTable.GetString(1064334361)
        '
        'btnOptions
        '
        Me.GetOptionsButton().Caption = StringTable.GetString(1064333931)
        Me.GetOptionsButton().Id = 20
        Me.GetOptionsButton().Name = StringTable.GetString(1064334578)
        '
        'btnAbout
        '
        Me.GetAboutButton().Caption = StringTable.GetString(1064335107)
        Me.GetAboutButton().Description = StringTable.GetString(1064335107)
        Me.GetAboutButton().Id = 30
        Me.GetAboutButton().Name = StringTable.GetString(1064334543)
        '
        'btnClose
        '
        Me.GetCloseButton().Caption = StringTable.GetString(1064336835)
        Me.GetCloseButton().Id = 25
        Me.GetCloseButton().Name = StringTable.GetString(1064334552)
        '
        'SplitContainerControl1
        '
        Me.GetSplitContainer().Dock = System.Windows.Forms.DockStyle.Fill
        Me.GetSplitContainer().Location = New System.Drawing.Point(0, 49)
        Me.GetSplitContainer().Name = StringTable.GetString(1064334517)
        '
        'SplitContainerControl1.Panel1
        '
        Me.GetSplitContainer().Panel1.Controls.Add(Me.GetNavBar())
        Me.GetSplitContainer().Panel1.Text = StringTable.GetString(1064336861)
        '
        'SplitContainerControl1.Panel2
        '
        Me.GetSplitContainer().Panel2.Controls.Add(Me.GetPreviewLayout())
        Me.GetSplitContainer().Panel2.Text = StringTable.GetString(1064334486)
        Me.GetSplitContainer().Size = New System.Drawing.Size(841, 463)
        Me.GetSplitContainer().SplitterPosition = 224
        Me.GetSplitContainer().TabIndex = 6
        Me.GetSplitContainer().Text = StringTable.GetString(1064334517)
        '
        'NavBarControl1
        '
        Me.GetNavBar().ActiveGroup = Me.GetVideoGroup()
        Me.GetNavBar().AllowDrop = False
        Me.GetNavBar().Controls.Add(Me.GetGroupContainer())
        Me.GetNavBar().Dock = System.Windows.Forms.DockStyle.Fill
        Me.GetNavBar().DragDropFlags = DevExpress.XtraNavBar.NavBarDragDrop.None
        Me.GetNavBar().Groups.AddRange(New DevExpress.XtraNavBar.NavBarGroup() {Me.GetVideoGroup(), Me.GetFileGroup()})
        Me.GetNavBar().Items.AddRange(New DevExpress.XtraNavBar.NavBarItem() {Me.GetHiddenNavItem(), Me.GetFileNavItem(), Me.GetNewNavItem(), Me.GetNavBarItem6(), Me.GetNavBarItem7(), Me.GetDeleteNavItem(), Me.GetNavBarItem8(), Me.GetStreamNavItem()})
        Me.GetNavBar().Location = New System.Drawing.Point(0, 0)
        Me.GetNavBar().LookAndFeel.UseDefaultLookAndFeel = False
        Me.GetNavBar().Name = StringTable.GetString(1064334491)
        Me.GetNavBar().OptionsNavPane.ExpandedWidth = 224
        Me.GetNavBar().PaintStyleKind = DevExpress.XtraNavBar.NavBarViewKind.NavigationPane
        Me.GetNavBar().Size = New System.Drawing.Size(224, 463)
        Me.GetNavBar().TabIndex = 35
        Me.GetNavBar().Text = StringTable.GetString(1064334491)
        '
        'ngVideo
        '
        Me.GetVideoGroup().Caption = StringTable.GetString(1064334708)
        Me.GetVideoGroup().ControlContainer = Me.GetGroupContainer()
        Me.GetVideoGroup().Expanded = True
        Me.GetVideoGroup().GroupStyle = DevExpress.XtraNavBar.NavBarGroupStyle.ControlContainer
        Me.GetVideoGroup().ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.GetHiddenNavItem())})
        Me.GetVideoGroup().Name = StringTable.GetString(1064334659)
        Me.GetVideoGroup().SmallImage = ImageResources.FilterDesigner_Image_16x16()
        '
        'NavBarGroupControlContainer1
        '
        Me.GetGroupContainer().Controls.Add(Me.GetMainLayout())
        Me.GetGroupContainer().Name = StringTable.GetString(1064334680)
        Me.GetGroupContainer().Size = New System.Drawing.Size(224, 328)
        Me.GetGroupContainer().TabIndex = 0
        '
        'mainLayout
        '
        Me.GetMainLayout().ColumnCount = 1
        Me.GetMainLayout().ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.GetMainLayout().Controls.Add(Me.GetStreamTree(), 0, 0)
        Me.GetMainLayout().Controls.Add(Me.GetInfoTablePanel(), 0, 1)
        Me.GetMainLayout().Controls.Add(Me.GetButtonsTablePanel(), 0, 2)
        Me.GetMainLayout().Dock = System.Windows.Forms.DockStyle.Fill
        Me.GetMainLayout().Location = New System.Drawing.Point(0, 0)
        Me.GetMainLayout().Margin = New System.Windows.Forms.Padding(0)
        Me.GetMainLayout().Name = StringTable.GetString(1064334599)
        Me.GetMainLayout().RowCount = 3
        Me.GetMainLayout().RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.GetMainLayout().RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.GetMainLayout().RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.GetMainLayout().Size = New System.Drawing.Size(224, 328)
        Me.GetMainLayout().TabIndex = 0
        '
        'tlData
        '
        Me.GetStreamTree().Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GetStreamTree().Appearance.FocusedRow.Options.UseBackColor = True
        Me.GetStreamTree().Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GetStreamTree().Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GetStreamTree().Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GetStreamTree().Appearance.SelectedRow.Options.UseBackColor = True
        Me.GetStreamTree().Columns.AddRange(New DevExpress.XtraTreeList.Columns.TreeListColumn() {Me.GetTitleColumn(), Me.GetLanguageColumn(), Me.GetUidColumn()})
        Me.GetStreamTree().ContextMenuStrip = Me.GetListMenu()
        Me.GetStreamTree().Dock = System.Windows.Forms.DockStyle.Fill
        Me.GetStreamTree().FixedLineWidth = 1
        Me.GetStreamTree().Location = New System.Drawing.Point(0, 0)
        Me.GetStreamTree().Margin = New System.Windows.Forms.Padding(0)
        Me.GetStreamTree().Name = StringTable.GetString(1064334623)
        Me.GetStreamTree().OptionsBehavior.AllowIncrementalSearch = True
        Me.GetStreamTree().OptionsBehavior.AutoNodeHeight = False
        Me.GetStreamTree().OptionsBehavior.CloseEditorOnLostFocus = False
        Me.GetStreamTree().OptionsBehavior.Editable = False
        Me.GetStreamTree().OptionsBehavior.SmartMouseHover = False
        Me.GetStreamTree().OptionsLayout.AddNewColumns = False
        Me.GetStreamTree().OptionsLayout.StoreAppearance = True
        Me.GetStreamTree().OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GetStreamTree().OptionsSelection.MultiSelect = True
        Me.GetStreamTree().OptionsSelection.UseIndicatorForSelection = True
        Me.GetStreamTree().OptionsView.EnableAppearanceEvenRow = True
        Me.GetStreamTree().OptionsView.ShowFocusedFrame = False
        Me.GetStreamTree().OptionsView.ShowHorzLines = False
        Me.GetStreamTree().OptionsView.ShowIndentAsRowStyle = True
        Me.GetStreamTree().OptionsView.ShowIndicator = False
        Me.GetStreamTree().OptionsView.ShowRoot = False
        Me.GetStreamTree().OptionsView.ShowVertLines = False
        Me.GetStreamTree().Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.GetStreamTree().RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.GetRecordProgressBar(), Me.GetUploadProgressBar(), Me.GetStatusProgressBar()})
        Me.GetStreamTree().SelectImageList = Me.GetIconImageList()
        Me.GetStreamTree().ShowButtonMode = DevExpress.XtraTreeList.ShowButtonModeEnum.ShowAlways
        Me.GetStreamTree().Size = New System.Drawing.Size(224, 278)
        Me.GetStreamTree().TabIndex = 35
        Me.GetStreamTree().TreeLineStyle = DevExpress.XtraTreeList.LineStyle.None
        '
        'tcTitle
        '
        Me.GetTitleColumn().Caption = StringTable.GetString(1064334830)
        Me.GetTitleColumn().FieldName = StringTable.GetString(1064334830)
        Me.GetTitleColumn().ImageAlignment = System.Drawing.StringAlignment.Far
        Me.GetTitleColumn().ImageIndex = 0
        Me.GetTitleColumn().MinWidth = 65
        Me.GetTitleColumn().Name = StringTable.GetString(1064334830)
        Me.GetTitleColumn().Visible = True
        Me.GetTitleColumn().VisibleIndex = 0
        Me.GetTitleColumn().Width = 140
        '
        'tcName
        '
        Me.GetLanguageColumn().Caption = StringTable.GetString(1064334026)
        Me.GetLanguageColumn().FieldName = StringTable.GetString(1064334026)
        Me.GetLanguageColumn().Name = StringTable.GetString(1064334026)
        Me.GetLanguageColumn().SortOrder = System.Windows.Forms.SortOrder.Ascending
        Me.GetLanguageColumn().Visible = True
        Me.GetLanguageColumn().VisibleIndex = 1
        Me.GetLanguageColumn().Width = 82
        '
        'tcUrl
        '
        Me.GetUidColumn().Caption = StringTable.GetString(1064334832)
        Me.GetUidColumn().FieldName = StringTable.GetString(1064334832)
        Me.GetUidColumn().Name = StringTable.GetString(1064334832)
        '
        'ctxTreeList
        '
        Me.GetListMenu().Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GetEditSourceMenuItem(), Me.GetScheduleMenuItem(), Me.GetTraySeparator(), Me.GetRenameMenuItem(), Me.GetRemoveSourceMenuItem(), Me.GetEditSeparator(), Me.GetFavoriteMenuItem(), Me.GetCutSeparator(), Me.GetPlayMenuItem(), Me.GetUnfavoriteMenuItem(), Me.GetFirstSeparator(), Me.GetSettingsMenuItem()})
        Me.GetListMenu().Name = StringTable.GetString(1064334790)
        Me.GetListMenu().Size = New System.Drawing.Size(218, 204)
        '
        'tmbEditSource
        '
        Me.GetEditSourceMenuItem().Image = ImageResources.FilterDesigner_Image_16x16()
        Me.GetEditSourceMenuItem().Name = StringTable.GetString(1064334814)
        Me.GetEditSourceMenuItem().Size = New System.Drawing.Size(217, 22)
        Me.GetEditSourceMenuItem().Text = StringTable.GetString(1064334781)
        '
        'mnuAddSource
        '
        Me.GetScheduleMenuItem().Image = ImageResources.Add_Blue_16x16()
        Me.GetScheduleMenuItem().Name = StringTable.GetString(1064334728)
        Me.GetScheduleMenuItem().Size = New System.Drawing.Size(217, 22)
        Me.GetScheduleMenuItem().Text = StringTable.GetString(1064331893)
        '
        'toolStripSeparator
        '
        Me.GetTraySeparator().Name = StringTable.GetString(1064331854)
        Me.GetTraySeparator().Size = New System.Drawing.Size(214, 6)
        '
        'tmbNameEditor
        '
        Me.GetRenameMenuItem().Image = ImageResources.Rename_16x16()
        Me.GetRenameMenuItem().Name = StringTable.GetString(1064331815)
        Me.GetRenameMenuItem().Size = New System.Drawing.Size(217, 22)
        Me.GetRenameMenuItem().Text = StringTable.GetString(1064331778)
        '
        'mnuRemoveSource
        '
        Me.GetRemoveSourceMenuItem().Image = ImageResources.Delete_16x16()
        Me.GetRemoveSourceMenuItem().Name = StringTable.GetString(1064331793)
        Me.GetRemoveSourceMenuItem().Size = New System.Drawing.Size(217, 22)
        Me.GetRemoveSourceMenuItem().Text = StringTable.GetString(1064332026)
        '
        'toolStripSeparator4
        '
        Me.GetEditSeparator().Name = StringTable.GetString(1064331991)
        Me.GetEditSeparator().Size = New System.Drawing.Size(214, 6)
        '
        'tmbCut
        '
        Me.GetFavoriteMenuItem().Image = ImageResources.Cut_16x16()
        Me.GetFavoriteMenuItem().Name = StringTable.GetString(1064331948)
        Me.GetFavoriteMenuItem().Size = New System.Drawing.Size(217, 22)
        Me.GetFavoriteMenuItem().Text = StringTable.GetString(1064331914)
        '
        'tmbCopy
        '
        Me.GetCutSeparator().Name = StringTable.GetString(1064332132)
        Me.GetCutSeparator().Size = New System.Drawing.Size(214, 6)
        '
        'tmbPaste
        '
        Me.GetPlayMenuItem().Image = ImageResources.Paste_16x16()
        Me.GetPlayMenuItem().Name = StringTable.GetString(1064332157)
        Me.GetPlayMenuItem().Size = New System.Drawing.Size(217, 22)
        Me.GetPlayMenuItem().Text = StringTable.GetString(1064332070)
        '
        'tmbDel
        '
        Me.GetUnfavoriteMenuItem().Name = StringTable.GetString(1064332080)
        Me.GetUnfavoriteMenuItem().Size = New System.Drawing.Size(217, 22)
        Me.GetUnfavoriteMenuItem().Text = StringTable.GetString(1064332262)
        '
        'ToolStripMenuItem1
        '
        Me.GetFirstSeparator().Name = StringTable.GetString(1064332285)
        Me.GetFirstSeparator().Size = New System.Drawing.Size(214, 6)
        '
        'mnuApplyPreset
        '
        Me.GetSettingsMenuItem().Image = ImageResources.Application_24x24()
        Me.GetSettingsMenuItem().Name = StringTable.GetString(1064332242)
        Me.GetSettingsMenuItem().Size = New System.Drawing.Size(217, 22)
        Me.GetSettingsMenuItem().Text = StringTable.GetString(1064332165)
        '
        'rpbFile
        '
        Me.GetRecordProgressBar().Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GetRecordProgressBar().Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.GetRecordProgressBar().BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GetRecordProgressBar().EndColor = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.GetRecordProgressBar().LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.GetRecordProgressBar().LookAndFeel.UseDefaultLookAndFeel = False
        Me.GetRecordProgressBar().Name = StringTable.GetString(1064331363)
        Me.GetRecordProgressBar().NullText = StringTable.GetString(1064334880)
        Me.GetRecordProgressBar().ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Solid
        Me.GetRecordProgressBar().ReadOnly = True
        Me.GetRecordProgressBar().ShowTitle = True
        Me.GetRecordProgressBar().StartColor = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.GetRecordProgressBar().UseParentBackground = True
        '
        'rpbUpload
        '
        Me.GetUploadProgressBar().Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GetUploadProgressBar().Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.GetUploadProgressBar().BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GetUploadProgressBar().EndColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.GetUploadProgressBar().LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.GetUploadProgressBar().LookAndFeel.UseDefaultLookAndFeel = False
        Me.GetUploadProgressBar().Name = StringTable.GetString(1064331328)
        Me.GetUploadProgressBar().NullText = StringTable.GetString(1064334880)
        Me.GetUploadProgressBar().ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Solid
        Me.GetUploadProgressBar().ReadOnly = True
        Me.GetUploadProgressBar().ShowTitle = True
        Me.GetUploadProgressBar().StartColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.GetUploadProgressBar().UseParentBackground = True
        '
        'rpbStatus
        '
        Me.GetStatusProgressBar().Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GetStatusProgressBar().Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.GetStatusProgressBar().BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GetStatusProgressBar().EndColor = System.Drawing.Color.FromArgb(CType(CType(162, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.GetStatusProgressBar().LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.GetStatusProgressBar().LookAndFeel.UseDefaultLookAndFeel = False
        Me.GetStatusProgressBar().Name = StringTable.GetString(1064331297)
        Me.GetStatusProgressBar().NullText = StringTable.GetString(1064334880)
        Me.GetStatusProgressBar().ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Solid
        Me.GetStatusProgressBar().ReadOnly = True
        Me.GetStatusProgressBar().ShowTitle = True
        Me.GetStatusProgressBar().StartColor = System.Drawing.Color.FromArgb(CType(CType(162, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.GetStatusProgressBar().UseParentBackground = True
        '
        'ImageList1
        '
        Me.GetIconImageList().ImageStream = CType(resources.GetObject(StringTable.GetString(1064331278)), System.Windows.Forms.ImageListStreamer)
        Me.GetIconImageList().TransparentColor = System.Drawing.Color.Transparent
        ' The icons are not in these sources: 2 blank placeholders take their places and keys.
        Me.GetIconImageList().Images.AddStrip(New System.Drawing.Bitmap(16 * 2, 16))
        Me.GetIconImageList().Images.SetKeyName(0, StringTable.GetString(1064331491))
        Me.GetIconImageList().Images.SetKeyName(1, StringTable.GetString(1064331516))
        '
        'TableLayoutPanel1
        '
        Me.GetInfoTablePanel().ColumnCount = 2
        Me.GetInfoTablePanel().ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.50607!))
        Me.GetInfoTablePanel().ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 74.49393!))
        Me.GetInfoTablePanel().Controls.Add(Me.GetLanguageFilter(), 1, 0)
        Me.GetInfoTablePanel().Controls.Add(Me.GetStatusLabel(), 0, 0)
        Me.GetInfoTablePanel().Dock = System.Windows.Forms.DockStyle.Fill
        Me.GetInfoTablePanel().Location = New System.Drawing.Point(0, 278)
        Me.GetInfoTablePanel().Margin = New System.Windows.Forms.Padding(0)
        Me.GetInfoTablePanel().Name = StringTable.GetString(1064331481)
        Me.GetInfoTablePanel().RowCount = 1
        Me.GetInfoTablePanel().RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.GetInfoTablePanel().Size = New System.Drawing.Size(224, 25)
        Me.GetInfoTablePanel().TabIndex = 36
        '
        'ComboBox1
        '
        Me.GetLanguageFilter().Dock = System.Windows.Forms.DockStyle.Fill
        Me.GetLanguageFilter().DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GetLanguageFilter().FormattingEnabled = True
        Me.GetLanguageFilter().Location = New System.Drawing.Point(60, 3)
        Me.GetLanguageFilter().Name = StringTable.GetString(1064331441)
        Me.GetLanguageFilter().Size = New System.Drawing.Size(161, 21)
        Me.GetLanguageFilter().Sorted = True
        Me.GetLanguageFilter().TabIndex = 2
        '
        'Label2
        '
        Me.GetStatusLabel().Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.GetStatusLabel().AutoSize = True
        Me.GetStatusLabel().ForeColor = System.Drawing.Color.Black
        Me.GetStatusLabel().Location = New System.Drawing.Point(3, 6)
        Me.GetStatusLabel().Name = StringTable.GetString(1064331404)
        Me.GetStatusLabel().Size = New System.Drawing.Size(50, 13)
        Me.GetStatusLabel().TabIndex = 0
        Me.GetStatusLabel().Text = StringTable.GetString(1064333445)
        '
        'TableLayoutPanel4
        '
        Me.GetButtonsTablePanel().ColumnCount = 2
        Me.GetButtonsTablePanel().ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.40614!))
        Me.GetButtonsTablePanel().ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 74.59386!))
        Me.GetButtonsTablePanel().Controls.Add(Me.GetFavoritesOnlyCheck(), 1, 0)
        Me.GetButtonsTablePanel().Dock = System.Windows.Forms.DockStyle.Fill
        Me.GetButtonsTablePanel().Location = New System.Drawing.Point(0, 303)
        Me.GetButtonsTablePanel().Margin = New System.Windows.Forms.Padding(0)
        Me.GetButtonsTablePanel().Name = StringTable.GetString(1064331409)
        Me.GetButtonsTablePanel().RowCount = 1
        Me.GetButtonsTablePanel().RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.GetButtonsTablePanel().Size = New System.Drawing.Size(224, 25)
        Me.GetButtonsTablePanel().TabIndex = 37
        '
        'CheckEdit1
        '
        Me.GetFavoritesOnlyCheck().Dock = System.Windows.Forms.DockStyle.Fill
        Me.GetFavoritesOnlyCheck().Location = New System.Drawing.Point(59, 3)
        Me.GetFavoritesOnlyCheck().MenuManager = Me.GetMainRibbon()
        Me.GetFavoritesOnlyCheck().Name = StringTable.GetString(1064331625)
        Me.GetFavoritesOnlyCheck().Properties.Appearance.Image = ImageResources.Paste_16x16()
        Me.GetFavoritesOnlyCheck().Properties.Appearance.Options.UseImage = True
        Me.GetFavoritesOnlyCheck().Properties.Caption = StringTable.GetString(1064331591)
        Me.GetFavoritesOnlyCheck().Properties.PictureChecked = ImageResources.Paste_16x16()
        Me.GetFavoritesOnlyCheck().Size = New System.Drawing.Size(162, 19)
        Me.GetFavoritesOnlyCheck().TabIndex = 38
        '
        'NavBarItem1
        '
        Me.GetHiddenNavItem().Caption = StringTable.GetString(1064331614)
        Me.GetHiddenNavItem().Name = StringTable.GetString(1064331562)
        Me.GetHiddenNavItem().Visible = False
        '
        'naFile
        '
        Me.GetFileGroup().Caption = StringTable.GetString(1064331577)
        Me.GetFileGroup().DragDropFlags = DevExpress.XtraNavBar.NavBarDragDrop.None
        Me.GetFileGroup().GroupStyle = DevExpress.XtraNavBar.NavBarGroupStyle.SmallIconsText
        Me.GetFileGroup().ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.GetFileNavItem()), New DevExpress.XtraNavBar.NavBarItemLink(Me.GetStreamNavItem()), New DevExpress.XtraNavBar.NavBarItemLink(Me.GetNewNavItem()), New DevExpress.XtraNavBar.NavBarItemLink(Me.GetDeleteNavItem())})
        Me.GetFileGroup().Name = StringTable.GetString(1064331543)
        Me.GetFileGroup().SmallImage = ImageResources.Templates_Small()
        '
        'NavBarItem2
        '
        Me.GetFileNavItem().Caption = StringTable.GetString(1064331757)
        Me.GetFileNavItem().LargeImage = CType(resources.GetObject(StringTable.GetString(1064331714)), System.Drawing.Image)
        Me.GetFileNavItem().Name = StringTable.GetString(1064331683)
        '
        'NavBarItem3
        '
        Me.GetStreamNavItem().Caption = StringTable.GetString(1064331709)
        Me.GetStreamNavItem().LargeImage = ImageResources.EditModel_Delete_16x16()
        Me.GetStreamNavItem().Name = StringTable.GetString(1064331664)
        '
        'NavBarItem4
        '
        Me.GetNewNavItem().Caption = StringTable.GetString(1064332907)
        Me.GetNewNavItem().LargeImage = ImageResources.NewColumn_16x16()
        Me.GetNewNavItem().Name = StringTable.GetString(1064332869)
        '
        'NavBarItem5
        '
        Me.GetDeleteNavItem().Caption = StringTable.GetString(1064332895)
        Me.GetDeleteNavItem().LargeImage = ImageResources.DeleteFormatting_16x16()
        Me.GetDeleteNavItem().Name = StringTable.GetString(1064332851)
        '
        'NavBarItem6
        '
        Me.GetNavBarItem6().Caption = StringTable.GetString(1064332814)
        Me.GetNavBarItem6().Name = StringTable.GetString(1064332816)
        '
        'NavBarItem7
        '
        Me.GetNavBarItem7().Appearance.Options.UseImage = True
        Me.GetNavBarItem7().Caption = StringTable.GetString(1064333035)
        Me.GetNavBarItem7().Name = StringTable.GetString(1064333050)
        '
        'NavBarItem8
        '
        Me.GetNavBarItem8().Caption = StringTable.GetString(1064333011)
        Me.GetNavBarItem8().Name = StringTable.GetString(1064332963)
        '
        'layImageProc
        '
        Me.GetPreviewLayout().ColumnCount = 1
        Me.GetPreviewLayout().ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.GetPreviewLayout().Controls.Add(Me.GetControlBarPanel(), 0, 1)
        Me.GetPreviewLayout().Controls.Add(Me.GetPreviewPanel(), 0, 0)
        Me.GetPreviewLayout().Dock = System.Windows.Forms.DockStyle.Fill
        Me.GetPreviewLayout().Location = New System.Drawing.Point(0, 0)
        Me.GetPreviewLayout().Margin = New System.Windows.Forms.Padding(0)
        Me.GetPreviewLayout().Name = StringTable.GetString(1064332988)
        Me.GetPreviewLayout().RowCount = 2
        Me.GetPreviewLayout().RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.GetPreviewLayout().RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 51.0!))
        Me.GetPreviewLayout().Size = New System.Drawing.Size(612, 463)
        Me.GetPreviewLayout().TabIndex = 0
        '
        'TableLayoutPanel2
        '
        Me.GetControlBarPanel().BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GetControlBarPanel().ColumnCount = 5
        Me.GetControlBarPanel().ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.GetControlBarPanel().ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.GetControlBarPanel().ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.GetControlBarPanel().ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.GetControlBarPanel().ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 51.0!))
        Me.GetControlBarPanel().Controls.Add(Me.GetCoverPicture(), 0, 0)
        Me.GetControlBarPanel().Controls.Add(Me.GetStatusPicture(), 3, 0)
        Me.GetControlBarPanel().Controls.Add(Me.GetRecordPicture(), 4, 0)
        Me.GetControlBarPanel().Controls.Add(Me.GetLoadingPanel(), 1, 0)
        Me.GetControlBarPanel().Dock = System.Windows.Forms.DockStyle.Fill
        Me.GetControlBarPanel().Location = New System.Drawing.Point(0, 412)
        Me.GetControlBarPanel().Margin = New System.Windows.Forms.Padding(0)
        Me.GetControlBarPanel().Name = StringTable.GetString(1064332948)
        Me.GetControlBarPanel().RowCount = 1
        Me.GetControlBarPanel().RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.GetControlBarPanel().Size = New System.Drawing.Size(612, 51)
        Me.GetControlBarPanel().TabIndex = 4
        '
        'PictureBox3
        '
        Me.GetCoverPicture().BackColor = System.Drawing.Color.Transparent
        Me.GetCoverPicture().BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.GetCoverPicture().Dock = System.Windows.Forms.DockStyle.Fill
        Me.GetCoverPicture().Location = New System.Drawing.Point(2, 2)
        Me.GetCoverPicture().Margin = New System.Windows.Forms.Padding(2)
        Me.GetCoverPicture().Name = StringTable.GetString(1064333164)
        Me.GetCoverPicture().Size = New System.Drawing.Size(76, 47)
        Me.GetCoverPicture().TabIndex = 5
        Me.GetCoverPicture().TabStop = False
        '
        'PictureBox2
        '
        Me.GetStatusPicture().Cursor = System.Windows.Forms.Cursors.Hand
        Me.GetStatusPicture().Image = ImageResources.download_22x22()
        Me.GetStatusPicture().Location = New System.Drawing.Point(506, 1)
        Me.GetStatusPicture().Margin = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.GetStatusPicture().Name = StringTable.GetString(1064333179)
        Me.GetStatusPicture().Size = New System.Drawing.Size(48, 48)
        Me.GetStatusPicture().TabIndex = 2
        Me.GetStatusPicture().TabStop = False
        '
        'PictureBox1
        '
        Me.GetRecordPicture().Cursor = System.Windows.Forms.Cursors.Hand
        Me.GetRecordPicture().Image = ImageResources.Add_Blue_16x16()
        Me.GetRecordPicture().Location = New System.Drawing.Point(561, 1)
        Me.GetRecordPicture().Margin = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.GetRecordPicture().Name = StringTable.GetString(1064333133)
        Me.GetRecordPicture().Size = New System.Drawing.Size(51, 48)
        Me.GetRecordPicture().TabIndex = 3
        Me.GetRecordPicture().TabStop = False
        '
        'tlLoading
        '
        Me.GetLoadingPanel().ColumnCount = 1
        Me.GetLoadingPanel().ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.GetLoadingPanel().Controls.Add(Me.GetRemainingLabel(), 0, 1)
        Me.GetLoadingPanel().Controls.Add(Me.GetElapsedLabel(), 0, 0)
        Me.GetLoadingPanel().Location = New System.Drawing.Point(80, 0)
        Me.GetLoadingPanel().Margin = New System.Windows.Forms.Padding(0)
        Me.GetLoadingPanel().Name = StringTable.GetString(1064333149)
        Me.GetLoadingPanel().RowCount = 2
        Me.GetLoadingPanel().RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 69.23077!))
        Me.GetLoadingPanel().RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.76923!))
        Me.GetLoadingPanel().Size = New System.Drawing.Size(110, 39)
        Me.GetLoadingPanel().TabIndex = 0
        '
        'Label4
        '
        Me.GetRemainingLabel().Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.GetRemainingLabel().AutoSize = True
        Me.GetRemainingLabel().Font = New System.Drawing.Font(StringTable.GetString(1064335699), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetRemainingLabel().ForeColor = System.Drawing.Color.Gray
        Me.GetRemainingLabel().Location = New System.Drawing.Point(3, 26)
        Me.GetRemainingLabel().Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.GetRemainingLabel().Name = StringTable.GetString(1064333109)
        Me.GetRemainingLabel().Size = New System.Drawing.Size(70, 13)
        Me.GetRemainingLabel().TabIndex = 3
        Me.GetRemainingLabel().Text = StringTable.GetString(1064333057)
        '
        'Label3
        '
        Me.GetElapsedLabel().Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.GetElapsedLabel().AutoSize = True
        Me.GetElapsedLabel().Font = New System.Drawing.Font(StringTable.GetString(1064335699), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetElapsedLabel().ForeColor = System.Drawing.Color.DimGray
        Me.GetElapsedLabel().Location = New System.Drawing.Point(0, 5)
        Me.GetElapsedLabel().Margin = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.GetElapsedLabel().Name = StringTable.GetString(1064333085)
        Me.GetElapsedLabel().Size = New System.Drawing.Size(106, 21)
        Me.GetElapsedLabel().TabIndex = 2
        Me.GetElapsedLabel().Text = StringTable.GetString(1064333293)
        '
        'Panel1
        '
        Me.GetPreviewPanel().BackColor = System.Drawing.Color.Black
        Me.GetPreviewPanel().Controls.Add(Me.GetPreviewPicture())
        Me.GetPreviewPanel().Dock = System.Windows.Forms.DockStyle.Fill
        Me.GetPreviewPanel().Location = New System.Drawing.Point(0, 0)
        Me.GetPreviewPanel().Margin = New System.Windows.Forms.Padding(0)
        Me.GetPreviewPanel().Name = StringTable.GetString(1064333308)
        Me.GetPreviewPanel().Size = New System.Drawing.Size(612, 412)
        Me.GetPreviewPanel().TabIndex = 5
        '
        'PictureBox4
        '
        Me.GetPreviewPicture().BackColor = System.Drawing.Color.Black
        Me.GetPreviewPicture().BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.GetPreviewPicture().Dock = System.Windows.Forms.DockStyle.Fill
        Me.GetPreviewPicture().Location = New System.Drawing.Point(0, 0)
        Me.GetPreviewPicture().Margin = New System.Windows.Forms.Padding(0)
        Me.GetPreviewPicture().Name = StringTable.GetString(1064333632)
        Me.GetPreviewPicture().Size = New System.Drawing.Size(612, 412)
        Me.GetPreviewPicture().TabIndex = 4
        Me.GetPreviewPicture().TabStop = False
        '
        'BarSubItem2
        '
        Me.GetAddStreamButton().Caption = StringTable.GetString(1064335056)
        Me.GetAddStreamButton().Glyph = ImageResources.Application_24x24()
        Me.GetAddStreamButton().Id = 15
        Me.GetAddStreamButton().Name = StringTable.GetString(1064333257)
        ToolTipTitleItem5.Text = StringTable.GetString(1064334983)
        ToolTipItem5.LeftIndent = 6
        ToolTipItem5.Text = StringTable.GetString(1064334984)
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        SuperToolTip5.Items.Add(ToolTipItem5)
        Me.GetAddStreamButton().SuperTip = SuperToolTip5
        '
        'outputTimer
        '
        Me.GetRefreshTimer().Enabled = True
        '
        'NotifyIcon1
        '
        Me.GetTrayIcon().BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.GetTrayIcon().BalloonTipText = StringTable.GetString(1064333218)
        Me.GetTrayIcon().ContextMenuStrip = Me.GetTrayMenu()
        Me.GetTrayIcon().Icon = CType(resources.GetObject(StringTable.GetString(1064333185)), System.Drawing.Icon)
        ' The tray icon is not in these sources: a blank placeholder icon takes its place.
        If Me.GetTrayIcon().Icon Is Nothing Then Me.GetTrayIcon().Icon = System.Drawing.Icon.FromHandle(New System.Drawing.Bitmap(16, 16).GetHicon())
        Me.GetTrayIcon().Text = StringTable.GetString(1064337201)
        Me.GetTrayIcon().Visible = True
        '
        'ctxSysTray
        '
        Me.GetTrayMenu().Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GetTrayShowMenuItem(), Me.GetTrayMenuSeparator(), Me.GetTrayExitMenuItem()})
        Me.GetTrayMenu().Name = StringTable.GetString(1064334790)
        Me.GetTrayMenu().Size = New System.Drawing.Size(194, 54)
        '
        'sysTrayClose
        '
        Me.GetTrayShowMenuItem().Image = ImageResources.FilterDesigner_Image_16x16()
        Me.GetTrayShowMenuItem().Name = StringTable.GetString(1064333211)
        Me.GetTrayShowMenuItem().Size = New System.Drawing.Size(193, 22)
        Me.GetTrayShowMenuItem().Text = StringTable.GetString(1064332400)
        '
        'ToolStripSeparator1
        '
        Me.GetTrayMenuSeparator().Name = StringTable.GetString(1064332375)
        Me.GetTrayMenuSeparator().Size = New System.Drawing.Size(190, 6)
        '
        'sysTrayExit
        '
        Me.GetTrayExitMenuItem().Image = ImageResources.Delete_16x16()
        Me.GetTrayExitMenuItem().Name = StringTable.GetString(1064332333)
        Me.GetTrayExitMenuItem().Size = New System.Drawing.Size(193, 22)
        Me.GetTrayExitMenuItem().Text = StringTable.GetString(1064332290)
        '
        'NavBarItem9
        '
        Me.GetRecordingNavItem().Caption = StringTable.GetString(1064332297)
        Me.GetRecordingNavItem().LargeImage = ImageResources.Add_Blue_16x16()
        Me.GetRecordingNavItem().Name = StringTable.GetString(1064332518)
        '
        'main
        '
        Me.AllowFormGlass = DevExpress.Utils.DefaultBoolean.[False]
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(841, 543)
        Me.Controls.Add(Me.GetSplitContainer())
        Me.Controls.Add(Me.GetRibbonStatusBar())
        Me.Controls.Add(Me.GetMainRibbon())
        Me.Icon = CType(resources.GetObject(StringTable.GetString(1064336794)), System.Drawing.Icon)
        Me.Name = StringTable.GetString(1064332532)
        Me.Ribbon = Me.GetMainRibbon()
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.StatusBar = Me.GetRibbonStatusBar()
        Me.Text = StringTable.GetString(1064335101)
        CType(Me.GetHideFileProgressBar(), System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GetRecorderProgressBar(), System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GetPlaylistProgressBar(), System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GetMainRibbon(), System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GetSplitContainer(), System.ComponentModel.ISupportInitialize).EndInit()
        Me.GetSplitContainer().ResumeLayout(False)
        CType(Me.GetNavBar(), System.ComponentModel.ISupportInitialize).EndInit()
        Me.GetNavBar().ResumeLayout(False)
        Me.GetGroupContainer().ResumeLayout(False)
        Me.GetMainLayout().ResumeLayout(False)
        CType(Me.GetStreamTree(), System.ComponentModel.ISupportInitialize).EndInit()
        Me.GetListMenu().ResumeLayout(False)
        CType(Me.GetRecordProgressBar(), System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GetUploadProgressBar(), System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GetStatusProgressBar(), System.ComponentModel.ISupportInitialize).EndInit()
        Me.GetInfoTablePanel().ResumeLayout(False)
        Me.GetInfoTablePanel().PerformLayout()
        Me.GetButtonsTablePanel().ResumeLayout(False)
        CType(Me.GetFavoritesOnlyCheck().Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GetPreviewLayout().ResumeLayout(False)
        Me.GetControlBarPanel().ResumeLayout(False)
        CType(Me.GetCoverPicture(), System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GetStatusPicture(), System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GetRecordPicture(), System.ComponentModel.ISupportInitialize).EndInit()
        Me.GetLoadingPanel().ResumeLayout(False)
        Me.GetLoadingPanel().PerformLayout()
        Me.GetPreviewPanel().ResumeLayout(False)
        CType(Me.GetPreviewPicture(), System.ComponentModel.ISupportInitialize).EndInit()
        Me.GetTrayMenu().ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
