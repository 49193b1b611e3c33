Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class recordSchedule
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(recordSchedule))
        Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl
        Me.statusBarNbVideo = New DevExpress.XtraBars.BarStaticItem
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem10 = New DevExpress.XtraBars.BarButtonItem
        Me.BarStaticDownload = New DevExpress.XtraBars.BarStaticItem
        Me.BarListLangue = New DevExpress.XtraBars.BarListItem
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.EditChannelBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.txtTitle = New System.Windows.Forms.TextBox
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Button3 = New DevExpress.XtraEditors.SimpleButton
        Me.ComboFormat = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.spinMinute = New System.Windows.Forms.NumericUpDown
        Me.Label7 = New System.Windows.Forms.Label
        Me.spinHour = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.laterDuration = New System.Windows.Forms.NumericUpDown
        Me.nowMinute = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.radioLater = New System.Windows.Forms.RadioButton
        Me.radioNow = New System.Windows.Forms.RadioButton
        Me.DateEdit1 = New DevExpress.XtraEditors.DateEdit
        Me.Label3 = New System.Windows.Forms.Label
        Me.comboChannel = New System.Windows.Forms.ComboBox
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.LblUpdateTitle = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EditChannelBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinMinute, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinHour, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.laterDuration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nowMinute, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit1.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RibbonControl1
        '
        Me.RibbonControl1.ApplicationCaption = StringTable.GetString(1064330249)
        Me.RibbonControl1.AutoSizeItems = True
        Me.RibbonControl1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RibbonControl1.ColorScheme = DevExpress.XtraBars.Ribbon.RibbonControlColorScheme.Yellow
        Me.RibbonControl1.ExpandCollapseItem.Id = 0
        Me.RibbonControl1.ExpandCollapseItem.Name = ""
        Me.RibbonControl1.Font = New System.Drawing.Font(StringTable.GetString(1064335699), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem, Me.statusBarNbVideo, Me.BarButtonItem3, Me.BarButtonItem10, Me.BarStaticDownload, Me.BarListLangue})
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.MaxItemId = 33
        Me.RibbonControl1.Name = StringTable.GetString(1064336764)
        Me.RibbonControl1.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Office2010
        Me.RibbonControl1.ShowApplicationButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.RibbonControl1.ShowCategoryInCaption = False
        Me.RibbonControl1.ShowExpandCollapseButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.RibbonControl1.ShowPageHeadersMode = DevExpress.XtraBars.Ribbon.ShowPageHeadersMode.Hide
        Me.RibbonControl1.ShowToolbarCustomizeItem = False
        Me.RibbonControl1.Size = New System.Drawing.Size(467, 49)
        Me.RibbonControl1.Toolbar.ShowCustomizeItem = False
        Me.RibbonControl1.ToolbarLocation = DevExpress.XtraBars.Ribbon.RibbonQuickAccessToolbarLocation.Above
        '
        'statusBarNbVideo
        '
        Me.statusBarNbVideo.Id = 21
        Me.statusBarNbVideo.Name = StringTable.GetString(1064336674)
        Me.statusBarNbVideo.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.BarButtonItem3.Caption = StringTable.GetString(1064336701)
        Me.BarButtonItem3.Id = 22
        Me.BarButtonItem3.Name = StringTable.GetString(1064336658)
        '
        'BarButtonItem10
        '
        Me.BarButtonItem10.Caption = StringTable.GetString(1064336835)
        Me.BarButtonItem10.Id = 25
        Me.BarButtonItem10.Name = StringTable.GetString(1064336835)
        '
        'BarStaticDownload
        '
        Me.BarStaticDownload.Id = 29
        Me.BarStaticDownload.Name = StringTable.GetString(1064334066)
        Me.BarStaticDownload.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarListLangue
        '
        Me.BarListLangue.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.BarListLangue.Caption = StringTable.GetString(1064334026)
        Me.BarListLangue.Id = 31
        Me.BarListLangue.Name = StringTable.GetString(1064334045)
        Me.BarListLangue.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.BarListLangue.Strings.AddRange(New Object() {StringTable.GetString(1064333993)})
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(348, 362)
        Me.SimpleButton1.Name = StringTable.GetString(1064333337)
        Me.SimpleButton1.Size = New System.Drawing.Size(112, 27)
        Me.SimpleButton1.TabIndex = 25
        Me.SimpleButton1.Text = StringTable.GetString(1064330465)
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Location = New System.Drawing.Point(12, 362)
        Me.SimpleButton2.Name = StringTable.GetString(1064333560)
        Me.SimpleButton2.Size = New System.Drawing.Size(112, 27)
        Me.SimpleButton2.TabIndex = 26
        Me.SimpleButton2.Text = StringTable.GetString(1064333524)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.PictureBox6)
        Me.Panel1.Controls.Add(Me.PictureBox5)
        Me.Panel1.Controls.Add(Me.PictureBox4)
        Me.Panel1.Controls.Add(Me.PictureBox3)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.txtTitle)
        Me.Panel1.Controls.Add(Me.LabelControl2)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.ComboFormat)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.spinMinute)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.spinHour)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.laterDuration)
        Me.Panel1.Controls.Add(Me.nowMinute)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.radioLater)
        Me.Panel1.Controls.Add(Me.radioNow)
        Me.Panel1.Controls.Add(Me.DateEdit1)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.comboChannel)
        Me.Panel1.Controls.Add(Me.LabelControl1)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.SimpleButton2)
        Me.Panel1.Controls.Add(Me.SimpleButton1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 49)
        Me.Panel1.Name = StringTable.GetString(1064336861)
        Me.Panel1.Size = New System.Drawing.Size(467, 401)
        Me.Panel1.TabIndex = 28
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = ImageResources._1
        Me.PictureBox6.Location = New System.Drawing.Point(12, 271)
        Me.PictureBox6.Name = StringTable.GetString(1064330487)
        Me.PictureBox6.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox6.TabIndex = 68
        Me.PictureBox6.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = ImageResources._1
        Me.PictureBox5.Location = New System.Drawing.Point(12, 198)
        Me.PictureBox5.Name = StringTable.GetString(1064330437)
        Me.PictureBox5.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox5.TabIndex = 67
        Me.PictureBox5.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = ImageResources._1
        Me.PictureBox4.Location = New System.Drawing.Point(12, 148)
        Me.PictureBox4.Name = StringTable.GetString(1064330451)
        Me.PictureBox4.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox4.TabIndex = 66
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = ImageResources._1
        Me.PictureBox3.Location = New System.Drawing.Point(12, 112)
        Me.PictureBox3.Name = StringTable.GetString(1064336780)
        Me.PictureBox3.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox3.TabIndex = 65
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = ImageResources._1
        Me.PictureBox2.Location = New System.Drawing.Point(12, 76)
        Me.PictureBox2.Name = StringTable.GetString(1064330401)
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.TabIndex = 64
        Me.PictureBox2.TabStop = False
        '
        'txtTitle
        '
        Me.txtTitle.Font = New System.Drawing.Font(StringTable.GetString(1064335699), 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitle.Location = New System.Drawing.Point(134, 105)
        Me.txtTitle.Name = StringTable.GetString(1064330431)
        Me.txtTitle.Size = New System.Drawing.Size(325, 26)
        Me.txtTitle.TabIndex = 63
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font(StringTable.GetString(1064335699), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Location = New System.Drawing.Point(34, 114)
        Me.LabelControl2.Name = StringTable.GetString(1064334152)
        Me.LabelControl2.Size = New System.Drawing.Size(71, 13)
        Me.LabelControl2.TabIndex = 62
        Me.LabelControl2.Text = StringTable.GetString(1064330382)
        '
        'Panel3
        '
        Me.Panel3.Location = New System.Drawing.Point(466, 56)
        Me.Panel3.Name = StringTable.GetString(1064330394)
        Me.Panel3.Size = New System.Drawing.Size(284, 345)
        Me.Panel3.TabIndex = 61
        '
        'Button3
        '
        Me.Button3.Appearance.Options.UseTextOptions = True
        Me.Button3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.Button3.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.Button3.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.Button3.Image = ImageResources.download
        Me.Button3.Location = New System.Drawing.Point(356, 290)
        Me.Button3.Name = StringTable.GetString(1064330607)
        Me.Button3.Size = New System.Drawing.Size(104, 44)
        Me.Button3.TabIndex = 7
        Me.Button3.Text = StringTable.GetString(1064330609)
        '
        'ComboFormat
        '
        Me.ComboFormat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComboFormat.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.ComboFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.ComboFormat.IntegralHeight = False
        Me.ComboFormat.Location = New System.Drawing.Point(12, 290)
        Me.ComboFormat.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.ComboFormat.MaxDropDownItems = 100
        Me.ComboFormat.Name = StringTable.GetString(1064330571)
        Me.ComboFormat.Size = New System.Drawing.Size(338, 44)
        Me.ComboFormat.TabIndex = 5
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font(StringTable.GetString(1064335699), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(31, 274)
        Me.Label9.Margin = New System.Windows.Forms.Padding(10, 3, 3, 0)
        Me.Label9.Name = StringTable.GetString(1064337196)
        Me.Label9.Size = New System.Drawing.Size(91, 13)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = StringTable.GetString(1064330585)
        '
        'spinMinute
        '
        Me.spinMinute.Enabled = False
        Me.spinMinute.Location = New System.Drawing.Point(229, 223)
        Me.spinMinute.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.spinMinute.Name = StringTable.GetString(1064330546)
        Me.spinMinute.Size = New System.Drawing.Size(32, 21)
        Me.spinMinute.TabIndex = 60
        Me.spinMinute.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(217, 225)
        Me.Label7.Name = StringTable.GetString(1064330499)
        Me.Label7.Size = New System.Drawing.Size(11, 13)
        Me.Label7.TabIndex = 59
        Me.Label7.Text = StringTable.GetString(1064330516)
        '
        'spinHour
        '
        Me.spinHour.Enabled = False
        Me.spinHour.Location = New System.Drawing.Point(184, 223)
        Me.spinHour.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.spinHour.Name = StringTable.GetString(1064330524)
        Me.spinHour.Size = New System.Drawing.Size(32, 21)
        Me.spinHour.TabIndex = 58
        Me.spinHour.Value = New Decimal(New Integer() {14, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(131, 225)
        Me.Label8.Name = StringTable.GetString(1064330735)
        Me.Label8.Size = New System.Drawing.Size(35, 13)
        Me.Label8.TabIndex = 57
        Me.Label8.Text = StringTable.GetString(1064330736)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(268, 249)
        Me.Label6.Name = StringTable.GetString(1064337237)
        Me.Label6.Size = New System.Drawing.Size(44, 13)
        Me.Label6.TabIndex = 56
        Me.Label6.Text = StringTable.GetString(1064330693)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(268, 151)
        Me.Label5.Name = StringTable.GetString(1064330711)
        Me.Label5.Size = New System.Drawing.Size(44, 13)
        Me.Label5.TabIndex = 55
        Me.Label5.Text = StringTable.GetString(1064330693)
        '
        'laterDuration
        '
        Me.laterDuration.Enabled = False
        Me.laterDuration.Location = New System.Drawing.Point(184, 247)
        Me.laterDuration.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
        Me.laterDuration.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.laterDuration.Name = StringTable.GetString(1064330712)
        Me.laterDuration.Size = New System.Drawing.Size(77, 21)
        Me.laterDuration.TabIndex = 54
        Me.laterDuration.Value = New Decimal(New Integer() {120, 0, 0, 0})
        '
        'nowMinute
        '
        Me.nowMinute.Location = New System.Drawing.Point(184, 149)
        Me.nowMinute.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
        Me.nowMinute.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nowMinute.Name = StringTable.GetString(1064330676)
        Me.nowMinute.Size = New System.Drawing.Size(77, 21)
        Me.nowMinute.TabIndex = 53
        Me.nowMinute.Value = New Decimal(New Integer() {120, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(131, 249)
        Me.Label4.Name = StringTable.GetString(1064336445)
        Me.Label4.Size = New System.Drawing.Size(52, 13)
        Me.Label4.TabIndex = 52
        Me.Label4.Text = StringTable.GetString(1064330628)
        '
        'radioLater
        '
        Me.radioLater.AutoSize = True
        Me.radioLater.Font = New System.Drawing.Font(StringTable.GetString(1064335699), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radioLater.Location = New System.Drawing.Point(34, 198)
        Me.radioLater.Name = StringTable.GetString(1064330644)
        Me.radioLater.Size = New System.Drawing.Size(98, 17)
        Me.radioLater.TabIndex = 51
        Me.radioLater.Text = StringTable.GetString(1064327781)
        Me.radioLater.UseVisualStyleBackColor = True
        '
        'radioNow
        '
        Me.radioNow.AutoSize = True
        Me.radioNow.Checked = True
        Me.radioNow.Font = New System.Drawing.Font(StringTable.GetString(1064335699), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radioNow.Location = New System.Drawing.Point(34, 148)
        Me.radioNow.Name = StringTable.GetString(1064327792)
        Me.radioNow.Size = New System.Drawing.Size(91, 17)
        Me.radioNow.TabIndex = 50
        Me.radioNow.TabStop = True
        Me.radioNow.Text = StringTable.GetString(1064327747)
        Me.radioNow.UseVisualStyleBackColor = True
        '
        'DateEdit1
        '
        Me.DateEdit1.EditValue = New Date(2012, 5, 30, 14, 29, 26, 0)
        Me.DateEdit1.Enabled = False
        Me.DateEdit1.Location = New System.Drawing.Point(134, 197)
        Me.DateEdit1.MenuManager = Me.RibbonControl1
        Me.DateEdit1.Name = StringTable.GetString(1064327760)
        Me.DateEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateEdit1.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.DateEdit1.Properties.VistaTimeProperties.EditFormat.FormatString = StringTable.GetString(1064327712)
        Me.DateEdit1.Properties.VistaTimeProperties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateEdit1.Size = New System.Drawing.Size(326, 20)
        Me.DateEdit1.TabIndex = 49
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(131, 151)
        Me.Label3.Name = StringTable.GetString(1064327732)
        Me.Label3.Size = New System.Drawing.Size(52, 13)
        Me.Label3.TabIndex = 48
        Me.Label3.Text = StringTable.GetString(1064330628)
        '
        'comboChannel
        '
        Me.comboChannel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboChannel.FormattingEnabled = True
        Me.comboChannel.Location = New System.Drawing.Point(134, 74)
        Me.comboChannel.Name = StringTable.GetString(1064327737)
        Me.comboChannel.Size = New System.Drawing.Size(325, 21)
        Me.comboChannel.TabIndex = 46
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font(StringTable.GetString(1064335699), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Location = New System.Drawing.Point(34, 77)
        Me.LabelControl1.Name = StringTable.GetString(1064333960)
        Me.LabelControl1.Size = New System.Drawing.Size(48, 13)
        Me.LabelControl1.TabIndex = 45
        Me.LabelControl1.Text = StringTable.GetString(1064327700)
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Controls.Add(Me.LblUpdateTitle)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = StringTable.GetString(1064334486)
        Me.Panel2.Size = New System.Drawing.Size(467, 58)
        Me.Panel2.TabIndex = 44
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = ImageResources.documentCovCordion
        Me.PictureBox1.Location = New System.Drawing.Point(8, 4)
        Me.PictureBox1.Name = StringTable.GetString(1064333632)
        Me.PictureBox1.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox1.TabIndex = 33
        Me.PictureBox1.TabStop = False
        '
        'LblUpdateTitle
        '
        Me.LblUpdateTitle.AutoSize = True
        Me.LblUpdateTitle.Font = New System.Drawing.Font(StringTable.GetString(1064335699), 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUpdateTitle.ForeColor = System.Drawing.Color.DimGray
        Me.LblUpdateTitle.Location = New System.Drawing.Point(55, 10)
        Me.LblUpdateTitle.Name = StringTable.GetString(1064327911)
        Me.LblUpdateTitle.Size = New System.Drawing.Size(160, 23)
        Me.LblUpdateTitle.TabIndex = 32
        Me.LblUpdateTitle.Text = StringTable.GetString(1064331893)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(57, 32)
        Me.Label1.Name = StringTable.GetString(1064331404)
        Me.Label1.Size = New System.Drawing.Size(251, 13)
        Me.Label1.TabIndex = 35
        Me.Label1.Text = StringTable.GetString(1064327920)
        '
        'ImageList3
        '
        Me.ImageList3.ImageStream = CType(resources.GetObject(StringTable.GetString(1064327848)), System.Windows.Forms.ImageListStreamer)
        Me.ImageList3.TransparentColor = System.Drawing.Color.Transparent
        ' The images are not in these sources: 21 blank placeholders take their places and keys.
        Me.ImageList3.Images.AddStrip(New System.Drawing.Bitmap(16 * 21, 16))
        Me.ImageList3.Images.SetKeyName(0, StringTable.GetString(1064327821))
        Me.ImageList3.Images.SetKeyName(1, StringTable.GetString(1064328039))
        Me.ImageList3.Images.SetKeyName(2, StringTable.GetString(1064328055))
        Me.ImageList3.Images.SetKeyName(3, StringTable.GetString(1064328007))
        Me.ImageList3.Images.SetKeyName(4, StringTable.GetString(1064328023))
        Me.ImageList3.Images.SetKeyName(5, StringTable.GetString(1064327975))
        Me.ImageList3.Images.SetKeyName(6, StringTable.GetString(1064327977))
        Me.ImageList3.Images.SetKeyName(7, StringTable.GetString(1064327993))
        Me.ImageList3.Images.SetKeyName(8, StringTable.GetString(1064327945))
        Me.ImageList3.Images.SetKeyName(9, StringTable.GetString(1064328166))
        Me.ImageList3.Images.SetKeyName(10, StringTable.GetString(1064328176))
        Me.ImageList3.Images.SetKeyName(11, StringTable.GetString(1064328129))
        Me.ImageList3.Images.SetKeyName(12, StringTable.GetString(1064328176))
        Me.ImageList3.Images.SetKeyName(13, StringTable.GetString(1064328157))
        Me.ImageList3.Images.SetKeyName(14, StringTable.GetString(1064328109))
        Me.ImageList3.Images.SetKeyName(15, StringTable.GetString(1064328125))
        Me.ImageList3.Images.SetKeyName(16, StringTable.GetString(1064328073))
        Me.ImageList3.Images.SetKeyName(17, StringTable.GetString(1064328089))
        Me.ImageList3.Images.SetKeyName(18, StringTable.GetString(1064327273))
        Me.ImageList3.Images.SetKeyName(19, StringTable.GetString(1064327238))
        Me.ImageList3.Images.SetKeyName(20, StringTable.GetString(1064327253))
        '
        'recordSchedule
        '
        Me.AllowFormGlass = DevExpress.Utils.DefaultBoolean.[False]
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(467, 450)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.RibbonControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = StringTable.GetString(1064327202)
        Me.Ribbon = Me.RibbonControl1
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = StringTable.GetString(1064330249)
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EditChannelBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinMinute, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinHour, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.laterDuration, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nowMinute, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEdit1.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RibbonControl1 As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents statusBarNbVideo As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem10 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarStaticDownload As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarListLangue As DevExpress.XtraBars.BarListItem
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents EditChannelBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LblUpdateTitle As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents comboChannel As System.Windows.Forms.ComboBox
    Friend WithEvents DateEdit1 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents radioLater As System.Windows.Forms.RadioButton
    Friend WithEvents radioNow As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents laterDuration As System.Windows.Forms.NumericUpDown
    Friend WithEvents nowMinute As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents spinMinute As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents spinHour As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ComboFormat As System.Windows.Forms.ComboBox
    Friend WithEvents Button3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ImageList3 As System.Windows.Forms.ImageList
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
End Class
