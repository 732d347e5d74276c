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

End Class
