<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NewVersion
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NewVersion))
        Me.MainRibbon = New DevExpress.XtraBars.Ribbon.RibbonControl
        Me.StatusNbVideo = New DevExpress.XtraBars.BarStaticItem
        Me.ThirdBarButton = New DevExpress.XtraBars.BarButtonItem
        Me.StatusPage = New DevExpress.XtraBars.BarStaticItem
        Me.TenthBarButton = New DevExpress.XtraBars.BarButtonItem
        Me.MainLayout = New System.Windows.Forms.TableLayoutPanel
        Me.NotesBox = New System.Windows.Forms.TextBox
        Me.ButtonLayout = New System.Windows.Forms.TableLayoutPanel
        Me.CancelButton = New System.Windows.Forms.Button
        Me.OkButton = New System.Windows.Forms.Button
        Me.DownloadBar = New System.Windows.Forms.ProgressBar
        Me.StatusLabel = New System.Windows.Forms.Label
        CType(Me.MainRibbon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainLayout.SuspendLayout()
        Me.ButtonLayout.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainRibbon
        '
        Me.MainRibbon.ApplicationCaption = "Download alert"
        Me.MainRibbon.AutoSizeItems = True
        Me.MainRibbon.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MainRibbon.ColorScheme = CType(1, DevExpress.XtraBars.Ribbon.RibbonControlColorScheme)
        Me.MainRibbon.ExpandCollapseItem.Id = 0
        Me.MainRibbon.ExpandCollapseItem.Name = ""
        Me.MainRibbon.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainRibbon.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.MainRibbon.ExpandCollapseItem, Me.StatusNbVideo, Me.ThirdBarButton, Me.StatusPage, Me.TenthBarButton})
        Me.MainRibbon.Location = New System.Drawing.Point(0, 0)
        Me.MainRibbon.MaxItemId = 26
        Me.MainRibbon.Name = "MainRibbon"
        Me.MainRibbon.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Office2010
        Me.MainRibbon.ShowApplicationButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.MainRibbon.ShowCategoryInCaption = False
        Me.MainRibbon.ShowExpandCollapseButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.MainRibbon.ShowPageHeadersMode = DevExpress.XtraBars.Ribbon.ShowPageHeadersMode.Hide
        Me.MainRibbon.ShowToolbarCustomizeItem = False
        Me.MainRibbon.Size = New System.Drawing.Size(461, 49)
        Me.MainRibbon.Toolbar.ShowCustomizeItem = False
        Me.MainRibbon.ToolbarLocation = DevExpress.XtraBars.Ribbon.RibbonQuickAccessToolbarLocation.Above
        '
        'StatusNbVideo
        '
        Me.StatusNbVideo.Caption = "Veuillez patienter pendant le téléchargement"
        Me.StatusNbVideo.Id = 21
        Me.StatusNbVideo.Name = "StatusNbVideo"
        Me.StatusNbVideo.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'ThirdBarButton
        '
        Me.ThirdBarButton.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.ThirdBarButton.Caption = "Fermer"
        Me.ThirdBarButton.Id = 22
        Me.ThirdBarButton.Name = "ThirdBarButton"
        '
        'StatusPage
        '
        Me.StatusPage.Caption = "Téléchargement terminé"
        Me.StatusPage.Id = 23
        Me.StatusPage.Name = "StatusPage"
        Me.StatusPage.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'TenthBarButton
        '
        Me.TenthBarButton.Caption = "Installer"
        Me.TenthBarButton.Id = 25
        Me.TenthBarButton.Name = "Installer"
        '
        'MainLayout
        '
        Me.MainLayout.ColumnCount = 1
        Me.MainLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.MainLayout.Controls.Add(Me.NotesBox, 0, 0)
        Me.MainLayout.Controls.Add(Me.ButtonLayout, 0, 3)
        Me.MainLayout.Controls.Add(Me.DownloadBar, 0, 1)
        Me.MainLayout.Controls.Add(Me.StatusLabel, 0, 2)
        Me.MainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayout.Location = New System.Drawing.Point(0, 49)
        Me.MainLayout.Margin = New System.Windows.Forms.Padding(0)
        Me.MainLayout.Name = "MainLayout"
        Me.MainLayout.RowCount = 4
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 17.0!))
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.MainLayout.Size = New System.Drawing.Size(461, 244)
        Me.MainLayout.TabIndex = 1
        '
        'NotesBox
        '
        Me.NotesBox.BackColor = System.Drawing.Color.White
        Me.NotesBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NotesBox.Location = New System.Drawing.Point(0, 0)
        Me.NotesBox.Margin = New System.Windows.Forms.Padding(0)
        Me.NotesBox.Multiline = True
        Me.NotesBox.Name = "NotesBox"
        Me.NotesBox.ReadOnly = True
        Me.NotesBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.NotesBox.Size = New System.Drawing.Size(461, 169)
        Me.NotesBox.TabIndex = 1
        Me.NotesBox.TabStop = False
        '
        'ButtonLayout
        '
        Me.ButtonLayout.ColumnCount = 2
        Me.ButtonLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.79953!))
        Me.ButtonLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 66.20047!))
        Me.ButtonLayout.Controls.Add(Me.CancelButton, 0, 0)
        Me.ButtonLayout.Controls.Add(Me.OkButton, 1, 0)
        Me.ButtonLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonLayout.Location = New System.Drawing.Point(0, 208)
        Me.ButtonLayout.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonLayout.Name = "ButtonLayout"
        Me.ButtonLayout.RowCount = 1
        Me.ButtonLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.ButtonLayout.Size = New System.Drawing.Size(461, 36)
        Me.ButtonLayout.TabIndex = 2
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton.Location = New System.Drawing.Point(3, 5)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(141, 26)
        Me.CancelButton.TabIndex = 1
        Me.CancelButton.Text = "&Annuler"
        '
        'OkButton
        '
        Me.OkButton.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.OkButton.BackColor = System.Drawing.SystemColors.Control
        Me.OkButton.Location = New System.Drawing.Point(274, 5)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(184, 26)
        Me.OkButton.TabIndex = 0
        Me.OkButton.Text = "Télécharger et installer la nouvelle version"
        Me.OkButton.UseVisualStyleBackColor = False
        '
        'DownloadBar
        '
        Me.DownloadBar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DownloadBar.Location = New System.Drawing.Point(3, 172)
        Me.DownloadBar.Name = "DownloadBar"
        Me.DownloadBar.Size = New System.Drawing.Size(455, 16)
        Me.DownloadBar.TabIndex = 3
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.Location = New System.Drawing.Point(3, 191)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(0, 13)
        Me.StatusLabel.TabIndex = 4
        '
        'NewVersion
        '
        Me.AllowFormGlass = DevExpress.Utils.DefaultBoolean.[False]
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(461, 293)
        Me.ControlBox = False
        Me.Controls.Add(Me.MainLayout)
        Me.Controls.Add(Me.MainRibbon)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "NewVersion"
        Me.Ribbon = Me.MainRibbon
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Download alert"
        Me.TopMost = True
        CType(Me.MainRibbon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainLayout.ResumeLayout(False)
        Me.MainLayout.PerformLayout()
        Me.ButtonLayout.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainRibbon As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents StatusNbVideo As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents ThirdBarButton As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents StatusPage As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents TenthBarButton As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents MainLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents NotesBox As System.Windows.Forms.TextBox
    Friend WithEvents ButtonLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents DownloadBar As System.Windows.Forms.ProgressBar
    Friend WithEvents StatusLabel As System.Windows.Forms.Label

End Class
