Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents tsmiFormatItalic As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiFormatUnderLine As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFormatStrikoutLine As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tstxtZoom As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents DockSite2 As DevComponents.DotNetBar.DockSite
    Friend WithEvents DockSite1 As DevComponents.DotNetBar.DockSite
    Friend WithEvents DockSite3 As DevComponents.DotNetBar.DockSite
    Friend WithEvents DockSite4 As DevComponents.DotNetBar.DockSite
    Friend WithEvents DockSite5 As DevComponents.DotNetBar.DockSite
    Friend WithEvents DockSite6 As DevComponents.DotNetBar.DockSite
    Friend WithEvents DockSite7 As DevComponents.DotNetBar.DockSite
    Friend WithEvents DockSite8 As DevComponents.DotNetBar.DockSite
    Friend WithEvents DotNetBarManagerMain As DevComponents.DotNetBar.DotNetBarManager
    Friend WithEvents BarDockFile As DevComponents.DotNetBar.Bar
    Friend WithEvents PanelDockContainer1 As DevComponents.DotNetBar.PanelDockContainer
    Friend WithEvents DockContainerItem1 As DevComponents.DotNetBar.DockContainerItem
    Friend WithEvents tvwFile As System.Windows.Forms.TreeView
    Friend WithEvents imgFileXP As System.Windows.Forms.ImageList
    Friend WithEvents imgFileClassic As System.Windows.Forms.ImageList
    Friend WithEvents tsbCut As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents tsmiCutAllText As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbCopy As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents tsmiCopyAllText As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tstxtSuperScript As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents tstxtSubScript As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSuperScript As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbSubScript As System.Windows.Forms.ToolStripButton

#Region "窗体变量"
    ''' <summary>
    ''' Fields in this region start as Nothing or False. Any code that reads one must allow for that
    ''' before its first assignment.
    ''' </summary>
    Private RenameFileOrDirOldName As String                                        'Windows系统文件\文件夹重命名前文件(夹)旧名称
    Private IsShowVolumeLabel As Boolean                                            '是否显获取汇总文件信息
    Private OpenFileStyle As String                                                 'Windows系统文件\文件夹打开方式
    ''' <summary>
    ''' Holds one RichTextBox at a time and is Nothing until one is assigned. Every edit or format
    ''' command that goes through it must check for Nothing first.
    ''' </summary>
    Private ActiveRichTextBox As RichTextBox                                        'Windows系统RichTextBox控件全局变量,用于RichTextBox剪切\复制\粘贴\撤销\前进\加粗\倾斜\下划线\删除线\上\下标等操作
#End Region

    ''' <summary>
    ''' The constructor must call InitializeComponent before anything else. Until it returns, every
    ''' WithEvents field above is Nothing and no handler is attached, so no code in this class may
    ''' touch a control earlier. DebuggerNonUserCode makes the debugger step over this constructor
    ''' and Dispose.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is False when Dispose runs from the finalizer, where other managed objects may
        ' already be gone, so the container is only disposed on an explicit Dispose. components
        ' stays Nothing if no component was added to a container, hence the null check.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call comes last and runs on both paths. It destroys the window handle and
        ' disposes the child controls, including the tool strips, status strip and tree view.
        MyBase.Dispose(disposing)
    End Sub

#Region "窗体事件"
    ''' <summary>
    ''' Fills the font combo from the installed font families before anything else, then builds the
    ''' file view and shows the machine and user name. The two registry reads return Nothing when
    ''' the key or value is absent, and If(…, False) turns that into False; any value that is found
    ''' is converted to Boolean at run time.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For Each family As FontFamily In FontFamily.Families
            tscmbFontStyle.Items.Add(family.Name)
        Next
        LoadFileView()
        tslblUserName.Text = My.Computer.Name & "\" & Environment.UserName
        ' Reads the TopMostForm option, so the window stays on top only when it was saved as true.
        Me.TopMost = If(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "TopMostForm", Nothing), False)
        If If(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "NewFileWhenStart", Nothing), False) Then NewDoc()
        ' Runs after the optional NewDoc, so the commands start enabled only if a document window
        ' already exists.
        ToolBarButtonAndMenuItemEnabled(Me.ActiveMdiChild IsNot Nothing)
        ' The timer starts last, so its first tick sees the enabled state that the line above has
        ' just set.
        tmrMain.Enabled = True
    End Sub

    ''' <summary>
    ''' 文档打开或关闭后设置命令的使能状态；纯文本文档不能设置格式。
    ''' </summary>
    Private Sub tmrMain_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrMain.Tick
        ' Polls the active MDI child rather than reacting to open or close events. tsbSave.Enabled
        ' is compared with whether a child is active, so ToolBarButtonAndMenuItemEnabled is only
        ' called when the two differ.
        Dim opened As Boolean = Me.ActiveMdiChild IsNot Nothing
        If tsbSave.Enabled <> opened Then ToolBarButtonAndMenuItemEnabled(opened)
        ' Formatting is allowed for a file whose extension ends with ".rtf" or for a document
        ' whose title starts with "未命名文件". FormatEnabled gets the opposite of the bar's current
        ' state, and only when that state differs from the rule. Example: a .txt file is active
        ' and the bar is enabled, so the rule is False, differs from True, and
        ' FormatEnabled(False) runs.
        If opened AndAlso tsrFormat.Enabled <> (GetActiveFileExtension.EndsWith(".rtf") Or Me.ActiveMdiChild.Text.StartsWith("未命名文件")) Then FormatEnabled(Not tsrFormat.Enabled)
    End Sub

    ''' <summary>
    ''' Turning itself off makes this timer fire only once each time it is enabled, putting the
    ''' status text back to "就绪" after that delay.
    ''' </summary>
    Private Sub tmrChangeStatusText_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrChangeStatusText.Tick
        tslblStatus.Text = "就绪"
        tmrChangeStatusText.Enabled = False
    End Sub

    Private Sub tmrTimeAndDate_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrTimeAndDate.Tick
        ' HH is the 24-hour clock, so 2 PM shows as 14.
        tslblTimeAndDate.Text = Now.ToString("yyyy-MM-dd HH:mm:ss")
    End Sub
#End Region

#Region "文件"
    ''' <summary>
    ''' Each handler here serves both the toolbar button and the menu item listed in its Handles
    ''' clause, so the two always run the same routine.
    ''' </summary>
    Private Sub tsbNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNew.Click, tsmiFileNew.Click
        NewDoc()
    End Sub

    Private Sub tsbOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbOpen.Click, tsmiFileOpen.Click
        OpenFile()
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click, tsmiFileSave.Click
        SaveFile()
    End Sub

    Private Sub tsmiFileSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiFileSaveAs.Click
        SaveAsFile()
    End Sub

    Private Sub tsbSaveAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSaveAll.Click, tsmiFileSaveAll.Click
        SaveAllFile()
    End Sub

    Private Sub tsmiFilePageSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiFilePageSetting.Click
        PageSetting()
    End Sub

    Private Sub tsbPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrint.Click, tsmiFilePrint.Click
        PrintFile()
    End Sub

    Private Sub tsbPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrintPreview.Click, tsmiFilePrintPreview.Click
        PrintPreview()
    End Sub

    Private Sub tsmiFileDeleteFileFormDisk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiFileDeleteFileFormDisk.Click
        DeleteFileFormDisk()
    End Sub

    Private Sub tsmiFileExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiFileExit.Click
        ' Close goes through the normal form closing path, so FormClosing is raised rather than
        ' the program ending at once.
        Me.Close()
    End Sub
#End Region

#Region "编辑"
    Private Sub tsbUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbUndo.Click, tsmiEditUndo.Click
        Undo()
    End Sub

    Private Sub tsbRedo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbRedo.Click, tsmiEditRedo.Click
        Redo()
    End Sub

    ''' <summary>
    ''' ButtonClick fires only for the face of the split button; the drop-down entry for cutting all
    ''' text has its own handler below.
    ''' </summary>
    Private Sub tsbCut_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCut.ButtonClick, tsmiEditCut.Click
        Cut()
    End Sub

    Private Sub tsmiCutAllText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiCutAllText.Click
        CutAllText()
    End Sub

    ''' <summary>
    ''' As with Cut, the split button's face copies and its drop-down item copies all the text.
    ''' </summary>
    Private Sub tsbCopy_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCopy.ButtonClick, tsmiEditCopy.Click
        Copy()
    End Sub

    Private Sub tsmiCopyAllText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiCopyAllText.Click
        CopyAllText()
    End Sub

    Private Sub tsbPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPaste.Click, tsmiEditPaste.Click
        Paste()
    End Sub

    Private Sub tsbFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbFind.Click, tsmiEditFind.Click
        Find()
    End Sub

    Private Sub tsmiEditAllSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiEditAllSelect.Click
        SelectAll()
    End Sub
#End Region

#Region "视图"
    Private Sub tsmiViewMainToolBar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiViewMainToolBar.Click
        ' Visibility follows the item's Checked state as it stands when Click runs.
        tsrMain.Visible = tsmiViewMainToolBar.Checked
    End Sub

    Private Sub tsmiViewFormat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiViewFormat.Click
        tsrFormat.Visible = tsmiViewFormat.Checked
    End Sub

    Private Sub tsmiViewStatusBar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiViewStatusBar.Click
        ssrMain.Visible = tsmiViewStatusBar.Checked
    End Sub

    ''' <summary>
    ''' 按菜单项的比例缩放当前文档；sender 为 Nothing 时只清除所有勾选(输入的比例)。
    ''' </summary>
    Private Sub tsmiZoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiZoom25.Click, tsmiZoom50.Click, tsmiZoom75.Click, tsmiZoom100.Click, tsmiZoom150.Click, tsmiZoom200.Click
        ' Because of "item Is sender", only the clicked preset stays checked, and none stays
        ' checked when sender is Nothing.
        For Each item As ToolStripMenuItem In New ToolStripMenuItem() {tsmiZoom25, tsmiZoom50, tsmiZoom75, tsmiZoom100, tsmiZoom150, tsmiZoom200}
            item.Checked = item Is sender
        Next
        ' A call with Nothing, as made after a typed zoom, only clears the checks.
        If sender Is Nothing Then Exit Sub
        ' Looks up the control named "rtxmain" on the active child and keeps it as the shared
        ' editing target.
        ActiveRichTextBox = ActiveMdiChild.Controls("rtxmain")
        ' The caption is turned into a factor: "150%" loses its trailing % to give "150", which
        ' divided by 100 gives 1.5.
        ActiveRichTextBox.ZoomFactor = sender.Text.TrimEnd("%"c) / 100
    End Sub

    Private Sub tstxtZoom_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles tstxtZoom.KeyUp
        ' Only Enter applies the typed value; other keys leave the zoom as it is.
        If e.KeyCode <> Keys.Enter Then Exit Sub
        Dim zoompercent As Single
        ' Both bounds are exclusive and match the RichTextBox ZoomFactor limits of 1/64 and 64
        ' once divided by 100: 1.5625 / 100 = 0.015625 = 1/64, and 6400 / 100 = 64. Text that does
        ' not parse falls into the error branch.
        If Single.TryParse(tstxtZoom.Text, zoompercent) AndAlso zoompercent < 6400 And zoompercent > 1.5625 Then
            ActiveRichTextBox = ActiveMdiChild.Controls("rtxmain")
            ' Example: typing 250 gives a ZoomFactor of 2.5.
            ActiveRichTextBox.ZoomFactor = zoompercent / 100
            ' A typed value need not match any preset, so every preset check is cleared.
            tsmiZoom_Click(Nothing, Nothing)
        Else
            MessageBox.Show("缩放比例必须大于 1.5625% 并小于 6400%", "错误", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Only the box text is reset to 100; the document keeps whatever zoom it had.
            tstxtZoom.Text = 100
        End If
    End Sub
#End Region

#Region "格式"
    ''' <summary>
    ''' Runs on every change of selection, including changes made from code.
    ''' </summary>
    Private Sub tscmbFontStyle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tscmbFontStyle.SelectedIndexChanged
        ChangeFontStyle()
    End Sub

    Private Sub tscmbFontSize_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tscmbFontSize.SelectedIndexChanged
        ChangeFontSize()
    End Sub

    Private Sub tsbBold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbBold.Click, tsmiFormatBold.Click
        Bold()
    End Sub

    Private Sub tsbItalic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbItalic.Click, tsmiFormatItalic.Click
        Italic()
    End Sub

    Private Sub tsbUnderLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbUnderLine.Click, tsmiFormatUnderLine.Click
        UnderLine()
    End Sub

    Private Sub tsbStrikoutLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbStrikoutLine.Click, tsmiFormatStrikoutLine.Click
        StrikoutLine()
    End Sub

    Private Sub tsbLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbLeft.Click
        LeftAlignText()
    End Sub

    Private Sub tsbCenter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCenter.Click
        CenterAlignText()
    End Sub

    Private Sub tsbRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbRight.Click
        RightAlignText()
    End Sub

    Private Sub tsbBullets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbBullets.Click
        Bullets()
    End Sub

    Private Sub tsbSuperScript_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSuperScript.Click
        ' Superscript toggles and always clears subscript, so at most one of the two buttons is
        ' checked.
        tsbSuperScript.Checked = Not tsbSuperScript.Checked
        tsbSubScript.Checked = False
        SuperScript(tsbSuperScript.Checked)
    End Sub

    Private Sub tsbSubScript_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSubScript.Click
        ' Subscript passes on its own Checked state as it stands when Click runs; clearing
        ' superscript keeps the two options apart.
        tsbSuperScript.Checked = False
        SubScript(tsbSubScript.Checked)
    End Sub

    Private Sub tsbFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbFont.Click, tsmiFormatFont.Click
        ShowFontDialog()
    End Sub

    Private Sub tsbFontColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbFontColor.Click, tsmiFormatFontColor.Click
        ShowFontColorDialog()
    End Sub

    Private Sub tsbInsterImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbInsterImage.Click, tsmiFormatInsterImage.Click
        InsertImage()
    End Sub
#End Region

#Region "聚焦键"
    Private Sub tmrKeysStatus_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrKeysStatus.Tick
        ' The low bit of GetKeyState is the key's toggle state, so "And 1" gives 1 when Caps Lock,
        ' Num Lock or Insert is on and 0 when it is off.
        CaspLockKeyStatus = GetKeyState(Keys.CapsLock) And 1
        NumLockKeyStatus = GetKeyState(Keys.NumLock) And 1
        InsertKeyStatus = GetKeyState(Keys.Insert) And 1
        ' An active key label is drawn in the normal text color, and an inactive one is grayed.
        tslblCapsLock.ForeColor = If(CaspLockKeyStatus, SystemColors.ControlText, SystemColors.GrayText)
        tslblNumber.ForeColor = If(NumLockKeyStatus, SystemColors.ControlText, SystemColors.GrayText)
        tslblInsert.ForeColor = If(InsertKeyStatus, SystemColors.ControlText, SystemColors.GrayText)
    End Sub

    Private Sub tslblKeys_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslblCapsLock.Click, tslblNumber.Click, tslblInsert.Click
        ' Matches the clicked label to its key; any sender that is neither of the first two labels
        ' is taken as Insert.
        Dim key As Keys = If(sender Is tslblCapsLock, Keys.CapsLock, If(sender Is tslblNumber, Keys.NumLock, Keys.Insert))
        ' A simulated press followed by a release flips the key's toggle state. The label shows
        ' the change on the next tmrKeysStatus tick, not here.
        keybd_event(key, 0, KEYSTATUS_KEYDOWN, 0)
        keybd_event(key, 0, KEYSTATUS_KEYUP, 0)
    End Sub
#End Region

#Region "工具和帮助"
    Private Sub tsmiToolOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiToolOptions.Click
        ' Opens the options form modally through its default instance, so the main form waits
        ' until the dialog closes.
        frmOptions.ShowDialog()
    End Sub

    Private Sub tsmiHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiHelpAbout.Click
        ' Shown modally in the same way as the options form.
        frmAbout.ShowDialog()
    End Sub
#End Region

End Class
