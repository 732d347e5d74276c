Partial Public Class frmMain
  Inherits DevComponents.DotNetBar.Office2007RibbonForm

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
End Class
