Partial Class main
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    ''' <summary>
    ''' Every control field is declared WithEvents. A handler with a Handles clause on a field
    ''' attaches when the field is assigned, and detaches from the old object when the field is
    ''' reassigned. The accessor setters below depend on that.
    ''' </summary>
    Friend WithEvents LanguageColumn As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents RecordProgressBar As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
    Friend WithEvents UploadProgressBar As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
    Friend WithEvents StatusProgressBar As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
    Friend WithEvents InfoTablePanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents UidColumn As DevExpress.XtraTreeList.Columns.TreeListColumn
    ''' <summary>
    ''' UpdateStatusImage disposes the image this box holds before it assigns a new one, so any
    ''' image placed here belongs to the box.
    ''' </summary>
    Friend WithEvents StatusPicture As System.Windows.Forms.PictureBox
    Friend WithEvents RecordPicture As System.Windows.Forms.PictureBox
    Friend WithEvents CoverPicture As System.Windows.Forms.PictureBox
    Friend WithEvents PlayMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnfavoriteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonsTablePanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents FavoritesOnlyCheck As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents FirstSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SettingsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IconImageList As System.Windows.Forms.ImageList
    Friend WithEvents LookAndFeel As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents AddStreamButton As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RemoveStreamButton As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' Each Tick runs OnCaptionRefresh. That handler nudges the player and copies _statusMessage
    ''' into MessageItem.
    ''' </summary>
    Friend WithEvents RefreshTimer As System.Windows.Forms.Timer
    Friend WithEvents ScheduleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TraySeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TrayIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents TrayMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TrayShowMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TrayMenuSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TrayExitMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Its LinkClicked event starts playback of the selected stream through OnStreamItemClick.
    ''' </summary>
    Friend WithEvents StreamNavItem As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents RecordingNavItem As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents PendingActionTimer As System.Windows.Forms.Timer
    Friend WithEvents HideFileProgressBar As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
    Friend WithEvents RecorderProgressBar As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
    Friend WithEvents PlaylistProgressBar As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
    Friend WithEvents MainRibbon As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents AddStreamToolbarButton As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents OptionsToolbarButton As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents AboutToolbarButton As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RefreshSourceButton As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents CloseSourceButton As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ImageProcList As DevExpress.XtraBars.BarListItem
    Friend WithEvents CheckConnectionButton As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonStatusBar As DevExpress.XtraBars.Ribbon.RibbonStatusBar
    Friend WithEvents RefreshSourceStatusButton As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' Receives _statusMessage on each RefreshTimer tick, but only when the text has changed.
    ''' </summary>
    Friend WithEvents MessageItem As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents TimerItem As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents ExitButton As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents OptionsButton As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents AboutButton As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents CloseButton As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' Panel2 hosts the DownloadListControl that OnFormLoad creates.
    ''' </summary>
    Friend WithEvents SplitContainer As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents NavBar As DevExpress.XtraNavBar.NavBarControl
    Friend WithEvents VideoGroup As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents GroupContainer As DevExpress.XtraNavBar.NavBarGroupControlContainer
    Friend WithEvents MainLayout As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' LoadStreamList fills this tree in unbound mode. OnStreamItemClick reads the selected node's
    ''' cell at index 2 as the stream UID.
    ''' </summary>
    Friend WithEvents StreamTree As DevExpress.XtraTreeList.TreeList
    Friend WithEvents TitleColumn As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents ListMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents EditSourceMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RenameMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoveSourceMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FavoriteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CutSeparator As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' OnFormLoad fills this combo with three fixed entries plus one English name per region, then
    ''' sorts them all.
    ''' </summary>
    Friend WithEvents LanguageFilter As System.Windows.Forms.ComboBox
    Friend WithEvents HiddenNavItem As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents FileGroup As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents FileNavItem As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NewNavItem As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents DeleteNavItem As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavBarItem6 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavBarItem7 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavBarItem8 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents PreviewLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ControlBarPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LoadingPanel As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' UpdateCounters rewrites RemainingLabel and ElapsedLabel each time the player raises its
    ''' playing event.
    ''' </summary>
    Friend WithEvents RemainingLabel As System.Windows.Forms.Label
    Friend WithEvents ElapsedLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Hosts the StreamListView that OnFormLoad creates, docked to fill and hidden at first.
    ''' </summary>
    Friend WithEvents PreviewPanel As System.Windows.Forms.Panel
    Friend WithEvents PreviewPicture As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Holds components that need disposal. Dispose releases it only when it was created.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The handlers below read the control fields directly, so they rely on InitializeComponent
    ''' having assigned them. A field still Nothing has no handlers attached and throws when a
    ''' member is read through it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Called with disposing True from an explicit Dispose and False from finalization. Managed
    ''' components are released only in the first case. The base call always runs afterwards, so the
    ''' form itself is torn down last.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

#Region "accessors"
    ''' <summary>
    ''' Each accessor pair reads or replaces one control field. A setter only swaps the reference.
    ''' The old control stays wherever it was placed and is not disposed, while WithEvents moves any
    ''' Handles-clause handlers onto the new object.
    ''' </summary>
    Friend Sub SetPendingActionTimer(ByVal value As System.Windows.Forms.Timer)
        PendingActionTimer = value
    End Sub

    ''' <summary>
    ''' Returns whatever reference is stored now, which is Nothing if a setter stored Nothing.
    ''' </summary>
    Friend Function GetPendingActionTimer() As System.Windows.Forms.Timer
        Return PendingActionTimer
    End Function

    Friend Sub SetHideFileProgressBar(ByVal value As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar)
        HideFileProgressBar = value
    End Sub

    Friend Function GetHideFileProgressBar() As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
        Return HideFileProgressBar
    End Function

    Friend Sub SetRecorderProgressBar(ByVal value As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar)
        RecorderProgressBar = value
    End Sub

    Friend Function GetRecorderProgressBar() As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
        Return RecorderProgressBar
    End Function

    Friend Sub SetPlaylistProgressBar(ByVal value As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar)
        PlaylistProgressBar = value
    End Sub

    Friend Function GetPlaylistProgressBar() As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
        Return PlaylistProgressBar
    End Function

    Friend Sub SetMainRibbon(ByVal value As DevExpress.XtraBars.Ribbon.RibbonControl)
        MainRibbon = value
    End Sub

    Friend Function GetMainRibbon() As DevExpress.XtraBars.Ribbon.RibbonControl
        Return MainRibbon
    End Function

    Friend Sub SetAddStreamToolbarButton(ByVal value As DevExpress.XtraBars.BarButtonItem)
        AddStreamToolbarButton = value
    End Sub

    Friend Function GetAddStreamToolbarButton() As DevExpress.XtraBars.BarButtonItem
        Return AddStreamToolbarButton
    End Function

    Friend Sub SetOptionsToolbarButton(ByVal value As DevExpress.XtraBars.BarButtonItem)
        OptionsToolbarButton = value
    End Sub

    Friend Function GetOptionsToolbarButton() As DevExpress.XtraBars.BarButtonItem
        Return OptionsToolbarButton
    End Function

    Friend Sub SetAboutToolbarButton(ByVal value As DevExpress.XtraBars.BarButtonItem)
        AboutToolbarButton = value
    End Sub

    Friend Function GetAboutToolbarButton() As DevExpress.XtraBars.BarButtonItem
        Return AboutToolbarButton
    End Function

    Friend Sub SetRefreshSourceButton(ByVal value As DevExpress.XtraBars.BarButtonItem)
        RefreshSourceButton = value
    End Sub

    Friend Function GetRefreshSourceButton() As DevExpress.XtraBars.BarButtonItem
        Return RefreshSourceButton
    End Function

    Friend Sub SetCloseSourceButton(ByVal value As DevExpress.XtraBars.BarButtonItem)
        CloseSourceButton = value
    End Sub

    Friend Function GetCloseSourceButton() As DevExpress.XtraBars.BarButtonItem
        Return CloseSourceButton
    End Function

    Friend Sub SetImageProcList(ByVal value As DevExpress.XtraBars.BarListItem)
        ImageProcList = value
    End Sub

    Friend Function GetImageProcList() As DevExpress.XtraBars.BarListItem
        Return ImageProcList
    End Function

    Friend Sub SetCheckConnectionButton(ByVal value As DevExpress.XtraBars.BarButtonItem)
        CheckConnectionButton = value
    End Sub

    Friend Function GetCheckConnectionButton() As DevExpress.XtraBars.BarButtonItem
        Return CheckConnectionButton
    End Function

    Friend Sub SetRemoveStreamButton(ByVal value As DevExpress.XtraBars.BarButtonItem)
        RemoveStreamButton = value
    End Sub

    Friend Function GetRemoveStreamButton() As DevExpress.XtraBars.BarButtonItem
        Return RemoveStreamButton
    End Function

    Friend Sub SetRibbonStatusBar(ByVal value As DevExpress.XtraBars.Ribbon.RibbonStatusBar)
        RibbonStatusBar = value
    End Sub

    Friend Function GetRibbonStatusBar() As DevExpress.XtraBars.Ribbon.RibbonStatusBar
        Return RibbonStatusBar
    End Function

    Friend Sub SetRefreshSourceStatusButton(ByVal value As DevExpress.XtraBars.BarButtonItem)
        RefreshSourceStatusButton = value
    End Sub

    Friend Function GetRefreshSourceStatusButton() As DevExpress.XtraBars.BarButtonItem
        Return RefreshSourceStatusButton
    End Function

    ''' <summary>
    ''' OnCaptionRefresh reads MessageItem on every tick, so storing Nothing here makes the next
    ''' tick throw.
    ''' </summary>
    Friend Sub SetMessageItem(ByVal value As DevExpress.XtraBars.BarStaticItem)
        MessageItem = value
    End Sub

    Friend Function GetMessageItem() As DevExpress.XtraBars.BarStaticItem
        Return MessageItem
    End Function

    Friend Sub SetTimerItem(ByVal value As DevExpress.XtraBars.BarStaticItem)
        TimerItem = value
    End Sub

    Friend Function GetTimerItem() As DevExpress.XtraBars.BarStaticItem
        Return TimerItem
    End Function

    Friend Sub SetExitButton(ByVal value As DevExpress.XtraBars.BarButtonItem)
        ExitButton = value
    End Sub

    Friend Function GetExitButton() As DevExpress.XtraBars.BarButtonItem
        Return ExitButton
    End Function

    Friend Sub SetOptionsButton(ByVal value As DevExpress.XtraBars.BarButtonItem)
        OptionsButton = value
    End Sub

    Friend Function GetOptionsButton() As DevExpress.XtraBars.BarButtonItem
        Return OptionsButton
    End Function

    Friend Sub SetAboutButton(ByVal value As DevExpress.XtraBars.BarButtonItem)
        AboutButton = value
    End Sub

    Friend Function GetAboutButton() As DevExpress.XtraBars.BarButtonItem
        Return AboutButton
    End Function

    Friend Sub SetCloseButton(ByVal value As DevExpress.XtraBars.BarButtonItem)
        CloseButton = value
    End Sub

    Friend Function GetCloseButton() As DevExpress.XtraBars.BarButtonItem
        Return CloseButton
    End Function

    ''' <summary>
    ''' OnFormLoad adds _sidePanel only to Panel2 of the container stored at load time. A container
    ''' set later does not receive it.
    ''' </summary>
    Friend Sub SetSplitContainer(ByVal value As DevExpress.XtraEditors.SplitContainerControl)
        SplitContainer = value
    End Sub

    Friend Function GetSplitContainer() As DevExpress.XtraEditors.SplitContainerControl
        Return SplitContainer
    End Function

    Friend Sub SetNavBar(ByVal value As DevExpress.XtraNavBar.NavBarControl)
        NavBar = value
    End Sub

    Friend Function GetNavBar() As DevExpress.XtraNavBar.NavBarControl
        Return NavBar
    End Function

    Friend Sub SetVideoGroup(ByVal value As DevExpress.XtraNavBar.NavBarGroup)
        VideoGroup = value
    End Sub

    Friend Function GetVideoGroup() As DevExpress.XtraNavBar.NavBarGroup
        Return VideoGroup
    End Function

    Friend Sub SetGroupContainer(ByVal value As DevExpress.XtraNavBar.NavBarGroupControlContainer)
        GroupContainer = value
    End Sub

    Friend Function GetGroupContainer() As DevExpress.XtraNavBar.NavBarGroupControlContainer
        Return GroupContainer
    End Function

    Friend Sub SetMainLayout(ByVal value As System.Windows.Forms.TableLayoutPanel)
        MainLayout = value
    End Sub

    Friend Function GetMainLayout() As System.Windows.Forms.TableLayoutPanel
        Return MainLayout
    End Function

    ''' <summary>
    ''' LoadStreamList and OnStreamItemClick use whichever tree is stored when they run. A tree
    ''' swapped in after load starts without the loaded nodes.
    ''' </summary>
    Friend Sub SetStreamTree(ByVal value As DevExpress.XtraTreeList.TreeList)
        StreamTree = value
    End Sub

    Friend Function GetStreamTree() As DevExpress.XtraTreeList.TreeList
        Return StreamTree
    End Function

    Friend Sub SetTitleColumn(ByVal value As DevExpress.XtraTreeList.Columns.TreeListColumn)
        TitleColumn = value
    End Sub

    Friend Function GetTitleColumn() As DevExpress.XtraTreeList.Columns.TreeListColumn
        Return TitleColumn
    End Function

    Friend Sub SetLanguageColumn(ByVal value As DevExpress.XtraTreeList.Columns.TreeListColumn)
        LanguageColumn = value
    End Sub

    Friend Function GetLanguageColumn() As DevExpress.XtraTreeList.Columns.TreeListColumn
        Return LanguageColumn
    End Function

    Friend Sub SetUidColumn(ByVal value As DevExpress.XtraTreeList.Columns.TreeListColumn)
        UidColumn = value
    End Sub

    Friend Function GetUidColumn() As DevExpress.XtraTreeList.Columns.TreeListColumn
        Return UidColumn
    End Function

    Friend Sub SetListMenu(ByVal value As System.Windows.Forms.ContextMenuStrip)
        ListMenu = value
    End Sub

    Friend Function GetListMenu() As System.Windows.Forms.ContextMenuStrip
        Return ListMenu
    End Function

    Friend Sub SetEditSourceMenuItem(ByVal value As System.Windows.Forms.ToolStripMenuItem)
        EditSourceMenuItem = value
    End Sub

    Friend Function GetEditSourceMenuItem() As System.Windows.Forms.ToolStripMenuItem
        Return EditSourceMenuItem
    End Function

    Friend Sub SetScheduleMenuItem(ByVal value As System.Windows.Forms.ToolStripMenuItem)
        ScheduleMenuItem = value
    End Sub

    Friend Function GetScheduleMenuItem() As System.Windows.Forms.ToolStripMenuItem
        Return ScheduleMenuItem
    End Function

    Friend Sub SetTraySeparator(ByVal value As System.Windows.Forms.ToolStripSeparator)
        TraySeparator = value
    End Sub

    Friend Function GetTraySeparator() As System.Windows.Forms.ToolStripSeparator
        Return TraySeparator
    End Function

    Friend Sub SetRenameMenuItem(ByVal value As System.Windows.Forms.ToolStripMenuItem)
        RenameMenuItem = value
    End Sub

    Friend Function GetRenameMenuItem() As System.Windows.Forms.ToolStripMenuItem
        Return RenameMenuItem
    End Function

    Friend Sub SetRemoveSourceMenuItem(ByVal value As System.Windows.Forms.ToolStripMenuItem)
        RemoveSourceMenuItem = value
    End Sub

    Friend Function GetRemoveSourceMenuItem() As System.Windows.Forms.ToolStripMenuItem
        Return RemoveSourceMenuItem
    End Function

    Friend Sub SetEditSeparator(ByVal value As System.Windows.Forms.ToolStripSeparator)
        EditSeparator = value
    End Sub

    Friend Function GetEditSeparator() As System.Windows.Forms.ToolStripSeparator
        Return EditSeparator
    End Function

    Friend Sub SetFavoriteMenuItem(ByVal value As System.Windows.Forms.ToolStripMenuItem)
        FavoriteMenuItem = value
    End Sub

    Friend Function GetFavoriteMenuItem() As System.Windows.Forms.ToolStripMenuItem
        Return FavoriteMenuItem
    End Function

    Friend Sub SetCutSeparator(ByVal value As System.Windows.Forms.ToolStripSeparator)
        CutSeparator = value
    End Sub

    Friend Function GetCutSeparator() As System.Windows.Forms.ToolStripSeparator
        Return CutSeparator
    End Function

    Friend Sub SetPlayMenuItem(ByVal value As System.Windows.Forms.ToolStripMenuItem)
        PlayMenuItem = value
    End Sub

    Friend Function GetPlayMenuItem() As System.Windows.Forms.ToolStripMenuItem
        Return PlayMenuItem
    End Function

    Friend Sub SetUnfavoriteMenuItem(ByVal value As System.Windows.Forms.ToolStripMenuItem)
        UnfavoriteMenuItem = value
    End Sub

    Friend Function GetUnfavoriteMenuItem() As System.Windows.Forms.ToolStripMenuItem
        Return UnfavoriteMenuItem
    End Function

    Friend Sub SetFirstSeparator(ByVal value As System.Windows.Forms.ToolStripSeparator)
        FirstSeparator = value
    End Sub

    Friend Function GetFirstSeparator() As System.Windows.Forms.ToolStripSeparator
        Return FirstSeparator
    End Function

    Friend Sub SetSettingsMenuItem(ByVal value As System.Windows.Forms.ToolStripMenuItem)
        SettingsMenuItem = value
    End Sub

    Friend Function GetSettingsMenuItem() As System.Windows.Forms.ToolStripMenuItem
        Return SettingsMenuItem
    End Function

    Friend Sub SetRecordProgressBar(ByVal value As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar)
        RecordProgressBar = value
    End Sub

    Friend Function GetRecordProgressBar() As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
        Return RecordProgressBar
    End Function

    Friend Sub SetUploadProgressBar(ByVal value As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar)
        UploadProgressBar = value
    End Sub

    Friend Function GetUploadProgressBar() As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
        Return UploadProgressBar
    End Function

    Friend Sub SetStatusProgressBar(ByVal value As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar)
        StatusProgressBar = value
    End Sub

    Friend Function GetStatusProgressBar() As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
        Return StatusProgressBar
    End Function

    Friend Sub SetIconImageList(ByVal value As System.Windows.Forms.ImageList)
        IconImageList = value
    End Sub

    Friend Function GetIconImageList() As System.Windows.Forms.ImageList
        Return IconImageList
    End Function

    Friend Sub SetInfoTablePanel(ByVal value As System.Windows.Forms.TableLayoutPanel)
        InfoTablePanel = value
    End Sub

    Friend Function GetInfoTablePanel() As System.Windows.Forms.TableLayoutPanel
        Return InfoTablePanel
    End Function

    ''' <summary>
    ''' OnFormLoad fills whichever combo is stored when Load fires. A combo set afterwards keeps its
    ''' own items.
    ''' </summary>
    Friend Sub SetLanguageFilter(ByVal value As System.Windows.Forms.ComboBox)
        LanguageFilter = value
    End Sub

    Friend Function GetLanguageFilter() As System.Windows.Forms.ComboBox
        Return LanguageFilter
    End Function

    Friend Sub SetStatusLabel(ByVal value As System.Windows.Forms.Label)
        StatusLabel = value
    End Sub

    Friend Function GetStatusLabel() As System.Windows.Forms.Label
        Return StatusLabel
    End Function

    Friend Sub SetButtonsTablePanel(ByVal value As System.Windows.Forms.TableLayoutPanel)
        ButtonsTablePanel = value
    End Sub

    Friend Function GetButtonsTablePanel() As System.Windows.Forms.TableLayoutPanel
        Return ButtonsTablePanel
    End Function

    Friend Sub SetFavoritesOnlyCheck(ByVal value As DevExpress.XtraEditors.CheckEdit)
        FavoritesOnlyCheck = value
    End Sub

    Friend Function GetFavoritesOnlyCheck() As DevExpress.XtraEditors.CheckEdit
        Return FavoritesOnlyCheck
    End Function

    Friend Sub SetHiddenNavItem(ByVal value As DevExpress.XtraNavBar.NavBarItem)
        HiddenNavItem = value
    End Sub

    Friend Function GetHiddenNavItem() As DevExpress.XtraNavBar.NavBarItem
        Return HiddenNavItem
    End Function

    Friend Sub SetFileGroup(ByVal value As DevExpress.XtraNavBar.NavBarGroup)
        FileGroup = value
    End Sub

    Friend Function GetFileGroup() As DevExpress.XtraNavBar.NavBarGroup
        Return FileGroup
    End Function

    Friend Sub SetFileNavItem(ByVal value As DevExpress.XtraNavBar.NavBarItem)
        FileNavItem = value
    End Sub

    Friend Function GetFileNavItem() As DevExpress.XtraNavBar.NavBarItem
        Return FileNavItem
    End Function

    ''' <summary>
    ''' Replacing the item moves OnStreamItemClick to the new item's LinkClicked event.
    ''' </summary>
    Friend Sub SetStreamNavItem(ByVal value As DevExpress.XtraNavBar.NavBarItem)
        StreamNavItem = value
    End Sub

    Friend Function GetStreamNavItem() As DevExpress.XtraNavBar.NavBarItem
        Return StreamNavItem
    End Function

    Friend Sub SetNewNavItem(ByVal value As DevExpress.XtraNavBar.NavBarItem)
        NewNavItem = value
    End Sub

    Friend Function GetNewNavItem() As DevExpress.XtraNavBar.NavBarItem
        Return NewNavItem
    End Function

    Friend Sub SetDeleteNavItem(ByVal value As DevExpress.XtraNavBar.NavBarItem)
        DeleteNavItem = value
    End Sub

    Friend Function GetDeleteNavItem() As DevExpress.XtraNavBar.NavBarItem
        Return DeleteNavItem
    End Function

    Friend Sub SetNavBarItem6(ByVal value As DevExpress.XtraNavBar.NavBarItem)
        NavBarItem6 = value
    End Sub

    Friend Function GetNavBarItem6() As DevExpress.XtraNavBar.NavBarItem
        Return NavBarItem6
    End Function

    Friend Sub SetNavBarItem7(ByVal value As DevExpress.XtraNavBar.NavBarItem)
        NavBarItem7 = value
    End Sub

    Friend Function GetNavBarItem7() As DevExpress.XtraNavBar.NavBarItem
        Return NavBarItem7
    End Function

    Friend Sub SetNavBarItem8(ByVal value As DevExpress.XtraNavBar.NavBarItem)
        NavBarItem8 = value
    End Sub

    Friend Function GetNavBarItem8() As DevExpress.XtraNavBar.NavBarItem
        Return NavBarItem8
    End Function

    Friend Sub SetPreviewLayout(ByVal value As System.Windows.Forms.TableLayoutPanel)
        PreviewLayout = value
    End Sub

    Friend Function GetPreviewLayout() As System.Windows.Forms.TableLayoutPanel
        Return PreviewLayout
    End Function

    Friend Sub SetControlBarPanel(ByVal value As System.Windows.Forms.TableLayoutPanel)
        ControlBarPanel = value
    End Sub

    Friend Function GetControlBarPanel() As System.Windows.Forms.TableLayoutPanel
        Return ControlBarPanel
    End Function

    Friend Sub SetCoverPicture(ByVal value As System.Windows.Forms.PictureBox)
        CoverPicture = value
    End Sub

    Friend Function GetCoverPicture() As System.Windows.Forms.PictureBox
        Return CoverPicture
    End Function

    ''' <summary>
    ''' UpdateStatusImage disposes the Image of whichever box is stored here at the time. That
    ''' includes an image the new box already held.
    ''' </summary>
    Friend Sub SetStatusPicture(ByVal value As System.Windows.Forms.PictureBox)
        StatusPicture = value
    End Sub

    Friend Function GetStatusPicture() As System.Windows.Forms.PictureBox
        Return StatusPicture
    End Function

    Friend Sub SetRecordPicture(ByVal value As System.Windows.Forms.PictureBox)
        RecordPicture = value
    End Sub

    Friend Function GetRecordPicture() As System.Windows.Forms.PictureBox
        Return RecordPicture
    End Function

    Friend Sub SetLoadingPanel(ByVal value As System.Windows.Forms.TableLayoutPanel)
        LoadingPanel = value
    End Sub

    Friend Function GetLoadingPanel() As System.Windows.Forms.TableLayoutPanel
        Return LoadingPanel
    End Function

    ''' <summary>
    ''' UpdateCounters writes to whichever label is stored when the player raises its playing event.
    ''' </summary>
    Friend Sub SetRemainingLabel(ByVal value As System.Windows.Forms.Label)
        RemainingLabel = value
    End Sub

    Friend Function GetRemainingLabel() As System.Windows.Forms.Label
        Return RemainingLabel
    End Function

    Friend Sub SetElapsedLabel(ByVal value As System.Windows.Forms.Label)
        ElapsedLabel = value
    End Sub

    Friend Function GetElapsedLabel() As System.Windows.Forms.Label
        Return ElapsedLabel
    End Function

    ''' <summary>
    ''' The stream view is added to the panel stored at load time. Setting a different panel later
    ''' does not move the view.
    ''' </summary>
    Friend Sub SetPreviewPanel(ByVal value As System.Windows.Forms.Panel)
        PreviewPanel = value
    End Sub

    Friend Function GetPreviewPanel() As System.Windows.Forms.Panel
        Return PreviewPanel
    End Function

    Friend Sub SetPreviewPicture(ByVal value As System.Windows.Forms.PictureBox)
        PreviewPicture = value
    End Sub

    Friend Function GetPreviewPicture() As System.Windows.Forms.PictureBox
        Return PreviewPicture
    End Function

    Friend Sub SetLookAndFeel(ByVal value As DevExpress.LookAndFeel.DefaultLookAndFeel)
        LookAndFeel = value
    End Sub

    Friend Function GetLookAndFeel() As DevExpress.LookAndFeel.DefaultLookAndFeel
        Return LookAndFeel
    End Function

    Friend Sub SetAddStreamButton(ByVal value As DevExpress.XtraBars.BarButtonItem)
        AddStreamButton = value
    End Sub

    Friend Function GetAddStreamButton() As DevExpress.XtraBars.BarButtonItem
        Return AddStreamButton
    End Function

    ''' <summary>
    ''' Swapping the timer moves OnCaptionRefresh to the new timer's Tick. The setter does not stop
    ''' the old timer, but that timer no longer updates the caption.
    ''' </summary>
    Friend Sub SetRefreshTimer(ByVal value As System.Windows.Forms.Timer)
        RefreshTimer = value
    End Sub

    Friend Function GetRefreshTimer() As System.Windows.Forms.Timer
        Return RefreshTimer
    End Function

    Friend Sub SetTrayIcon(ByVal value As System.Windows.Forms.NotifyIcon)
        TrayIcon = value
    End Sub

    Friend Function GetTrayIcon() As System.Windows.Forms.NotifyIcon
        Return TrayIcon
    End Function

    Friend Sub SetTrayMenu(ByVal value As System.Windows.Forms.ContextMenuStrip)
        TrayMenu = value
    End Sub

    Friend Function GetTrayMenu() As System.Windows.Forms.ContextMenuStrip
        Return TrayMenu
    End Function

    Friend Sub SetTrayShowMenuItem(ByVal value As System.Windows.Forms.ToolStripMenuItem)
        TrayShowMenuItem = value
    End Sub

    Friend Function GetTrayShowMenuItem() As System.Windows.Forms.ToolStripMenuItem
        Return TrayShowMenuItem
    End Function

    Friend Sub SetTrayMenuSeparator(ByVal value As System.Windows.Forms.ToolStripSeparator)
        TrayMenuSeparator = value
    End Sub

    Friend Function GetTrayMenuSeparator() As System.Windows.Forms.ToolStripSeparator
        Return TrayMenuSeparator
    End Function

    Friend Sub SetTrayExitMenuItem(ByVal value As System.Windows.Forms.ToolStripMenuItem)
        TrayExitMenuItem = value
    End Sub

    Friend Function GetTrayExitMenuItem() As System.Windows.Forms.ToolStripMenuItem
        Return TrayExitMenuItem
    End Function

    Friend Sub SetRecordingNavItem(ByVal value As DevExpress.XtraNavBar.NavBarItem)
        RecordingNavItem = value
    End Sub

    Friend Function GetRecordingNavItem() As DevExpress.XtraNavBar.NavBarItem
        Return RecordingNavItem
    End Function

#End Region
#Region "my functions"
    ''' <summary>
    ''' True when any recorder is recording or has stateConversion equal to 1. A missing collection
    ''' counts as none, and running past the loop returns the Boolean default of False.
    ''' </summary>
    Private Function HasActiveRecording() As Boolean
        ' Checked before the loop, so closing still works when no recorder collection exists.
        If AppConstants.Recorders Is Nothing Then
            Return False
        End If
        Dim i As Integer
        ' The upper bound Count - 1 is computed once, when the loop starts. With zero recorders
        ' the body never runs.
        For i = 0 To AppConstants.Recorders.Count - 1
            ' Or evaluates both casts on every item, so each entry must be a recordUnit or the
            ' cast throws.
            If CType(AppConstants.Recorders(i), recordUnit).recording Or CType(AppConstants.Recorders(i), recordUnit).stateConversion = 1 Then
                ' Stops at the first busy recorder. For example, with three recorders where only
                ' the second has stateConversion 1, the third is never examined.
                Return True
            End If
        Next
    End Function

    ''' <summary>
    ''' Left empty. All shutdown work is done in OnFormClosing, before the form actually closes.
    ''' </summary>
    Private Sub OnFormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub

    Private Sub OnFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' With tray mode off, every close request shuts down fully. With it on, the user chooses.
        If AppConstants.CloseToTray Then
            ' The answer is kept as a Long and compared with MsgBoxResult.No. Only No quits; any
            ' other answer hides the window.
            Dim result As Long = MsgBox(StringTable.GetString(1064332539), MsgBoxStyle.YesNo)
            If result = MsgBoxResult.No Then
                ' The close is not cancelled after CloseApplication returns. The form goes on to
                ' close once recordings have stopped and the data is saved.
                CloseApplication()
            Else
                ' Cancelling the close keeps the form and process alive; hiding leaves the app
                ' reachable only through the tray.
                e.Cancel = True
                Me.Visible = False
            End If
        Else
            CloseApplication()
        End If
    End Sub

    ''' <summary>
    ''' The order matters. The player is closed and recordings are told to stop before the wait,
    ''' because the wait ends only when recorders report idle. Saving comes last, after no recorder
    ''' is busy.
    ''' </summary>
    Private Sub CloseApplication()
        ' Skipped when no player object exists.
        If myPlayer IsNot Nothing Then
            myPlayer.closeMovie()
        End If
        ' _sidePanel is the DownloadListControl created in OnFormLoad. Closing depends on it
        ' having been created there.
        _sidePanel.StopRecordings()
        ' One pass of the message queue lets work queued by the stop request run before
        ' HasActiveRecording is first checked.
        Application.DoEvents()
        ' Pumps messages until no recorder is busy, so the window stays responsive while
        ' recordings wind down. If a recorder never leaves that state, closing never finishes.
        While HasActiveRecording()
            Application.DoEvents()
        End While
        ' The list and settings are written only after every recording has stopped.
        SaveStreamList()
        AppConstants.SaveSettings()
    End Sub

    ''' <summary>
    ''' Startup runs in a fixed order: paths and settings, the stream file check, loading the list
    ''' into the tree and DefaultState, then the two hosted views. After that come the language
    ''' filter, the one-time file launch, stored settings and, last, the update check.
    ''' </summary>
    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Paths and settings must exist before the stream file is validated and loaded.
        AppPaths.Initialize()
        AppConstants.LoadSettings()
        ValidateStreamFile()
        ' DefaultState must be created before LoadStreamList, which clears and fills its list.
        AppConstants.DefaultState = New streamList()
        LoadStreamList()
        ' The list view is created, docked into PreviewPanel and hidden. LoadItems runs only once
        ' the view is in place.
        _streamView = New StreamListView()
        PreviewPanel.Controls.Add(_streamView)
        _streamView.Dock = System.Windows.Forms.DockStyle.Fill
        _streamView.Visible = False
        If _streamView IsNot Nothing Then
            _streamView.LoadItems()
        End If
        ' The download list goes into the split container's second panel and starts hidden.
        ' CloseApplication later calls StopRecordings on this instance.
        _sidePanel = New DownloadListControl()
        SplitContainer.Panel2.Controls.Add(_sidePanel)
        _sidePanel.Dock = System.Windows.Forms.DockStyle.Fill
        _sidePanel.Visible = False
        Dim countryName As String
        Dim countries As System.Collections.Specialized.StringCollection
        ' Only specific cultures are taken because each one maps to a region. RegionInfo accepts
        ' their names, whereas a neutral culture name would make the RegionInfo constructor throw.
        Dim cultures As System.Globalization.CultureInfo() = System.Globalization.CultureInfo.GetCultures(System.Globalization.CultureTypes.SpecificCultures)
        countries = New System.Collections.Specialized.StringCollection()
        LanguageFilter.Items.Clear()
        ' Three fixed entries are added before the region names. The first of them also becomes
        ' the initial text set below.
        LanguageFilter.Items.Add(StringTable.GetString(1064332663))
        LanguageFilter.Items.Add(StringTable.GetString(1064333779))
        LanguageFilter.Items.Add(StringTable.GetString(1064333785))
        Dim lastVersion As String
        Dim culture As System.Globalization.CultureInfo
        ' Several specific cultures share one region, such as en-US and es-US. The
        ' StringCollection keeps each English region name only once.
        For Each culture In cultures
            countryName = New System.Globalization.RegionInfo(culture.Name).EnglishName
            If Not countries.Contains(countryName) Then
                countries.Add(countryName)
                LanguageFilter.Items.Add(countryName)
            End If
        Next
        ' Sorting covers the fixed entries too, so they are ordered among the region names rather
        ' than kept at the top.
        LanguageFilter.Sorted = True
        LanguageFilter.Text = StringTable.GetString(1064332663)
        ' Command returns the command-line arguments as a single string, which is kept in
        ' _pendingAction.
        _pendingAction = Command()
        ' Read with an empty default, so a start with no stored value goes through the same
        ' comparison as a stored one.
        lastVersion = AppPaths.ReadSetting(StringTable.GetString(1064332667), StringTable.GetString(1064332616), String.Empty)
        ' The stored value is overwritten before the launch, so the file opens once per change of
        ' that value, not on every start.
        If lastVersion <> StringTable.GetString(1064332636) Then
            AppPaths.WriteSetting(StringTable.GetString(1064332667), StringTable.GetString(1064332616), StringTable.GetString(1064332636))
            AppPaths.LaunchFile(StringTable.GetString(1064332579), String.Empty, String.Empty)
        End If
        ' Runs after LoadSettings above, because it reads a stored preset.
        ApplySettings()
        ' Runs last and inside Load, so any dialog it opens is modal before the main window first
        ' appears.
        CheckForUpdates()
    End Sub

    ''' <summary>
    ''' Applies the stored settings that the window uses: the conversion preset last chosen.
    ''' </summary>
    Private Sub ApplySettings()
        ' The currently selected preset is the fallback, so when nothing is stored that same
        ' preset is applied again.
        ConversionPresets.ApplyPreset(AppPaths.ReadSetting(ResourceStrings.ne(1064328799), ResourceStrings.ne(1064328750), ConversionPresets.SelectedPreset))
    End Sub

    ''' <summary>
    ''' Loads a small XML document named by a string resource and reads a version number from it. It
    ''' compares that number with the version LoadStreamList read from the local stream file and
    ''' offers the update dialog when they differ.
    ''' </summary>
    Private Sub CheckForUpdates()
        Dim doc As New System.Xml.XmlDocument()
        ' No resolver means external DTDs and entities are not fetched while parsing.
        doc.XmlResolver = Nothing
        Try
            ' Any failure, whether load, missing element or non-numeric version, is swallowed and
            ' the check simply does nothing.
            doc.Load(StringTable.GetString(1064332773))
            ' Only the first element with that tag anywhere under the root is read. CInt turns
            ' text such as "12" into 12, and text such as "abc" throws into the Catch below.
            Dim version As Integer = CInt(doc.DocumentElement.GetElementsByTagName(StringTable.GetString(1064332726))(0).InnerText)
            ' Any difference opens the dialog, whether the remote number is higher or lower.
            If AppConstants.StreamListVersion <> version Then
                ' ShowDialog blocks until the user closes the update window.
                Dim updateForm As New updateXML()
                updateForm.ShowDialog()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' toggleEvents is called on every tick while a player exists. The caption is compared first,
    ''' so the status item repaints only when _statusMessage changed since the last tick.
    ''' </summary>
    Private Sub OnCaptionRefresh(ByVal sender As Object, ByVal e As System.EventArgs) Handles RefreshTimer.Tick
        If myPlayer IsNot Nothing Then
            myPlayer.toggleEvents()
        End If
        If MessageItem.Caption <> _statusMessage Then
            MessageItem.Caption = _statusMessage
            MessageItem.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' New Bitmap makes a copy of the icon, so the Dispose on the next call frees only that copy,
    ''' never the resource image. Passing True shows the stop icon while playback runs; False shows
    ''' the play icon.
    ''' </summary>
    Private Sub UpdateStatusImage(ByVal playing As Boolean)
        If StatusPicture.Image IsNot Nothing Then StatusPicture.Image.Dispose()
        If playing Then
            StatusPicture.Image = New System.Drawing.Bitmap(ImageResources.StopIcon())
        Else
            StatusPicture.Image = New System.Drawing.Bitmap(ImageResources.PlayIcon())
        End If
    End Sub

    ''' <summary>
    ''' With no current selection, selectedNode keeps the node chosen earlier, so a click replays
    ''' the last stream. The method exits only when no node was ever selected.
    ''' </summary>
    Private Sub OnStreamItemClick() Handles StreamNavItem.LinkClicked
        If StreamTree.Selection.Count > 0 Then
            selectedNode = StreamTree.Selection(0)
        End If
        If selectedNode Is Nothing Then Exit Sub
        modifyStatus(StringTable.GetString(1064332728))
        ' The node's cell at index 2 is converted to text and passed to DefaultState as the UID to
        ' look up.
        ShowThumbnail(AppConstants.DefaultState.getStreamFromUID(CStr(selectedNode(2))), StringTable.GetString(1064329830), System.Drawing.Color.Red)
        ' Marks the player active and clears the skip flag for focus updates, then switches the
        ' status icon to stop.
        _skipFocusUpdate = False
        _playerActive = True
        UpdateStatusImage(True)
    End Sub

    ''' <summary>
    ''' Runs on each playing event of myPlayer and marks the player active again. For example, a
    ''' remaining value of 0 shows the fixed text, while 90 shows the prefix followed by
    ''' FormatDuration(90).
    ''' </summary>
    Private Sub UpdateCounters(ByVal elapsed As Integer, ByVal remaining As Integer) Handles myPlayer.playing
        _playerActive = True
        ElapsedLabel.Text = ApplicationHelpers.FormatDuration(elapsed)
        ' A zero or negative remaining time shows fixed text instead of a countdown.
        If remaining > 0 Then
            RemainingLabel.Text = StringTable.GetString(1064329852) & ApplicationHelpers.FormatDuration(remaining)
        Else
            RemainingLabel.Text = StringTable.GetString(1064333057)
        End If
    End Sub

    ''' <summary>
    ''' Layout, Shown and Resize each re-fit the player's screen to the form. Layout also fires when
    ''' child controls are laid out, so this call runs often.
    ''' </summary>
    Private Sub ResizeOnLayout(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Layout
        If myPlayer IsNot Nothing Then
            myPlayer.resizeScreen()
        End If
    End Sub

    ''' <summary>
    ''' Covers the first display, once the form's initial size is known.
    ''' </summary>
    Private Sub ResizeOnShown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If myPlayer IsNot Nothing Then
            myPlayer.resizeScreen()
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other resize handlers, this one discards exceptions from resizeScreen.
    ''' </summary>
    Private Sub ResizeScreenSafe(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Try
            If myPlayer IsNot Nothing Then
                myPlayer.resizeScreen()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the stream list from the XML stream file, adding each item both to StreamTree and
    ''' to DefaultState.
    ''' </summary>
    Private Sub LoadStreamList()
        ' Both the data list and the tree are emptied first, so reloading does not duplicate
        ' items.
        AppConstants.DefaultState.list.Clear()
        StreamTree.ClearNodes()
        Try
            Dim count, index As Integer
            Dim doc As New System.Xml.XmlDocument()
            ' External DTD and entity resolution is turned off here too, as in CheckForUpdates.
            doc.XmlResolver = Nothing
            doc.Load(AppConstants.StreamListFile)
            ' Each field is taken by the same index from a document-wide list of its tag. Every
            ' item must therefore carry every field, in the same order, or fields pair with the
            ' wrong item or the access throws.
            count = doc.GetElementsByTagName(StringTable.GetString(1064332709)).Count
            index = 0
            ' Unbound load batches the node additions so the tree updates once at EndUnboundLoad.
            StreamTree.BeginUnboundLoad()
            ' A missing or non-numeric version element aborts the whole load before any item is
            ' added.
            AppConstants.StreamListVersion = CInt(doc.DocumentElement.GetElementsByTagName(StringTable.GetString(1064332726))(0).InnerText)
            While index < count
                Dim homepage As String
                Dim favorite As Boolean
                Dim logo, description, genre, country, language, url, streamFormat As String
                Dim streamName As String = doc.DocumentElement.GetElementsByTagName(StringTable.GetString(1064329805))(index).InnerText
                description = doc.DocumentElement.GetElementsByTagName(StringTable.GetString(1064329809))(index).InnerText
                url = doc.DocumentElement.GetElementsByTagName(StringTable.GetString(1064329760))(index).InnerText
                genre = doc.DocumentElement.GetElementsByTagName(StringTable.GetString(1064329781))(index).InnerText
                country = doc.DocumentElement.GetElementsByTagName(StringTable.GetString(1064329784))(index).InnerText
                language = doc.DocumentElement.GetElementsByTagName(StringTable.GetString(1064329738))(index).InnerText
                Dim uid As String
                Dim bitrate As String = doc.DocumentElement.GetElementsByTagName(StringTable.GetString(1064329757))(index).InnerText
                streamFormat = doc.DocumentElement.GetElementsByTagName(StringTable.GetString(1064329952))(index).InnerText
                homepage = doc.DocumentElement.GetElementsByTagName(StringTable.GetString(1064329973))(index).InnerText
                logo = doc.DocumentElement.GetElementsByTagName(StringTable.GetString(1064329923))(index).InnerText
                ' CBool accepts True/False or numeric text; anything else throws and stops loading
                ' the remaining items.
                favorite = CBool(doc.DocumentElement.GetElementsByTagName(StringTable.GetString(1064329939))(index).InnerText)
                uid = String.Empty
                ' The uid field is optional. A missing or empty one gets a fresh GUID, which
                ' changes on every load until the list is saved.
                Try
                    ' When there are fewer uid elements than items, the indexer yields Nothing and
                    ' reading InnerText throws. That lands in this inner Catch instead of ending
                    ' the load.
                    uid = doc.DocumentElement.GetElementsByTagName(StringTable.GetString(1064329890))(index).InnerText
                Catch uidEx As Exception
                    uid = Guid.NewGuid().ToString()
                End Try
                If uid.Length = 0 Then
                    uid = Guid.NewGuid().ToString()
                End If
                ' The tree and DefaultState receive identical arguments and must stay in step.
                addItemProc(streamName, url, genre, country, language, description, bitrate, streamFormat, homepage, logo, uid, favorite)
                AppConstants.DefaultState.add(streamName, url, genre, country, language, description, bitrate, streamFormat, homepage, logo, uid, favorite)
                ' Moves to the next item only after both the tree and DefaultState have received
                ' the current one.
                index += 1
            End While
        Catch ex As Exception
            ' Items read before the failure stay in the tree and the list.
            MsgBox(ex.ToString(), MsgBoxStyle.OkOnly)
        End Try
        ' Outside the Try, so the tree leaves unbound-load mode even after a parse error.
        StreamTree.EndUnboundLoad()
    End Sub

#End Region

End Class
