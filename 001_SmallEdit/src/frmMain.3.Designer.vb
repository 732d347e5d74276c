Partial Class frmMain
    Inherits System.Windows.Forms.Form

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
