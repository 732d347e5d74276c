Imports DevComponents.DotNetBar

Partial Public Class frmMain
    Inherits Office2007RibbonForm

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


End Class
