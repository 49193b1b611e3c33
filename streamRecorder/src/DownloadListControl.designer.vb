<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DownloadListControl
    Inherits System.Windows.Forms.UserControl

    'UserControl відміняє метод Dispose, щоб очистити список компонентів.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        Try
            If e AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(e)
        End Try
    End Sub

    'Потрібно для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примітка. Наведена нижче процедура є обов'язковою для конструктора форм Windows Forms
    'Її можна змінювати, використовуючи конструктор форм Windows Form.  
    'Не змінюйте її за допомогою редактора вихідного коду.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DownloadListControl))
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.viewDownload = New DevExpress.XtraTreeList.TreeList
        Me.filename = New DevExpress.XtraTreeList.Columns.TreeListColumn
        Me.Status = New DevExpress.XtraTreeList.Columns.TreeListColumn
        Me.Progress = New DevExpress.XtraTreeList.Columns.TreeListColumn
        Me.Remaining = New DevExpress.XtraTreeList.Columns.TreeListColumn
        Me.RepositoryItemProgressBarConvert = New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
        Me.RepositoryItemProgressBarDownload = New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
        Me.RepositoryItemProgressBarDone = New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
        Me.refreshTimer = New System.Windows.Forms.Timer(Me.components)
        CType(Me.viewDownload, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemProgressBarConvert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemProgressBarDownload, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemProgressBarDone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageList3
        '
        Me.ImageList3.ImageStream = CType(resources.GetObject("ImageList3.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList3.TransparentColor = System.Drawing.Color.Transparent
        ' The pngs are not in these sources: 21 blank placeholders take their places and keys.
        Me.ImageList3.Images.AddStrip(New System.Drawing.Bitmap(16 * 21, 16))
        Me.ImageList3.Images.SetKeyName(0, "100x100_star_5.png")
        Me.ImageList3.Images.SetKeyName(1, "png.png")
        Me.ImageList3.Images.SetKeyName(2, "pps.png")
        Me.ImageList3.Images.SetKeyName(3, "ppt.png")
        Me.ImageList3.Images.SetKeyName(4, "txt.png")
        Me.ImageList3.Images.SetKeyName(5, "zip.png")
        Me.ImageList3.Images.SetKeyName(6, "rar.png")
        Me.ImageList3.Images.SetKeyName(7, "bmp.png")
        Me.ImageList3.Images.SetKeyName(8, "avi.png")
        Me.ImageList3.Images.SetKeyName(9, "jpg.png")
        Me.ImageList3.Images.SetKeyName(10, "gif.png")
        Me.ImageList3.Images.SetKeyName(11, "rtf.png")
        Me.ImageList3.Images.SetKeyName(12, "gif.png")
        Me.ImageList3.Images.SetKeyName(13, "iso.png")
        Me.ImageList3.Images.SetKeyName(14, "flv.png")
        Me.ImageList3.Images.SetKeyName(15, "mp3.png")
        Me.ImageList3.Images.SetKeyName(16, "ra.png")
        Me.ImageList3.Images.SetKeyName(17, "mov.png")
        Me.ImageList3.Images.SetKeyName(18, "chm.png")
        Me.ImageList3.Images.SetKeyName(19, "doc.png")
        Me.ImageList3.Images.SetKeyName(20, "pdf.png")
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        ' The pngs are not in these sources: 19 blank placeholders take their places and keys.
        Me.ImageList1.Images.AddStrip(New System.Drawing.Bitmap(16 * 19, 16))
        Me.ImageList1.Images.SetKeyName(0, "packet16.png")
        Me.ImageList1.Images.SetKeyName(1, "ClearFilter.png")
        Me.ImageList1.Images.SetKeyName(2, "Enabled.png")
        Me.ImageList1.Images.SetKeyName(3, "FilterByColor.png")
        Me.ImageList1.Images.SetKeyName(4, "Safe.png")
        Me.ImageList1.Images.SetKeyName(5, "filter.png")
        Me.ImageList1.Images.SetKeyName(6, "Cancel16.png")
        Me.ImageList1.Images.SetKeyName(7, "Facebook16.png")
        Me.ImageList1.Images.SetKeyName(8, "ing.png")
        Me.ImageList1.Images.SetKeyName(9, "Hidden_Layer-16x16.png")
        Me.ImageList1.Images.SetKeyName(10, "Hidden_Layer-16x16.png")
        Me.ImageList1.Images.SetKeyName(11, "inbox32.png")
        Me.ImageList1.Images.SetKeyName(12, "Hidden_Layer-16x16.png")
        Me.ImageList1.Images.SetKeyName(13, "Drafts.png")
        Me.ImageList1.Images.SetKeyName(14, "deleted.png")
        Me.ImageList1.Images.SetKeyName(15, "inbox32.png")
        Me.ImageList1.Images.SetKeyName(16, "Sent-Items.png")
        Me.ImageList1.Images.SetKeyName(17, "InfoCenter16.png")
        Me.ImageList1.Images.SetKeyName(18, "Save_inbox.png")
        '
        'viewDownload
        '
        Me.viewDownload.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.viewDownload.Appearance.FocusedRow.Options.UseBackColor = True
        Me.viewDownload.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.viewDownload.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.viewDownload.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.viewDownload.Appearance.SelectedRow.Options.UseBackColor = True
        Me.viewDownload.Columns.AddRange(New DevExpress.XtraTreeList.Columns.TreeListColumn() {Me.filename, Me.Status, Me.Progress, Me.Remaining})
        Me.viewDownload.Dock = System.Windows.Forms.DockStyle.Fill
        Me.viewDownload.FixedLineWidth = 1
        Me.viewDownload.Location = New System.Drawing.Point(0, 0)
        Me.viewDownload.Margin = New System.Windows.Forms.Padding(0)
        Me.viewDownload.Name = "viewDownload"
        Me.viewDownload.OptionsBehavior.AllowIncrementalSearch = True
        Me.viewDownload.OptionsBehavior.AutoNodeHeight = False
        Me.viewDownload.OptionsBehavior.CloseEditorOnLostFocus = False
        Me.viewDownload.OptionsBehavior.Editable = False
        Me.viewDownload.OptionsBehavior.SmartMouseHover = False
        Me.viewDownload.OptionsLayout.AddNewColumns = False
        Me.viewDownload.OptionsLayout.StoreAppearance = True
        Me.viewDownload.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.viewDownload.OptionsSelection.MultiSelect = True
        Me.viewDownload.OptionsSelection.UseIndicatorForSelection = True
        Me.viewDownload.OptionsView.EnableAppearanceEvenRow = True
        Me.viewDownload.OptionsView.ShowFocusedFrame = False
        Me.viewDownload.OptionsView.ShowHorzLines = False
        Me.viewDownload.OptionsView.ShowIndentAsRowStyle = True
        Me.viewDownload.OptionsView.ShowIndicator = False
        Me.viewDownload.OptionsView.ShowRoot = False
        Me.viewDownload.OptionsView.ShowVertLines = False
        Me.viewDownload.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.viewDownload.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemProgressBarConvert, Me.RepositoryItemProgressBarDownload, Me.RepositoryItemProgressBarDone})
        Me.viewDownload.SelectImageList = Me.ImageList1
        Me.viewDownload.ShowButtonMode = DevExpress.XtraTreeList.ShowButtonModeEnum.ShowAlways
        Me.viewDownload.Size = New System.Drawing.Size(538, 349)
        Me.viewDownload.TabIndex = 32
        Me.viewDownload.TreeLineStyle = DevExpress.XtraTreeList.LineStyle.None
        '
        'filename
        '
        Me.filename.Caption = "JK Podcast"
        Me.filename.FieldName = "JK Podcast"
        Me.filename.ImageAlignment = System.Drawing.StringAlignment.Far
        Me.filename.ImageIndex = 0
        Me.filename.MinWidth = 65
        Me.filename.Name = "filename"
        Me.filename.Visible = True
        Me.filename.VisibleIndex = 0
        Me.filename.Width = 295
        '
        'Status
        '
        Me.Status.Caption = "Status"
        Me.Status.FieldName = "Status"
        Me.Status.Name = "Status"
        Me.Status.Visible = True
        Me.Status.VisibleIndex = 1
        Me.Status.Width = 139
        '
        'Progress
        '
        Me.Progress.AppearanceCell.Options.UseTextOptions = True
        Me.Progress.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.Progress.Caption = "Progress"
        Me.Progress.ColumnEdit = Me.RepositoryItemProgressBarDownload
        Me.Progress.FieldName = "Progress"
        Me.Progress.ImageAlignment = System.Drawing.StringAlignment.Center
        Me.Progress.Name = "Progress"
        Me.Progress.Visible = True
        Me.Progress.VisibleIndex = 2
        Me.Progress.Width = 100
        '
        'Remaining
        '
        Me.Remaining.Caption = "Remaining"
        Me.Remaining.FieldName = "Remaining"
        Me.Remaining.Name = "Remaining"
        Me.Remaining.Visible = True
        Me.Remaining.VisibleIndex = 3
        Me.Remaining.Width = 80
        '
        'RepositoryItemProgressBarConvert
        '
        Me.RepositoryItemProgressBarConvert.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.RepositoryItemProgressBarConvert.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.RepositoryItemProgressBarConvert.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RepositoryItemProgressBarConvert.EndColor = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.RepositoryItemProgressBarConvert.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.RepositoryItemProgressBarConvert.LookAndFeel.UseDefaultLookAndFeel = False
        Me.RepositoryItemProgressBarConvert.Name = "RepositoryItemProgressBarConvert"
        Me.RepositoryItemProgressBarConvert.NullText = "DOWNLOADING"
        Me.RepositoryItemProgressBarConvert.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Broken
        Me.RepositoryItemProgressBarConvert.ReadOnly = True
        Me.RepositoryItemProgressBarConvert.ShowTitle = True
        Me.RepositoryItemProgressBarConvert.StartColor = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.RepositoryItemProgressBarConvert.UseParentBackground = True
        '
        'RepositoryItemProgressBarDownload
        '
        Me.RepositoryItemProgressBarDownload.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.RepositoryItemProgressBarDownload.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.RepositoryItemProgressBarDownload.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RepositoryItemProgressBarDownload.EndColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.RepositoryItemProgressBarDownload.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.RepositoryItemProgressBarDownload.LookAndFeel.UseDefaultLookAndFeel = False
        Me.RepositoryItemProgressBarDownload.Name = "RepositoryItemProgressBarDownload"
        Me.RepositoryItemProgressBarDownload.NullText = "DOWNLOADING"
        Me.RepositoryItemProgressBarDownload.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Broken
        Me.RepositoryItemProgressBarDownload.ReadOnly = True
        Me.RepositoryItemProgressBarDownload.ShowTitle = True
        Me.RepositoryItemProgressBarDownload.StartColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.RepositoryItemProgressBarDownload.UseParentBackground = True
        '
        'RepositoryItemProgressBarDone
        '
        Me.RepositoryItemProgressBarDone.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.RepositoryItemProgressBarDone.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.RepositoryItemProgressBarDone.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RepositoryItemProgressBarDone.EndColor = System.Drawing.Color.FromArgb(CType(CType(162, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.RepositoryItemProgressBarDone.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.RepositoryItemProgressBarDone.LookAndFeel.UseDefaultLookAndFeel = False
        Me.RepositoryItemProgressBarDone.Name = "RepositoryItemProgressBarDone"
        Me.RepositoryItemProgressBarDone.NullText = "DOWNLOADING"
        Me.RepositoryItemProgressBarDone.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Broken
        Me.RepositoryItemProgressBarDone.ReadOnly = True
        Me.RepositoryItemProgressBarDone.ShowTitle = True
        Me.RepositoryItemProgressBarDone.StartColor = System.Drawing.Color.FromArgb(CType(CType(162, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.RepositoryItemProgressBarDone.UseParentBackground = True
        '
        'refreshTimer
        '
        Me.refreshTimer.Enabled = True
        Me.refreshTimer.Interval = 1000
        '
        'DownloadListControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.viewDownload)
        Me.Name = "adb"
        Me.Size = New System.Drawing.Size(538, 349)
        CType(Me.viewDownload, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemProgressBarConvert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemProgressBarDownload, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemProgressBarDone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ImageList3 As System.Windows.Forms.ImageList
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents viewDownload As DevExpress.XtraTreeList.TreeList
    Friend WithEvents filename As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents Status As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents Progress As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents Remaining As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents RepositoryItemProgressBarConvert As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
    Friend WithEvents RepositoryItemProgressBarDownload As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
    Friend WithEvents RepositoryItemProgressBarDone As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
    Friend WithEvents refreshTimer As System.Windows.Forms.Timer

End Class
