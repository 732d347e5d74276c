Imports DevComponents.DotNetBar
Imports MainRibbon = SmallEdit_Ribbon.frmMain

''' <summary>SmallEditRibbon (002): each job through the ribbon's frmMain as the program joins it.</summary>
Public Class SmallEditRibbonTests
    Implements IDisposable

    ''' <summary>
    ''' The frmMain under test; Restart swaps in a new instance, so a test must read Main again
    ''' after calling it rather than keep an earlier form.
    ''' </summary>
    Private Main As MainRibbon

    ''' <summary>
    ''' xUnit builds a new instance of this class for each test, so every test starts from cleared
    ''' options and a freshly shown main form.
    ''' </summary>
    Public Sub New()
        ' Options are cleared before the form is built because it applies stored options as it
        ' starts, as StoredOptionsTakeEffectAtStart shows.
        ClearOptions()
        Restart()
    End Sub

    Private Sub Restart()
        Run(Sub()
                ' Assigning Nothing to a My.Forms default instance disposes the form held there,
                ' so the read of frmMain below builds a new one.
                Global.SmallEdit_Ribbon.My.MyProject.Forms.frmMain = Nothing
                Global.SmallEdit_Ribbon.My.MyProject.Forms.frmOptions = Nothing
                ' As in a new process: the slider zooms this form until a document is active.
                SmallEdit_Ribbon.ModuleMain.NewForm = New SmallEdit_Ribbon.frmDoc
                ' Reading the cleared default instance creates the new frmMain.
                Main = Global.SmallEdit_Ribbon.My.MyProject.Forms.frmMain
                Main.Show()
            End Sub)
    End Sub

    ''' <summary>
    ''' xUnit calls Dispose after each test; clearing frmMain disposes the form so no window is left
    ''' over for the next test.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        EndWatches()
        Run(Sub() Global.SmallEdit_Ribbon.My.MyProject.Forms.frmMain = Nothing)
    End Sub

    ''' <summary>
    ''' Throws when no document is active, since ActiveMdiChild is then Nothing; tests read it only
    ''' after opening or creating one.
    ''' </summary>
    Private ReadOnly Property Box As RichTextBox
        Get
            Return Main.ActiveMdiChild.Controls("rtxMain")
        End Get
    End Property

    ''' <summary>
    ''' Creates the document through the quick-access New button, so the test goes the way a user
    ''' would, then fills it with the given text.
    ''' </summary>
    Private Sub NewDocument(ByVal text As String)
        Main.TopButtonNew.PerformClick()
        Box.Text = text
        Settle()
    End Sub

    ''' <summary>
    ''' Opens through the program's own module routine with no dialog, for tests where the way the
    ''' file is chosen is not what is checked.
    ''' </summary>
    Private Sub Open(ByVal path As String)
        SmallEdit_Ribbon.ModuleMain.OpenFile(path)
        Settle()
    End Sub

#Region "文件"
    <Fact>
    Public Sub StartShowsTheRibbonFileViewAndFontsWithNoDocumentOpen()
        Run(Sub()
                ' The first drive node is the root "/", shown with no volume label because the
                ' options were cleared.
                Assert.Equal("/", Main.tvwFile.Nodes(0).Text)
                ' One combo entry is expected for each installed font family.
                Assert.Equal(FontFamily.Families.Length, Main.ComboFontStyle.Items.Count)
                Assert.Equal(Environment.MachineName & "\" & Environment.UserName, Main.LabelUserName.Text)
                Assert.True(Main.RibbonTabHome.Checked And Main.RibbonPanel1.Visible And Not Main.RibbonPanel2.Visible)
                ' With no document open, Save and the formatting bar have nothing to act on;
                ' CommandsFollowTheOpenDocuments checks that they turn on once one is open.
                Assert.False(Main.TopButtonSave.Enabled Or Main.RibbonBarFormat.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub StoredOptionsTakeEffectAtStart()
        ' Each entry is "name=value", e.g. "FileIconStyle=Classic" gives the name FileIconStyle
        ' and the value Classic; FileToopTips is spelled as the program reads it.
        For Each stored In {"NewFileWhenStart=True", "TopMostForm=True", "WordWrap=False", "FileVolumeLabel=True", "FileToopTips=False", "FileIconStyle=Classic"}
            SetOption(stored.Split("="c)(0), stored.Split("="c)(1))
        Next
        ' Restart is needed because these options are read as the form starts, not while it runs.
        Restart()
        Run(Sub()
                ' NewFileWhenStart makes an untitled document open at start.
                Assert.StartsWith("未命名文件", Main.ActiveMdiChild.Text)
                Assert.True(Main.TopMost)
                Assert.False(Box.WordWrap)
                ' With FileVolumeLabel on, the node text gets " (" + label + ")"; here the root's
                ' volume label is also "/", giving "/ (/)".
                Assert.Equal("/ (/)", Main.tvwFile.Nodes(0).Text)
                Assert.False(Main.tvwFile.ShowNodeToolTips)
                Assert.Same(Main.imgFileClassic, Main.tvwFile.ImageList)
            End Sub)
    End Sub

    <Fact>
    Public Sub NewFromTheStartMenuOpensADocumentWithItsTab()
        Run(Sub()
                Main.StartButtonItemNew.PerformClick()
                Assert.StartsWith("未命名文件", Main.ActiveMdiChild.Text)
                ' A tab is added when the new document becomes the active MDI child, and it
                ' carries the document's title.
                Assert.Contains(Main.TabMain.Items.Cast(Of ToolStripItem), Function(tab) tab.Text = Main.ActiveMdiChild.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub OpenLoadsPlainTextReadOnlyWhenCheckedAndReportsIt()
        ' The content looks like RTF, but the .txt file is expected to load as plain text, so the
        ' braces and backslash stay in Box.Text.
        Dim path As String = TextFile("b.txt", "{\rtf1 plain}")
        Run(Sub()
                ' Ticking ReadOnlyChecked is how the test asks for the read-only open.
                Main.OpenFileDialog.ReadOnlyChecked = True
                Answer(path)
                Main.TopButtonOpen.PerformClick()
                Assert.Equal("{\rtf1 plain}", Box.Text)
                Assert.True(Box.ReadOnly)
                Assert.Equal("已打开文件 " & path, Main.LabelStatus.Text)
                Settle()
                ' After settling, the formatting bar stays disabled because the document is
                ' read-only.
                Assert.False(Main.RibbonBarFormat.Enabled)
            End Sub)
        ' The status label is expected to return to 就绪 within 3.5 seconds of the open message.
        Wait(3500)
        Run(Sub() Assert.Equal("就绪", Main.LabelStatus.Text))
    End Sub

    <Fact>
    Public Sub AnUpperCaseRtfOpensAndSavesAsRichText()
        Dim path As String = TextFile("X.RTF", "{\rtf1\ansi X {\b bold}\par}")
        Dim other As String = TextFile("Y.RTF", "{\rtf1\ansi Y}")
        Run(Sub()
                Open(other)
                Assert.Equal("Y", Box.Text.Trim())
                Answer(path)
                Main.TopButtonOpen.PerformClick()
                Assert.Equal("X bold", Box.Text.Trim())
                Main.StartButtonItemSaveAll.PerformClick()
            End Sub)
        ' The saved file must start with the RTF header itself; a doubled backslash before rtf1
        ' would show the markup was read as plain text and then escaped when written as rich text.
        Assert.StartsWith("{\rtf1", File.ReadAllText(path))
        Assert.DoesNotContain("\\rtf1", File.ReadAllText(path))
    End Sub

    <Fact>
    Public Sub SaveAsksForAFileUnlessCancelledAndWritesTitledDocumentsBack()
        Dim path As String = IO.Path.Combine(NewFolder(), "a.rtf")
        Run(Sub()
                NewDocument("saved")
                ' The first save dialog is closed with no answer, so nothing is saved and the
                ' title keeps its " *".
                WhenDialog(Sub(dialog) dialog.Close())
                Main.TopButtonSave.PerformClick()
                Assert.EndsWith(" *", Main.ActiveMdiChild.Text)
                Answer(path)
                Main.TopButtonSave.PerformClick()
                ' Once saved, the title is the bare path with no " *".
                Assert.Equal(path, Main.ActiveMdiChild.Text)
                Assert.Equal("已保存文件 " & path, Main.LabelStatus.Text)
                Box.Text = "saved again"
                ' The document now has a path, so saving again writes to that same file, as the
                ' file checks after Run confirm.
                Main.StartButtonItemSave.PerformClick()
                Assert.Equal(path, Main.ActiveMdiChild.Text)
            End Sub)
        ' a.rtf is written as rich text, with the edited text inside it.
        Assert.StartsWith("{\rtf1", File.ReadAllText(path))
        Assert.Contains("saved again", File.ReadAllText(path))
    End Sub

    <Fact>
    Public Sub SaveAsWritesUnderTheNewName()
        Dim path As String = TextFile("a.txt", "first")
        Dim other As String = IO.Path.Combine(IO.Path.GetDirectoryName(path), "b.txt")
        Run(Sub()
                Open(path)
                Answer(other)
                Main.StartButtonItemSaveAs.PerformClick()
                Assert.Equal(other, Main.ActiveMdiChild.Text)
            End Sub)
        ' The new file gets the text of the opened one, unchanged.
        Assert.Equal("first", File.ReadAllText(other))
    End Sub

    <Fact>
    Public Sub SaveAllWritesEveryDocumentToItsOwnFile()
        Dim titled As String = TextFile("a.txt", "old")
        Dim untitled As String = IO.Path.Combine(IO.Path.GetDirectoryName(titled), "b.txt")
        Run(Sub()
                Open(titled)
                Box.Text = "titled text"
                NewDocument("untitled text")
                ' Only the untitled document needs a name; the titled one is written back to its
                ' own path.
                Answer(untitled)
                Main.StartButtonItemSaveAll.PerformClick()
                ' No document is left marked as changed once all are saved.
                Assert.DoesNotContain(Main.MdiChildren, Function(doc) doc.Text.EndsWith(" *"))
            End Sub)
        Assert.Equal("titled text", File.ReadAllText(titled))
        Assert.Equal("untitled text", File.ReadAllText(untitled))
    End Sub

    <Fact>
    Public Sub PreviewShowsTheDocumentAndPrintThenWritesIt()
        ' start is taken before anything is printed so that only output from this test is looked
        ' for.
        Dim start As Date = Date.Now
        Dim shown As Boolean
        Run(Sub()
                NewDocument("ribbon print")
                WhenShown(Of PrintPreviewDialog)(Sub(preview)
                                                     ' The preview must have been given a document to
                                                     ' show before it is closed.
                                                     shown = preview.PrintPreviewControl.Document IsNot Nothing
                                                     preview.Close()
                                                 End Sub)
                Main.StartButtonItemPrintPreview.PerformClick()
                Answer("")
                Main.TopButtonPrint.PerformClick()
            End Sub)
        Assert.True(shown)
        ' The printed file is read back with pdftotext, whose "-" writes to standard output; the
        ' form feed (12) and line feeds (10) that end its page are trimmed before comparing.
        Assert.Equal("ribbon print", Output("pdftotext", """" & PrintedSince(start) & """ -").Trim(ChrW(12), ChrW(10)))
    End Sub

    <Fact>
    Public Sub PageSetupLandscapeTurnsThePrintedPages()
        Dim start As Date = Date.Now
        Run(Sub()
                NewDocument("landscape")
                ChooseLandscape()
                Main.StartButtonItemPageSetting.PerformClick()
                Answer("")
                Main.StartButtonItemPrint.PerformClick()
            End Sub)
        ' The page setup chosen before printing must carry through to the printed file.
        Assert.True(IsLandscape(PrintedSince(start)))
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheFileOrRefusesAnUntitledDocument()
        Dim path As String = TextFile("gone.txt", "x")
        Run(Sub()
                Open(path)
                Main.StartButtonItemDeleteFileFormDisk.PerformClick()
                Settle()
                ' Deleting a titled document's file also closes that document, leaving no active
                ' child.
                Assert.Null(Main.ActiveMdiChild)
                NewDocument("x")
                Answer("")
                Main.StartButtonItemDeleteFileFormDisk.PerformClick()
                ' An untitled document has no file, so the delete is refused and the document
                ' stays open.
                Assert.NotNull(Main.ActiveMdiChild)
            End Sub)
        Assert.False(File.Exists(path))
    End Sub

    <Fact>
    Public Sub ExitClosesTheMainWindow()
        Run(Sub()
                Main.StartButtonButtomItemExit.PerformClick()
                ' Exit disposes the main form rather than only hiding it.
                Assert.True(Main.IsDisposed)
            End Sub)
    End Sub
#End Region

#Region "编辑"
    <Fact>
    Public Sub UndoAndRedoAnEdit()
        Run(Sub()
                NewDocument("")
                Box.SelectedText = "typed"
                Main.TopButtonUndo.PerformClick()
                ' Undo takes the typed text back out of the empty document, and redo puts it back.
                Assert.Equal("", Box.Text)
                Main.TopButtonRedo.PerformClick()
                Assert.Equal("typed", Box.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub CutCopyAndPasteReplaceTheSelection()
        Run(Sub()
                NewDocument("hello world")
                ' Trace: in "hello world" copy 0..5 ("hello"), select 6..11 ("world") and paste to
                ' get "hello hello", then cut 0..6, which puts "hello " on the clipboard.
                Box.Select(0, 5)
                Main.ButtonCopy.PerformClick()
                Box.Select(6, 5)
                Main.ButtonPaste.PerformClick()
                Assert.Equal("hello hello", Box.Text.TrimEnd())
                Box.Select(0, 6)
                Main.ButtonCut.PerformClick()
                Assert.Equal("hello ", Clipboard.GetText())
            End Sub)
    End Sub

    <Fact>
    Public Sub FindSelectsTheMatchOrSaysThereIsNone()
        Dim path As String = TextFile("find.txt", "find me")
        Run(Sub()
                Open(path)
                ' Find is enabled as soon as a document is open.
                Assert.True(Main.ButtonFind.Enabled)
                Answer("me")
                Main.ButtonFind.PerformClick()
                ' Searching "find me" for "me" selects the match.
                Assert.Equal("me", Box.SelectedText)
                Answer("absent", "")
                Main.ButtonFind.PerformClick()
                ' A search for "absent" finds nothing and leaves the earlier selection "me" as it
                ' was.
                Assert.Equal("me", Box.SelectedText)
            End Sub)
    End Sub
#End Region

#Region "视图"
    <Fact>
    Public Sub ZoomByPresetSliderAndTypedPercentage()
        Run(Sub()
                NewDocument("zoom")
                Main.ButtonZoom150.PerformClick()
                Assert.Equal(1.5F, Box.ZoomFactor)
                ' The preset button for the current zoom shows as checked.
                Assert.True(Main.ButtonZoom150.Checked)
                Main.SliderZoom.Value = 75
                Assert.Equal(0.75F, Box.ZoomFactor)
                ' Moving the slider to 75 sets the zoom and moves the check from the 150% preset
                ' to the 75% one, so the presets follow the slider.
                Assert.True(Main.ButtonZoom75.Checked And Not Main.ButtonZoom150.Checked)
                Main.TextBoxZoom.Text = "120"
                Press(Main.TextBoxZoom.TextBox, Keys.Enter)
                ' "120" plus Enter gives 1.2, compared to three decimal places because the
                ' single-precision zoom is not exact; the slider follows the typed value.
                Assert.Equal(1.2F, Box.ZoomFactor, 3)
                Assert.Equal(120, Main.SliderZoom.Value)
            End Sub)
    End Sub

    <Fact>
    Public Sub ZoomRefusesAPercentageOutOfRange()
        Run(Sub()
                NewDocument("zoom")
                Main.TextBoxZoom.Text = "9000"
                Answer("")
                Press(Main.TextBoxZoom.TextBox, Keys.Enter)
                ' An out-of-range percentage is refused: the box shows 100 again and the zoom
                ' stays at 1.0.
                Assert.Equal("100", Main.TextBoxZoom.Text)
                Assert.Equal(1.0F, Box.ZoomFactor)
            End Sub)
    End Sub

    <Fact>
    Public Sub StyleButtonsSetTheRibbonsColourStyle()
        Run(Sub()
                Main.ButtonStyleOffice2010Black.PerformClick()
                Assert.Equal(eStyle.Office2010Black, StyleManager.Style)
                Main.ButtonStyleWin8.PerformClick()
                ' The Win8 button sets the Metro style value.
                Assert.Equal(eStyle.Metro, StyleManager.Style)
            End Sub)
    End Sub

    <Fact>
    Public Sub RibbonTabsShowTheirPanels()
        Run(Sub()
                Main.RibbonTabView.PerformClick()
                ' Clicking the View tab shows its panel and hides Home's, since a tab click
                ' unchecks the other tabs.
                Assert.True(Main.RibbonPanel2.Visible And Not Main.RibbonPanel1.Visible)
            End Sub)
    End Sub
#End Region

#Region "格式"
    <Fact>
    Public Sub FontDialogAndColourPickerApplyToTheSelection()
        Run(Sub()
                NewDocument("font")
                Box.SelectAll()
                ' Red is set first so that a colour applied later by the picker can be told apart
                ' from it.
                Box.SelectionColor = Color.Red
                Answer("")
                Main.ButtonFont.PerformClick()
                ' After the font dialog, the font combo shows the name of the selection's font.
                Assert.Equal(Box.SelectionFont.Name, Main.ComboFontStyle.Text)
                Answer("")
                Main.ColorPickerFontColor.PerformClick()
                Assert.Equal(Main.ColorPickerFontColor.SelectedColor.ToArgb(), Box.SelectionColor.ToArgb())
                ' The picker's colour reaches the selection, which is therefore no longer red.
                Assert.NotEqual(Color.Red.ToArgb(), Box.SelectionColor.ToArgb())
            End Sub)
    End Sub

    <Fact>
    Public Sub StylesAddFromTheButtons()
        Run(Sub()
                NewDocument("style")
                Box.SelectAll()
                Main.ButtonBold.PerformClick()
                Main.ButtonItalic.PerformClick()
                Main.ButtonUnderLine.PerformClick()
                Main.ButtonStrikoutLine.PerformClick()
                ' Each button adds its style to those already on the selection, so all four end up
                ' combined.
                Assert.Equal(FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline Or FontStyle.Strikeout, Box.SelectionFont.Style)
                Assert.True(Main.ButtonBold.Checked)
            End Sub)
    End Sub

    <Fact>
    Public Sub FontFamilyAndSizeFromTheComboBoxes()
        Run(Sub()
                NewDocument("family")
                Box.SelectAll()
                Main.ComboFontSize.SelectedIndex = 3
                Main.ComboFontStyle.SelectedItem = "DejaVu Serif"
                ' Index 3 of the size list is expected to be 24 points, and the font family DejaVu
                ' Serif must be installed.
                Assert.Equal(24.0F, Box.SelectionFont.Size)
                Assert.Equal("DejaVu Serif", Box.SelectionFont.FontFamily.Name)
            End Sub)
    End Sub

    <Fact>
    Public Sub Alignment()
        Run(Sub()
                NewDocument("paragraph")
                Main.ButtonCenter.PerformClick()
                Assert.Equal(HorizontalAlignment.Center, Box.SelectionAlignment)
                Main.ButtonRight.PerformClick()
                Assert.Equal(HorizontalAlignment.Right, Box.SelectionAlignment)
                Main.ButtonLeft.PerformClick()
                ' Each alignment button sets the alignment of the selected paragraph.
                Assert.Equal(HorizontalAlignment.Left, Box.SelectionAlignment)
            End Sub)
    End Sub

    <Fact>
    Public Sub SuperscriptAndSubscriptExcludeEachOther()
        ' Mono's RichTextBox keeps no character offset, so only the buttons' states can be seen.
        Run(Sub()
                NewDocument("x2")
                ' Selects the "2" of "x2".
                Box.Select(1, 1)
                Main.ButtonSuperScript.PerformClick()
                Main.ButtonSubScript.PerformClick()
                ' Pressing subscript after superscript leaves only subscript checked, so the two
                ' cannot be on together.
                Assert.True(Main.ButtonSubScript.Checked And Not Main.ButtonSuperScript.Checked)
            End Sub)
    End Sub

    <Fact>
    Public Sub InsertImageLeavesAnEmptyClipboardEmpty()
        ' Mono's RichTextBox takes no pasted picture, so what can be seen is the clipboard put back.
        Dim path As String = IO.Path.Combine(NewFolder(), "dot.png")
        ' A 4×4 bitmap saved as PNG gives the insert dialog a real picture to load.
        Using picture As New Bitmap(4, 4)
            picture.Save(path, Imaging.ImageFormat.Png)
        End Using
        Run(Sub()
                Clipboard.Clear()
                NewDocument("")
                Answer(path)
                Main.ButtonInsertImage.PerformClick()
                ' The clipboard was empty before the insert and must hold no image afterwards.
                Assert.False(Clipboard.ContainsImage())
            End Sub)
    End Sub
#End Region

#Region "选项、关于、标签、文件视图和状态栏"
    <Fact>
    Public Sub OptionsApplyStoreAndOpenAgain()
        Run(Sub()
                NewDocument("wrap")
                WhenShown(Of SmallEdit_Ribbon.frmOptions)(Sub(options)
                                                              options.chkTopMostForm.Checked = True
                                                              options.chkWordWrap.Checked = False
                                                              ' Accept must apply the options to the open form at
                                                              ' once, not only store them.
                                                              options.btnAccept.PerformClick()
                                                          End Sub)
                Main.StartButtonButtomItemOption.PerformClick()
                Assert.True(Main.TopMost)
                Assert.False(Box.WordWrap)
                WhenShown(Of SmallEdit_Ribbon.frmOptions)(Sub(options)
                                                              ' Opening the dialog again shows the stored TopMost
                                                              ' choice.
                                                              Assert.True(options.chkTopMostForm.Checked)
                                                              options.btnCancel.PerformClick()
                                                          End Sub)
                Main.StartButtonButtomItemOption.PerformClick()
            End Sub)
    End Sub

    <Fact>
    Public Sub OptionsExceptionListTakesRefusesAndRemovesExtensions()
        Run(Sub()
                WhenShown(Of SmallEdit_Ribbon.frmOptions)(Sub(options)
                                                              options.tabOptions.SelectedTab = options.tabFile
                                                              options.rdoFileExternalRtfUseExternal.Checked = True
                                                              options.txtFileOpenStyleException.Text = ".doc"
                                                              options.btnFileOpenStyleAddException.PerformClick()
                                                              options.txtFileOpenStyleException.Text = ".a.b"
                                                              Answer("")
                                                              options.btnFileOpenStyleAddException.PerformClick()
                                                              ' ".doc" is taken but ".a.b" is refused, so the list
                                                              ' holds only ".doc".
                                                              Assert.Equal({".doc"}, options.lstFileOpenStyleException.Items.Cast(Of String))
                                                              options.lstFileOpenStyleException.SelectedIndex = 0
                                                              options.btnFileOpenStyleDeleteException.PerformClick()
                                                              options.btnCancel.PerformClick()
                                                          End Sub)
                Main.StartButtonButtomItemOption.PerformClick()
            End Sub)
        ' After the only entry was removed, the stored value reads NoException even though the
        ' dialog was left with Cancel, and after Restart the list opens empty.
        Assert.Equal("NoException", StoredOption("FileOpenStyleException"))
        Restart()
        Run(Sub()
                WhenShown(Of SmallEdit_Ribbon.frmOptions)(Sub(options)
                                                              Assert.Empty(options.lstFileOpenStyleException.Items)
                                                              options.btnCancel.PerformClick()
                                                          End Sub)
                Main.StartButtonButtomItemOption.PerformClick()
            End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsVersionNotesAndOpensTheSiteInTheBrowser()
        ' The log's length is noted first so that only entries written during this test are
        ' compared.
        Dim before As Integer = StandInLog().Length
        Dim address As String = Nothing
        Run(Sub()
                WhenShown(Of SmallEdit_Ribbon.frmAbout)(Sub(about)
                                                            Assert.StartsWith("V", about.lblVersion.Text)
                                                            Assert.Contains("更新说明", about.txtUpdateInformation.Text)
                                                            address = about.llbWebSite.Text
                                                            ' The link's OnLinkClicked is invoked with its first
                                                            ' link, as a click on it would do.
                                                            Raise(about.llbWebSite, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(about.llbWebSite.Links(0)))
                                                            about.btnOK.PerformClick()
                                                        End Sub)
                Main.StartButtonButtomItemAbout.PerformClick()
            End Sub)
        Wait(1000)
        ' Opening the site must have launched iexplore.exe with the shown address as its argument;
        ' the one-second wait gives the launch time to be logged.
        Assert.Equal("iexplore.exe " & address, StandInLog().Substring(before).Trim())
    End Sub

    <Fact>
    Public Sub TabsSwitchAndCloseDocuments()
        Run(Sub()
                NewDocument("first")
                Dim first As Form = Main.ActiveMdiChild
                NewDocument("second")
                ' Clicking the first document's tab activates that document.
                Main.TabMain.Items.OfType(Of TabItem)().First(Function(tab) tab.AttachedControl Is first).PerformClick()
                Assert.Same(first, Main.ActiveMdiChild)
                ' Items(0) is the close button, added first when the tab strip is built; it closes
                ' the active document, and that document's tab is removed once it has closed,
                ' leaving one tab.
                Main.TabMain.Items(0).PerformClick()
                Assert.True(first.IsDisposed)
                Assert.Single(Main.TabMain.Items.OfType(Of TabItem)())
            End Sub)
    End Sub

    <Fact>
    Public Sub FileViewOpensAndRenamesFilesAndFolders()
        Dim path As String = TextFile("tree.txt", "from the tree")
        Dim folder As String = IO.Path.GetDirectoryName(path)
        Dim point As Point
        Run(Sub()
                ' The node's screen point is found inside Run, while the double-click itself is
                ' sent from outside it.
                point = NodePoint(Main.tvwFile, path)
                ' 13 is the length of "from the tree", so the tooltip starts with that size in
                ' bytes.
                Assert.StartsWith("大小: 13 字节", ExpandTo(Main.tvwFile, path).ToolTipText)
            End Sub)
        DoubleClick(point)
        Run(Sub()
                Assert.Equal(path, Main.ActiveMdiChild.Text)
                ExpandTo(Main.tvwFile, path).BeginEdit()
                ' Typing into the label editor renames the file on disk when the edit ends.
                TypeText("renamed.txt")
            End Sub)
        Wait(3000)
        ' After the wait the file exists under its new name.
        Assert.True(File.Exists(IO.Path.Combine(folder, "renamed.txt")))
        Run(Sub()
                ExpandTo(Main.tvwFile, folder).BeginEdit()
                TypeText(IO.Path.GetFileName(folder) & "-renamed")
            End Sub)
        Wait(3000)
        ' Renaming the folder moves the already renamed file along with it.
        Assert.True(File.Exists(IO.Path.Combine(folder & "-renamed", "renamed.txt")))
    End Sub

    <Fact>
    Public Sub DoubleClickOpensOutsideTheEditorByTheOpenStyle()
        Dim path As String = TextFile("outside.txt", "x")
        ' With this style and .txt in the exception list, the double-clicked text file is sent to
        ' xdg-open instead of the editor.
        SetOption("FileOpenStyle", "ExternalExceptionUseExternal")
        SetOption("FileOpenStyleException", ".txt")
        Restart()
        Dim before As Integer = StandInLog().Length
        Dim point As Point
        Run(Sub() point = NodePoint(Main.tvwFile, path))
        DoubleClick(point)
        ' No document opens, and the new part of the log must be just the xdg-open call with the
        ' file's path.
        Run(Sub() Assert.Null(Main.ActiveMdiChild))
        Assert.Equal("xdg-open " & path, StandInLog().Substring(before).Trim())
    End Sub

    <Fact>
    Public Sub StatusBarShowsTheTimeAndDate()
        Wait(1200)
        ' After a 1.2 second wait, the label must parse as a date no more than 3 seconds old, so
        ' it keeps up with the clock.
        Run(Sub() Assert.True(Date.Now - Date.Parse(Main.LabelTimeAndDate.Text) < TimeSpan.FromSeconds(3)))
    End Sub

    <Fact>
    Public Sub ClickingAKeyIndicatorTogglesTheKeyAndOutsideChangesShow()
        Run(Sub() Main.LabelNumber.PerformClick())
        Wait(1200)
        ' Clicking the indicator turns Num Lock on, as the query output must show.
        Assert.Matches("Num Lock:\s+on", XsetQuery())
        Run(Sub() Assert.True(Main.LabelNumber.Checked))
        ' Toggling Num Lock from outside the program must show in the indicator within 1.2
        ' seconds.
        Output("xdotool", "key Num_Lock")
        Wait(1200)
        Run(Sub() Assert.False(Main.LabelNumber.Checked))
    End Sub

    <Fact>
    Public Sub CommandsFollowTheOpenDocuments()
        Run(Sub() NewDocument("x"))
        ' The checks come after short waits outside Run so that state updated after the document
        ' opens or closes has time to show.
        Wait(300)
        Run(Sub()
                Assert.True(Main.TopButtonSave.Enabled And Main.RibbonBarFormat.Enabled And Main.SliderZoom.Enabled)
                Main.ActiveMdiChild.Close()
            End Sub)
        Wait(300)
        ' Closing the only document turns Save and the formatting bar off again.
        Run(Sub() Assert.False(Main.TopButtonSave.Enabled Or Main.RibbonBarFormat.Enabled))
    End Sub
#End Region
End Class
