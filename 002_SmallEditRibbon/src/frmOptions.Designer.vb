<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.rdoEscExit = New System.Windows.Forms.RadioButton
        Me.tabOptions = New System.Windows.Forms.TabControl
        Me.tabNormal = New System.Windows.Forms.TabPage
        Me.grpDelectFileTo = New System.Windows.Forms.GroupBox
        Me.rdoDelectFilePermanently = New System.Windows.Forms.RadioButton
        Me.rdoDelectFileRecycleBin = New System.Windows.Forms.RadioButton
        Me.chkNewFileWhenStart = New System.Windows.Forms.CheckBox
        Me.grpStyle = New System.Windows.Forms.GroupBox
        Me.rdoStyleRibbon = New System.Windows.Forms.RadioButton
        Me.rdoStyleOffice2003 = New System.Windows.Forms.RadioButton
        Me.grpEsc = New System.Windows.Forms.GroupBox
        Me.rdoEscMinimum = New System.Windows.Forms.RadioButton
        Me.rdoEscNone = New System.Windows.Forms.RadioButton
        Me.grpOpacity = New System.Windows.Forms.GroupBox
        Me.lblOpacity = New System.Windows.Forms.Label
        Me.trbOpacity = New System.Windows.Forms.TrackBar
        Me.chkWordWrap = New System.Windows.Forms.CheckBox
        Me.chkTopMostForm = New System.Windows.Forms.CheckBox
        Me.tabFile = New System.Windows.Forms.TabPage
        Me.rdoFileOpenStyle = New System.Windows.Forms.GroupBox
        Me.txtFileOpenStyleException = New System.Windows.Forms.TextBox
        Me.btnFileOpenStyleDeleteException = New System.Windows.Forms.Button
        Me.btnFileOpenStyleAddException = New System.Windows.Forms.Button
        Me.lstFileOpenStyleException = New System.Windows.Forms.ListBox
        Me.rdoFileExternalRtfUseExternal = New System.Windows.Forms.RadioButton
        Me.rdoFileIntegration = New System.Windows.Forms.RadioButton
        Me.rdoFileExternalRtfUseIntegeration = New System.Windows.Forms.RadioButton
        Me.chkFileToopTips = New System.Windows.Forms.CheckBox
        Me.lblFileWaring = New System.Windows.Forms.Label
        Me.grpFileIconStyle = New System.Windows.Forms.GroupBox
        Me.rdoFileIconStyleXP = New System.Windows.Forms.RadioButton
        Me.rdoFileIconStyleClassic = New System.Windows.Forms.RadioButton
        Me.chkFileVolumeLabel = New System.Windows.Forms.CheckBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnAccept = New System.Windows.Forms.Button
        Me.tabOptions.SuspendLayout()
        Me.tabNormal.SuspendLayout()
        Me.grpDelectFileTo.SuspendLayout()
        Me.grpStyle.SuspendLayout()
        Me.grpEsc.SuspendLayout()
        Me.grpOpacity.SuspendLayout()
        CType(Me.trbOpacity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabFile.SuspendLayout()
        Me.rdoFileOpenStyle.SuspendLayout()
        Me.grpFileIconStyle.SuspendLayout()
        Me.SuspendLayout()
        '
        'rdoEscExit
        '
        Me.rdoEscExit.AutoSize = True
        Me.rdoEscExit.Location = New System.Drawing.Point(6, 39)
        Me.rdoEscExit.Name = "rdoEscExit"
        Me.rdoEscExit.Size = New System.Drawing.Size(71, 16)
        Me.rdoEscExit.TabIndex = 1
        Me.rdoEscExit.Text = "退出程序"
        Me.rdoEscExit.UseVisualStyleBackColor = True
        '
        'tabOptions
        '
        Me.tabOptions.Controls.Add(Me.tabNormal)
        Me.tabOptions.Controls.Add(Me.tabFile)
        Me.tabOptions.Location = New System.Drawing.Point(8, 10)
        Me.tabOptions.Name = "tabOptions"
        Me.tabOptions.SelectedIndex = 0
        Me.tabOptions.Size = New System.Drawing.Size(353, 266)
        Me.tabOptions.TabIndex = 3
        '
        'tabNormal
        '
        Me.tabNormal.Controls.Add(Me.grpDelectFileTo)
        Me.tabNormal.Controls.Add(Me.chkNewFileWhenStart)
        Me.tabNormal.Controls.Add(Me.grpStyle)
        Me.tabNormal.Controls.Add(Me.grpEsc)
        Me.tabNormal.Controls.Add(Me.grpOpacity)
        Me.tabNormal.Controls.Add(Me.chkWordWrap)
        Me.tabNormal.Controls.Add(Me.chkTopMostForm)
        Me.tabNormal.Location = New System.Drawing.Point(4, 21)
        Me.tabNormal.Name = "tabNormal"
        Me.tabNormal.Padding = New System.Windows.Forms.Padding(3)
        Me.tabNormal.Size = New System.Drawing.Size(345, 241)
        Me.tabNormal.TabIndex = 0
        Me.tabNormal.Text = "常规"
        Me.tabNormal.UseVisualStyleBackColor = True
        '
        'grpDelectFileTo
        '
        Me.grpDelectFileTo.Controls.Add(Me.rdoDelectFilePermanently)
        Me.grpDelectFileTo.Controls.Add(Me.rdoDelectFileRecycleBin)
        Me.grpDelectFileTo.Location = New System.Drawing.Point(151, 6)
        Me.grpDelectFileTo.Name = "grpDelectFileTo"
        Me.grpDelectFileTo.Size = New System.Drawing.Size(82, 67)
        Me.grpDelectFileTo.TabIndex = 8
        Me.grpDelectFileTo.TabStop = False
        Me.grpDelectFileTo.Text = "删除文件"
        '
        'rdoDelectFilePermanently
        '
        Me.rdoDelectFilePermanently.AutoSize = True
        Me.rdoDelectFilePermanently.Location = New System.Drawing.Point(6, 42)
        Me.rdoDelectFilePermanently.Name = "rdoDelectFilePermanently"
        Me.rdoDelectFilePermanently.Size = New System.Drawing.Size(71, 16)
        Me.rdoDelectFilePermanently.TabIndex = 1
        Me.rdoDelectFilePermanently.Text = "彻底删除"
        Me.rdoDelectFilePermanently.UseVisualStyleBackColor = True
        '
        'rdoDelectFileRecycleBin
        '
        Me.rdoDelectFileRecycleBin.AutoSize = True
        Me.rdoDelectFileRecycleBin.Checked = True
        Me.rdoDelectFileRecycleBin.Location = New System.Drawing.Point(6, 20)
        Me.rdoDelectFileRecycleBin.Name = "rdoDelectFileRecycleBin"
        Me.rdoDelectFileRecycleBin.Size = New System.Drawing.Size(59, 16)
        Me.rdoDelectFileRecycleBin.TabIndex = 0
        Me.rdoDelectFileRecycleBin.TabStop = True
        Me.rdoDelectFileRecycleBin.Text = "回收站"
        Me.rdoDelectFileRecycleBin.UseVisualStyleBackColor = True
        '
        'chkNewFileWhenStart
        '
        Me.chkNewFileWhenStart.AutoSize = True
        Me.chkNewFileWhenStart.Location = New System.Drawing.Point(13, 57)
        Me.chkNewFileWhenStart.Name = "chkNewFileWhenStart"
        Me.chkNewFileWhenStart.Size = New System.Drawing.Size(108, 16)
        Me.chkNewFileWhenStart.TabIndex = 7
        Me.chkNewFileWhenStart.Text = "启动时新建文件"
        Me.chkNewFileWhenStart.UseVisualStyleBackColor = True
        '
        'grpStyle
        '
        Me.grpStyle.Controls.Add(Me.rdoStyleRibbon)
        Me.grpStyle.Controls.Add(Me.rdoStyleOffice2003)
        Me.grpStyle.Location = New System.Drawing.Point(212, 100)
        Me.grpStyle.Name = "grpStyle"
        Me.grpStyle.Size = New System.Drawing.Size(127, 64)
        Me.grpStyle.TabIndex = 6
        Me.grpStyle.TabStop = False
        Me.grpStyle.Text = "样式"
        '
        'rdoStyleRibbon
        '
        Me.rdoStyleRibbon.AutoSize = True
        Me.rdoStyleRibbon.Checked = True
        Me.rdoStyleRibbon.Location = New System.Drawing.Point(6, 40)
        Me.rdoStyleRibbon.Name = "rdoStyleRibbon"
        Me.rdoStyleRibbon.Size = New System.Drawing.Size(89, 16)
        Me.rdoStyleRibbon.TabIndex = 1
        Me.rdoStyleRibbon.TabStop = True
        Me.rdoStyleRibbon.Text = "Ribbon 样式"
        Me.rdoStyleRibbon.UseVisualStyleBackColor = True
        '
        'rdoStyleOffice2003
        '
        Me.rdoStyleOffice2003.AutoSize = True
        Me.rdoStyleOffice2003.Location = New System.Drawing.Point(6, 18)
        Me.rdoStyleOffice2003.Name = "rdoStyleOffice2003"
        Me.rdoStyleOffice2003.Size = New System.Drawing.Size(119, 16)
        Me.rdoStyleOffice2003.TabIndex = 0
        Me.rdoStyleOffice2003.Text = "Office 2003 样式"
        Me.rdoStyleOffice2003.UseVisualStyleBackColor = True
        '
        'grpEsc
        '
        Me.grpEsc.Controls.Add(Me.rdoEscMinimum)
        Me.grpEsc.Controls.Add(Me.rdoEscExit)
        Me.grpEsc.Controls.Add(Me.rdoEscNone)
        Me.grpEsc.Location = New System.Drawing.Point(239, 6)
        Me.grpEsc.Name = "grpEsc"
        Me.grpEsc.Size = New System.Drawing.Size(100, 88)
        Me.grpEsc.TabIndex = 5
        Me.grpEsc.TabStop = False
        Me.grpEsc.Text = "Esc键功能"
        '
        'rdoEscMinimum
        '
        Me.rdoEscMinimum.AutoSize = True
        Me.rdoEscMinimum.Location = New System.Drawing.Point(6, 61)
        Me.rdoEscMinimum.Name = "rdoEscMinimum"
        Me.rdoEscMinimum.Size = New System.Drawing.Size(83, 16)
        Me.rdoEscMinimum.TabIndex = 2
        Me.rdoEscMinimum.Text = "最小化程序"
        Me.rdoEscMinimum.UseVisualStyleBackColor = True
        '
        'rdoEscNone
        '
        Me.rdoEscNone.AutoSize = True
        Me.rdoEscNone.Checked = True
        Me.rdoEscNone.Location = New System.Drawing.Point(6, 17)
        Me.rdoEscNone.Name = "rdoEscNone"
        Me.rdoEscNone.Size = New System.Drawing.Size(35, 16)
        Me.rdoEscNone.TabIndex = 0
        Me.rdoEscNone.TabStop = True
        Me.rdoEscNone.Text = "无"
        Me.rdoEscNone.UseVisualStyleBackColor = True
        '
        'grpOpacity
        '
        Me.grpOpacity.Controls.Add(Me.lblOpacity)
        Me.grpOpacity.Controls.Add(Me.trbOpacity)
        Me.grpOpacity.Location = New System.Drawing.Point(6, 170)
        Me.grpOpacity.Name = "grpOpacity"
        Me.grpOpacity.Size = New System.Drawing.Size(333, 68)
        Me.grpOpacity.TabIndex = 4
        Me.grpOpacity.TabStop = False
        Me.grpOpacity.Text = "窗体透明度"
        '
        'lblOpacity
        '
        Me.lblOpacity.Location = New System.Drawing.Point(5, 49)
        Me.lblOpacity.Name = "lblOpacity"
        Me.lblOpacity.Size = New System.Drawing.Size(322, 16)
        Me.lblOpacity.TabIndex = 1
        Me.lblOpacity.Text = "透明度:100%(不透明)"
        Me.lblOpacity.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'trbOpacity
        '
        Me.trbOpacity.Location = New System.Drawing.Point(7, 13)
        Me.trbOpacity.Maximum = 100
        Me.trbOpacity.Name = "trbOpacity"
        Me.trbOpacity.Size = New System.Drawing.Size(320, 45)
        Me.trbOpacity.TabIndex = 0
        Me.trbOpacity.Value = 100
        '
        'chkWordWrap
        '
        Me.chkWordWrap.AutoSize = True
        Me.chkWordWrap.Checked = True
        Me.chkWordWrap.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkWordWrap.Location = New System.Drawing.Point(13, 35)
        Me.chkWordWrap.Name = "chkWordWrap"
        Me.chkWordWrap.Size = New System.Drawing.Size(72, 16)
        Me.chkWordWrap.TabIndex = 1
        Me.chkWordWrap.Text = "自动换行"
        Me.chkWordWrap.UseVisualStyleBackColor = True
        '
        'chkTopMostForm
        '
        Me.chkTopMostForm.AutoSize = True
        Me.chkTopMostForm.Location = New System.Drawing.Point(13, 13)
        Me.chkTopMostForm.Name = "chkTopMostForm"
        Me.chkTopMostForm.Size = New System.Drawing.Size(96, 16)
        Me.chkTopMostForm.TabIndex = 0
        Me.chkTopMostForm.Text = "窗体一直最前"
        Me.chkTopMostForm.UseVisualStyleBackColor = True
        '
        'tabFile
        '
        Me.tabFile.Controls.Add(Me.rdoFileOpenStyle)
        Me.tabFile.Controls.Add(Me.chkFileToopTips)
        Me.tabFile.Controls.Add(Me.lblFileWaring)
        Me.tabFile.Controls.Add(Me.grpFileIconStyle)
        Me.tabFile.Controls.Add(Me.chkFileVolumeLabel)
        Me.tabFile.Location = New System.Drawing.Point(4, 21)
        Me.tabFile.Name = "tabFile"
        Me.tabFile.Padding = New System.Windows.Forms.Padding(3)
        Me.tabFile.Size = New System.Drawing.Size(345, 241)
        Me.tabFile.TabIndex = 1
        Me.tabFile.Text = "文件视图"
        Me.tabFile.UseVisualStyleBackColor = True
        '
        'rdoFileOpenStyle
        '
        Me.rdoFileOpenStyle.Controls.Add(Me.txtFileOpenStyleException)
        Me.rdoFileOpenStyle.Controls.Add(Me.btnFileOpenStyleDeleteException)
        Me.rdoFileOpenStyle.Controls.Add(Me.btnFileOpenStyleAddException)
        Me.rdoFileOpenStyle.Controls.Add(Me.lstFileOpenStyleException)
        Me.rdoFileOpenStyle.Controls.Add(Me.rdoFileExternalRtfUseExternal)
        Me.rdoFileOpenStyle.Controls.Add(Me.rdoFileIntegration)
        Me.rdoFileOpenStyle.Controls.Add(Me.rdoFileExternalRtfUseIntegeration)
        Me.rdoFileOpenStyle.Location = New System.Drawing.Point(122, 79)
        Me.rdoFileOpenStyle.Name = "rdoFileOpenStyle"
        Me.rdoFileOpenStyle.Size = New System.Drawing.Size(217, 134)
        Me.rdoFileOpenStyle.TabIndex = 8
        Me.rdoFileOpenStyle.TabStop = False
        Me.rdoFileOpenStyle.Text = "打开文件"
        '
        'txtFileOpenStyleException
        '
        Me.txtFileOpenStyleException.Location = New System.Drawing.Point(155, 83)
        Me.txtFileOpenStyleException.Name = "txtFileOpenStyleException"
        Me.txtFileOpenStyleException.Size = New System.Drawing.Size(56, 21)
        Me.txtFileOpenStyleException.TabIndex = 6
        '
        'btnFileOpenStyleDeleteException
        '
        Me.btnFileOpenStyleDeleteException.Location = New System.Drawing.Point(181, 108)
        Me.btnFileOpenStyleDeleteException.Name = "btnFileOpenStyleDeleteException"
        Me.btnFileOpenStyleDeleteException.Size = New System.Drawing.Size(20, 20)
        Me.btnFileOpenStyleDeleteException.TabIndex = 5
        Me.btnFileOpenStyleDeleteException.Text = "-"
        Me.btnFileOpenStyleDeleteException.UseVisualStyleBackColor = True
        '
        'btnFileOpenStyleAddException
        '
        Me.btnFileOpenStyleAddException.Location = New System.Drawing.Point(155, 108)
        Me.btnFileOpenStyleAddException.Name = "btnFileOpenStyleAddException"
        Me.btnFileOpenStyleAddException.Size = New System.Drawing.Size(20, 20)
        Me.btnFileOpenStyleAddException.TabIndex = 4
        Me.btnFileOpenStyleAddException.Text = "+"
        Me.btnFileOpenStyleAddException.UseVisualStyleBackColor = True
        '
        'lstFileOpenStyleException
        '
        Me.lstFileOpenStyleException.FormattingEnabled = True
        Me.lstFileOpenStyleException.ItemHeight = 12
        Me.lstFileOpenStyleException.Location = New System.Drawing.Point(155, 20)
        Me.lstFileOpenStyleException.Name = "lstFileOpenStyleException"
        Me.lstFileOpenStyleException.Size = New System.Drawing.Size(56, 64)
        Me.lstFileOpenStyleException.TabIndex = 3
        '
        'rdoFileExternalRtfUseExternal
        '
        Me.rdoFileExternalRtfUseExternal.AutoSize = True
        Me.rdoFileExternalRtfUseExternal.Location = New System.Drawing.Point(6, 76)
        Me.rdoFileExternalRtfUseExternal.Name = "rdoFileExternalRtfUseExternal"
        Me.rdoFileExternalRtfUseExternal.Size = New System.Drawing.Size(149, 28)
        Me.rdoFileExternalRtfUseExternal.TabIndex = 1
        Me.rdoFileExternalRtfUseExternal.Text = "外部编辑器(列表中的文" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "件使用外部编辑器打开)"
        Me.rdoFileExternalRtfUseExternal.UseVisualStyleBackColor = True
        '
        'rdoFileIntegration
        '
        Me.rdoFileIntegration.AutoSize = True
        Me.rdoFileIntegration.Checked = True
        Me.rdoFileIntegration.Location = New System.Drawing.Point(6, 20)
        Me.rdoFileIntegration.Name = "rdoFileIntegration"
        Me.rdoFileIntegration.Size = New System.Drawing.Size(83, 16)
        Me.rdoFileIntegration.TabIndex = 0
        Me.rdoFileIntegration.TabStop = True
        Me.rdoFileIntegration.Text = "集成编辑器"
        Me.rdoFileIntegration.UseVisualStyleBackColor = True
        '
        'rdoFileExternalRtfUseIntegeration
        '
        Me.rdoFileExternalRtfUseIntegeration.AutoSize = True
        Me.rdoFileExternalRtfUseIntegeration.Location = New System.Drawing.Point(6, 42)
        Me.rdoFileExternalRtfUseIntegeration.Name = "rdoFileExternalRtfUseIntegeration"
        Me.rdoFileExternalRtfUseIntegeration.Size = New System.Drawing.Size(149, 28)
        Me.rdoFileExternalRtfUseIntegeration.TabIndex = 2
        Me.rdoFileExternalRtfUseIntegeration.Text = "外部编辑器(列表中的文" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "件仍用集成编辑器打开)"
        Me.rdoFileExternalRtfUseIntegeration.UseVisualStyleBackColor = True
        '
        'chkFileToopTips
        '
        Me.chkFileToopTips.AutoSize = True
        Me.chkFileToopTips.Checked = True
        Me.chkFileToopTips.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFileToopTips.Location = New System.Drawing.Point(15, 37)
        Me.chkFileToopTips.Name = "chkFileToopTips"
        Me.chkFileToopTips.Size = New System.Drawing.Size(180, 16)
        Me.chkFileToopTips.TabIndex = 6
        Me.chkFileToopTips.Text = "是否显示详细信息(工具提示)"
        Me.chkFileToopTips.UseVisualStyleBackColor = True
        '
        'lblFileWaring
        '
        Me.lblFileWaring.AutoSize = True
        Me.lblFileWaring.Location = New System.Drawing.Point(6, 216)
        Me.lblFileWaring.Name = "lblFileWaring"
        Me.lblFileWaring.Size = New System.Drawing.Size(275, 12)
        Me.lblFileWaring.TabIndex = 6
        Me.lblFileWaring.Text = "警告:本页所设置的部分属性将在下一次启动时生效"
        '
        'grpFileIconStyle
        '
        Me.grpFileIconStyle.Controls.Add(Me.rdoFileIconStyleXP)
        Me.grpFileIconStyle.Controls.Add(Me.rdoFileIconStyleClassic)
        Me.grpFileIconStyle.Location = New System.Drawing.Point(256, 6)
        Me.grpFileIconStyle.Name = "grpFileIconStyle"
        Me.grpFileIconStyle.Size = New System.Drawing.Size(83, 67)
        Me.grpFileIconStyle.TabIndex = 7
        Me.grpFileIconStyle.TabStop = False
        Me.grpFileIconStyle.Text = "图标样式"
        '
        'rdoFileIconStyleXP
        '
        Me.rdoFileIconStyleXP.AutoSize = True
        Me.rdoFileIconStyleXP.Checked = True
        Me.rdoFileIconStyleXP.Location = New System.Drawing.Point(6, 42)
        Me.rdoFileIconStyleXP.Name = "rdoFileIconStyleXP"
        Me.rdoFileIconStyleXP.Size = New System.Drawing.Size(59, 16)
        Me.rdoFileIconStyleXP.TabIndex = 1
        Me.rdoFileIconStyleXP.TabStop = True
        Me.rdoFileIconStyleXP.Text = "XP样式"
        Me.rdoFileIconStyleXP.UseVisualStyleBackColor = True
        '
        'rdoFileIconStyleClassic
        '
        Me.rdoFileIconStyleClassic.AutoSize = True
        Me.rdoFileIconStyleClassic.Location = New System.Drawing.Point(6, 20)
        Me.rdoFileIconStyleClassic.Name = "rdoFileIconStyleClassic"
        Me.rdoFileIconStyleClassic.Size = New System.Drawing.Size(71, 16)
        Me.rdoFileIconStyleClassic.TabIndex = 0
        Me.rdoFileIconStyleClassic.Text = "经典样式"
        Me.rdoFileIconStyleClassic.UseVisualStyleBackColor = True
        '
        'chkFileVolumeLabel
        '
        Me.chkFileVolumeLabel.AutoSize = True
        Me.chkFileVolumeLabel.Location = New System.Drawing.Point(15, 15)
        Me.chkFileVolumeLabel.Name = "chkFileVolumeLabel"
        Me.chkFileVolumeLabel.Size = New System.Drawing.Size(96, 16)
        Me.chkFileVolumeLabel.TabIndex = 6
        Me.chkFileVolumeLabel.Text = "是否显示卷标"
        Me.chkFileVolumeLabel.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(286, 282)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "取消"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnAccept
        '
        Me.btnAccept.Location = New System.Drawing.Point(205, 282)
        Me.btnAccept.Name = "btnAccept"
        Me.btnAccept.Size = New System.Drawing.Size(75, 23)
        Me.btnAccept.TabIndex = 4
        Me.btnAccept.Text = "确定"
        Me.btnAccept.UseMnemonic = False
        Me.btnAccept.UseVisualStyleBackColor = True
        '
        'frmOptions
        '
        Me.AcceptButton = Me.btnAccept
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(368, 313)
        Me.Controls.Add(Me.tabOptions)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnAccept)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "选项"
        Me.TopMost = True
        Me.tabOptions.ResumeLayout(False)
        Me.tabNormal.ResumeLayout(False)
        Me.tabNormal.PerformLayout()
        Me.grpDelectFileTo.ResumeLayout(False)
        Me.grpDelectFileTo.PerformLayout()
        Me.grpStyle.ResumeLayout(False)
        Me.grpStyle.PerformLayout()
        Me.grpEsc.ResumeLayout(False)
        Me.grpEsc.PerformLayout()
        Me.grpOpacity.ResumeLayout(False)
        Me.grpOpacity.PerformLayout()
        CType(Me.trbOpacity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabFile.ResumeLayout(False)
        Me.tabFile.PerformLayout()
        Me.rdoFileOpenStyle.ResumeLayout(False)
        Me.rdoFileOpenStyle.PerformLayout()
        Me.grpFileIconStyle.ResumeLayout(False)
        Me.grpFileIconStyle.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rdoEscExit As System.Windows.Forms.RadioButton
    Friend WithEvents tabOptions As System.Windows.Forms.TabControl
    Friend WithEvents tabNormal As System.Windows.Forms.TabPage
    Friend WithEvents grpEsc As System.Windows.Forms.GroupBox
    Friend WithEvents rdoEscMinimum As System.Windows.Forms.RadioButton
    Friend WithEvents rdoEscNone As System.Windows.Forms.RadioButton
    Friend WithEvents grpOpacity As System.Windows.Forms.GroupBox
    Friend WithEvents lblOpacity As System.Windows.Forms.Label
    Friend WithEvents trbOpacity As System.Windows.Forms.TrackBar
    Friend WithEvents chkWordWrap As System.Windows.Forms.CheckBox
    Friend WithEvents chkTopMostForm As System.Windows.Forms.CheckBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnAccept As System.Windows.Forms.Button
    Friend WithEvents grpStyle As System.Windows.Forms.GroupBox
    Friend WithEvents rdoStyleRibbon As System.Windows.Forms.RadioButton
    Friend WithEvents rdoStyleOffice2003 As System.Windows.Forms.RadioButton
    Friend WithEvents chkNewFileWhenStart As System.Windows.Forms.CheckBox
    Friend WithEvents grpDelectFileTo As System.Windows.Forms.GroupBox
    Friend WithEvents rdoDelectFilePermanently As System.Windows.Forms.RadioButton
    Friend WithEvents rdoDelectFileRecycleBin As System.Windows.Forms.RadioButton
    Friend WithEvents tabFile As System.Windows.Forms.TabPage
    Friend WithEvents chkFileVolumeLabel As System.Windows.Forms.CheckBox
    Friend WithEvents grpFileIconStyle As System.Windows.Forms.GroupBox
    Friend WithEvents rdoFileIconStyleXP As System.Windows.Forms.RadioButton
    Friend WithEvents rdoFileIconStyleClassic As System.Windows.Forms.RadioButton
    Friend WithEvents lblFileWaring As System.Windows.Forms.Label
    Friend WithEvents chkFileToopTips As System.Windows.Forms.CheckBox
    Friend WithEvents rdoFileOpenStyle As System.Windows.Forms.GroupBox
    Friend WithEvents rdoFileExternalRtfUseExternal As System.Windows.Forms.RadioButton
    Friend WithEvents rdoFileIntegration As System.Windows.Forms.RadioButton
    Friend WithEvents rdoFileExternalRtfUseIntegeration As System.Windows.Forms.RadioButton
    Friend WithEvents lstFileOpenStyleException As System.Windows.Forms.ListBox
    Friend WithEvents btnFileOpenStyleDeleteException As System.Windows.Forms.Button
    Friend WithEvents btnFileOpenStyleAddException As System.Windows.Forms.Button
    Friend WithEvents txtFileOpenStyleException As System.Windows.Forms.TextBox
End Class
