<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EncoderSettingsControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.MainTabs = New System.Windows.Forms.TabControl
        Me.SettingsTab = New System.Windows.Forms.TabPage
        Me.ABitrateCombo = New System.Windows.Forms.ComboBox
        Me.SettingsPanel = New System.Windows.Forms.Panel
        Me.BitrateValueLabel = New System.Windows.Forms.Label
        Me.BitrateTrack = New System.Windows.Forms.TrackBar
        Me.BitrateLabel = New System.Windows.Forms.Label
        Me.FpsCombo = New System.Windows.Forms.ComboBox
        Me.FpsLabel = New System.Windows.Forms.Label
        Me.AspectCombo = New System.Windows.Forms.ComboBox
        Me.AspectLabel = New System.Windows.Forms.Label
        Me.SizeCombo = New System.Windows.Forms.ComboBox
        Me.SizeLabel = New System.Windows.Forms.Label
        Me.VCodecCombo = New System.Windows.Forms.ComboBox
        Me.VCodecLabel = New System.Windows.Forms.Label
        Me.ChannelLabel = New System.Windows.Forms.Label
        Me.ChannelCombo = New System.Windows.Forms.ComboBox
        Me.ChannelHintLabel = New System.Windows.Forms.Label
        Me.FrequencyCombo = New System.Windows.Forms.ComboBox
        Me.FrequencyLabel = New System.Windows.Forms.Label
        Me.ACodecCombo = New System.Windows.Forms.ComboBox
        Me.ACodecLabel = New System.Windows.Forms.Label
        Me.OutputTab = New System.Windows.Forms.TabPage
        Me.SuffixTextBox = New System.Windows.Forms.TextBox
        Me.SuffixLabel = New System.Windows.Forms.Label
        Me.NotesTextBox = New System.Windows.Forms.TextBox
        Me.EnabledCheckBox = New System.Windows.Forms.CheckBox
        Me.PresetButton = New System.Windows.Forms.Button
        Me.CancelButton = New System.Windows.Forms.Button
        Me.OkButton = New System.Windows.Forms.Button
        Me.MainTabs.SuspendLayout()
        Me.SettingsTab.SuspendLayout()
        Me.SettingsPanel.SuspendLayout()
        CType(Me.BitrateTrack, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.OutputTab.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainTabs
        '
        Me.MainTabs.Controls.Add(Me.SettingsTab)
        Me.MainTabs.Controls.Add(Me.OutputTab)
        Me.MainTabs.Location = New System.Drawing.Point(3, 3)
        Me.MainTabs.Name = "TabControl1"
        Me.MainTabs.SelectedIndex = 0
        Me.MainTabs.Size = New System.Drawing.Size(278, 302)
        Me.MainTabs.TabIndex = 29
        '
        'SettingsTab
        '
        Me.SettingsTab.Controls.Add(Me.ABitrateCombo)
        Me.SettingsTab.Controls.Add(Me.SettingsPanel)
        Me.SettingsTab.Controls.Add(Me.ChannelLabel)
        Me.SettingsTab.Controls.Add(Me.ChannelCombo)
        Me.SettingsTab.Controls.Add(Me.ChannelHintLabel)
        Me.SettingsTab.Controls.Add(Me.FrequencyCombo)
        Me.SettingsTab.Controls.Add(Me.FrequencyLabel)
        Me.SettingsTab.Controls.Add(Me.ACodecCombo)
        Me.SettingsTab.Controls.Add(Me.ACodecLabel)
        Me.SettingsTab.Location = New System.Drawing.Point(4, 22)
        Me.SettingsTab.Name = "TabPage1"
        Me.SettingsTab.Padding = New System.Windows.Forms.Padding(3)
        Me.SettingsTab.Size = New System.Drawing.Size(270, 276)
        Me.SettingsTab.TabIndex = 0
        Me.SettingsTab.Text = "Options"
        Me.SettingsTab.UseVisualStyleBackColor = True
        '
        'ABitrateCombo
        '
        Me.ABitrateCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ABitrateCombo.FormattingEnabled = True
        Me.ABitrateCombo.Location = New System.Drawing.Point(90, 248)
        Me.ABitrateCombo.Name = "ComboABitrate"
        Me.ABitrateCombo.Size = New System.Drawing.Size(170, 21)
        Me.ABitrateCombo.TabIndex = 45
        '
        'SettingsPanel
        '
        Me.SettingsPanel.Controls.Add(Me.BitrateValueLabel)
        Me.SettingsPanel.Controls.Add(Me.BitrateTrack)
        Me.SettingsPanel.Controls.Add(Me.BitrateLabel)
        Me.SettingsPanel.Controls.Add(Me.FpsCombo)
        Me.SettingsPanel.Controls.Add(Me.FpsLabel)
        Me.SettingsPanel.Controls.Add(Me.AspectCombo)
        Me.SettingsPanel.Controls.Add(Me.AspectLabel)
        Me.SettingsPanel.Controls.Add(Me.SizeCombo)
        Me.SettingsPanel.Controls.Add(Me.SizeLabel)
        Me.SettingsPanel.Controls.Add(Me.VCodecCombo)
        Me.SettingsPanel.Controls.Add(Me.VCodecLabel)
        Me.SettingsPanel.Location = New System.Drawing.Point(0, -4)
        Me.SettingsPanel.Name = "Panel1"
        Me.SettingsPanel.Size = New System.Drawing.Size(270, 165)
        Me.SettingsPanel.TabIndex = 44
        '
        'BitrateValueLabel
        '
        Me.BitrateValueLabel.AutoSize = True
        Me.BitrateValueLabel.Location = New System.Drawing.Point(217, 130)
        Me.BitrateValueLabel.Name = "Label10"
        Me.BitrateValueLabel.Size = New System.Drawing.Size(53, 13)
        Me.BitrateValueLabel.TabIndex = 53
        Me.BitrateValueLabel.Text = "350 Kb/s"
        '
        'BitrateTrack
        '
        Me.BitrateTrack.BackColor = System.Drawing.Color.White
        Me.BitrateTrack.LargeChange = 1
        Me.BitrateTrack.Location = New System.Drawing.Point(91, 126)
        Me.BitrateTrack.Maximum = 15000
        Me.BitrateTrack.Minimum = 160
        Me.BitrateTrack.Name = "TrackBar1"
        Me.BitrateTrack.Size = New System.Drawing.Size(122, 45)
        Me.BitrateTrack.TabIndex = 52
        Me.BitrateTrack.TickFrequency = 1000
        Me.BitrateTrack.Value = 650
        '
        'BitrateLabel
        '
        Me.BitrateLabel.Location = New System.Drawing.Point(16, 127)
        Me.BitrateLabel.Name = "Label5"
        Me.BitrateLabel.Size = New System.Drawing.Size(71, 16)
        Me.BitrateLabel.TabIndex = 51
        Me.BitrateLabel.Text = "VBR Quality"
        '
        'FpsCombo
        '
        Me.FpsCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FpsCombo.FormattingEnabled = True
        Me.FpsCombo.Location = New System.Drawing.Point(90, 97)
        Me.FpsCombo.Name = "ComboFps"
        Me.FpsCombo.Size = New System.Drawing.Size(170, 21)
        Me.FpsCombo.TabIndex = 50
        '
        'FpsLabel
        '
        Me.FpsLabel.Location = New System.Drawing.Point(16, 100)
        Me.FpsLabel.Name = "Label4"
        Me.FpsLabel.Size = New System.Drawing.Size(71, 18)
        Me.FpsLabel.TabIndex = 49
        Me.FpsLabel.Text = "Fps"
        '
        'AspectCombo
        '
        Me.AspectCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AspectCombo.FormattingEnabled = True
        Me.AspectCombo.Location = New System.Drawing.Point(90, 70)
        Me.AspectCombo.Name = "ComboAspect"
        Me.AspectCombo.Size = New System.Drawing.Size(170, 21)
        Me.AspectCombo.TabIndex = 48
        '
        'AspectLabel
        '
        Me.AspectLabel.Location = New System.Drawing.Point(16, 73)
        Me.AspectLabel.Name = "Label3"
        Me.AspectLabel.Size = New System.Drawing.Size(71, 18)
        Me.AspectLabel.TabIndex = 47
        Me.AspectLabel.Text = "Aspect"
        '
        'SizeCombo
        '
        Me.SizeCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SizeCombo.FormattingEnabled = True
        Me.SizeCombo.Location = New System.Drawing.Point(90, 43)
        Me.SizeCombo.Name = "ComboSize"
        Me.SizeCombo.Size = New System.Drawing.Size(170, 21)
        Me.SizeCombo.TabIndex = 46
        '
        'SizeLabel
        '
        Me.SizeLabel.Location = New System.Drawing.Point(16, 46)
        Me.SizeLabel.Name = "Label2"
        Me.SizeLabel.Size = New System.Drawing.Size(71, 18)
        Me.SizeLabel.TabIndex = 45
        Me.SizeLabel.Text = "Size"
        '
        'VCodecCombo
        '
        Me.VCodecCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.VCodecCombo.FormattingEnabled = True
        Me.VCodecCombo.Location = New System.Drawing.Point(90, 16)
        Me.VCodecCombo.Name = "ComboVCodec"
        Me.VCodecCombo.Size = New System.Drawing.Size(170, 21)
        Me.VCodecCombo.TabIndex = 44
        '
        'VCodecLabel
        '
        Me.VCodecLabel.Location = New System.Drawing.Point(16, 19)
        Me.VCodecLabel.Name = "Label1"
        Me.VCodecLabel.Size = New System.Drawing.Size(71, 13)
        Me.VCodecLabel.TabIndex = 43
        Me.VCodecLabel.Text = "Video codec"
        '
        'ChannelLabel
        '
        Me.ChannelLabel.Location = New System.Drawing.Point(16, 254)
        Me.ChannelLabel.Name = "Label9"
        Me.ChannelLabel.Size = New System.Drawing.Size(71, 13)
        Me.ChannelLabel.TabIndex = 39
        Me.ChannelLabel.Text = "VBR Quality"
        '
        'ChannelCombo
        '
        Me.ChannelCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ChannelCombo.FormattingEnabled = True
        Me.ChannelCombo.Location = New System.Drawing.Point(90, 221)
        Me.ChannelCombo.Name = "ComboChannel"
        Me.ChannelCombo.Size = New System.Drawing.Size(170, 21)
        Me.ChannelCombo.TabIndex = 38
        '
        'ChannelHintLabel
        '
        Me.ChannelHintLabel.Location = New System.Drawing.Point(16, 224)
        Me.ChannelHintLabel.Name = "Label8"
        Me.ChannelHintLabel.Size = New System.Drawing.Size(71, 18)
        Me.ChannelHintLabel.TabIndex = 37
        Me.ChannelHintLabel.Text = "Bitrate 1"
        '
        'FrequencyCombo
        '
        Me.FrequencyCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FrequencyCombo.FormattingEnabled = True
        Me.FrequencyCombo.Location = New System.Drawing.Point(90, 194)
        Me.FrequencyCombo.Name = "ComboFrequency"
        Me.FrequencyCombo.Size = New System.Drawing.Size(170, 21)
        Me.FrequencyCombo.TabIndex = 36
        '
        'FrequencyLabel
        '
        Me.FrequencyLabel.Location = New System.Drawing.Point(16, 197)
        Me.FrequencyLabel.Name = "Label7"
        Me.FrequencyLabel.Size = New System.Drawing.Size(71, 18)
        Me.FrequencyLabel.TabIndex = 35
        Me.FrequencyLabel.Text = "Frequency"
        '
        'ACodecCombo
        '
        Me.ACodecCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ACodecCombo.FormattingEnabled = True
        Me.ACodecCombo.Location = New System.Drawing.Point(90, 167)
        Me.ACodecCombo.Name = "ComboACodec"
        Me.ACodecCombo.Size = New System.Drawing.Size(170, 21)
        Me.ACodecCombo.TabIndex = 34
        '
        'ACodecLabel
        '
        Me.ACodecLabel.Location = New System.Drawing.Point(16, 170)
        Me.ACodecLabel.Name = "Label6"
        Me.ACodecLabel.Size = New System.Drawing.Size(71, 13)
        Me.ACodecLabel.TabIndex = 33
        Me.ACodecLabel.Text = "Audio codec"
        '
        'OutputTab
        '
        Me.OutputTab.Controls.Add(Me.SuffixTextBox)
        Me.OutputTab.Controls.Add(Me.SuffixLabel)
        Me.OutputTab.Controls.Add(Me.NotesTextBox)
        Me.OutputTab.Controls.Add(Me.EnabledCheckBox)
        Me.OutputTab.Location = New System.Drawing.Point(4, 22)
        Me.OutputTab.Name = "TabPage2"
        Me.OutputTab.Padding = New System.Windows.Forms.Padding(3)
        Me.OutputTab.Size = New System.Drawing.Size(270, 276)
        Me.OutputTab.TabIndex = 1
        Me.OutputTab.Text = "Private"
        Me.OutputTab.UseVisualStyleBackColor = True
        '
        'SuffixTextBox
        '
        Me.SuffixTextBox.Location = New System.Drawing.Point(224, 13)
        Me.SuffixTextBox.Name = "TextBox2"
        Me.SuffixTextBox.Size = New System.Drawing.Size(40, 20)
        Me.SuffixTextBox.TabIndex = 3
        Me.SuffixTextBox.Text = "0"
        '
        'SuffixLabel
        '
        Me.SuffixLabel.Location = New System.Drawing.Point(124, 15)
        Me.SuffixLabel.Name = "Label12"
        Me.SuffixLabel.Size = New System.Drawing.Size(101, 17)
        Me.SuffixLabel.TabIndex = 2
        Me.SuffixLabel.Text = "Delay"
        '
        'NotesTextBox
        '
        Me.NotesTextBox.Location = New System.Drawing.Point(6, 39)
        Me.NotesTextBox.Multiline = True
        Me.NotesTextBox.Name = "TextBox1"
        Me.NotesTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.NotesTextBox.Size = New System.Drawing.Size(258, 231)
        Me.NotesTextBox.TabIndex = 1
        Me.NotesTextBox.Text = "-vf scale=320:240"
        '
        'EnabledCheckBox
        '
        Me.EnabledCheckBox.Location = New System.Drawing.Point(3, 13)
        Me.EnabledCheckBox.Name = "CheckBox1"
        Me.EnabledCheckBox.Size = New System.Drawing.Size(136, 19)
        Me.EnabledCheckBox.TabIndex = 0
        Me.EnabledCheckBox.Text = "Use private mp2 codec"
        Me.EnabledCheckBox.UseVisualStyleBackColor = True
        '
        'PresetButton
        '
        Me.PresetButton.Location = New System.Drawing.Point(105, 311)
        Me.PresetButton.Name = "Button3"
        Me.PresetButton.Size = New System.Drawing.Size(92, 25)
        Me.PresetButton.TabIndex = 28
        Me.PresetButton.Text = "Cancel"
        Me.PresetButton.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.Location = New System.Drawing.Point(5, 311)
        Me.CancelButton.Name = "Button2"
        Me.CancelButton.Size = New System.Drawing.Size(77, 25)
        Me.CancelButton.TabIndex = 27
        Me.CancelButton.Text = "Reset"
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'OkButton
        '
        Me.OkButton.Location = New System.Drawing.Point(201, 311)
        Me.OkButton.Name = "Button1"
        Me.OkButton.Size = New System.Drawing.Size(78, 25)
        Me.OkButton.TabIndex = 26
        Me.OkButton.Text = "OK"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'EncoderSettingsControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.Controls.Add(Me.MainTabs)
        Me.Controls.Add(Me.PresetButton)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.OkButton)
        Me.Name = "EncoderSettingsControl"
        Me.Size = New System.Drawing.Size(282, 340)
        Me.MainTabs.ResumeLayout(False)
        Me.SettingsTab.ResumeLayout(False)
        Me.SettingsPanel.ResumeLayout(False)
        Me.SettingsPanel.PerformLayout()
        CType(Me.BitrateTrack, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OutputTab.ResumeLayout(False)
        Me.OutputTab.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainTabs As System.Windows.Forms.TabControl
    Friend WithEvents SettingsTab As System.Windows.Forms.TabPage
    Friend WithEvents ABitrateCombo As System.Windows.Forms.ComboBox
    Friend WithEvents SettingsPanel As System.Windows.Forms.Panel
    Friend WithEvents BitrateValueLabel As System.Windows.Forms.Label
    Friend WithEvents BitrateTrack As System.Windows.Forms.TrackBar
    Friend WithEvents BitrateLabel As System.Windows.Forms.Label
    Friend WithEvents FpsCombo As System.Windows.Forms.ComboBox
    Friend WithEvents FpsLabel As System.Windows.Forms.Label
    Friend WithEvents AspectCombo As System.Windows.Forms.ComboBox
    Friend WithEvents AspectLabel As System.Windows.Forms.Label
    Friend WithEvents SizeCombo As System.Windows.Forms.ComboBox
    Friend WithEvents SizeLabel As System.Windows.Forms.Label
    Friend WithEvents VCodecCombo As System.Windows.Forms.ComboBox
    Friend WithEvents VCodecLabel As System.Windows.Forms.Label
    Friend WithEvents ChannelLabel As System.Windows.Forms.Label
    Friend WithEvents ChannelCombo As System.Windows.Forms.ComboBox
    Friend WithEvents ChannelHintLabel As System.Windows.Forms.Label
    Friend WithEvents FrequencyCombo As System.Windows.Forms.ComboBox
    Friend WithEvents FrequencyLabel As System.Windows.Forms.Label
    Friend WithEvents ACodecCombo As System.Windows.Forms.ComboBox
    Friend WithEvents ACodecLabel As System.Windows.Forms.Label
    Friend WithEvents OutputTab As System.Windows.Forms.TabPage
    Friend WithEvents SuffixTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SuffixLabel As System.Windows.Forms.Label
    Friend WithEvents NotesTextBox As System.Windows.Forms.TextBox
    Friend WithEvents EnabledCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents PresetButton As System.Windows.Forms.Button
    Friend WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents OkButton As System.Windows.Forms.Button

End Class
