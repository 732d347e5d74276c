Imports DevComponents.DotNetBar, DevComponents.DotNetBar.Controls, DevComponents.Editors
Imports System.IO, System.Text.Encoding

Partial Public Class frmMain
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    ''' <summary>
    ''' The main ribbon window hosts the MDI documents and routes ribbon, quick-access and
    ''' start-menu commands to shared procedures. Zoom is kept in step across the typed box, the
    ''' slider and six preset buttons, with the slider handler doing most of the work. Four timers
    ''' poll state: one toggles command availability when a document opens or closes, one mirrors
    ''' the lock keys, one shows the clock, and one resets the status text once. ActiveRichTextBox
    ''' is fetched again from the active child's "rtxmain" control before each use, so no handler
    ''' relies on a value left by another.
    ''' </summary>
    Dim ActiveRichTextBox As RichTextBox
    Private RenameFileOrDirOldName As String                                        'Windows系统文件\文件夹重命名前文件(夹)旧名称
    Private IsShowVolumeLabel As Boolean                                            '是否显示卷标
    Private OpenFileStyle As String                                                 'Windows系统文件\文件夹打开方式

    ''' <summary>
    ''' Only the Enter key applies a typed zoom, so the box can hold partial text while the user
    ''' types.
    ''' </summary>
    Private Sub TextBoxZoom_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBoxZoom.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' With no active document this throws, and the Catch below resets the box to 100.
                ActiveRichTextBox = Me.ActiveMdiChild.Controls.Item("rtxmain")
                ' The implicit conversion throws on non-numeric or empty text, and the Catch below
                ' then resets the box to 100.
                Dim zoompercent As Single = TextBoxZoom.Text
                ' Both bounds are exclusive, matching the RichTextBox ZoomFactor range of 1/64 to
                ' 64. For example, 150 becomes 1.5.
                If zoompercent < 6400 And zoompercent > 1.5625 Then
                    ' The zoom is applied before the slider is moved, so a value above the
                    ' slider's range still reaches the document.
                    ActiveRichTextBox.ZoomFactor = zoompercent / 100
                    ' All presets are cleared first, so a typed value that is not a preset leaves
                    ' none checked.
                    ButtonZoom25.Checked = False
                    ButtonZoom50.Checked = False
                    ButtonZoom75.Checked = False
                    ButtonZoom100.Checked = False
                    ButtonZoom150.Checked = False
                    ButtonZoom200.Checked = False
                    ' The slider stops at 200, so a typed 300 zooms the text to 3.0 but puts the
                    ' slider at 200.
                    If zoompercent <= 200 Then SliderZoom.Value = zoompercent Else SliderZoom.Value = 200
                Else
                    MessageBox.Show("缩放比例必须大于 1.5625% 并小于 6400%", "错误", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' An out-of-range value leaves the document's zoom as it was, and only the
                    ' text is reset.
                    TextBoxZoom.Text = 100
                End If
            End If
        Catch ex As Exception
            ' Only the text is reset, and the current zoom stays as it was.
            TextBoxZoom.Text = 100
        End Try
    End Sub

    ''' <summary>
    ''' Preset buttons also arrive here by setting the slider, so this handler alone applies the
    ''' zoom and the check marks for them.
    ''' </summary>
    Private Sub SliderZoom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SliderZoom.ValueChanged
        ' Writing the text box from code does not raise its KeyDown handler, so this does not
        ' start another zoom pass.
        TextBoxZoom.Text = SliderZoom.Value
        ' The text box gets the bare number, while the slider label gets a percent sign.
        SliderZoom.Text = SliderZoom.Value & "%"
        ' The slider value is a percentage, so 75 gives 0.75. It zooms the active document, or the
        ' last one made while none is active.
        ActiveRichTextBox = If(Me.ActiveMdiChild, NewForm).Controls.Item("rtxmain")
        ActiveRichTextBox.ZoomFactor = SliderZoom.Value / 100
        ' At most one preset button is checked, and only when the value exactly equals that
        ' preset.
        Select Case SliderZoom.Value
            ' Each branch checks one preset and clears the other five, and Case Else clears all
            ' six for values in between, such as 120.
            Case 25
                ButtonZoom25.Checked = True
                ButtonZoom50.Checked = False
                ButtonZoom75.Checked = False
                ButtonZoom100.Checked = False
                ButtonZoom150.Checked = False
                ButtonZoom200.Checked = False
            Case 50
                ButtonZoom50.Checked = True
                ButtonZoom25.Checked = False
                ButtonZoom75.Checked = False
                ButtonZoom100.Checked = False
                ButtonZoom150.Checked = False
                ButtonZoom200.Checked = False
            Case 75
                ButtonZoom75.Checked = True
                ButtonZoom25.Checked = False
                ButtonZoom50.Checked = False
                ButtonZoom100.Checked = False
                ButtonZoom150.Checked = False
                ButtonZoom200.Checked = False
            Case 100
                ButtonZoom100.Checked = True
                ButtonZoom25.Checked = False
                ButtonZoom50.Checked = False
                ButtonZoom75.Checked = False
                ButtonZoom150.Checked = False
                ButtonZoom200.Checked = False
            Case 150
                ButtonZoom150.Checked = True
                ButtonZoom25.Checked = False
                ButtonZoom50.Checked = False
                ButtonZoom75.Checked = False
                ButtonZoom100.Checked = False
                ButtonZoom200.Checked = False
            Case 200
                ButtonZoom200.Checked = True
                ButtonZoom25.Checked = False
                ButtonZoom50.Checked = False
                ButtonZoom75.Checked = False
                ButtonZoom100.Checked = False
                ButtonZoom150.Checked = False
            Case Else
                ButtonZoom25.Checked = False
                ButtonZoom50.Checked = False
                ButtonZoom75.Checked = False
                ButtonZoom100.Checked = False
                ButtonZoom150.Checked = False
                ButtonZoom200.Checked = False
        End Select

    End Sub

    ''' <summary>
    ''' The colour goes to the current selection in the active document, or sets the colour for text
    ''' typed next when nothing is selected.
    ''' </summary>
    Private Sub ColorPickerFontColor_SelectedColorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColorPickerFontColor.SelectedColorChanged
        ' With no active document there is no selection to colour.
        If Me.ActiveMdiChild Is Nothing Then Exit Sub
        ActiveRichTextBox = Me.ActiveMdiChild.Controls.Item("rtxmain")
        ' When no colour is picked (Color.Empty) the selection is left unchanged.
        If ColorPickerFontColor.SelectedColor <> Color.Empty Then
            ActiveRichTextBox.SelectionColor = ColorPickerFontColor.SelectedColor
        Else
            Exit Sub
        End If
    End Sub

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The font list is filled once at load with the names of every installed font family.
        For Each family As FontFamily In FontFamily.Families
            ComboFontStyle.Items.Add(family.Name)
        Next
        LoadFileView()
        LabelUserName.Text = My.Computer.Name & "\" & Environment.UserName
        ' GetValue gives Nothing when the key or value is missing, and If(..., False) turns that
        ' into False; a stored value is then converted to Boolean, so 1 gives True and 0 gives
        ' False.
        Me.TopMost = If(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "TopMostForm", Nothing), False)
        ' A blank document is opened at start only when the NewFileWhenStart option is set.
        If If(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "NewFileWhenStart", Nothing), False) Then NewDoc()
        ' The timer only changes the commands when their state differs from whether a document is
        ' open, so the state is set here once before the first tick.
        ToolBarButtonAndMenuItemEnabled(Me.ActiveMdiChild IsNot Nothing)
    End Sub

    ' 文档打开或关闭后设置命令的使能状态；纯文本文档不能设置格式。
    Private Sub tmrMain_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrMain.Tick
        Dim opened As Boolean = Me.ActiveMdiChild IsNot Nothing
        ' TopButtonSave.Enabled marks whether the commands are currently on, so
        ' ToolBarButtonAndMenuItemEnabled runs only when that differs, for example after the last
        ' document closes.
        If TopButtonSave.Enabled <> opened Then ToolBarButtonAndMenuItemEnabled(opened)
        ' Formatting is allowed for .rtf files and for new documents titled "未命名文件". FormatEnabled
        ' is called only on a mismatch, so moving from an .rtf file to a .txt file finds the
        ' ribbon on and the rule false, and turns it off.
        If opened AndAlso RibbonBarFormat.Enabled <> (GetActiveFileExtension.EndsWith(".rtf") Or Me.ActiveMdiChild.Text.StartsWith("未命名文件")) Then FormatEnabled(Not RibbonBarFormat.Enabled)
    End Sub

    Private Sub tmrChangeStatusText_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrChangeStatusText.Tick
        ' The timer stops itself after one tick, so each start of it gives one reset of the status
        ' text to "就绪".
        LabelStatus.Text = "就绪"
        tmrChangeStatusText.Enabled = False
    End Sub

    Private Sub tmrTimeAndDate_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrTimeAndDate.Tick
        ' HH gives a 24-hour clock, so 3 PM shows as 15.
        LabelTimeAndDate.Text = Now.ToString("yyyy-MM-dd HH:mm:ss")
    End Sub

    ''' <summary>
    ''' Most handlers from here to ButtonInsertImage_Click only forward to a shared procedure.
    ''' Several, like this one, serve both a start-menu item and a quick-access button.
    ''' </summary>
    Private Sub StartButtonItemNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StartButtonItemNew.Click, TopButtonNew.Click
        NewDoc()
    End Sub

    Private Sub StartButtonItemOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StartButtonItemOpen.Click, TopButtonOpen.Click
        OpenFile()
    End Sub

    Private Sub StartButtonItemSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StartButtonItemSave.Click, TopButtonSave.Click
        SaveFile()
    End Sub

    Private Sub StartButtonItemSaveAs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StartButtonItemSaveAs.Click
        SaveAsFile()
    End Sub

    Private Sub StartButtonItemSaveAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StartButtonItemSaveAll.Click
        SaveAllFile()
    End Sub

    Private Sub StartButtonItemPageSetting_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StartButtonItemPageSetting.Click
        PageSetting()
    End Sub

    Private Sub StartButtonItemPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StartButtonItemPrint.Click, TopButtonPrint.Click
        PrintFile()
    End Sub

    Private Sub StartButtonItemPrintPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StartButtonItemPrintPreview.Click
        PrintPreview()
    End Sub

    Private Sub StartButtonItemDeleteFileFormDisk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StartButtonItemDeleteFileFormDisk.Click
        DeleteFileFormDisk()
    End Sub

    Private Sub StartButtonButtomItemOption_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StartButtonButtomItemOption.Click
        ' ShowDialog blocks this form until the options dialog closes.
        frmOptions.ShowDialog()
    End Sub

    Private Sub StartButtonButtomItemAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StartButtonButtomItemAbout.Click
        frmAbout.ShowDialog()
    End Sub

    Private Sub StartButtonButtomItemExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StartButtonButtomItemExit.Click
        Me.Close()
    End Sub

    Private Sub TopButtonUndo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TopButtonUndo.Click
        Undo()
    End Sub

    Private Sub TopButtonRedo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TopButtonRedo.Click
        Redo()
    End Sub

    Private Sub ButtonCut_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCut.Click
        Cut()
    End Sub

    Private Sub ButtonCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCopy.Click
        Copy()
    End Sub

    Private Sub ButtonPaste_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonPaste.Click
        Paste()
    End Sub

    Private Sub ButtonFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonFind.Click
        Find()
    End Sub

    Private Sub ComboFontStyle_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboFontStyle.SelectedIndexChanged
        ChangeFontStyle()
    End Sub

    Private Sub ComboFontSize_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboFontSize.SelectedIndexChanged
        ChangeFontSize()
    End Sub

    Private Sub ButtonBold_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonBold.Click
        Bold()
    End Sub

    Private Sub ButtonItalic_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonItalic.Click
        Italic()
    End Sub

    Private Sub ButtonUnderLine_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonUnderLine.Click
        UnderLine()
    End Sub

    Private Sub ButtonStrikoutLine_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonStrikoutLine.Click
        StrikoutLine()
    End Sub

    Private Sub ButtonLeft_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonLeft.Click
        LeftAlignText()
    End Sub

    Private Sub ButtonCenter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCenter.Click
        CenterAlignText()
    End Sub

    Private Sub ButtonRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonRight.Click
        RightAlignText()
    End Sub

    Private Sub ButtonBullets_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonBullets.Click
        Bullets()
    End Sub

    Private Sub ButtonSuperScript_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSuperScript.Click
        ' Superscript and subscript exclude each other, so the other button is cleared first. The
        ' clicked button's current Checked state is then passed on.
        ButtonSubScript.Checked = False
        SuperScript(ButtonSuperScript.Checked)
    End Sub

    Private Sub ButtonSubScript_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSubScript.Click
        ButtonSuperScript.Checked = False
        SubScript(ButtonSubScript.Checked)
    End Sub

    Private Sub ButtonFont_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonFont.Click
        ShowFontDialog()
    End Sub

    Private Sub ButtonInsertImage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonInsertImage.Click
        InsertImage()
    End Sub

    ' 预设比例经由滑块缩放，滑块同时勾选对应的按钮。
    Private Sub ButtonZoom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonZoom25.Click, ButtonZoom50.Click, ButtonZoom75.Click, ButtonZoom100.Click, ButtonZoom150.Click, ButtonZoom200.Click
        ' A preset's caption such as "150%" loses its trailing percent sign and converts to 150,
        ' and the slider's ValueChanged handler then zooms the document.
        SliderZoom.Value = sender.Text.TrimEnd("%"c)
    End Sub

    Private Sub tmrKeysStatus_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrKeysStatus.Tick
        ' GetKeyState sets the low bit when a key is toggled on, so And 1 gives 1 for on and 0 for
        ' off, whether or not the key is held down.
        CaspLockKeyStatus = GetKeyState(Keys.CapsLock) And 1
        NumLockKeyStatus = GetKeyState(Keys.NumLock) And 1
        InsertKeyStatus = GetKeyState(Keys.Insert) And 1
        ' A nonzero status converts to True, so a label is checked while its key is toggled on.
        LabelCapsLock.Checked = CaspLockKeyStatus
        LabelNumber.Checked = NumLockKeyStatus
        LabelInsert.Checked = InsertKeyStatus
    End Sub

    Private Sub LabelKeys_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelCapsLock.Click, LabelNumber.Click, LabelInsert.Click
        ' Any sender other than the Caps Lock or Num Lock label falls through to Insert.
        Dim key As Keys = If(sender Is LabelCapsLock, Keys.CapsLock, If(sender Is LabelNumber, Keys.NumLock, Keys.Insert))
        ' A synthesized press and release flips the key's toggle state. The label shows the change
        ' at the next tmrKeysStatus tick, not at once.
        keybd_event(key, 0, KEYSTATUS_KEYDOWN, 0)
        keybd_event(key, 0, KEYSTATUS_KEYUP, 0)
    End Sub

    Private Sub ButtonStyle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonStyleOffice2007Blue.Click, ButtonStyleOffice2007Black.Click, ButtonStyleOffice2007Silver.Click, ButtonStyleOffice2010Blue.Click, ButtonStyleOffice2010Black.Click, ButtonStyleOffice2010Silver.Click, ButtonStyleWin7.Click, ButtonStyleVS2010.Click, ButtonStyleWin8.Click
        ' Select Case True runs the first case whose test is true, so only the button that raised
        ' the click chooses the style.
        Select Case True
            Case sender Is ButtonStyleOffice2007Blue : StyleManager.Style = eStyle.Office2007Blue
            Case sender Is ButtonStyleOffice2007Black : StyleManager.Style = eStyle.Office2007Black
            Case sender Is ButtonStyleOffice2007Silver : StyleManager.Style = eStyle.Office2007Silver
            Case sender Is ButtonStyleOffice2010Blue : StyleManager.Style = eStyle.Office2010Blue
            Case sender Is ButtonStyleOffice2010Black : StyleManager.Style = eStyle.Office2010Black
            Case sender Is ButtonStyleOffice2010Silver : StyleManager.Style = eStyle.Office2010Silver
            Case sender Is ButtonStyleWin7 : StyleManager.Style = eStyle.Windows7Blue
            Case sender Is ButtonStyleVS2010 : StyleManager.Style = eStyle.VisualStudio2010Blue
            Case sender Is ButtonStyleWin8 : StyleManager.Style = eStyle.Metro
        End Select
    End Sub

End Class
