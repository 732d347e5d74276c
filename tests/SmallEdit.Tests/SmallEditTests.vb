Imports Main001 = SmallEdit.frmMain

''' <summary>SmallEdit (001): each job through frmMain as the program joins it.</summary>
Public Class SmallEditTests
    Implements IDisposable

    Private Main As Main001

    ''' <summary>
    ''' Each test gets a new main window built from cleared stored options, so no setting or open
    ''' document carries over from an earlier test.
    ''' </summary>
    Public Sub New()
        ClearOptions()
        Restart()
    End Sub

    ''' <summary>
    ''' Clearing the My.Forms default instances makes the next read of frmMain build a new window,
    ''' which reads the stored options again; frmOptions is cleared too so it also starts fresh.
    ''' Tests that change stored options call this again before they check the effect.
    ''' </summary>
    Private Sub Restart()
        Run(Sub()
                Global.SmallEdit.My.MyProject.Forms.frmMain = Nothing
                Global.SmallEdit.My.MyProject.Forms.frmOptions = Nothing
                Main = Global.SmallEdit.My.MyProject.Forms.frmMain
                Main.Show()
            End Sub)
    End Sub

    ''' <summary>
    ''' EndWatches runs before the forms are touched, then the zoom drop-down and its text box are
    ''' disposed on the forms' side before the main window is dropped.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        EndWatches()
        Run(Sub()
                ' Mono leaves the drop-down and its text box to the finalizer, whose layout on its own
                ' thread can run into GDI+ while the forms draw, or after GDI+ has shut down.
                Main.tsmiZoom.DropDown.Dispose()
                Main.tstxtZoom.Control.Dispose()
                Global.SmallEdit.My.MyProject.Forms.frmMain = Nothing
            End Sub)
    End Sub

    ''' <summary>
    ''' The active document's RichTextBox, found by its control name in the active MDI child.
    ''' Reading it with no document open fails, because ActiveMdiChild is Nothing.
    ''' </summary>
    Private ReadOnly Property Box As RichTextBox
        Get
            Return Main.ActiveMdiChild.Controls("rtxMain")
        End Get
    End Property

    ''' <summary>
    ''' Opens an untitled document through the New button and fills it; Settle runs after the edit
    ''' so the window has handled it before the test checks anything.
    ''' </summary>
    Private Sub NewDocument(ByVal text As String)
        Main.tsbNew.PerformClick()
        Box.Text = text
        Settle()
    End Sub

    ''' <summary>
    ''' Opens a file through ModuleMain.OpenFile directly, so no file dialog is shown.
    ''' </summary>
    Private Sub Open(ByVal path As String)
        SmallEdit.ModuleMain.OpenFile(path)
        Settle()
    End Sub

#Region "文件"
    <Fact>
    Public Sub StartShowsTheFileViewFontsAndUserWithNoDocumentOpen()
        ' The root node reads "/" with default options, and the font combo holds one entry for
        ' each installed font family.
        Run(Sub()
                Assert.Equal("/", Main.tvwFile.Nodes(0).Text)
                Assert.Equal(FontFamily.Families.Length, Main.tscmbFontStyle.Items.Count)
                Assert.Equal(Environment.MachineName & "\" & Environment.UserName, Main.tslblUserName.Text)
                Assert.Null(Main.ActiveMdiChild)
                Assert.False(Main.tsbSave.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub StoredOptionsTakeEffectAtStart()
        ' Each entry is "name=value", split at the "=" into the option name and its stored text.
        For Each stored In {"NewFileWhenStart=True", "TopMostForm=True", "WordWrap=False", "FileVolumeLabel=True", "FileToopTips=False", "FileIconStyle=Classic"}
            SetOption(stored.Split("="c)(0), stored.Split("="c)(1))
        Next
        ' Options are only read when the window starts, so it is rebuilt after they are stored.
        Restart()
        Run(Sub()
                Assert.StartsWith("未命名文件", Main.ActiveMdiChild.Text)
                Assert.True(Main.TopMost)
                Assert.False(Box.WordWrap)
                ' With FileVolumeLabel on, the root node gains a bracketed label after "/", unlike
                ' the plain "/" in the test above.
                Assert.Equal("/ (/)", Main.tvwFile.Nodes(0).Text)
                Assert.False(Main.tvwFile.ShowNodeToolTips)
                Assert.Same(Main.imgFileClassic, Main.tvwFile.ImageList)
            End Sub)
    End Sub

    <Fact>
    Public Sub NewOpensAnUntitledDocumentWithItsTab()
        Run(Sub()
                Main.tsbNew.PerformClick()
                Assert.StartsWith("未命名文件", Main.ActiveMdiChild.Text)
                Assert.Contains(Main.tabMain.Items.Cast(Of ToolStripItem), Function(tab) tab.Text = Main.ActiveMdiChild.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub OpenLoadsRichTextReadOnlyWhenCheckedAndReportsIt()
        ' The .rtf extension makes the file load as rich text, so the markup is read and only
        ' "bold text" reaches the box.
        Dim path As String = TextFile("a.rtf", "{\rtf1\ansi {\b bold} text}")
        Run(Sub()
                ' The answer is set before the click, since the open dialog runs inside
                ' PerformClick.
                Main.OpenFileDialog.ReadOnlyChecked = True
                Answer(path)
                Main.tsbOpen.PerformClick()
                Assert.Equal(path, Main.ActiveMdiChild.Text)
                Assert.Equal("bold text", Box.Text)
                Assert.True(Box.ReadOnly)
                Assert.Equal(Color.LightGray, Box.BackColor)
                Assert.Equal("已打开文件 " & path, Main.tslblStatus.Text)
            End Sub)
        ' The status text returns to 就绪 on its own some time after the open; 3.5 seconds is waited
        ' before that is checked.
        Wait(3500)
        Run(Sub() Assert.Equal("就绪", Main.tslblStatus.Text))
    End Sub

    <Fact>
    Public Sub AnUpperCaseRtfOpensAndSavesAsRichText()
        Dim path As String = TextFile("X.RTF", "{\rtf1\ansi X {\b bold}\par}")
        Dim other As String = TextFile("Y.RTF", "{\rtf1\ansi Y}")
        Run(Sub()
                ' Opening a second file first puts two documents in the window, so SaveAll has
                ' more than one to write.
                Open(other)
                Assert.Equal("Y", Box.Text.Trim())
                Answer(path)
                Main.tsbOpen.PerformClick()
                Assert.Equal("X bold", Box.Text.Trim())
                Main.tsbSaveAll.PerformClick()
            End Sub)
        Assert.StartsWith("{\rtf1", File.ReadAllText(path))
        ' A doubled backslash would mean the RTF markup had been stored as text inside another RTF
        ' document rather than written as rich text.
        Assert.DoesNotContain("\\rtf1", File.ReadAllText(path))
    End Sub

    <Fact>
    Public Sub OpenLoadsOtherFilesAsPlainTextWithoutFormatting()
        ' A .txt file holding RTF markup shows the markup literally and stays editable.
        Dim path As String = TextFile("b.txt", "{\rtf1 plain}")
        Run(Sub()
                Answer(path)
                Main.tsmiFileOpen.PerformClick()
                Assert.Equal("{\rtf1 plain}", Box.Text)
                Assert.False(Box.ReadOnly)
            End Sub)
        ' The format bar's enabled state is checked after a short wait, since it is not expected
        ' to change inside the click.
        Wait(300)
        Run(Sub() Assert.False(Main.tsrFormat.Enabled))
    End Sub

    <Fact>
    Public Sub SaveAsksForAFileAndClearsTheMarkOnlyOnceSaved()
        Dim path As String = IO.Path.Combine(NewFolder(), "a.rtf")
        Run(Sub()
                NewDocument("saved text")
                ' Closing the dialog cancels the save, so the title keeps the " *" mark of an
                ' unsaved change.
                WhenDialog(Sub(dialog) dialog.Close())
                Main.tsbSave.PerformClick()
                Assert.EndsWith(" *", Main.ActiveMdiChild.Text)
                ' On the second try the path is answered; its .rtf extension makes the saved file
                ' rich text, as the checks after Run show.
                Answer(path)
                Main.tsbSave.PerformClick()
                Assert.Equal(path, Main.ActiveMdiChild.Text)
                Assert.Equal("已保存文件 " & path, Main.tslblStatus.Text)
            End Sub)
        Assert.StartsWith("{\rtf1", File.ReadAllText(path))
        Assert.Contains("saved text", File.ReadAllText(path))
    End Sub

    <Fact>
    Public Sub SaveWritesATitledDocumentBackToItsFile()
        Dim path As String = TextFile("a.txt", "old")
        Run(Sub()
                Open(path)
                ' Setting the text marks the document changed, which appends " *" to its title.
                Box.Text = "new"
                Assert.Equal(path & " *", Main.ActiveMdiChild.Text)
                Main.tsmiFileSave.PerformClick()
                Assert.Equal(path, Main.ActiveMdiChild.Text)
            End Sub)
        Assert.Equal("new", File.ReadAllText(path))
    End Sub

    <Fact>
    Public Sub SaveAsWritesUnderTheNewNameInItsFormat()
        Dim path As String = TextFile("a.txt", "first")
        ' The new name's .rtf extension decides the saved format, even though the document came
        ' from a .txt file.
        Dim other As String = IO.Path.Combine(IO.Path.GetDirectoryName(path), "b.rtf")
        Run(Sub()
                Open(path)
                Answer(other)
                Main.tsmiFileSaveAs.PerformClick()
                Assert.Equal(other, Main.ActiveMdiChild.Text)
            End Sub)
        Assert.StartsWith("{\rtf1", File.ReadAllText(other))
        Assert.Contains("first", File.ReadAllText(other))
    End Sub

    <Fact>
    Public Sub SaveAllWritesEveryDocumentToItsOwnFile()
        ' One document has a file and one has none: SaveAll writes the first back silently and
        ' asks for a path only for the second.
        Dim titled As String = TextFile("a.txt", "old")
        Dim untitled As String = IO.Path.Combine(IO.Path.GetDirectoryName(titled), "b.txt")
        Run(Sub()
                Open(titled)
                Box.Text = "titled text"
                NewDocument("untitled text")
                Answer(untitled)
                Main.tsbSaveAll.PerformClick()
                Assert.DoesNotContain(Main.MdiChildren, Function(doc) doc.Text.EndsWith(" *"))
                ' The status bar names the last file saved, which is the untitled one.
                Assert.Equal("已保存文件 " & untitled, Main.tslblStatus.Text)
            End Sub)
        Assert.Equal("titled text", File.ReadAllText(titled))
        Assert.Equal("untitled text", File.ReadAllText(untitled))
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheFileAndClosesItsWindow()
        Dim path As String = TextFile("gone.txt", "x")
        Run(Sub()
                Open(path)
                Main.tsmiFileDeleteFileFormDisk.PerformClick()
                ' Settle runs again because the document window closes after the click has
                ' returned.
                Settle()
                Assert.Null(Main.ActiveMdiChild)
            End Sub)
        Assert.False(File.Exists(path))
    End Sub

    <Fact>
    Public Sub DeleteRefusesAnUntitledDocument()
        Run(Sub()
                NewDocument("x")
                ' The empty answer dismisses whatever box the click raises; the document must
                ' still be open afterwards.
                Answer("")
                Main.tsmiFileDeleteFileFormDisk.PerformClick()
                Assert.NotNull(Main.ActiveMdiChild)
            End Sub)
    End Sub

    <Fact>
    Public Sub ExitClosesTheMainWindow()
        Run(Sub()
                Main.tsmiFileExit.PerformClick()
                Assert.True(Main.IsDisposed)
            End Sub)
    End Sub
#End Region

#Region "打印"
    Private Function Lines(ByVal count As Integer) As String
        Return String.Join(vbLf, Enumerable.Range(1, count).Select(Function(n) "line " & n))
    End Function

    ''' <summary>
    ''' Reads Mono's private page_infos field of the preview control, which holds the laid-out
    ''' pages; it can be Nothing before layout, so callers treat Nothing as no pages.
    ''' </summary>
    Private Shared Function PreviewPages(ByVal preview As PrintPreviewDialog) As Printing.PreviewPageInfo()
        Return GetType(PrintPreviewControl).GetField("page_infos", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(preview.PrintPreviewControl)
    End Function

    <Fact>
    Public Sub PrintWritesTheDocumentAcrossPages()
        ' Taken before printing so PrintedSince can pick out the output written by this test.
        Dim start As Date = Date.Now
        Run(Sub()
                NewDocument(Lines(150))
                Answer("")
                Main.tsbPrint.PerformClick()
            End Sub)
        Dim printed As String = PrintedSince(start)
        ' pdfinfo must report a page count starting with 2 to 9, so 150 lines must not fit on one
        ' page.
        Assert.Matches("Pages:\s+[2-9]", Output("pdfinfo", printed))
        ' pdftotext marks page breaks with form feeds (12) and may add blank lines; doubled line
        ' feeds are collapsed, and form feeds and line feeds at either end are trimmed, before the
        ' remaining form feeds are removed, so the result can be compared with the source lines.
        Assert.Equal(Lines(150), Output("pdftotext", """" & printed & """ -").Replace(vbLf & vbLf, vbLf).Trim(ChrW(12), ChrW(10)).Replace(ChrW(12), ""))
    End Sub

    <Fact>
    Public Sub PrintPreviewShowsThePagesAndAnEmptyDocumentAsOneBlankPageOrNone()
        Dim counts As New List(Of Integer)
        Run(Sub()
                ' The long text comes first and the empty text second, so counts(0) and counts(1)
                ' follow that order.
                For Each text As String In {Lines(150), ""}
                    NewDocument(text)
                    WhenShown(Of PrintPreviewDialog)(Sub(preview)
                                                         ' Up to 50 tries 100 ms apart, about 5 seconds, for
                                                         ' the preview to lay out its pages; DoEvents lets
                                                         ' the dialog work while this handler waits.
                                                         For i As Integer = 1 To 50
                                                             Application.DoEvents()
                                                             If If(PreviewPages(preview), {}).Length > 0 Then Exit For
                                                             Threading.Thread.Sleep(100)
                                                         Next
                                                         counts.Add(If(PreviewPages(preview), {}).Length)
                                                         preview.Close()
                                                     End Sub)
                    Main.tsmiFilePrintPreview.PerformClick()
                Next
            End Sub)
        Assert.True(counts(0) > 1, String.Join(",", counts))
        ' An empty document may preview as one blank page or as none, so both are accepted.
        Assert.InRange(counts(1), 0, 1)
    End Sub

    <Fact>
    Public Sub PageSetupLandscapeTurnsThePrintedPages()
        Dim start As Date = Date.Now
        Run(Sub()
                NewDocument("landscape")
                ' The landscape choice is set up before the page setup click, since that dialog
                ' runs inside PerformClick.
                ChooseLandscape()
                Main.tsmiFilePageSetting.PerformClick()
                Answer("")
                Main.tsmiFilePrint.PerformClick()
            End Sub)
        Assert.True(IsLandscape(PrintedSince(start)))
    End Sub
#End Region

#Region "编辑"
    <Fact>
    Public Sub UndoAndRedoAnEdit()
        Run(Sub()
                NewDocument("")
                ' Inserting through SelectedText is an edit the box can undo, unlike setting Text.
                Box.SelectedText = "typed"
                Main.tsbUndo.PerformClick()
                Assert.Equal("", Box.Text)
                Main.tsmiEditRedo.PerformClick()
                Assert.Equal("typed", Box.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub CopyThenPasteReplacesTheSelection()
        Run(Sub()
                NewDocument("hello world")
                Box.Select(0, 5)
                ' PerformButtonClick clicks the button part of the copy control and leaves its
                ' drop-down shut.
                Main.tsbCopy.PerformButtonClick()
                ' Selecting 5 characters from 6 in "hello world" picks "world", which the paste
                ' replaces with "hello".
                Box.Select(6, 5)
                Main.tsbPaste.PerformClick()
                ' Mono's paste ends the text with its own new line.
                Assert.Equal("hello hello", Box.Text.TrimEnd())
                ' Cutting the first 6 characters takes "hello " and leaves "hello".
                Box.Select(0, 6)
                Main.tsmiEditCut.PerformClick()
                Assert.Equal("hello", Box.Text.TrimEnd())
                Assert.Equal("hello ", Clipboard.GetText())
            End Sub)
    End Sub

    <Fact>
    Public Sub CopyAllKeepsTheSelectionAndCutAllEmptiesTheDocument()
        Run(Sub()
                NewDocument("all of it")
                Box.Select(0, 3)
                ' Copy all puts the whole text on the clipboard while the selection of the first 3
                ' characters stays as it was.
                Main.tsmiCopyAllText.PerformClick()
                Assert.Equal("all of it", Clipboard.GetText())
                Assert.Equal("all", Box.SelectedText)
                ' The clipboard is emptied first so its text afterwards can only have come from
                ' cut all.
                Clipboard.Clear()
                Main.tsmiCutAllText.PerformClick()
                Assert.Equal("", Box.Text)
                Assert.Equal("all of it", Clipboard.GetText())
            End Sub)
    End Sub

    <Fact>
    Public Sub SelectAllSelectsTheWholeDocument()
        Run(Sub()
                NewDocument("every word")
                Main.tsmiEditAllSelect.PerformClick()
                Assert.Equal("every word", Box.SelectedText)
            End Sub)
    End Sub

    <Fact>
    Public Sub FindSelectsTheNextMatch()
        Run(Sub()
                NewDocument("word, word")
                Answer("word")
                Main.tsbFind.PerformClick()
                ' The first search starts at the beginning and finds the match at 0.
                Assert.Equal(0, Box.SelectionStart)
                Answer("word")
                Main.tsmiEditFind.PerformClick()
                ' The next search continues past the first match; "word, " is 6 characters, so the
                ' second match starts at 6.
                Assert.Equal(6, Box.SelectionStart)
                Assert.Equal("word", Box.SelectedText)
            End Sub)
    End Sub

    <Fact>
    Public Sub FindSaysSoWhenNothingMatches()
        Run(Sub()
                NewDocument("hello")
                ' The first answer is the search text and the empty one dismisses the box that
                ' follows when nothing matches.
                Answer("absent", "")
                Main.tsbFind.PerformClick()
                Assert.Equal(0, Box.SelectionLength)
            End Sub)
    End Sub
#End Region

#Region "视图"
    <Fact>
    Public Sub ViewMenuHidesAndShowsTheBars()
        Run(Sub()
                Main.tsmiViewMainToolBar.PerformClick()
                Main.tsmiViewFormat.PerformClick()
                Main.tsmiViewStatusBar.PerformClick()
                ' Or on Booleans evaluates all three, so the assertion holds only if the main
                ' toolbar, the format bar and the status bar are all hidden.
                Assert.False(Main.tsrMain.Visible Or Main.tsrFormat.Visible Or Main.ssrMain.Visible)
                Main.tsmiViewStatusBar.PerformClick()
                Assert.True(Main.ssrMain.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub ZoomByPresetAndByTypedPercentage()
        Run(Sub()
                NewDocument("zoom")
                Main.tsmiZoom150.PerformClick()
                Assert.Equal(1.5F, Box.ZoomFactor)
                Assert.True(Main.tsmiZoom150.Checked)
            End Sub)
        ' Typing goes through TypeZoom, which feeds real mouse and key input, and the wait gives
        ' the window time to handle the Enter.
        TypeZoom("300")
        Wait(3000)
        Run(Sub()
                ' Typed text may give a zoom factor close to 3 rather than exactly 3, so it is
                ' compared to 3 decimal places.
                Assert.Equal(3.0F, Box.ZoomFactor, 3)
                ' A typed value that matches no preset unchecks the preset item.
                Assert.False(Main.tsmiZoom150.Checked)
            End Sub)
    End Sub

    <Fact>
    Public Sub ZoomRefusesWhatIsNoPercentage()
        Run(Sub()
                NewDocument("zoom")
                ' The empty answer dismisses the box raised by text that is not a percentage.
                Answer("")
            End Sub)
        TypeZoom("abc")
        Wait(4000)
        Run(Sub()
                ' After refusing the text, the box shows 100 again and the zoom stays at 1.
                Assert.Equal("100", Main.tstxtZoom.Text)
                Assert.Equal(1.0F, Box.ZoomFactor)
            End Sub)
    End Sub

    ''' <summary>Clicks the box of the 显示比例 drop-down, types into it and presses Enter, as a user would.</summary>
    Private Sub TypeZoom(ByVal percentage As String)
        ' The screen point is read inside Run, while the drop-down is shown, and used after Run
        ' returns for the xdotool click.
        Dim point As Point
        Run(Sub()
                Main.tsmiZoom.ShowDropDown()
                ' Point (5, 5) inside the text box is converted to screen coordinates, since
                ' xdotool moves the real pointer.
                point = Main.tstxtZoom.Control.PointToScreen(New Point(5, 5))
            End Sub)
        Output("xdotool", "mousemove " & point.X & " " & point.Y & " click 1")
        TypeText(percentage)
    End Sub
#End Region

#Region "格式"
    <Fact>
    Public Sub FontAndColourDialogsApplyToTheSelection()
        Run(Sub()
                NewDocument("font")
                Main.tsmiEditAllSelect.PerformClick()
                ' The empty answer accepts the font dialog as it is; the check after it is that
                ' the font combo follows the selection's font.
                Answer("")
                Main.tsbFont.PerformClick()
                Assert.Equal(Box.SelectionFont.Name, Main.tscmbFontStyle.Text)
                ' The colour is set on the dialog before it opens, so accepting it applies red to
                ' the selection.
                Main.ColorDialog.Color = Color.Red
                Answer("")
                Main.tsmiFormatFontColor.PerformClick()
                Assert.Equal(Main.ColorDialog.Color.ToArgb(), Box.SelectionColor.ToArgb())
            End Sub)
    End Sub

    <Fact>
    Public Sub StylesToggleFromButtonsAndMenuItems()
        Run(Sub()
                NewDocument("style")
                Main.tsmiEditAllSelect.PerformClick()
                ' Buttons and menu items are mixed to show both toggle the same style; all four
                ' styles end up together on the selection.
                Main.tsbBold.PerformClick()
                Main.tsmiFormatItalic.PerformClick()
                Main.tsbUnderLine.PerformClick()
                Main.tsmiFormatStrikoutLine.PerformClick()
                Assert.Equal(FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline Or FontStyle.Strikeout, Box.SelectionFont.Style)
                ' A second bold click removes bold and keeps the other three styles.
                Main.tsmiFormatBold.PerformClick()
                Assert.Equal(FontStyle.Italic Or FontStyle.Underline Or FontStyle.Strikeout, Box.SelectionFont.Style)
            End Sub)
    End Sub

    <Fact>
    Public Sub FontFamilyAndSizeFromTheComboBoxes()
        Run(Sub()
                NewDocument("family")
                Main.tsmiEditAllSelect.PerformClick()
                ' Setting the combos' selected items applies the size and family to the selection;
                ' "DejaVu Serif" has to be installed for the family check.
                Main.tscmbFontSize.SelectedItem = "24"
                Main.tscmbFontStyle.SelectedItem = "DejaVu Serif"
                Assert.Equal(24.0F, Box.SelectionFont.Size)
                Assert.Equal("DejaVu Serif", Box.SelectionFont.FontFamily.Name)
            End Sub)
    End Sub

    <Fact>
    Public Sub Alignment()
        Run(Sub()
                NewDocument("paragraph")
                ' Each alignment button sets the current paragraph's alignment, and each later
                ' button replaces the one before.
                Main.tsbCenter.PerformClick()
                Assert.Equal(HorizontalAlignment.Center, Box.SelectionAlignment)
                Main.tsbRight.PerformClick()
                Assert.Equal(HorizontalAlignment.Right, Box.SelectionAlignment)
                Main.tsbLeft.PerformClick()
                Assert.Equal(HorizontalAlignment.Left, Box.SelectionAlignment)
            End Sub)
    End Sub

    <Fact>
    Public Sub SuperscriptAndSubscriptExcludeEachOther()
        ' Mono's RichTextBox keeps no character offset, so only the buttons' states can be seen.
        Run(Sub()
                NewDocument("x2")
                ' Selects the "2" in "x2".
                Box.Select(1, 1)
                Main.tsbSuperScript.PerformClick()
                Assert.True(Main.tsbSuperScript.Checked)
                ' Choosing subscript after superscript unchecks superscript, so only one of the
                ' two can be on.
                Main.tsbSubScript.PerformClick()
                Assert.True(Main.tsbSubScript.Checked)
                Assert.False(Main.tsbSuperScript.Checked)
            End Sub)
    End Sub

    <Fact>
    Public Sub InsertImageLeavesAnEmptyClipboardEmpty()
        ' Mono's RichTextBox takes no pasted picture, so what can be seen is the clipboard put back.
        Dim path As String = IO.Path.Combine(NewFolder(), "dot.png")
        ' A 4 by 4 picture is enough to have a real PNG file to insert.
        Using picture As New Bitmap(4, 4)
            picture.Save(path, Imaging.ImageFormat.Png)
        End Using
        Run(Sub()
                ' The clipboard is emptied first, so an image left on it afterwards would come
                ' from the insert.
                Clipboard.Clear()
                NewDocument("")
                Answer(path)
                Main.tsbInsterImage.PerformClick()
                Assert.False(Clipboard.ContainsImage())
            End Sub)
    End Sub
#End Region

#Region "工具和帮助"
    <Fact>
    Public Sub OptionsApplyAndStoreTheChoices()
        Run(Sub()
                NewDocument("wrap")
                ' The handler runs while the options window is shown, changes choices on several
                ' pages and accepts, so the checks after the click see the applied options.
                WhenShown(Of SmallEdit.frmOptions)(Sub(options)
                                                       options.rdoLargeImageSize.Checked = True
                                                       options.chkTopMostForm.Checked = True
                                                       options.chkWordWrap.Checked = False
                                                       options.trbOpacity.Value = 80
                                                       options.rdoFileIconStyleClassic.Checked = True
                                                       options.btnAccept.PerformClick()
                                                   End Sub)
                Main.tsmiToolOptions.PerformClick()
                ' Large icons make the toolbar images 32 pixels wide.
                Assert.Equal(32, Main.tsbNew.Image.Width)
                Assert.True(Main.TopMost)
                Assert.False(Box.WordWrap)
                ' The slider value 80 becomes an opacity of 0.8, compared to 2 decimal places.
                Assert.Equal(0.8, Main.Opacity, 2)
                Assert.Same(Main.imgFileClassic, Main.tvwFile.ImageList)
            End Sub)
        ' Stored for the user, who may not write the machine's settings.
        Assert.Equal("True", StoredOption("TopMostForm"))
        ' Stored options are read back as text: True and Classic as written by the options window.
        Assert.Equal("Classic", StoredOption("FileIconStyle"))
    End Sub

    <Fact>
    Public Sub OptionsShowTheStoredSettings()
        ' Options are stored before the window is built, so the options window shows them when it
        ' opens.
        For Each stored In {"NewFileWhenStart", "TopMostForm", "FileVolumeLabel", "FileToopTips"}
            SetOption(stored, "False")
        Next
        SetOption("WordWrap", "True")
        SetOption("DelectFileTo", "Permanently")
        ' Two bars in a row leave an empty entry, which the list does not show, so only ".a" and
        ' ".b" appear.
        SetOption("FileOpenStyleException", ".a||.b")
        Run(Sub()
                WhenShown(Of SmallEdit.frmOptions)(Sub(options)
                                                       Assert.True(options.chkWordWrap.Checked)
                                                       Assert.True(options.rdoDelectFilePermanently.Checked)
                                                       Assert.Equal({".a", ".b"}, options.lstFileOpenStyleException.Items.Cast(Of String))
                                                       options.btnCancel.PerformClick()
                                                   End Sub)
                Main.tsmiToolOptions.PerformClick()
            End Sub)
    End Sub

    <Fact>
    Public Sub OptionsExceptionListTakesRefusesAndRemovesExtensions()
        Run(Sub()
                WhenShown(Of SmallEdit.frmOptions)(Sub(options)
                                                       options.tabOptions.SelectedTab = options.tabFile
                                                       options.rdoFileExternalRtfUseIntegeration.Checked = True
                                                       ' An extension with a leading dot is taken into the
                                                       ' list.
                                                       options.txtFileOpenStyleException.Text = ".rtf"
                                                       options.btnFileOpenStyleAddException.PerformClick()
                                                       ' Text without a leading dot is refused, and the
                                                       ' empty answer dismisses the box raised for it.
                                                       options.txtFileOpenStyleException.Text = "txt"
                                                       Answer("")
                                                       options.btnFileOpenStyleAddException.PerformClick()
                                                       Assert.Equal({".rtf"}, options.lstFileOpenStyleException.Items.Cast(Of String))
                                                       ' Each stored extension carries a bar before it, so
                                                       ' one entry is stored as "|.rtf" straight after the
                                                       ' add.
                                                       Assert.Equal("|.rtf", StoredOption("FileOpenStyleException"))
                                                       options.lstFileOpenStyleException.SelectedIndex = 0
                                                       ' Removing the last entry stores "NoException" at
                                                       ' once, and Cancel does not undo it, as the check
                                                       ' after Run shows.
                                                       options.btnFileOpenStyleDeleteException.PerformClick()
                                                       options.btnCancel.PerformClick()
                                                   End Sub)
                Main.tsmiToolOptions.PerformClick()
            End Sub)
        Assert.Equal("NoException", StoredOption("FileOpenStyleException"))
        ' After a restart the list is built from the stored "NoException" and shows no entries.
        Restart()
        Run(Sub()
                WhenShown(Of SmallEdit.frmOptions)(Sub(options)
                                                       Assert.Empty(options.lstFileOpenStyleException.Items)
                                                       options.btnCancel.PerformClick()
                                                   End Sub)
                Main.tsmiToolOptions.PerformClick()
            End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsVersionNotesAndOpensTheSiteInTheBrowser()
        ' The log length is taken first so only what the link click adds is compared.
        Dim before As Integer = StandInLog().Length
        Dim address As String = Nothing
        Run(Sub()
                WhenShown(Of SmallEdit.frmAbout)(Sub(about)
                                                     Assert.StartsWith("V", about.lblVersion.Text)
                                                     Assert.Contains("更新说明", about.txtUpdateInformation.Text)
                                                     address = about.llbWebSite.Text
                                                     ' The link is clicked by raising its OnLinkClicked
                                                     ' handler with the first link.
                                                     Raise(about.llbWebSite, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(about.llbWebSite.Links(0)))
                                                     about.btnOK.PerformClick()
                                                 End Sub)
                Main.tsmiHelpAbout.PerformClick()
            End Sub)
        ' The browser start is logged after a short delay, so the check waits a second.
        Wait(1000)
        Assert.Equal("iexplore.exe " & address, StandInLog().Substring(before).Trim())
    End Sub
#End Region

#Region "标签、文件视图和状态栏"
    <Fact>
    Public Sub TabsSwitchAndCloseDocuments()
        Run(Sub()
                NewDocument("first")
                ' The first document is kept to find its tab and to check it is disposed later.
                Dim first As Form = Main.ActiveMdiChild
                NewDocument("second")
                Dim tabs = Main.tabMain.Items.OfType(Of DevComponents.DotNetBar.TabItem)().ToList()
                Assert.Equal(2, tabs.Count)
                ' Clicking the tab attached to the first document makes it the active window
                ' again.
                tabs.First(Function(tab) tab.AttachedControl Is first).PerformClick()
                Assert.Same(first, Main.ActiveMdiChild)
                ' Items(0) is clicked while the first document is active; the first document ends
                ' disposed, leaving a single tab.
                Main.tabMain.Items(0).PerformClick()
                Assert.True(first.IsDisposed)
                Assert.Single(Main.tabMain.Items.OfType(Of DevComponents.DotNetBar.TabItem)())
            End Sub)
    End Sub

    <Fact>
    Public Sub FileViewListsFoldersAndFilesWithTheirDetails()
        ' Five characters of content, so the file's size shows as 5 bytes.
        Dim path As String = TextFile("seen.txt", "12345")
        Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetDirectoryName(path), "sub"))
        Run(Sub()
                Dim folder As TreeNode = ExpandTo(Main.tvwFile, IO.Path.GetDirectoryName(path))
                ' Folders come before files in the expanded folder's children.
                Assert.Equal({"sub", "seen.txt"}, folder.Nodes.Cast(Of TreeNode).Select(Function(node) node.Text))
                ' Image indexes are positions in the file view's image list: the folder, the sub
                ' folder and the text file each get their own.
                Assert.Equal(5, folder.ImageIndex)
                Assert.Equal(4, folder.Nodes(0).ImageIndex)
                Assert.Equal(6, folder.Nodes(1).ImageIndex)
                Assert.StartsWith("大小: 5 字节", folder.Nodes(1).ToolTipText)
                ' The root node's tip starts with the free space of its drive.
                Assert.StartsWith("可用空间: ", Main.tvwFile.Nodes(0).ToolTipText)
            End Sub)
    End Sub

    ''' <summary>
    ''' The node's point is found inside Run, the double click is sent outside it, and the active
    ''' document is read back afterwards; Nothing means no document opened in the editor.
    ''' </summary>
    Private Function DoubleClickFile(ByVal path As String) As Form
        Dim point As Point
        Run(Sub() point = NodePoint(Main.tvwFile, path))
        DoubleClick(point)
        Dim opened As Form = Nothing
        Run(Sub() opened = Main.ActiveMdiChild)
        Return opened
    End Function

    <Fact>
    Public Sub DoubleClickOpensAFileInTheEditorOrItsOwnProgramByTheOpenStyle()
        Dim path As String = TextFile("open.txt", "opened")
        ' With default options a double-clicked file opens in the editor, titled with its path.
        Assert.Equal(path, DoubleClickFile(path).Text)
        ' Open style is read at start, so each change is followed by a restart.
        SetOption("FileOpenStyle", "ExternalExceptionUseIntegeration")
        Restart()
        Dim before As Integer = StandInLog().Length
        Assert.Null(DoubleClickFile(path))
        ' Opened outside the editor, the file is handed to xdg-open, and no document window
        ' appears.
        Assert.Equal("xdg-open " & path, StandInLog().Substring(before).Trim())
        ' Listing .txt as an exception makes the file open in the editor again.
        SetOption("FileOpenStyleException", "|.txt")
        Restart()
        Assert.Equal(path, DoubleClickFile(path).Text)
        ' With the other external style and .txt still listed, the file is not opened in the
        ' editor.
        SetOption("FileOpenStyle", "ExternalExceptionUseExternal")
        Restart()
        Assert.Null(DoubleClickFile(path))
    End Sub

    <Fact>
    Public Sub RenamingALabelRenamesTheFileOnDisk()
        Dim path As String = TextFile("old.txt", "x")
        Run(Sub()
                Dim node As TreeNode = ExpandTo(Main.tvwFile, path)
                ' Editing the node's label is typed as real key input; the wait after Run lets the
                ' rename reach the disk.
                node.BeginEdit()
                TypeText("new.txt")
            End Sub)
        Wait(3000)
        Assert.False(File.Exists(path))
        Assert.True(File.Exists(IO.Path.Combine(IO.Path.GetDirectoryName(path), "new.txt")))
    End Sub

    <Fact>
    Public Sub StatusBarShowsTheTimeAndDate()
        ' The clock label is compared after a wait, so a value set at start cannot pass unless it
        ' is still within 3 seconds of now.
        Wait(1200)
        Run(Sub() Assert.True(Date.Now - Date.Parse(Main.tslblTimeAndDate.Text) < TimeSpan.FromSeconds(3)))
    End Sub

    <Fact>
    Public Sub ClickingAKeyIndicatorTogglesTheKey()
        ' Clicking the indicator turns Caps Lock on; the waits give the label time to show the new
        ' state.
        Run(Sub() Main.tslblCapsLock.PerformClick())
        Wait(1200)
        Run(Sub() Assert.Equal(SystemColors.ControlText, Main.tslblCapsLock.ForeColor))
        ' xset's keyboard query shows the key's real state, not just the label's colour.
        Assert.Matches("Caps Lock:\s+on", XsetQuery())
        Run(Sub() Main.tslblCapsLock.PerformClick())
        Wait(1200)
        Assert.Matches("Caps Lock:\s+off", XsetQuery())
        Run(Sub()
                ' Off is shown in gray text, on in normal control text.
                Assert.Equal(SystemColors.GrayText, Main.tslblCapsLock.ForeColor)
                Main.tslblInsert.PerformClick()
            End Sub)
        Wait(1200)
        Run(Sub() Assert.Equal(SystemColors.ControlText, Main.tslblInsert.ForeColor))
        ' The Insert indicator is clicked again so the key is left as it was.
        Run(Sub() Main.tslblInsert.PerformClick())
    End Sub

    <Fact>
    Public Sub CommandsAreEnabledOnlyWhileADocumentIsOpen()
        Run(Sub() NewDocument("x"))
        ' Enabled states are checked after a short wait, both after the document opens and after
        ' it closes.
        Wait(300)
        Run(Sub()
                ' And on Booleans evaluates all three: save, the edit menu and the format bar must
                ' all be on while a document is open.
                Assert.True(Main.tsbSave.Enabled And Main.tsmiEdit.Enabled And Main.tsrFormat.Enabled)
                Main.ActiveMdiChild.Close()
            End Sub)
        Wait(300)
        Run(Sub() Assert.False(Main.tsbSave.Enabled Or Main.tsmiEdit.Enabled Or Main.tsrFormat.Enabled))
    End Sub
#End Region
End Class
