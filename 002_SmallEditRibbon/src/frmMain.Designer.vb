<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.RibbonControlMain = New DevComponents.DotNetBar.RibbonControl()
        Me.RibbonPanel1 = New DevComponents.DotNetBar.RibbonPanel()
        Me.RibbonBarClipardBord = New DevComponents.DotNetBar.RibbonBar()
        Me.ButtonPaste = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemContainerClipardBord = New DevComponents.DotNetBar.ItemContainer()
        Me.ButtonCut = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonCopy = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonBarFormat = New DevComponents.DotNetBar.RibbonBar()
        Me.ItemContainerFormat = New DevComponents.DotNetBar.ItemContainer()
        Me.ItemContainerFormatCombo = New DevComponents.DotNetBar.ItemContainer()
        Me.ComboFontStyle = New DevComponents.DotNetBar.ComboBoxItem()
        Me.ComboFontSize = New DevComponents.DotNetBar.ComboBoxItem()
        Me.ComboFontSize1 = New DevComponents.Editors.ComboItem()
        Me.ComboFontSize2 = New DevComponents.Editors.ComboItem()
        Me.ComboFontSize3 = New DevComponents.Editors.ComboItem()
        Me.ComboFontSize4 = New DevComponents.Editors.ComboItem()
        Me.ItemContainerFormatButton = New DevComponents.DotNetBar.ItemContainer()
        Me.ButtonBold = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItalic = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonUnderLine = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonStrikoutLine = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonLeft = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonCenter = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonRight = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonBullets = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonSuperScript = New DevComponents.DotNetBar.ButtonItem()
        Me.TextBoxSuperScript = New DevComponents.DotNetBar.TextBoxItem()
        Me.ButtonSubScript = New DevComponents.DotNetBar.ButtonItem()
        Me.TextBoxSubScript = New DevComponents.DotNetBar.TextBoxItem()
        Me.ButtonFont = New DevComponents.DotNetBar.ButtonItem()
        Me.ColorPickerFontColor = New DevComponents.DotNetBar.ColorPickerDropDown()
        Me.RibbonBarInsert = New DevComponents.DotNetBar.RibbonBar()
        Me.ButtonInsertImage = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonFind = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonPanel2 = New DevComponents.DotNetBar.RibbonPanel()
        Me.RibbonBarZoom = New DevComponents.DotNetBar.RibbonBar()
        Me.ButtonZoom = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonZoom25 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonZoom50 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonZoom75 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonZoom100 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonZoom150 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonZoom200 = New DevComponents.DotNetBar.ButtonItem()
        Me.TextBoxZoom = New DevComponents.DotNetBar.TextBoxItem()
        Me.ButtonChangeStyle = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonStyleOffice2007Blue = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonStyleOffice2007Black = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonStyleOffice2007Silver = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonStyleOffice2010Blue = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonStyleOffice2010Black = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonStyleOffice2010Silver = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonStyleWin7 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonStyleVS2010 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonStyleWin8 = New DevComponents.DotNetBar.ButtonItem()
        Me.StartButton = New DevComponents.DotNetBar.Office2007StartButton()
        Me.ItemContainerStartButton = New DevComponents.DotNetBar.ItemContainer()
        Me.ItemContainerStartButtonMain = New DevComponents.DotNetBar.ItemContainer()
        Me.ItemContainerStartButtonLeft = New DevComponents.DotNetBar.ItemContainer()
        Me.StartButtonItemNew = New DevComponents.DotNetBar.ButtonItem()
        Me.StartButtonItemOpen = New DevComponents.DotNetBar.ButtonItem()
        Me.StartButtonItemSave = New DevComponents.DotNetBar.ButtonItem()
        Me.StartButtonItemSaveAs = New DevComponents.DotNetBar.ButtonItem()
        Me.StartButtonItemSaveAll = New DevComponents.DotNetBar.ButtonItem()
        Me.StartButtonItemPageSetting = New DevComponents.DotNetBar.ButtonItem()
        Me.StartButtonItemPrint = New DevComponents.DotNetBar.ButtonItem()
        Me.StartButtonItemPrintPreview = New DevComponents.DotNetBar.ButtonItem()
        Me.StartButtonItemDeleteFileFormDisk = New DevComponents.DotNetBar.ButtonItem()
        Me.GalleryContainerStartButtonRight = New DevComponents.DotNetBar.GalleryContainer()
        Me.StartButtonRecentDoc = New DevComponents.DotNetBar.LabelItem()
        Me.ItemContainerStartButtonButtom = New DevComponents.DotNetBar.ItemContainer()
        Me.StartButtonButtomItemOption = New DevComponents.DotNetBar.ButtonItem()
        Me.StartButtonButtomItemAbout = New DevComponents.DotNetBar.ButtonItem()
        Me.StartButtonButtomItemExit = New DevComponents.DotNetBar.ButtonItem()
        Me.TopButtonNew = New DevComponents.DotNetBar.ButtonItem()
        Me.TopButtonOpen = New DevComponents.DotNetBar.ButtonItem()
        Me.TopButtonSave = New DevComponents.DotNetBar.ButtonItem()
        Me.TopButtonPrint = New DevComponents.DotNetBar.ButtonItem()
        Me.TopButtonUndo = New DevComponents.DotNetBar.ButtonItem()
        Me.TopButtonRedo = New DevComponents.DotNetBar.ButtonItem()
        Me.QatCustomizeItem1 = New DevComponents.DotNetBar.QatCustomizeItem()
        Me.RibbonTabHome = New DevComponents.DotNetBar.RibbonTabItem()
        Me.RibbonTabView = New DevComponents.DotNetBar.RibbonTabItem()
        Me.TabMain = New DevComponents.DotNetBar.TabStrip()
        Me.tvwFile = New System.Windows.Forms.TreeView()
        Me.imgFileXP = New System.Windows.Forms.ImageList(Me.components)
        Me.imgFileClassic = New System.Windows.Forms.ImageList(Me.components)
        Me.StatusBar = New DevComponents.DotNetBar.Bar()
        Me.LabelStatus = New DevComponents.DotNetBar.LabelItem()
        Me.LabelCapsLock = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelNumber = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelInsert = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelUserName = New DevComponents.DotNetBar.LabelItem()
        Me.LabelTimeAndDate = New DevComponents.DotNetBar.LabelItem()
        Me.SliderZoom = New DevComponents.DotNetBar.SliderItem()
        Me.SuperTooltip = New DevComponents.DotNetBar.SuperTooltip()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.FontDialog = New System.Windows.Forms.FontDialog()
        Me.tmrMain = New System.Windows.Forms.Timer(Me.components)
        Me.tmrKeysStatus = New System.Windows.Forms.Timer(Me.components)
        Me.tmrTimeAndDate = New System.Windows.Forms.Timer(Me.components)
        Me.tmrChangeStatusText = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'RibbonControlMain
        '
        Me.RibbonControlMain.Controls.Add(Me.RibbonPanel1)
        Me.RibbonControlMain.Controls.Add(Me.RibbonPanel2)
        Me.RibbonControlMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.RibbonControlMain.QuickToolbarItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.StartButton, Me.TopButtonNew, Me.TopButtonOpen, Me.TopButtonSave, Me.TopButtonPrint, Me.TopButtonUndo, Me.TopButtonRedo, Me.QatCustomizeItem1})
        Me.RibbonControlMain.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.RibbonTabHome, Me.RibbonTabView})
        Me.RibbonControlMain.Name = "RibbonControlMain"
        Me.RibbonControlMain.Size = New System.Drawing.Size(925, 110)
        '
        'RibbonPanel1
        '
        Me.RibbonPanel1.Controls.Add(Me.RibbonBarClipardBord)
        Me.RibbonPanel1.Controls.Add(Me.RibbonBarFormat)
        Me.RibbonPanel1.Controls.Add(Me.RibbonBarInsert)
        Me.RibbonPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel1.Name = "RibbonPanel1"
        '
        'RibbonBarClipardBord
        '
        Me.ItemContainerClipardBord.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainerClipardBord.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonCut, Me.ButtonCopy})
        Me.RibbonBarClipardBord.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ButtonPaste, Me.ItemContainerClipardBord, Me.ButtonFind})
        Me.RibbonBarClipardBord.Name = "RibbonBarClipardBord"
        Me.RibbonBarClipardBord.Text = "剪贴板"
        Me.ButtonPaste.Text = "粘贴"
        Me.ButtonCut.Text = "剪切"
        Me.ButtonCopy.Text = "复制"
        '
        'RibbonBarFormat
        '
        Me.ComboFontSize1.Text = "9"
        Me.ComboFontSize2.Text = "12"
        Me.ComboFontSize3.Text = "18"
        Me.ComboFontSize4.Text = "24"
        Me.ComboFontSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboFontSize.Items.AddRange(New Object() {Me.ComboFontSize1, Me.ComboFontSize2, Me.ComboFontSize3, Me.ComboFontSize4})
        Me.ComboFontSize.Size = New System.Drawing.Size(50, 23)
        Me.ComboFontSize.ToolTipText = "字号"
        Me.ComboFontStyle.ToolTipText = "字体"
        Me.ItemContainerFormatCombo.SubItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ComboFontStyle, Me.ComboFontSize})
        Me.ButtonBold.AutoCheckOnClick = True
        Me.ButtonBold.Text = "加粗"
        Me.ButtonItalic.AutoCheckOnClick = True
        Me.ButtonItalic.Text = "倾斜"
        Me.ButtonUnderLine.AutoCheckOnClick = True
        Me.ButtonUnderLine.Text = "下划线"
        Me.ButtonStrikoutLine.AutoCheckOnClick = True
        Me.ButtonStrikoutLine.Text = "删除线"
        Me.ButtonLeft.Text = "左对齐"
        Me.ButtonCenter.Text = "居中"
        Me.ButtonRight.Text = "右对齐"
        Me.ButtonBullets.AutoCheckOnClick = True
        Me.ButtonBullets.Text = "项目符号"
        Me.ButtonSuperScript.AutoCheckOnClick = True
        Me.ButtonSuperScript.Text = "上标"
        Me.TextBoxSuperScript.Size = New System.Drawing.Size(30, 23)
        Me.TextBoxSuperScript.Text = "10"
        Me.TextBoxSuperScript.ToolTipText = "上标边距"
        Me.ButtonSubScript.AutoCheckOnClick = True
        Me.ButtonSubScript.Text = "下标"
        Me.TextBoxSubScript.Size = New System.Drawing.Size(30, 23)
        Me.TextBoxSubScript.Text = "-10"
        Me.TextBoxSubScript.ToolTipText = "下标边距"
        Me.ButtonFont.Text = "字体"
        Me.ColorPickerFontColor.Text = "字体颜色"
        Me.ItemContainerFormatButton.SubItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ButtonBold, Me.ButtonItalic, Me.ButtonUnderLine, Me.ButtonStrikoutLine, Me.ButtonLeft, Me.ButtonCenter, Me.ButtonRight, Me.ButtonBullets, Me.ButtonSuperScript, Me.TextBoxSuperScript, Me.ButtonSubScript, Me.TextBoxSubScript, Me.ButtonFont, Me.ColorPickerFontColor})
        Me.ItemContainerFormat.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainerFormat.SubItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ItemContainerFormatCombo, Me.ItemContainerFormatButton})
        Me.RibbonBarFormat.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ItemContainerFormat})
        Me.RibbonBarFormat.Name = "RibbonBarFormat"
        Me.RibbonBarFormat.Text = "格式"
        '
        'RibbonBarInsert
        '
        Me.ButtonInsertImage.Text = "插入图片"
        Me.ButtonFind.Text = "查找"
        Me.RibbonBarInsert.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonInsertImage})
        Me.RibbonBarInsert.Name = "RibbonBarInsert"
        Me.RibbonBarInsert.Text = "插入"
        '
        'RibbonPanel2
        '
        Me.RibbonPanel2.Controls.Add(Me.RibbonBarZoom)
        Me.RibbonPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel2.Name = "RibbonPanel2"
        '
        'RibbonBarZoom
        '
        Me.ButtonZoom25.Text = "25%"
        Me.ButtonZoom50.Text = "50%"
        Me.ButtonZoom75.Text = "75%"
        Me.ButtonZoom100.Text = "100%"
        Me.ButtonZoom150.Text = "150%"
        Me.ButtonZoom200.Text = "200%"
        Me.ButtonZoom.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonZoom25, Me.ButtonZoom50, Me.ButtonZoom75, Me.ButtonZoom100, Me.ButtonZoom150, Me.ButtonZoom200})
        Me.ButtonZoom.Text = "显示比例"
        Me.TextBoxZoom.Text = "100"
        Me.TextBoxZoom.ToolTipText = "在此输入缩放比例不包含%"
        Me.ButtonStyleOffice2007Blue.Text = "Office 2007 蓝色"
        Me.ButtonStyleOffice2007Black.Text = "Office 2007 黑色"
        Me.ButtonStyleOffice2007Silver.Text = "Office 2007 银色"
        Me.ButtonStyleOffice2010Blue.Text = "Office 2010 蓝色"
        Me.ButtonStyleOffice2010Black.Text = "Office 2010 黑色"
        Me.ButtonStyleOffice2010Silver.Text = "Office 2010 银色"
        Me.ButtonStyleWin7.Text = "Windows 7"
        Me.ButtonStyleVS2010.Text = "Visual Studio 2010"
        Me.ButtonStyleWin8.Text = "Windows 8"
        Me.ButtonChangeStyle.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonStyleOffice2007Blue, Me.ButtonStyleOffice2007Black, Me.ButtonStyleOffice2007Silver, Me.ButtonStyleOffice2010Blue, Me.ButtonStyleOffice2010Black, Me.ButtonStyleOffice2010Silver, Me.ButtonStyleWin7, Me.ButtonStyleVS2010, Me.ButtonStyleWin8})
        Me.ButtonChangeStyle.Text = "样式"
        Me.RibbonBarZoom.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ButtonZoom, Me.TextBoxZoom, Me.ButtonChangeStyle})
        Me.RibbonBarZoom.Name = "RibbonBarZoom"
        Me.RibbonBarZoom.Text = "显示比例"
        '
        'StartButton
        '
        Me.StartButtonItemNew.Text = "新建"
        Me.StartButtonItemOpen.Text = "打开..."
        Me.StartButtonItemSave.Text = "保存"
        Me.StartButtonItemSaveAs.Text = "另存为..."
        Me.StartButtonItemSaveAll.Text = "全部保存"
        Me.StartButtonItemPageSetting.Text = "页面设置..."
        Me.StartButtonItemPrint.Text = "打印..."
        Me.StartButtonItemPrintPreview.Text = "打印预览..."
        Me.StartButtonItemDeleteFileFormDisk.Text = "从硬盘上删除此文件..."
        Me.ItemContainerStartButtonLeft.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainerStartButtonLeft.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.StartButtonItemNew, Me.StartButtonItemOpen, Me.StartButtonItemSave, Me.StartButtonItemSaveAs, Me.StartButtonItemSaveAll, Me.StartButtonItemPageSetting, Me.StartButtonItemPrint, Me.StartButtonItemPrintPreview, Me.StartButtonItemDeleteFileFormDisk})
        Me.StartButtonRecentDoc.Text = "最近使用的文档"
        Me.GalleryContainerStartButtonRight.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.GalleryContainerStartButtonRight.SubItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StartButtonRecentDoc})
        Me.ItemContainerStartButtonMain.SubItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ItemContainerStartButtonLeft, Me.GalleryContainerStartButtonRight})
        Me.StartButtonButtomItemOption.Text = "选项"
        Me.StartButtonButtomItemAbout.Text = "关于"
        Me.StartButtonButtomItemExit.Text = "退出"
        Me.ItemContainerStartButtonButtom.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.StartButtonButtomItemOption, Me.StartButtonButtomItemAbout, Me.StartButtonButtomItemExit})
        Me.ItemContainerStartButton.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainerStartButton.SubItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ItemContainerStartButtonMain, Me.ItemContainerStartButtonButtom})
        Me.StartButton.SubItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ItemContainerStartButton})
        Me.StartButton.Text = "文件"
        '
        'TopButton
        '
        Me.TopButtonNew.Text = "新建"
        Me.TopButtonOpen.Text = "打开"
        Me.TopButtonSave.Text = "保存"
        Me.TopButtonPrint.Text = "打印"
        Me.TopButtonUndo.Text = "撤销"
        Me.TopButtonRedo.Text = "重做"
        Me.QatCustomizeItem1.Text = "▾"
        '
        'RibbonTab
        '
        Me.RibbonTabHome.Checked = True
        Me.RibbonTabHome.Panel = Me.RibbonPanel1
        Me.RibbonTabHome.Text = "开始"
        Me.RibbonTabView.Panel = Me.RibbonPanel2
        Me.RibbonTabView.Text = "视图"
        '
        'TabMain
        '
        Me.TabMain.CloseButtonVisible = True
        Me.TabMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.TabMain.MdiForm = Me
        Me.TabMain.MdiTabbedDocuments = True
        Me.TabMain.Name = "TabMain"
        Me.TabMain.SelectedTabFont = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold)
        '
        'tvwFile
        '
        Me.tvwFile.Dock = System.Windows.Forms.DockStyle.Left
        Me.tvwFile.ImageList = Me.imgFileXP
        Me.tvwFile.LabelEdit = True
        Me.tvwFile.Name = "tvwFile"
        Me.tvwFile.ShowNodeToolTips = True
        Me.tvwFile.Size = New System.Drawing.Size(178, 395)
        '
        'imgFileXP
        '
        Me.imgFileXP.ImageStream = CType(resources.GetObject("imgFileXP.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgFileXP.TransparentColor = System.Drawing.Color.Transparent
        '
        'imgFileClassic
        '
        Me.imgFileClassic.ImageStream = CType(resources.GetObject("imgFileClassic.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgFileClassic.TransparentColor = System.Drawing.Color.Transparent
        '
        'StatusBar
        '
        Me.LabelStatus.Spring = True
        Me.LabelStatus.Text = "就绪"
        Me.LabelStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelCapsLock.Text = "大写"
        Me.LabelNumber.Text = "数字"
        Me.LabelInsert.Text = "插入"
        Me.LabelUserName.Text = "计算机名\用户名"
        Me.LabelTimeAndDate.Text = "时间和日期"
        Me.SliderZoom.Maximum = 200
        Me.SliderZoom.Minimum = 10
        Me.SliderZoom.Value = 100
        Me.SliderZoom.Text = "100%"
        Me.StatusBar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.StatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LabelStatus, Me.LabelCapsLock, Me.LabelNumber, Me.LabelInsert, Me.LabelUserName, Me.LabelTimeAndDate, Me.SliderZoom})
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Size = New System.Drawing.Size(925, 28)
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.ShowReadOnly = True
        '
        'tmrMain
        '
        Me.tmrMain.Enabled = True
        Me.tmrMain.Interval = 10
        '
        'tmrKeysStatus
        '
        Me.tmrKeysStatus.Enabled = True
        '
        'tmrTimeAndDate
        '
        Me.tmrTimeAndDate.Enabled = True
        Me.tmrTimeAndDate.Interval = 1000
        '
        'tmrChangeStatusText
        '
        Me.tmrChangeStatusText.Interval = 3000
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(925, 560)
        Me.Controls.Add(Me.tvwFile)
        Me.Controls.Add(Me.TabMain)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.RibbonControlMain)
        Me.IsMdiContainer = True
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "小小编辑器"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    ''' <summary>
    ''' Every field here is WithEvents, so a handler declared with Handles on one of them stays tied
    ''' to whatever object the field holds. Assigning a new control moves the handler to it, and
    ''' assigning Nothing detaches it. Friend access lets any code in the same assembly reach these
    ''' controls directly, not only this form.
    ''' </summary>
    Friend WithEvents RibbonControlMain As DevComponents.DotNetBar.RibbonControl
    Friend WithEvents RibbonPanel1 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents RibbonBarClipardBord As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents StartButton As DevComponents.DotNetBar.Office2007StartButton
    Friend WithEvents ItemContainerStartButton As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ItemContainerStartButtonMain As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ItemContainerStartButtonLeft As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents StartButtonItemNew As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents StartButtonItemOpen As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents StartButtonItemSave As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents StartButtonItemSaveAll As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents GalleryContainerStartButtonRight As DevComponents.DotNetBar.GalleryContainer
    Friend WithEvents ItemContainerStartButtonButtom As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents StartButtonButtomItemOption As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents StartButtonButtomItemExit As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonTabHome As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents TopButtonNew As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents QatCustomizeItem1 As DevComponents.DotNetBar.QatCustomizeItem
    Friend WithEvents StatusBar As DevComponents.DotNetBar.Bar
    Friend WithEvents LabelStatus As DevComponents.DotNetBar.LabelItem
    ''' <summary>
    ''' These three status items are declared as ButtonItem, not LabelItem like LabelStatus, so code
    ''' using them works against ButtonItem members. Changing the declared type changes which
    ''' members that code can reach.
    ''' </summary>
    Friend WithEvents LabelCapsLock As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents LabelNumber As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents LabelInsert As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents SliderZoom As DevComponents.DotNetBar.SliderItem
    Friend WithEvents StartButtonRecentDoc As DevComponents.DotNetBar.LabelItem
    Friend WithEvents RibbonBarInsert As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents RibbonBarFormat As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents ButtonPaste As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ItemContainerClipardBord As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ButtonCut As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonCopy As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents StartButtonItemPrint As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents StartButtonItemPrintPreview As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents StartButtonItemSaveAs As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents StartButtonItemDeleteFileFormDisk As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents TopButtonOpen As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents TopButtonSave As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents TopButtonPrint As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonInsertImage As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ItemContainerFormat As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ItemContainerFormatCombo As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ComboFontStyle As DevComponents.DotNetBar.ComboBoxItem
    Friend WithEvents ComboFontSize As DevComponents.DotNetBar.ComboBoxItem
    Friend WithEvents ItemContainerFormatButton As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ButtonBold As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItalic As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonUnderLine As DevComponents.DotNetBar.ButtonItem
#Region "Windows Form Designer generated code"

    ''' <summary>
    ''' WithEvents lets event handlers attach through Handles clauses. Removing it, or renaming a
    ''' field without updating every Handles clause and designer assignment that names it, stops the
    ''' code compiling.
    ''' </summary>
    Friend WithEvents ButtonStrikoutLine As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonLeft As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonCenter As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonRight As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonBullets As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonFont As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ColorPickerFontColor As DevComponents.DotNetBar.ColorPickerDropDown
    Friend WithEvents TopButtonUndo As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents TopButtonRedo As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonPanel2 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents RibbonTabView As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents RibbonBarZoom As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents ButtonZoom As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonZoom25 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonZoom75 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonZoom50 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonZoom100 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonZoom150 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonZoom200 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents TextBoxZoom As DevComponents.DotNetBar.TextBoxItem
    Friend WithEvents TabMain As DevComponents.DotNetBar.TabStrip
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' These are Windows Forms timers, so Tick runs on the UI thread and the handlers can update
    ''' ribbon and status controls directly without marshalling.
    ''' </summary>
    Friend WithEvents tmrMain As System.Windows.Forms.Timer
    Friend WithEvents tmrKeysStatus As System.Windows.Forms.Timer
    Friend WithEvents tmrTimeAndDate As System.Windows.Forms.Timer
    Friend WithEvents tmrChangeStatusText As System.Windows.Forms.Timer
    Friend WithEvents FontDialog As System.Windows.Forms.FontDialog
    Friend WithEvents ButtonFind As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonChangeStyle As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonStyleOffice2007Blue As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonStyleOffice2007Black As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonStyleOffice2007Silver As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonStyleOffice2010Blue As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonStyleOffice2010Black As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonStyleOffice2010Silver As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonStyleWin7 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonStyleVS2010 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonStyleWin8 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents SuperTooltip As DevComponents.DotNetBar.SuperTooltip
    ''' <summary>
    ''' Each font size entry is a separate ComboItem field, so adding or removing a size means
    ''' adding or removing a field here as well as the item itself.
    ''' </summary>
    Friend WithEvents ComboFontSize1 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboFontSize2 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboFontSize3 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboFontSize4 As DevComponents.Editors.ComboItem
#End Region
    Friend WithEvents ButtonSuperScript As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents TextBoxSuperScript As DevComponents.DotNetBar.TextBoxItem
    Friend WithEvents ButtonSubScript As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents TextBoxSubScript As DevComponents.DotNetBar.TextBoxItem
    Friend WithEvents LabelUserName As DevComponents.DotNetBar.LabelItem
    Friend WithEvents LabelTimeAndDate As DevComponents.DotNetBar.LabelItem
    Friend WithEvents StartButtonItemPageSetting As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents StartButtonButtomItemAbout As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents tvwFile As System.Windows.Forms.TreeView
    Friend WithEvents imgFileXP As System.Windows.Forms.ImageList
    Friend WithEvents imgFileClassic As System.Windows.Forms.ImageList
End Class
