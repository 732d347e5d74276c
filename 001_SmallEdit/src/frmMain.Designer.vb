Partial Class frmMain
    Inherits System.Windows.Forms.Form

    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.tsrMain = New System.Windows.Forms.ToolStrip()
        Me.tsbNew = New System.Windows.Forms.ToolStripButton()
        Me.tsbOpen = New System.Windows.Forms.ToolStripButton()
        Me.tsbSave = New System.Windows.Forms.ToolStripButton()
        Me.tsbSaveAll = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbPrint = New System.Windows.Forms.ToolStripButton()
        Me.tsbPrintPreview = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbCut = New System.Windows.Forms.ToolStripSplitButton()
        Me.tsmiCutAllText = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbCopy = New System.Windows.Forms.ToolStripSplitButton()
        Me.tsmiCopyAllText = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbPaste = New System.Windows.Forms.ToolStripButton()
        Me.tsbUndo = New System.Windows.Forms.ToolStripButton()
        Me.tsbRedo = New System.Windows.Forms.ToolStripButton()
        Me.tsbFind = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiZoom = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsmiZoom25 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiZoom50 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiZoom75 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiZoom100 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiZoom150 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiZoom200 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tstxtZoom = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ssrMain = New System.Windows.Forms.StatusStrip()
        Me.tslblStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsimgLine = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsprgProgress = New System.Windows.Forms.ToolStripProgressBar()
        Me.tsimgLine2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tslblCapsLock = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tslblNumber = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tslblInsert = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsimgLine3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tslblUserName = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsimgLine4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tslblTimeAndDate = New System.Windows.Forms.ToolStripStatusLabel()
        Me.mnsMain = New System.Windows.Forms.MenuStrip()
        Me.tsmiFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFileNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFileOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiFileSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFileSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFileSaveAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiFilePageSetting = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFilePrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFilePrintPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFileDeleteFileFormDisk = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiFileExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiEditUndo = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiEditRedo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiEditCut = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiEditCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiEditPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiEditFind = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiEditAllSelect = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiView = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiViewMainToolBar = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiViewFormat = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiViewStatusBar = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFormat = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFormatFont = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFormatFontColor = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiFormatBold = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFormatItalic = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFormatUnderLine = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFormatStrikoutLine = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiFormatInsterImage = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.tstxtSuperScript = New System.Windows.Forms.ToolStripTextBox()
        Me.tstxtSubScript = New System.Windows.Forms.ToolStripTextBox()
        Me.tsmiTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiToolOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiWindow = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsrFormat = New System.Windows.Forms.ToolStrip()
        Me.tscmbFontStyle = New System.Windows.Forms.ToolStripComboBox()
        Me.tscmbFontSize = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbBold = New System.Windows.Forms.ToolStripButton()
        Me.tsbItalic = New System.Windows.Forms.ToolStripButton()
        Me.tsbUnderLine = New System.Windows.Forms.ToolStripButton()
        Me.tsbStrikoutLine = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbLeft = New System.Windows.Forms.ToolStripButton()
        Me.tsbCenter = New System.Windows.Forms.ToolStripButton()
        Me.tsbRight = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbBullets = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSuperScript = New System.Windows.Forms.ToolStripButton()
        Me.tsbSubScript = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbFont = New System.Windows.Forms.ToolStripButton()
        Me.tsbFontColor = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbInsterImage = New System.Windows.Forms.ToolStripButton()
        Me.ColorDialog = New System.Windows.Forms.ColorDialog()
        Me.FontDialog = New System.Windows.Forms.FontDialog()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.tmrMain = New System.Windows.Forms.Timer(Me.components)
        Me.tmrChangeStatusText = New System.Windows.Forms.Timer(Me.components)
        Me.tmrTimeAndDate = New System.Windows.Forms.Timer(Me.components)
        Me.tmrKeysStatus = New System.Windows.Forms.Timer(Me.components)
        Me.tabMain = New DevComponents.DotNetBar.TabStrip()
        Me.DotNetBarManagerMain = New DevComponents.DotNetBar.DotNetBarManager(Me.components)
        Me.DockSite4 = New DevComponents.DotNetBar.DockSite()
        Me.DockSite1 = New DevComponents.DotNetBar.DockSite()
        Me.BarDockFile = New DevComponents.DotNetBar.Bar()
        Me.PanelDockContainer1 = New DevComponents.DotNetBar.PanelDockContainer()
        Me.tvwFile = New System.Windows.Forms.TreeView()
        Me.imgFileXP = New System.Windows.Forms.ImageList(Me.components)
        Me.DockContainerItem1 = New DevComponents.DotNetBar.DockContainerItem()
        Me.DockSite2 = New DevComponents.DotNetBar.DockSite()
        Me.DockSite8 = New DevComponents.DotNetBar.DockSite()
        Me.DockSite5 = New DevComponents.DotNetBar.DockSite()
        Me.DockSite6 = New DevComponents.DotNetBar.DockSite()
        Me.DockSite7 = New DevComponents.DotNetBar.DockSite()
        Me.DockSite3 = New DevComponents.DotNetBar.DockSite()
        Me.imgFileClassic = New System.Windows.Forms.ImageList(Me.components)
        Me.tsrMain.SuspendLayout()
        Me.ssrMain.SuspendLayout()
        Me.mnsMain.SuspendLayout()
        Me.tsrFormat.SuspendLayout()
        Me.DockSite1.SuspendLayout()
        CType(Me.BarDockFile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BarDockFile.SuspendLayout()
        Me.PanelDockContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsrMain
        '
        Me.tsrMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNew, Me.tsbOpen, Me.tsbSave, Me.tsbSaveAll, Me.ToolStripSeparator3, Me.tsbPrint, Me.tsbPrintPreview, Me.ToolStripSeparator1, Me.tsbCut, Me.tsbCopy, Me.tsbPaste, Me.tsbUndo, Me.tsbRedo, Me.tsbFind, Me.ToolStripSeparator4, Me.tsmiZoom, Me.ToolStripSeparator9})
        Me.tsrMain.Location = New System.Drawing.Point(0, 24)
        Me.tsrMain.Name = "tsrMain"
        Me.tsrMain.Size = New System.Drawing.Size(925, 25)
        Me.tsrMain.TabIndex = 0
        Me.tsrMain.Text = "ToolStrip1"
        '
        'tsbNew
        '
        Me.tsbNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNew.Image = My.Resources.Resources.新建
        Me.tsbNew.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNew.Name = "tsbNew"
        Me.tsbNew.Size = New System.Drawing.Size(23, 22)
        Me.tsbNew.Text = "新建"
        '
        'tsbOpen
        '
        Me.tsbOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbOpen.Image = My.Resources.Resources.打开
        Me.tsbOpen.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbOpen.Name = "tsbOpen"
        Me.tsbOpen.Size = New System.Drawing.Size(23, 22)
        Me.tsbOpen.Text = "打开"
        '
        'tsbSave
        '
        Me.tsbSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSave.Image = My.Resources.Resources.保存
        Me.tsbSave.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSave.Name = "tsbSave"
        Me.tsbSave.Size = New System.Drawing.Size(23, 22)
        Me.tsbSave.Text = "保存"
        '
        'tsbSaveAll
        '
        Me.tsbSaveAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSaveAll.Image = My.Resources.Resources.保存全部
        Me.tsbSaveAll.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSaveAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSaveAll.Name = "tsbSaveAll"
        Me.tsbSaveAll.Size = New System.Drawing.Size(23, 22)
        Me.tsbSaveAll.Text = "全部保存"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tsbPrint
        '
        Me.tsbPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPrint.Image = My.Resources.Resources.打印
        Me.tsbPrint.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrint.Name = "tsbPrint"
        Me.tsbPrint.Size = New System.Drawing.Size(23, 22)
        Me.tsbPrint.Text = "打印"
        '
        'tsbPrintPreview
        '
        Me.tsbPrintPreview.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPrintPreview.Image = My.Resources.Resources.打印预览
        Me.tsbPrintPreview.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbPrintPreview.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrintPreview.Name = "tsbPrintPreview"
        Me.tsbPrintPreview.Size = New System.Drawing.Size(23, 22)
        Me.tsbPrintPreview.Text = "打印预览"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbCut
        '
        Me.tsbCut.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbCut.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiCutAllText})
        Me.tsbCut.Image = My.Resources.Resources.剪切
        Me.tsbCut.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbCut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCut.Name = "tsbCut"
        Me.tsbCut.Size = New System.Drawing.Size(32, 22)
        Me.tsbCut.Text = "剪切"
        '
        'tsmiCutAllText
        '
        Me.tsmiCutAllText.Image = My.Resources.Resources.剪切
        Me.tsmiCutAllText.Name = "tsmiCutAllText"
        Me.tsmiCutAllText.Size = New System.Drawing.Size(118, 22)
        Me.tsmiCutAllText.Text = "全部剪切"
        Me.tsmiCutAllText.ToolTipText = "全部剪切"
        '
        'tsbCopy
        '
        Me.tsbCopy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbCopy.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiCopyAllText})
        Me.tsbCopy.Image = My.Resources.Resources.复制
        Me.tsbCopy.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbCopy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCopy.Name = "tsbCopy"
        Me.tsbCopy.Size = New System.Drawing.Size(32, 22)
        Me.tsbCopy.Text = "复制"
        '
        'tsmiCopyAllText
        '
        Me.tsmiCopyAllText.Image = My.Resources.Resources.复制
        Me.tsmiCopyAllText.Name = "tsmiCopyAllText"
        Me.tsmiCopyAllText.Size = New System.Drawing.Size(118, 22)
        Me.tsmiCopyAllText.Text = "全部复制"
        Me.tsmiCopyAllText.ToolTipText = "全部复制"
        '
        'tsbPaste
        '
        Me.tsbPaste.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPaste.Image = My.Resources.Resources.粘贴
        Me.tsbPaste.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbPaste.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPaste.Name = "tsbPaste"
        Me.tsbPaste.Size = New System.Drawing.Size(23, 22)
        Me.tsbPaste.Text = "粘贴"
        '
        'tsbUndo
        '
        Me.tsbUndo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbUndo.Image = My.Resources.Resources.撤销
        Me.tsbUndo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbUndo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbUndo.Name = "tsbUndo"
        Me.tsbUndo.Size = New System.Drawing.Size(23, 22)
        Me.tsbUndo.Text = "撤销"
        '
        'tsbRedo
        '
        Me.tsbRedo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbRedo.Image = My.Resources.Resources.重做
        Me.tsbRedo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbRedo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRedo.Name = "tsbRedo"
        Me.tsbRedo.Size = New System.Drawing.Size(23, 22)
        Me.tsbRedo.Text = "重做"
        '
        'tsbFind
        '
        Me.tsbFind.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbFind.Image = My.Resources.Resources.查找
        Me.tsbFind.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbFind.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFind.Name = "tsbFind"
        Me.tsbFind.Size = New System.Drawing.Size(23, 22)
        Me.tsbFind.Text = "查找"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'tsmiZoom
        '
        Me.tsmiZoom.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiZoom25, Me.tsmiZoom50, Me.tsmiZoom75, Me.tsmiZoom100, Me.tsmiZoom150, Me.tsmiZoom200, Me.tstxtZoom})
        Me.tsmiZoom.Image = My.Resources.Resources.显示比例
        Me.tsmiZoom.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiZoom.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsmiZoom.Name = "tsmiZoom"
        Me.tsmiZoom.Size = New System.Drawing.Size(82, 22)
        Me.tsmiZoom.Text = "显示比例"
        '
        'tsmiZoom25
        '
        Me.tsmiZoom25.CheckOnClick = True
        Me.tsmiZoom25.Name = "tsmiZoom25"
        Me.tsmiZoom25.Size = New System.Drawing.Size(160, 22)
        Me.tsmiZoom25.Text = "25%"
        '
        'tsmiZoom50
        '
        Me.tsmiZoom50.CheckOnClick = True
        Me.tsmiZoom50.Name = "tsmiZoom50"
        Me.tsmiZoom50.Size = New System.Drawing.Size(160, 22)
        Me.tsmiZoom50.Text = "50%"
        '
        'tsmiZoom75
        '
        Me.tsmiZoom75.CheckOnClick = True
        Me.tsmiZoom75.Name = "tsmiZoom75"
        Me.tsmiZoom75.Size = New System.Drawing.Size(160, 22)
        Me.tsmiZoom75.Text = "75%"
        '
        'tsmiZoom100
        '
        Me.tsmiZoom100.CheckOnClick = True
        Me.tsmiZoom100.Name = "tsmiZoom100"
        Me.tsmiZoom100.Size = New System.Drawing.Size(160, 22)
        Me.tsmiZoom100.Text = "100%"
        '
        'tsmiZoom150
        '
        Me.tsmiZoom150.CheckOnClick = True
        Me.tsmiZoom150.Name = "tsmiZoom150"
        Me.tsmiZoom150.Size = New System.Drawing.Size(160, 22)
        Me.tsmiZoom150.Text = "150%"
        '
        'tsmiZoom200
        '
        Me.tsmiZoom200.CheckOnClick = True
        Me.tsmiZoom200.Name = "tsmiZoom200"
        Me.tsmiZoom200.Size = New System.Drawing.Size(160, 22)
        Me.tsmiZoom200.Text = "200%"
        '
        'tstxtZoom
        '
        Me.tstxtZoom.Name = "tstxtZoom"
        Me.tstxtZoom.Size = New System.Drawing.Size(100, 21)
        Me.tstxtZoom.ToolTipText = "在此输入缩放比例不包含%"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'ssrMain
        '
        Me.ssrMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslblStatus, Me.tsimgLine, Me.tsprgProgress, Me.tsimgLine2, Me.tslblCapsLock, Me.tslblNumber, Me.tslblInsert, Me.tsimgLine3, Me.tslblUserName, Me.tsimgLine4, Me.tslblTimeAndDate})
        Me.ssrMain.Location = New System.Drawing.Point(0, 492)
        Me.ssrMain.Name = "ssrMain"
        Me.ssrMain.Size = New System.Drawing.Size(925, 22)
        Me.ssrMain.TabIndex = 1
        Me.ssrMain.Text = "StatusStrip1"
        '
        'tslblStatus
        '
        Me.tslblStatus.Name = "tslblStatus"
        Me.tslblStatus.Size = New System.Drawing.Size(615, 17)
        Me.tslblStatus.Spring = True
        Me.tslblStatus.Text = "就绪"
        Me.tslblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsimgLine
        '
        Me.tsimgLine.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsimgLine.Image = My.Resources.Resources.状态栏分割符
        Me.tsimgLine.Name = "tsimgLine"
        Me.tsimgLine.Size = New System.Drawing.Size(16, 17)
        Me.tsimgLine.Text = "ToolStripStatusLabel2"
        Me.tsimgLine.Visible = False
        '
        'tsprgProgress
        '
        Me.tsprgProgress.Name = "tsprgProgress"
        Me.tsprgProgress.Size = New System.Drawing.Size(100, 16)
        Me.tsprgProgress.Visible = False
        '
        'tsimgLine2
        '
        Me.tsimgLine2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsimgLine2.Image = My.Resources.Resources.状态栏分割符
        Me.tsimgLine2.Name = "tsimgLine2"
        Me.tsimgLine2.Size = New System.Drawing.Size(16, 17)
        Me.tsimgLine2.Text = "ToolStripStatusLabel1"
        '
        'tslblCapsLock
        '
        Me.tslblCapsLock.Name = "tslblCapsLock"
        Me.tslblCapsLock.Size = New System.Drawing.Size(29, 17)
        Me.tslblCapsLock.Text = "大写"
        '
        'tslblNumber
        '
        Me.tslblNumber.Name = "tslblNumber"
        Me.tslblNumber.Size = New System.Drawing.Size(29, 17)
        Me.tslblNumber.Text = "数字"
        '
        'tslblInsert
        '
        Me.tslblInsert.Name = "tslblInsert"
        Me.tslblInsert.Size = New System.Drawing.Size(29, 17)
        Me.tslblInsert.Text = "插入"
        '
        'tsimgLine3
        '
        Me.tsimgLine3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsimgLine3.Image = My.Resources.Resources.状态栏分割符
        Me.tsimgLine3.Name = "tsimgLine3"
        Me.tsimgLine3.Size = New System.Drawing.Size(16, 17)
        Me.tsimgLine3.Text = "ToolStripStatusLabel1"
        '
        'tslblUserName
        '
        Me.tslblUserName.Name = "tslblUserName"
        Me.tslblUserName.Size = New System.Drawing.Size(95, 17)
        Me.tslblUserName.Text = "计算机名\用户名"
        '
        'tsimgLine4
        '
        Me.tsimgLine4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsimgLine4.Image = My.Resources.Resources.状态栏分割符
        Me.tsimgLine4.Name = "tsimgLine4"
        Me.tsimgLine4.Size = New System.Drawing.Size(16, 17)
        Me.tsimgLine4.Text = "ToolStripStatusLabel1"
        '
        'tslblTimeAndDate
        '
        Me.tslblTimeAndDate.Name = "tslblTimeAndDate"
        Me.tslblTimeAndDate.Size = New System.Drawing.Size(65, 17)
        Me.tslblTimeAndDate.Text = "时间和日期"
        '
        'mnsMain
        '
        Me.mnsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiFile, Me.tsmiEdit, Me.tsmiView, Me.tsmiFormat, Me.tsmiTool, Me.tsmiWindow, Me.tsmiHelp})
        Me.mnsMain.Location = New System.Drawing.Point(0, 0)
        Me.mnsMain.MdiWindowListItem = Me.tsmiWindow
        Me.mnsMain.Name = "mnsMain"
        Me.mnsMain.Size = New System.Drawing.Size(925, 24)
        Me.mnsMain.TabIndex = 2
        Me.mnsMain.Text = "MenuStrip1"
        '
        'tsmiFile
        '
        Me.tsmiFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiFileNew, Me.tsmiFileOpen, Me.ToolStripMenuItem2, Me.tsmiFileSave, Me.tsmiFileSaveAs, Me.tsmiFileSaveAll, Me.ToolStripMenuItem1, Me.tsmiFilePageSetting, Me.tsmiFilePrint, Me.tsmiFilePrintPreview, Me.tsmiFileDeleteFileFormDisk, Me.ToolStripMenuItem7, Me.tsmiFileExit})
        Me.tsmiFile.Name = "tsmiFile"
        Me.tsmiFile.Size = New System.Drawing.Size(59, 20)
        Me.tsmiFile.Text = "文件(&F)"
        '
        'tsmiFileNew
        '
        Me.tsmiFileNew.Image = My.Resources.Resources.新建
        Me.tsmiFileNew.Name = "tsmiFileNew"
        Me.tsmiFileNew.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.tsmiFileNew.Size = New System.Drawing.Size(219, 22)
        Me.tsmiFileNew.Text = "新建(&N)"
        '
        'tsmiFileOpen
        '
        Me.tsmiFileOpen.Image = My.Resources.Resources.打开
        Me.tsmiFileOpen.Name = "tsmiFileOpen"
        Me.tsmiFileOpen.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.tsmiFileOpen.Size = New System.Drawing.Size(219, 22)
        Me.tsmiFileOpen.Text = "打开(&O)..."
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(216, 6)
        '
        'tsmiFileSave
        '
        Me.tsmiFileSave.Image = My.Resources.Resources.保存
        Me.tsmiFileSave.Name = "tsmiFileSave"
        Me.tsmiFileSave.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.tsmiFileSave.Size = New System.Drawing.Size(219, 22)
        Me.tsmiFileSave.Text = "保存(&S)"
        '
        'tsmiFileSaveAs
        '
        Me.tsmiFileSaveAs.Name = "tsmiFileSaveAs"
        Me.tsmiFileSaveAs.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.tsmiFileSaveAs.Size = New System.Drawing.Size(219, 22)
        Me.tsmiFileSaveAs.Text = "另存为(&A)..."
        '
        'tsmiFileSaveAll
        '
        Me.tsmiFileSaveAll.Image = My.Resources.Resources.保存全部
        Me.tsmiFileSaveAll.Name = "tsmiFileSaveAll"
        Me.tsmiFileSaveAll.Size = New System.Drawing.Size(219, 22)
        Me.tsmiFileSaveAll.Text = "全部保存(&A)"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(216, 6)
        '
        'tsmiFilePageSetting
        '
        Me.tsmiFilePageSetting.Name = "tsmiFilePageSetting"
        Me.tsmiFilePageSetting.Size = New System.Drawing.Size(219, 22)
        Me.tsmiFilePageSetting.Text = "页面设置(&P)..."
        '
        'tsmiFilePrint
        '
        Me.tsmiFilePrint.Image = My.Resources.Resources.打印
        Me.tsmiFilePrint.Name = "tsmiFilePrint"
        Me.tsmiFilePrint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.tsmiFilePrint.Size = New System.Drawing.Size(219, 22)
        Me.tsmiFilePrint.Text = "打印(&P)..."
        '
        'tsmiFilePrintPreview
        '
        Me.tsmiFilePrintPreview.Name = "tsmiFilePrintPreview"
        Me.tsmiFilePrintPreview.Size = New System.Drawing.Size(219, 22)
        Me.tsmiFilePrintPreview.Text = "打印预览(&V)..."
        '
        'tsmiFileDeleteFileFormDisk
        '
        Me.tsmiFileDeleteFileFormDisk.Name = "tsmiFileDeleteFileFormDisk"
        Me.tsmiFileDeleteFileFormDisk.Size = New System.Drawing.Size(219, 22)
        Me.tsmiFileDeleteFileFormDisk.Text = "从硬盘上删除此文件(&D)..."
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(216, 6)
        '
        'tsmiFileExit
        '
        Me.tsmiFileExit.Name = "tsmiFileExit"
        Me.tsmiFileExit.Size = New System.Drawing.Size(219, 22)
        Me.tsmiFileExit.Text = "退出(&E)"
        '
        'tsmiEdit
        '
        Me.tsmiEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiEditUndo, Me.tsmiEditRedo, Me.ToolStripMenuItem3, Me.tsmiEditCut, Me.tsmiEditCopy, Me.tsmiEditPaste, Me.ToolStripMenuItem4, Me.tsmiEditFind, Me.tsmiEditAllSelect})
        Me.tsmiEdit.Name = "tsmiEdit"
        Me.tsmiEdit.Size = New System.Drawing.Size(59, 20)
        Me.tsmiEdit.Text = "编辑(&E)"
        '
        'tsmiEditUndo
        '
        Me.tsmiEditUndo.Image = My.Resources.Resources.撤销
        Me.tsmiEditUndo.Name = "tsmiEditUndo"
        Me.tsmiEditUndo.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.tsmiEditUndo.Size = New System.Drawing.Size(171, 22)
        Me.tsmiEditUndo.Text = "撤销(&U)"
        '
        'tsmiEditRedo
        '
        Me.tsmiEditRedo.Image = My.Resources.Resources.重做
        Me.tsmiEditRedo.Name = "tsmiEditRedo"
        Me.tsmiEditRedo.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.tsmiEditRedo.Size = New System.Drawing.Size(171, 22)
        Me.tsmiEditRedo.Text = "重做(&R)"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(168, 6)
        '
        'tsmiEditCut
        '
        Me.tsmiEditCut.Image = My.Resources.Resources.剪切
        Me.tsmiEditCut.Name = "tsmiEditCut"
        Me.tsmiEditCut.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.tsmiEditCut.Size = New System.Drawing.Size(171, 22)
        Me.tsmiEditCut.Text = "剪切(&T)"
        '
        'tsmiEditCopy
        '
        Me.tsmiEditCopy.Image = My.Resources.Resources.复制
        Me.tsmiEditCopy.Name = "tsmiEditCopy"
        Me.tsmiEditCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.tsmiEditCopy.Size = New System.Drawing.Size(171, 22)
        Me.tsmiEditCopy.Text = "复制(&C)"
        '
        'tsmiEditPaste
        '
        Me.tsmiEditPaste.Image = My.Resources.Resources.粘贴
        Me.tsmiEditPaste.Name = "tsmiEditPaste"
        Me.tsmiEditPaste.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.tsmiEditPaste.Size = New System.Drawing.Size(171, 22)
        Me.tsmiEditPaste.Text = "粘贴(&P)"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(168, 6)
        '
        'tsmiEditFind
        '
        Me.tsmiEditFind.Image = My.Resources.Resources.查找
        Me.tsmiEditFind.Name = "tsmiEditFind"
        Me.tsmiEditFind.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.tsmiEditFind.Size = New System.Drawing.Size(171, 22)
        Me.tsmiEditFind.Text = "查找(&F)..."
        '
        'tsmiEditAllSelect
        '
        Me.tsmiEditAllSelect.Name = "tsmiEditAllSelect"
        Me.tsmiEditAllSelect.Size = New System.Drawing.Size(171, 22)
        Me.tsmiEditAllSelect.Text = "全选(&A)"
        '
        'tsmiView
        '
        Me.tsmiView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiViewMainToolBar, Me.tsmiViewFormat, Me.ToolStripMenuItem6, Me.tsmiViewStatusBar})
        Me.tsmiView.Name = "tsmiView"
        Me.tsmiView.Size = New System.Drawing.Size(59, 20)
        Me.tsmiView.Text = "视图(&V)"
        '
        'tsmiViewMainToolBar
        '
        Me.tsmiViewMainToolBar.Checked = True
        Me.tsmiViewMainToolBar.CheckOnClick = True
        Me.tsmiViewMainToolBar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmiViewMainToolBar.Name = "tsmiViewMainToolBar"
        Me.tsmiViewMainToolBar.Size = New System.Drawing.Size(118, 22)
        Me.tsmiViewMainToolBar.Text = "主工具栏"
        '
        'tsmiViewFormat
        '
        Me.tsmiViewFormat.Checked = True
        Me.tsmiViewFormat.CheckOnClick = True
        Me.tsmiViewFormat.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmiViewFormat.Name = "tsmiViewFormat"
        Me.tsmiViewFormat.Size = New System.Drawing.Size(118, 22)
        Me.tsmiViewFormat.Text = "格式"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(115, 6)
        '
        'tsmiViewStatusBar
        '
        Me.tsmiViewStatusBar.Checked = True
        Me.tsmiViewStatusBar.CheckOnClick = True
        Me.tsmiViewStatusBar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmiViewStatusBar.Name = "tsmiViewStatusBar"
        Me.tsmiViewStatusBar.Size = New System.Drawing.Size(118, 22)
        Me.tsmiViewStatusBar.Text = "状态栏"
        '
        'tsmiFormat
        '
        Me.tsmiFormat.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiFormatFont, Me.tsmiFormatFontColor, Me.ToolStripMenuItem8, Me.tsmiFormatBold, Me.tsmiFormatItalic, Me.tsmiFormatUnderLine, Me.tsmiFormatStrikoutLine, Me.ToolStripMenuItem5, Me.tsmiFormatInsterImage, Me.ToolStripSeparator11, Me.tstxtSuperScript, Me.tstxtSubScript})
        Me.tsmiFormat.Name = "tsmiFormat"
        Me.tsmiFormat.Size = New System.Drawing.Size(59, 20)
        Me.tsmiFormat.Text = "格式(&O)"
        '
        'tsmiFormatFont
        '
        Me.tsmiFormatFont.Image = My.Resources.Resources.字体
        Me.tsmiFormatFont.Name = "tsmiFormatFont"
        Me.tsmiFormatFont.Size = New System.Drawing.Size(165, 22)
        Me.tsmiFormatFont.Text = "字体(&F)..."
        '
        'tsmiFormatFontColor
        '
        Me.tsmiFormatFontColor.Image = My.Resources.Resources.字体颜色
        Me.tsmiFormatFontColor.Name = "tsmiFormatFontColor"
        Me.tsmiFormatFontColor.Size = New System.Drawing.Size(165, 22)
        Me.tsmiFormatFontColor.Text = "字体颜色(&C)..."
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(162, 6)
        '
        'tsmiFormatBold
        '
        Me.tsmiFormatBold.CheckOnClick = True
        Me.tsmiFormatBold.Name = "tsmiFormatBold"
        Me.tsmiFormatBold.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.tsmiFormatBold.Size = New System.Drawing.Size(165, 22)
        Me.tsmiFormatBold.Text = "加粗(&B)"
        '
        'tsmiFormatItalic
        '
        Me.tsmiFormatItalic.CheckOnClick = True
        Me.tsmiFormatItalic.Name = "tsmiFormatItalic"
        Me.tsmiFormatItalic.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.tsmiFormatItalic.Size = New System.Drawing.Size(165, 22)
        Me.tsmiFormatItalic.Text = "倾斜(&I)"
        '
        'tsmiFormatUnderLine
        '
        Me.tsmiFormatUnderLine.CheckOnClick = True
        Me.tsmiFormatUnderLine.Name = "tsmiFormatUnderLine"
        Me.tsmiFormatUnderLine.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys)
        Me.tsmiFormatUnderLine.Size = New System.Drawing.Size(165, 22)
        Me.tsmiFormatUnderLine.Text = "下划线(&U)"
        '
        'tsmiFormatStrikoutLine
        '
        Me.tsmiFormatStrikoutLine.CheckOnClick = True
        Me.tsmiFormatStrikoutLine.Name = "tsmiFormatStrikoutLine"
        Me.tsmiFormatStrikoutLine.Size = New System.Drawing.Size(165, 22)
        Me.tsmiFormatStrikoutLine.Text = "删除线(&S)"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(162, 6)
        '
        'tsmiFormatInsterImage
        '
        Me.tsmiFormatInsterImage.Name = "tsmiFormatInsterImage"
        Me.tsmiFormatInsterImage.Size = New System.Drawing.Size(165, 22)
        Me.tsmiFormatInsterImage.Text = "插入图片(&I)"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(162, 6)
        '
        'tstxtSuperScript
        '
        Me.tstxtSuperScript.Name = "tstxtSuperScript"
        Me.tstxtSuperScript.Size = New System.Drawing.Size(100, 21)
        Me.tstxtSuperScript.Text = "10"
        Me.tstxtSuperScript.ToolTipText = "上标边距"
        '
        'tstxtSubScript
        '
        Me.tstxtSubScript.Name = "tstxtSubScript"
        Me.tstxtSubScript.Size = New System.Drawing.Size(100, 21)
        Me.tstxtSubScript.Text = "-10"
        Me.tstxtSubScript.ToolTipText = "下标边距"
        '
        'tsmiTool
        '
        Me.tsmiTool.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiToolOptions})
        Me.tsmiTool.Name = "tsmiTool"
        Me.tsmiTool.Size = New System.Drawing.Size(59, 20)
        Me.tsmiTool.Text = "工具(&T)"
        '
        'tsmiToolOptions
        '
        Me.tsmiToolOptions.Name = "tsmiToolOptions"
        Me.tsmiToolOptions.Size = New System.Drawing.Size(130, 22)
        Me.tsmiToolOptions.Text = "选项(&O)..."
        '
        'tsmiWindow
        '
        Me.tsmiWindow.Name = "tsmiWindow"
        Me.tsmiWindow.Size = New System.Drawing.Size(59, 20)
        Me.tsmiWindow.Text = "窗口(&W)"
        '
        'tsmiHelp
        '
        Me.tsmiHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiHelpAbout})
        Me.tsmiHelp.Name = "tsmiHelp"
        Me.tsmiHelp.Size = New System.Drawing.Size(59, 20)
        Me.tsmiHelp.Text = "帮助(&H)"
        '
        'tsmiHelpAbout
        '
        Me.tsmiHelpAbout.Name = "tsmiHelpAbout"
        Me.tsmiHelpAbout.Size = New System.Drawing.Size(130, 22)
        Me.tsmiHelpAbout.Text = "关于(&A)..."
        '
        'tsrFormat
        '
        Me.tsrFormat.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tscmbFontStyle, Me.tscmbFontSize, Me.ToolStripSeparator6, Me.tsbBold, Me.tsbItalic, Me.tsbUnderLine, Me.tsbStrikoutLine, Me.ToolStripSeparator2, Me.tsbLeft, Me.tsbCenter, Me.tsbRight, Me.ToolStripSeparator7, Me.tsbBullets, Me.ToolStripSeparator5, Me.tsbSuperScript, Me.tsbSubScript, Me.ToolStripSeparator10, Me.tsbFont, Me.tsbFontColor, Me.ToolStripSeparator8, Me.tsbInsterImage})
        Me.tsrFormat.Location = New System.Drawing.Point(0, 49)
        Me.tsrFormat.Name = "tsrFormat"
        Me.tsrFormat.Size = New System.Drawing.Size(925, 25)
        Me.tsrFormat.TabIndex = 4
        Me.tsrFormat.Text = "ToolStrip1"
        '
        'tscmbFontStyle
        '
        Me.tscmbFontStyle.DropDownHeight = 200
        Me.tscmbFontStyle.IntegralHeight = False
        Me.tscmbFontStyle.Name = "tscmbFontStyle"
        Me.tscmbFontStyle.Size = New System.Drawing.Size(170, 25)
        Me.tscmbFontStyle.ToolTipText = "字体"
        '
        'tscmbFontSize
        '
        Me.tscmbFontSize.DropDownHeight = 130
        Me.tscmbFontSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tscmbFontSize.IntegralHeight = False
        Me.tscmbFontSize.Items.AddRange(New Object() {"5", "5.5", "6.5", "7.5", "8", "9", "10", "11", "12", "14", "16", "18", "20", "22", "24", "26", "28", "36", "48", "72"})
        Me.tscmbFontSize.Name = "tscmbFontSize"
        Me.tscmbFontSize.Size = New System.Drawing.Size(75, 25)
        Me.tscmbFontSize.ToolTipText = "字号"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'tsbBold
        '
        Me.tsbBold.CheckOnClick = True
        Me.tsbBold.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBold.Image = My.Resources.Resources.加粗
        Me.tsbBold.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbBold.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbBold.Name = "tsbBold"
        Me.tsbBold.Size = New System.Drawing.Size(23, 22)
        Me.tsbBold.Text = "加粗"
        '
        'tsbItalic
        '
        Me.tsbItalic.CheckOnClick = True
        Me.tsbItalic.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbItalic.Image = My.Resources.Resources.倾斜
        Me.tsbItalic.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbItalic.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbItalic.Name = "tsbItalic"
        Me.tsbItalic.Size = New System.Drawing.Size(23, 22)
        Me.tsbItalic.Text = "倾斜"
        '
        'tsbUnderLine
        '
        Me.tsbUnderLine.CheckOnClick = True
        Me.tsbUnderLine.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbUnderLine.Image = My.Resources.Resources.下划线
        Me.tsbUnderLine.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbUnderLine.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbUnderLine.Name = "tsbUnderLine"
        Me.tsbUnderLine.Size = New System.Drawing.Size(23, 22)
        Me.tsbUnderLine.Text = "下划线"
        '
        'tsbStrikoutLine
        '
        Me.tsbStrikoutLine.CheckOnClick = True
        Me.tsbStrikoutLine.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbStrikoutLine.Image = My.Resources.Resources.删除线
        Me.tsbStrikoutLine.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbStrikoutLine.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbStrikoutLine.Name = "tsbStrikoutLine"
        Me.tsbStrikoutLine.Size = New System.Drawing.Size(23, 22)
        Me.tsbStrikoutLine.Text = "删除线"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbLeft
        '
        Me.tsbLeft.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbLeft.Image = My.Resources.Resources.左对齐
        Me.tsbLeft.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbLeft.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbLeft.Name = "tsbLeft"
        Me.tsbLeft.Size = New System.Drawing.Size(23, 22)
        Me.tsbLeft.Text = "左对齐"
        '
        'tsbCenter
        '
        Me.tsbCenter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbCenter.Image = My.Resources.Resources.居中
        Me.tsbCenter.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbCenter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCenter.Name = "tsbCenter"
        Me.tsbCenter.Size = New System.Drawing.Size(23, 22)
        Me.tsbCenter.Text = "居中"
        '
        'tsbRight
        '
        Me.tsbRight.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbRight.Image = My.Resources.Resources.右对齐
        Me.tsbRight.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbRight.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRight.Name = "tsbRight"
        Me.tsbRight.Size = New System.Drawing.Size(23, 22)
        Me.tsbRight.Text = "右对齐"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'tsbBullets
        '
        Me.tsbBullets.CheckOnClick = True
        Me.tsbBullets.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBullets.Image = My.Resources.Resources.项目符号
        Me.tsbBullets.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbBullets.Name = "tsbBullets"
        Me.tsbBullets.Size = New System.Drawing.Size(23, 22)
        Me.tsbBullets.Text = "项目符号"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSuperScript
        '
        Me.tsbSuperScript.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSuperScript.Image = My.Resources.Resources.上标
        Me.tsbSuperScript.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSuperScript.Name = "tsbSuperScript"
        Me.tsbSuperScript.Size = New System.Drawing.Size(23, 22)
        '
        'tsbSubScript
        '
        Me.tsbSubScript.CheckOnClick = True
        Me.tsbSubScript.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSubScript.Image = My.Resources.Resources.下标
        Me.tsbSubScript.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSubScript.Name = "tsbSubScript"
        Me.tsbSubScript.Size = New System.Drawing.Size(23, 22)
        Me.tsbSubScript.ToolTipText = "边距"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'tsbFont
        '
        Me.tsbFont.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbFont.Image = My.Resources.Resources.字体
        Me.tsbFont.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbFont.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFont.Name = "tsbFont"
        Me.tsbFont.Size = New System.Drawing.Size(23, 22)
        Me.tsbFont.Text = "字体"
        '
        'tsbFontColor
        '
        Me.tsbFontColor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbFontColor.Image = My.Resources.Resources.字体颜色
        Me.tsbFontColor.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbFontColor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFontColor.Name = "tsbFontColor"
        Me.tsbFontColor.Size = New System.Drawing.Size(23, 22)
        Me.tsbFontColor.Text = "字体颜色"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'tsbInsterImage
        '
        Me.tsbInsterImage.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbInsterImage.Image = My.Resources.Resources.添加图片
        Me.tsbInsterImage.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbInsterImage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbInsterImage.Name = "tsbInsterImage"
        Me.tsbInsterImage.Size = New System.Drawing.Size(23, 22)
        Me.tsbInsterImage.Text = "插入图片"
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FilterIndex = 0
        Me.OpenFileDialog.ShowReadOnly = True
        '
        'SaveFileDialog
        '
        Me.SaveFileDialog.FilterIndex = 0
        '
        'tmrMain
        '
        Me.tmrMain.Interval = 10
        '
        'tmrChangeStatusText
        '
        Me.tmrChangeStatusText.Interval = 3000
        '
        'tmrTimeAndDate
        '
        Me.tmrTimeAndDate.Enabled = True
        Me.tmrTimeAndDate.Interval = 1000
        '
        'tmrKeysStatus
        '
        Me.tmrKeysStatus.Enabled = True
        '
        'tabMain
        '
        Me.tabMain.AutoSelectAttachedControl = True
        Me.tabMain.CanReorderTabs = True
        Me.tabMain.CloseButtonOnTabsVisible = True
        Me.tabMain.CloseButtonPosition = DevComponents.DotNetBar.eTabCloseButtonPosition.Right
        Me.tabMain.CloseButtonVisible = True
        Me.tabMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.tabMain.Location = New System.Drawing.Point(0, 74)
        Me.tabMain.MdiForm = Me
        Me.tabMain.MdiTabbedDocuments = True
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedTab = Nothing
        Me.tabMain.SelectedTabFont = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tabMain.Size = New System.Drawing.Size(925, 23)
        Me.tabMain.Style = DevComponents.DotNetBar.eTabStripStyle.VS2005Document
        Me.tabMain.TabAlignment = DevComponents.DotNetBar.eTabStripAlignment.Top
        Me.tabMain.TabIndex = 8
        Me.tabMain.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        '
        'DotNetBarManagerMain
        '
        Me.DotNetBarManagerMain.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.F1)
        Me.DotNetBarManagerMain.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlC)
        Me.DotNetBarManagerMain.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlA)
        Me.DotNetBarManagerMain.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlV)
        Me.DotNetBarManagerMain.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlX)
        Me.DotNetBarManagerMain.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlZ)
        Me.DotNetBarManagerMain.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlY)
        Me.DotNetBarManagerMain.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.Del)
        Me.DotNetBarManagerMain.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.Ins)
        Me.DotNetBarManagerMain.BottomDockSite = Me.DockSite4
        Me.DotNetBarManagerMain.EnableFullSizeDock = False
        Me.DotNetBarManagerMain.LeftDockSite = Me.DockSite1
        Me.DotNetBarManagerMain.ParentForm = Me
        Me.DotNetBarManagerMain.RightDockSite = Me.DockSite2
        Me.DotNetBarManagerMain.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.DotNetBarManagerMain.ToolbarBottomDockSite = Me.DockSite8
        Me.DotNetBarManagerMain.ToolbarLeftDockSite = Me.DockSite5
        Me.DotNetBarManagerMain.ToolbarRightDockSite = Me.DockSite6
        Me.DotNetBarManagerMain.ToolbarTopDockSite = Me.DockSite7
        Me.DotNetBarManagerMain.TopDockSite = Me.DockSite3
        '
        'DockSite4
        '
        Me.DockSite4.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DockSite4.DocumentDockContainer = New DevComponents.DotNetBar.DocumentDockContainer()
        Me.DockSite4.Location = New System.Drawing.Point(0, 514)
        Me.DockSite4.Name = "DockSite4"
        Me.DockSite4.Size = New System.Drawing.Size(925, 0)
        Me.DockSite4.TabIndex = 13
        Me.DockSite4.TabStop = False
        '
        'DockSite1
        '
        Me.DockSite1.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite1.Controls.Add(Me.BarDockFile)
        Me.DockSite1.Dock = System.Windows.Forms.DockStyle.Left
        Me.DockSite1.DocumentDockContainer = New DevComponents.DotNetBar.DocumentDockContainer(New DevComponents.DotNetBar.DocumentBaseContainer() {New DevComponents.DotNetBar.DocumentBarContainer(Me.BarDockFile, 175, 395)}, DevComponents.DotNetBar.eOrientation.Horizontal)
        Me.DockSite1.Location = New System.Drawing.Point(0, 97)
        Me.DockSite1.Name = "DockSite1"
        Me.DockSite1.Size = New System.Drawing.Size(178, 395)
        Me.DockSite1.TabIndex = 10
        Me.DockSite1.TabStop = False
        '
        'BarDockFile
        '
        Me.BarDockFile.AccessibleDescription = "DotNetBar Bar (BarDockFile)"
        Me.BarDockFile.AccessibleName = "DotNetBar Bar"
        Me.BarDockFile.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me.BarDockFile.AutoHide = True
        Me.BarDockFile.AutoSyncBarCaption = True
        Me.BarDockFile.CanDockBottom = False
        Me.BarDockFile.CanDockDocument = True
        Me.BarDockFile.CanDockTop = False
        Me.BarDockFile.CloseSingleTab = True
        Me.BarDockFile.Controls.Add(Me.PanelDockContainer1)
        Me.BarDockFile.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BarDockFile.GrabHandleStyle = DevComponents.DotNetBar.eGrabHandleStyle.VisualStudio2005
        Me.BarDockFile.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.DockContainerItem1})
        Me.BarDockFile.LayoutType = DevComponents.DotNetBar.eLayoutType.DockContainer
        Me.BarDockFile.Location = New System.Drawing.Point(0, 0)
        Me.BarDockFile.Name = "BarDockFile"
        Me.BarDockFile.Size = New System.Drawing.Size(175, 395)
        Me.BarDockFile.Stretch = True
        Me.BarDockFile.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.BarDockFile.TabIndex = 0
        Me.BarDockFile.TabStop = False
        Me.BarDockFile.Text = "文件视图"
        '
        'PanelDockContainer1
        '
        Me.PanelDockContainer1.Controls.Add(Me.tvwFile)
        Me.PanelDockContainer1.Location = New System.Drawing.Point(3, 23)
        Me.PanelDockContainer1.Name = "PanelDockContainer1"
        Me.PanelDockContainer1.Size = New System.Drawing.Size(169, 369)
        Me.PanelDockContainer1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelDockContainer1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.PanelDockContainer1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.PanelDockContainer1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelDockContainer1.Style.GradientAngle = 90
        Me.PanelDockContainer1.TabIndex = 0
        '
        'tvwFile
        '
        Me.tvwFile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvwFile.ImageIndex = 0
        Me.tvwFile.ImageList = Me.imgFileXP
        Me.tvwFile.LabelEdit = True
        Me.tvwFile.Location = New System.Drawing.Point(0, 0)
        Me.tvwFile.Name = "tvwFile"
        Me.tvwFile.SelectedImageIndex = 0
        Me.tvwFile.ShowNodeToolTips = True
        Me.tvwFile.Size = New System.Drawing.Size(169, 369)
        Me.tvwFile.TabIndex = 0
        '
        'imgFileXP
        '
        Me.imgFileXP.ImageStream = CType(resources.GetObject("imgFileXP.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgFileXP.TransparentColor = System.Drawing.Color.Transparent
        Me.imgFileXP.Images.SetKeyName(0, "HardDisk")
        Me.imgFileXP.Images.SetKeyName(1, "CDDisk")
        Me.imgFileXP.Images.SetKeyName(2, "RemoveabledDisk")
        Me.imgFileXP.Images.SetKeyName(3, "WebDisk")
        Me.imgFileXP.Images.SetKeyName(4, "ShutFolder")
        Me.imgFileXP.Images.SetKeyName(5, "OpenFolder")
        Me.imgFileXP.Images.SetKeyName(6, "File")
        '
        'DockContainerItem1
        '
        Me.DockContainerItem1.Control = Me.PanelDockContainer1
        Me.DockContainerItem1.DefaultFloatingSize = New System.Drawing.Size(178, 380)
        Me.DockContainerItem1.Name = "DockContainerItem1"
        Me.DockContainerItem1.Text = "文件视图"
        '
        'DockSite2
        '
        Me.DockSite2.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite2.Dock = System.Windows.Forms.DockStyle.Right
        Me.DockSite2.DocumentDockContainer = New DevComponents.DotNetBar.DocumentDockContainer()
        Me.DockSite2.Location = New System.Drawing.Point(925, 97)
        Me.DockSite2.Name = "DockSite2"
        Me.DockSite2.Size = New System.Drawing.Size(0, 395)
        Me.DockSite2.TabIndex = 11
        Me.DockSite2.TabStop = False
        '
        'DockSite8
        '
        Me.DockSite8.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DockSite8.Location = New System.Drawing.Point(0, 514)
        Me.DockSite8.Name = "DockSite8"
        Me.DockSite8.Size = New System.Drawing.Size(925, 0)
        Me.DockSite8.TabIndex = 17
        Me.DockSite8.TabStop = False
        '
        'DockSite5
        '
        Me.DockSite5.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite5.Dock = System.Windows.Forms.DockStyle.Left
        Me.DockSite5.Location = New System.Drawing.Point(0, 0)
        Me.DockSite5.Name = "DockSite5"
        Me.DockSite5.Size = New System.Drawing.Size(0, 514)
        Me.DockSite5.TabIndex = 14
        Me.DockSite5.TabStop = False
        '
        'DockSite6
        '
        Me.DockSite6.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite6.Dock = System.Windows.Forms.DockStyle.Right
        Me.DockSite6.Location = New System.Drawing.Point(925, 0)
        Me.DockSite6.Name = "DockSite6"
        Me.DockSite6.Size = New System.Drawing.Size(0, 514)
        Me.DockSite6.TabIndex = 15
        Me.DockSite6.TabStop = False
        '
        'DockSite7
        '
        Me.DockSite7.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite7.Dock = System.Windows.Forms.DockStyle.Top
        Me.DockSite7.Location = New System.Drawing.Point(0, 0)
        Me.DockSite7.Name = "DockSite7"
        Me.DockSite7.Size = New System.Drawing.Size(925, 0)
        Me.DockSite7.TabIndex = 16
        Me.DockSite7.TabStop = False
        '
        'DockSite3
        '
        Me.DockSite3.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite3.Dock = System.Windows.Forms.DockStyle.Top
        Me.DockSite3.DocumentDockContainer = New DevComponents.DotNetBar.DocumentDockContainer()
        Me.DockSite3.Location = New System.Drawing.Point(0, 0)
        Me.DockSite3.Name = "DockSite3"
        Me.DockSite3.Size = New System.Drawing.Size(925, 0)
        Me.DockSite3.TabIndex = 12
        Me.DockSite3.TabStop = False
        '
        'imgFileClassic
        '
        Me.imgFileClassic.ImageStream = CType(resources.GetObject("imgFileClassic.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgFileClassic.TransparentColor = System.Drawing.Color.Transparent
        Me.imgFileClassic.Images.SetKeyName(0, "HardDisk")
        Me.imgFileClassic.Images.SetKeyName(1, "CDDisk")
        Me.imgFileClassic.Images.SetKeyName(2, "RemovableDisk")
        Me.imgFileClassic.Images.SetKeyName(3, "WebDisk")
        Me.imgFileClassic.Images.SetKeyName(4, "ShutFolder")
        Me.imgFileClassic.Images.SetKeyName(5, "OpenFolder")
        Me.imgFileClassic.Images.SetKeyName(6, "File")
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(925, 514)
        Me.Controls.Add(Me.DockSite2)
        Me.Controls.Add(Me.DockSite1)
        Me.Controls.Add(Me.tabMain)
        Me.Controls.Add(Me.tsrFormat)
        Me.Controls.Add(Me.ssrMain)
        Me.Controls.Add(Me.tsrMain)
        Me.Controls.Add(Me.mnsMain)
        Me.Controls.Add(Me.DockSite3)
        Me.Controls.Add(Me.DockSite4)
        Me.Controls.Add(Me.DockSite5)
        Me.Controls.Add(Me.DockSite6)
        Me.Controls.Add(Me.DockSite7)
        Me.Controls.Add(Me.DockSite8)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.mnsMain
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "小小编辑器"
        Me.tsrMain.ResumeLayout(False)
        Me.tsrMain.PerformLayout()
        Me.ssrMain.ResumeLayout(False)
        Me.ssrMain.PerformLayout()
        Me.mnsMain.ResumeLayout(False)
        Me.mnsMain.PerformLayout()
        Me.tsrFormat.ResumeLayout(False)
        Me.tsrFormat.PerformLayout()
        Me.DockSite1.ResumeLayout(False)
        CType(Me.BarDockFile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BarDockFile.ResumeLayout(False)
        Me.PanelDockContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsrMain As System.Windows.Forms.ToolStrip
    Friend WithEvents ssrMain As System.Windows.Forms.StatusStrip
    Friend WithEvents tslblStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsimgLine As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsprgProgress As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents mnsMain As System.Windows.Forms.MenuStrip
    Friend WithEvents tsmiFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFileNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFileOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiFileSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFileSaveAs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFileSaveAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiFileExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiEditUndo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiEditRedo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiEditCut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiWindow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiEditCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiEditPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiEditAllSelect As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbPaste As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbUndo As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbRedo As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbFind As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsrFormat As System.Windows.Forms.ToolStrip
    Friend WithEvents tscmbFontStyle As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tscmbFontSize As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tsbSaveAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents ColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents FontDialog As System.Windows.Forms.FontDialog
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbBold As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbItalic As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbUnderLine As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbStrikoutLine As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbLeft As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCenter As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbRight As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbFont As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbFontColor As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbInsterImage As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbPrintPreview As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiEditFind As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFormat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFormatFont As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFormatFontColor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiFormatInsterImage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiViewMainToolBar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiViewFormat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiViewStatusBar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFilePrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFilePrintPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tmrMain As System.Windows.Forms.Timer
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiZoom As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsmiZoom25 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiZoom50 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiZoom75 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiZoom100 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiZoom150 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiZoom200 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrChangeStatusText As System.Windows.Forms.Timer
    Friend WithEvents tsmiFilePageSetting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiToolOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsimgLine2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tslblCapsLock As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tslblNumber As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tslblInsert As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsimgLine3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tslblTimeAndDate As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tmrTimeAndDate As System.Windows.Forms.Timer
    Friend WithEvents tsimgLine4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tslblUserName As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tmrKeysStatus As System.Windows.Forms.Timer

    Friend WithEvents tsmiFileDeleteFileFormDisk As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbBullets As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tabMain As DevComponents.DotNetBar.TabStrip
    Friend WithEvents tsmiHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFormatBold As System.Windows.Forms.ToolStripMenuItem
End Class
