' Holds the shared state and command routines behind the editor's main window: opening, saving and
' deleting files, clipboard and find, character and paragraph formatting, picture insertion and
' printing. Most routines first look up frmMain.ActiveMdiChild, usually with its control keyed
' "rtxmain", and store what they find in ActiveRichTextBox or ActiveMdiChildForm. They therefore
' act on whichever document window is active when they run, and a NullReferenceException follows
' if no document window is open. A window's title doubles as its file path: NewDoc names untitled
' documents with the 未命名文件 prefix and a counter, a trailing " *" marks unsaved changes, and the
' path helpers strip that marker. The file format is chosen by name alone, rich text for names
' ending in .rtf and plain text for all others. Printing runs through one PrintDocument shared by
' page setup, print and preview; its BeginPrint handler copies the active text and its PrintPage
' handler consumes that copy line by line.
Imports System.Drawing
Imports System.Drawing.Imaging

Module ModuleMain


    Public ToolBarImageSize As String

    Public CaspLockKeyStatus As Boolean
    Public NumLockKeyStatus As Boolean
    Public InsertKeyStatus As Boolean

    ''' <summary>
    ''' Win32 declarations. keybd_event synthesizes a key press or release for a virtual-key code,
    ''' with dwFlags choosing which. GetKeyState reports a key's state, and its low bit tells
    ''' whether a toggle key such as Caps Lock is on.
    ''' </summary>
    Public Declare Sub keybd_event Lib "user32 " (ByVal bVk As Byte, ByVal bScan As Byte, ByVal dwFlags As Integer, ByVal dwExtraInfo As IntPtr)
    Public Declare Function GetKeyState Lib "user32 " (ByVal nVirtKey As Integer) As Short

    Public Const KEYSTATUS_KEYUP = 0
    Public Const KEYSTATUS_KEYDOWN = 1


    ' 文件对话框
    Public FileDialogFilter As String _
    = "所有文件(*.*)|*.*|纯文本文件(*.txt)|*.txt" _
    & "|INI文件(*.ini)|*.ini|批处理文件(*.bat)|*.bat" _
    & "|富文本文件(*.rtf)|*.rtf|HTML文件(*.htm;*.html)|*.htm;*.html" _
    & "|CSS文件(*.css)|*.css|XML文件(*.xml)|*.xml"


    ' 图片对话框
    Public ImageDialogFilter As String _
    = "所有图片文件(*.jpg;*.jpeg;*.gif;*.png;*.bmp)|*.jpg;*.jpeg;*.gif;*.png;*.bmp" _
    & "|JPG图像文件(*.jpg;*.jpeg)|*.jpg;*jpeg|GIF图像文件(*.gif)|*.gif" _
    & "|PNG图像文件(*.png)|*.png|位图图像(*.bmp)|*.bmp"

    ' 新文档窗体
    Public NewForm As New frmDoc

    ' 当前 RichTextBox
    Public ActiveRichTextBox As RichTextBox

    ' 当前 MdiChildForm
    Public ActiveMdiChildForm As Form

    ' 主题风格
    Public Const StyleOffice2003 As String = "Office2003"
    Public Const StyleRibbon As String = "Ribbon"

    ' 删除文件方式
    Public Const DelectFileRecycleBin = "RecycleBin"
    ''' <summary>
    ''' DeleteFileFormDisk compares the DelectFileTo registry value with these two strings. A stored
    ''' value equal to neither, other than a missing one, leads to no deletion.
    ''' </summary>
    Public Const DelectFilePermanently = "Permanently"

    ' 文件图标样式
    Public Const FileIconStyleClassic = "Classic"
    Public Const FileIconStyleXP = "XP"

    ' 文件打开方式
    Public Const FileOpenStyleIntegration = "Integration"
    Public Const FileOpenStyleExternalExceptionUseIntegeration = "ExternalExceptionUseIntegeration"
    Public Const FileOpenStyleExternalExceptionUseExternal = "ExternalExceptionUseExternal"

    ''' <summary>
    ''' Returns the active window's title with every " *" removed and outer spaces trimmed, which is
    ''' the document's path once it has been saved; "C:\notes.txt *" gives "C:\notes.txt". An
    ''' untitled document gives its 未命名文件 name instead. It also refreshes ActiveMdiChildForm, and it
    ''' throws NullReferenceException when no child window is active.
    ''' </summary>
    Public Function GetActiveFilePath() As String

        ActiveMdiChildForm = frmMain.ActiveMdiChild
        Return ActiveMdiChildForm.Text.Replace(" *", "").Trim()
    End Function

    ''' <summary>
    ''' Returns the whole cleaned title lowercased, not just the extension. Callers test it with
    ''' EndsWith(".rtf"), so "D:\A.RTF *" gives "d:\a.rtf" and matches.
    ''' </summary>
    Public Function GetActiveFileExtension() As String

        ActiveMdiChildForm = frmMain.ActiveMdiChild
        Return ActiveMdiChildForm.Text.Replace(" *", "").ToLower().Trim()
    End Function


    ''' <summary>
    ''' Creates and shows a new empty document window as an MDI child of frmMain and leaves it in
    ''' NewForm, where OpenFile loads a file right after the call. The Static counter keeps its
    ''' value across calls for the life of the program. The first call titles the window 未命名文件1 and
    ''' the second 未命名文件2, and numbers are not reused after windows close.
    ''' </summary>
    Public Sub NewDoc()
        NewForm = New frmDoc
        Static newFileNum As Integer
        newFileNum += 1
        NewForm.MdiParent = frmMain
        NewForm.Text = "未命名文件" & newFileNum
        NewForm.Show()
    End Sub


    '打开文件
    Public Sub OpenFile()
        ' Reuses the dialog owned by frmMain, so its state persists between calls. The filter is
        ' reassigned each time because InsertImage puts the picture filter on this same dialog.
        Dim Dialog As OpenFileDialog = frmMain.OpenFileDialog
        Dialog.RestoreDirectory = True
        Dialog.Filter = ModuleMain.FileDialogFilter

        If Dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The extension test ignores case, so .RTF also loads as rich text; every other name,
            ' whatever its content, loads as plain text.
            If Dialog.FileName.ToLower.EndsWith(".rtf") Then
                NewDoc()
                NewForm.rtxMain.LoadFile(Dialog.FileName, RichTextBoxStreamType.RichText)
                NewForm.Text = Dialog.FileName
                ' Read-only here comes from the dialog's read-only box, not from the file's
                ' attributes. The box locks the editor and greys its background.
                If Dialog.ReadOnlyChecked Then
                    NewForm.rtxMain.ReadOnly = True
                    NewForm.rtxMain.BackColor = System.Drawing.Color.LightGray
                End If
                ' Of the two status texts set back to back, the label ends with the 已打开文件 one
                ' before tmrChangeStatusText is enabled.
                frmMain.LabelStatus.Text = "正在打开文件 " + frmMain.OpenFileDialog.FileName
                frmMain.LabelStatus.Text = "已打开文件 " + frmMain.OpenFileDialog.FileName
                frmMain.tmrChangeStatusText.Enabled = True

            Else
                NewDoc()
                NewForm.rtxMain.LoadFile(Dialog.FileName, RichTextBoxStreamType.PlainText)
                NewForm.Text = Dialog.FileName
                If Dialog.ReadOnlyChecked = True Then
                    NewForm.rtxMain.ReadOnly = True
                    NewForm.rtxMain.BackColor = System.Drawing.Color.LightGray
                End If

                frmMain.LabelStatus.Text = "正在打开文件 " + frmMain.OpenFileDialog.FileName
                frmMain.LabelStatus.Text = "已打开文件 " + frmMain.OpenFileDialog.FileName
                frmMain.tmrChangeStatusText.Enabled = True

                ' Plain-text saves drop formatting, and the format, zoom and insert ribbon bars
                ' are disabled for these documents; the .rtf branch leaves their state unchanged.
                FormatEnabled(False)
            End If
            ' Marks the freshly loaded document as saved through frmDoc.CurrentFileChangedOrSaved,
            ' after its title has been set to the path.
            frmDoc.CurrentFileChangedOrSaved(frmDoc.FileState.FileSaved)
            ' Clearing the name keeps the next open from starting with this file preselected.
            Dialog.FileName = ""
        End If
    End Sub

    ''' <summary>
    ''' Opens a known path without a dialog. The flow matches the dialog version, except that the
    ''' file's own read-only attribute decides the locked, grey editor and no dialog name is
    ''' cleared. A missing file makes LoadFile or GetFileInfo throw after NewDoc has already shown
    ''' an empty window.
    ''' </summary>
    Public Sub OpenFile(ByVal Path As String)
        If Path.ToLower.EndsWith(".rtf") Then
            NewDoc()
            NewForm.rtxMain.LoadFile(Path, RichTextBoxStreamType.RichText)
            NewForm.Text = Path

            If My.Computer.FileSystem.GetFileInfo(Path).IsReadOnly Then
                NewForm.rtxMain.ReadOnly = True
                NewForm.rtxMain.BackColor = System.Drawing.Color.LightGray
            End If
            frmMain.LabelStatus.Text = "正在打开文件 " + Path
            frmMain.LabelStatus.Text = "已打开文件 " + Path
            frmMain.tmrChangeStatusText.Enabled = True

        Else
            NewDoc()
            NewForm.rtxMain.LoadFile(Path, RichTextBoxStreamType.PlainText)
            NewForm.Text = Path

            If My.Computer.FileSystem.GetFileInfo(Path).IsReadOnly Then
                NewForm.rtxMain.ReadOnly = True
                NewForm.rtxMain.BackColor = System.Drawing.Color.LightGray
            End If
            frmMain.LabelStatus.Text = "正在打开文件 " + Path
            frmMain.LabelStatus.Text = "已打开文件 " + Path
            frmMain.tmrChangeStatusText.Enabled = True


            FormatEnabled(False)
        End If
        frmDoc.CurrentFileChangedOrSaved(frmDoc.FileState.FileSaved)

    End Sub

    '保存文件
    Public Sub SaveFile()
        ' The control is found by the key "rtxmain". Controls matches keys without regard to case,
        ' so this finds the control that OpenFile reaches as rtxMain.
        ActiveRichTextBox = DirectCast(frmMain.ActiveMdiChild.Controls("rtxmain"), RichTextBox)
        ActiveMdiChildForm = frmMain.ActiveMdiChild

        Dim Dialog As SaveFileDialog = frmMain.SaveFileDialog
        Dialog.RestoreDirectory = True
        Dialog.Filter = ModuleMain.FileDialogFilter

        ' The whole test reduces to whether the title starts with 未命名文件. Only a document that was
        ' never saved asks for a name; any titled document, changed or not, is written straight
        ' back to its path.
        If (ActiveMdiChildForm.Text.StartsWith("未命名文件") Or ActiveMdiChildForm.Text.EndsWith(" *")) And ActiveMdiChildForm.Text.StartsWith("未命名文件") Then
            If Dialog.ShowDialog = Windows.Forms.DialogResult.OK And Dialog.FileName.Length > 0 Then
                ' The format follows the name chosen in the dialog.
                If Dialog.FileName.ToLower.EndsWith(".rtf") Then
                    ActiveRichTextBox.SaveFile(Dialog.FileName, RichTextBoxStreamType.RichText)
                Else
                    ActiveRichTextBox.SaveFile(Dialog.FileName, RichTextBoxStreamType.PlainText)
                End If
                ' The new path becomes the title without " *", which lets the check after this If
                ' mark the document saved.
                ActiveMdiChildForm.Text = Dialog.FileName
                frmMain.LabelStatus.Text = "正在保存文件 " + Dialog.FileName
                frmMain.LabelStatus.Text = "已保存文件 " + Dialog.FileName
                frmMain.tmrChangeStatusText.Enabled = True

            End If
        Else
            ' Saves in place: the path is the title without " *", and the format again follows
            ' whether that path ends in .rtf. Rewriting the title drops the change marker.
            If GetActiveFileExtension.EndsWith(".rtf") Then
                ActiveRichTextBox.SaveFile(ModuleMain.GetActiveFilePath, RichTextBoxStreamType.RichText)
                ActiveMdiChildForm.Text = ModuleMain.GetActiveFilePath()

            Else
                ActiveRichTextBox.SaveFile(ModuleMain.GetActiveFilePath, RichTextBoxStreamType.PlainText)
                ActiveMdiChildForm.Text = ModuleMain.GetActiveFilePath()

            End If
        End If
        ' A cancelled dialog leaves the document untitled and still marked as changed.
        If Not ActiveMdiChildForm.Text.StartsWith("未命名文件") Then frmDoc.CurrentFileChangedOrSaved(frmDoc.FileState.FileSaved)
        Dialog.FileName = ""
    End Sub

    '另存为
    Public Sub SaveAsFile()
        ' Always asks for a name, even for a titled document, and writes the text to the chosen
        ' file. The window then shows the new path, and the file it had before is left as last
        ' written. A cancelled dialog changes nothing.
        ActiveRichTextBox = DirectCast(frmMain.ActiveMdiChild.Controls("rtxmain"), RichTextBox)
        ActiveMdiChildForm = frmMain.ActiveMdiChild

        Dim Dialog As SaveFileDialog = frmMain.SaveFileDialog
        Dialog.RestoreDirectory = True
        Dialog.Filter = ModuleMain.FileDialogFilter

        ' As in SaveFile, the format follows the name chosen in the dialog.
        If Dialog.ShowDialog = Windows.Forms.DialogResult.OK And Dialog.FileName.Length > 0 Then
            If Dialog.FileName.ToLower.EndsWith(".rtf") Then
                ActiveRichTextBox.SaveFile(Dialog.FileName, RichTextBoxStreamType.RichText)
                ActiveMdiChildForm.Text = Dialog.FileName
            Else
                ActiveRichTextBox.SaveFile(Dialog.FileName, RichTextBoxStreamType.PlainText)
                ActiveMdiChildForm.Text = Dialog.FileName
            End If
            Dialog.FileName = ""
        End If
    End Sub

    ' 保存所有打开的文件
    Public Sub SaveAllFile()

        ' Iterates the array returned by MdiChildren, so windows are visited in that array's
        ' order. The shared SaveFileDialog is set up again on every pass.
        For Each doc As Form In frmMain.MdiChildren
            ' Each document is activated in turn, so the routines that read the active window
            ' work on it.
            doc.Activate()
            ActiveRichTextBox = DirectCast(frmMain.ActiveMdiChild.Controls("rtxmain"), RichTextBox)
            ActiveMdiChildForm = frmMain.ActiveMdiChild

            Dim Dialog As SaveFileDialog = frmMain.SaveFileDialog
            Dialog.RestoreDirectory = True
            Dialog.Filter = ModuleMain.FileDialogFilter

            ' As in SaveFile, only untitled documents get a dialog.
            If ActiveMdiChildForm.Text.StartsWith("未命名文件") Then
                ' Cancelling the dialog for any untitled document ends the whole loop. Documents
                ' earlier in the order stay saved; this one and every later one, titled or not,
                ' are left unsaved.
                If Dialog.ShowDialog = Windows.Forms.DialogResult.OK And Dialog.FileName.Length > 0 Then

                    ' As in SaveFile, the format follows the name chosen in the dialog.
                    ActiveRichTextBox.SaveFile(Dialog.FileName, If(Dialog.FileName.ToLower.EndsWith(".rtf"), RichTextBoxStreamType.RichText, RichTextBoxStreamType.PlainText))

                    frmMain.LabelStatus.Text = "正在保存文件 " + Dialog.FileName
                    frmMain.LabelStatus.Text = "已保存文件 " + Dialog.FileName
                    frmMain.tmrChangeStatusText.Enabled = True

                    ActiveMdiChildForm.Text = Dialog.FileName

                Else : Exit For
                End If
            Else
                ' Titled documents are written back to their own path without a dialog, in the
                ' format their name implies.
                If GetActiveFileExtension.EndsWith(".rtf") Then
                    ActiveRichTextBox.SaveFile(ModuleMain.GetActiveFilePath, RichTextBoxStreamType.RichText)
                    ActiveMdiChildForm.Text = ModuleMain.GetActiveFilePath()

                Else
                    ActiveRichTextBox.SaveFile(ModuleMain.GetActiveFilePath, RichTextBoxStreamType.PlainText)
                    ActiveMdiChildForm.Text = ModuleMain.GetActiveFilePath()

                End If
            End If

            ' Runs for every document that reaches this point, whether titled before or just
            ' named; a cancelled one skipped it by leaving the loop.
            frmDoc.CurrentFileChangedOrSaved(frmDoc.FileState.FileSaved)
            Dialog.FileName = ""
        Next

    End Sub

    '全选
    Public Sub SelectAll()

        ActiveRichTextBox = DirectCast(frmMain.ActiveMdiChild.Controls("rtxmain"), RichTextBox)
        ActiveRichTextBox.SelectionStart = 0
        ActiveRichTextBox.SelectionLength = ActiveRichTextBox.TextLength
    End Sub


    Public Sub Cut()
        ActiveRichTextBox = DirectCast(frmMain.ActiveMdiChild.Controls("rtxmain"), RichTextBox)
        ActiveRichTextBox.Cut()
    End Sub
    ''' <summary>
    ''' Selects everything and cuts, so the whole text goes to the clipboard and the document is
    ''' left empty. No selection is restored, since no text remains.
    ''' </summary>
    Public Sub CutAllText()
        ActiveRichTextBox = DirectCast(frmMain.ActiveMdiChild.Controls("rtxmain"), RichTextBox)
        ActiveRichTextBox.SelectAll()
        ActiveRichTextBox.Cut()

    End Sub

    Public Sub Copy()
        ActiveRichTextBox = DirectCast(frmMain.ActiveMdiChild.Controls("rtxmain"), RichTextBox)
        ActiveRichTextBox.Copy()
    End Sub
    ''' <summary>
    ''' Copies the whole text while leaving the user's selection as it was: the start and length are
    ''' saved, SelectAll and Copy run, and both values are put back. With start 4 and length 2, the
    ''' clipboard gets everything and characters 4 and 5 are selected again afterwards.
    ''' </summary>
    Public Sub CopyAllText()
        ActiveRichTextBox = DirectCast(frmMain.ActiveMdiChild.Controls("rtxmain"), RichTextBox)
        Dim defaultSelectionStart As Integer = ActiveRichTextBox.SelectionStart
        Dim defaultSelectionLength As Integer = ActiveRichTextBox.SelectionLength
        ActiveRichTextBox.SelectAll()
        ActiveRichTextBox.Copy()
        ActiveRichTextBox.SelectionStart = defaultSelectionStart
        ActiveRichTextBox.SelectionLength = defaultSelectionLength
    End Sub
    Public Sub Paste()

        ActiveRichTextBox = DirectCast(frmMain.ActiveMdiChild.Controls("rtxmain"), RichTextBox)

        ' Paste replaces the selected text, if any.
        ActiveRichTextBox.Paste()
    End Sub
    '查找
    Public Sub Find()
        ActiveRichTextBox = frmMain.ActiveMdiChild.Controls("rtxmain")
        Dim text As String = InputBox("查找内容:", "查找")
        ' A cancelled prompt or an empty entry ends the search here.
        If text = "" Then Exit Sub
        ' The search starts just past the current selection, so repeating Find after a hit moves
        ' on to the next one; with a two-character hit selected at 10, the next search begins at
        ' 12. Find returns -1 when nothing matches between there and the end of the text, and it
        ' does not wrap to the start.
        Dim found As Integer = ActiveRichTextBox.Find(text, ActiveRichTextBox.SelectionStart + ActiveRichTextBox.SelectionLength, RichTextBoxFinds.None)
        If found = -1 Then
            MessageBox.Show("找不到 """ & text & """。", "查找", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ActiveRichTextBox.Select(found, text.Length)
        End If
    End Sub

    Public Sub Undo()
        ActiveRichTextBox = DirectCast(frmMain.ActiveMdiChild.Controls("rtxmain"), RichTextBox)
        ActiveRichTextBox.Undo()
    End Sub
    Public Sub Redo()
        ActiveRichTextBox = DirectCast(frmMain.ActiveMdiChild.Controls("rtxmain"), RichTextBox)
        ActiveRichTextBox.Redo()
    End Sub

    ''' <summary>
    ''' Adds bold to the selection while keeping each part's own font name, size and other styles;
    ''' it only sets the flag and never clears it. A selection with one uniform font gets a single
    ''' new Font. SelectionFont is Nothing when the selection mixes fonts, and then each character
    ''' is rebuilt on its own.
    ''' </summary>
    Public Sub Bold()
        ActiveRichTextBox = DirectCast(frmMain.ActiveMdiChild.Controls("rtxmain"), RichTextBox)
        ActiveMdiChildForm = frmMain.ActiveMdiChild

        ActiveMdiChildForm.SuspendLayout()
        Try
            ' VB's And evaluates both sides. When SelectionFont is Nothing, the Size read throws
            ' NullReferenceException and the Catch takes the per-character route. A uniform font
            ' of size exactly 13 also takes the per-character route, through the Else branch.
            If Not ActiveRichTextBox.SelectionFont Is Nothing And Not ActiveRichTextBox.SelectionFont.Size = 13 Then
                ActiveRichTextBox.SelectionFont = New Font(ActiveRichTextBox.SelectionFont.Name, ActiveRichTextBox.SelectionFont.Size, ActiveRichTextBox.SelectionFont.Style Or FontStyle.Bold)
            Else
                Dim defaultSelectionStart As Integer = ActiveRichTextBox.SelectionStart
                Dim defaultSelectionLength As Integer = ActiveRichTextBox.SelectionLength
                Dim i As Integer = defaultSelectionStart
                ' Each character gets its own one-character selection, whose SelectionFont has a
                ' single font. For start 5 and length 3, the loop touches 5, 6 and 7, then i
                ' reaches 8 and the loop stops. A zero-length selection runs no iterations.
                Do While i <> defaultSelectionStart + defaultSelectionLength
                    ActiveRichTextBox.SelectionStart = i
                    ActiveRichTextBox.SelectionLength = 1
                    i += 1
                    ActiveRichTextBox.SelectionFont = New Font(ActiveRichTextBox.SelectionFont.Name, ActiveRichTextBox.SelectionFont.Size, ActiveRichTextBox.SelectionFont.Style Or FontStyle.Bold)
                Loop
                ' Puts the user's selection back after the loop has moved it one character at a
                ' time.
                ActiveRichTextBox.SelectionStart = defaultSelectionStart
                ActiveRichTextBox.SelectionLength = defaultSelectionLength
            End If
        Catch ex As Exception
            ' A NullReferenceException (a mixed selection) is handled one character at a time; any
            ' other exception is dropped and the text stays as it was.
            If TypeOf ex Is NullReferenceException Then
                ' When the NullReferenceException comes from the test above, nothing has moved the
                ' selection yet, so this pass covers exactly the user's selection.
                Dim defaultSelectionStart As Integer = ActiveRichTextBox.SelectionStart
                Dim defaultSelectionLength As Integer = ActiveRichTextBox.SelectionLength
                Dim i As Integer = defaultSelectionStart
                Do While i <> defaultSelectionStart + defaultSelectionLength
                    ActiveRichTextBox.SelectionStart = i
                    ActiveRichTextBox.SelectionLength = 1
                    i += 1
                    ActiveRichTextBox.SelectionFont = New Font(ActiveRichTextBox.SelectionFont.Name, ActiveRichTextBox.SelectionFont.Size, ActiveRichTextBox.SelectionFont.Style Or FontStyle.Bold)
                Loop
                ActiveRichTextBox.SelectionStart = defaultSelectionStart
                ActiveRichTextBox.SelectionLength = defaultSelectionLength
            End If
        End Try
        ActiveMdiChildForm.ResumeLayout()
    End Sub


    ''' <summary>
    ''' Follows Bold step for step, adding FontStyle.Italic instead; it only adds the style and
    ''' never removes it.
    ''' </summary>
    Public Sub Italic()
        ActiveRichTextBox = DirectCast(frmMain.ActiveMdiChild.Controls("rtxmain"), RichTextBox)
        ActiveMdiChildForm = frmMain.ActiveMdiChild

        ActiveMdiChildForm.SuspendLayout()
        Try
            If Not ActiveRichTextBox.SelectionFont Is Nothing And Not ActiveRichTextBox.SelectionFont.Size = 13 Then
                ActiveRichTextBox.SelectionFont = New Font(ActiveRichTextBox.SelectionFont.Name, ActiveRichTextBox.SelectionFont.Size, ActiveRichTextBox.SelectionFont.Style Or FontStyle.Italic)
            Else
                Dim defaultSelectionStart As Integer = ActiveRichTextBox.SelectionStart
                Dim defaultSelectionLength As Integer = ActiveRichTextBox.SelectionLength
                Dim i As Integer = defaultSelectionStart
                Do While i <> defaultSelectionStart + defaultSelectionLength
                    ActiveRichTextBox.SelectionStart = i
                    ActiveRichTextBox.SelectionLength = 1
                    i += 1
                    ActiveRichTextBox.SelectionFont = New Font(ActiveRichTextBox.SelectionFont.Name, ActiveRichTextBox.SelectionFont.Size, ActiveRichTextBox.SelectionFont.Style Or FontStyle.Italic)
                Loop
                ActiveRichTextBox.SelectionStart = defaultSelectionStart
                ActiveRichTextBox.SelectionLength = defaultSelectionLength

            End If
        Catch ex As Exception
            If TypeOf ex Is NullReferenceException Then
                Dim defaultSelectionStart As Integer = ActiveRichTextBox.SelectionStart
                Dim defaultSelectionLength As Integer = ActiveRichTextBox.SelectionLength
                Dim i As Integer = defaultSelectionStart
                Do While i <> defaultSelectionStart + defaultSelectionLength
                    ActiveRichTextBox.SelectionStart = i
                    ActiveRichTextBox.SelectionLength = 1
                    i += 1
                    ActiveRichTextBox.SelectionFont = New Font(ActiveRichTextBox.SelectionFont.Name, ActiveRichTextBox.SelectionFont.Size, ActiveRichTextBox.SelectionFont.Style Or FontStyle.Italic)
                Loop
                ActiveRichTextBox.SelectionStart = defaultSelectionStart
                ActiveRichTextBox.SelectionLength = defaultSelectionLength
            End If

        End Try
        ActiveMdiChildForm.ResumeLayout()
    End Sub
    ''' <summary>
    ''' Same scheme as Bold, adding FontStyle.Underline.
    ''' </summary>
    Public Sub UnderLine()
        ActiveRichTextBox = DirectCast(frmMain.ActiveMdiChild.Controls("rtxmain"), RichTextBox)
        ActiveMdiChildForm = frmMain.ActiveMdiChild

        ActiveMdiChildForm.SuspendLayout()
        Try
            If Not ActiveRichTextBox.SelectionFont Is Nothing And Not ActiveRichTextBox.SelectionFont.Size = 13 Then
                ActiveRichTextBox.SelectionFont = New Font(ActiveRichTextBox.SelectionFont.Name, ActiveRichTextBox.SelectionFont.Size, ActiveRichTextBox.SelectionFont.Style Or FontStyle.Underline)
            Else
                Dim defaultSelectionStart As Integer = ActiveRichTextBox.SelectionStart
                Dim defaultSelectionLength As Integer = ActiveRichTextBox.SelectionLength
                Dim i As Integer = defaultSelectionStart
                Do While i <> defaultSelectionStart + defaultSelectionLength
                    ActiveRichTextBox.SelectionStart = i
                    ActiveRichTextBox.SelectionLength = 1
                    i += 1
                    ActiveRichTextBox.SelectionFont = New Font(ActiveRichTextBox.SelectionFont.Name, ActiveRichTextBox.SelectionFont.Size, ActiveRichTextBox.SelectionFont.Style Or FontStyle.Underline)
                Loop
                ActiveRichTextBox.SelectionStart = defaultSelectionStart
                ActiveRichTextBox.SelectionLength = defaultSelectionLength

            End If
        Catch ex As Exception
            If TypeOf ex Is NullReferenceException Then
                Dim defaultSelectionStart As Integer = ActiveRichTextBox.SelectionStart
                Dim defaultSelectionLength As Integer = ActiveRichTextBox.SelectionLength
                Dim i As Integer = defaultSelectionStart
                Do While i <> defaultSelectionStart + defaultSelectionLength
                    ActiveRichTextBox.SelectionStart = i
                    ActiveRichTextBox.SelectionLength = 1
                    i += 1
                    ActiveRichTextBox.SelectionFont = New Font(ActiveRichTextBox.SelectionFont.Name, ActiveRichTextBox.SelectionFont.Size, ActiveRichTextBox.SelectionFont.Style Or FontStyle.Underline)
                Loop
                ActiveRichTextBox.SelectionStart = defaultSelectionStart
                ActiveRichTextBox.SelectionLength = defaultSelectionLength

            End If
        End Try
        ActiveMdiChildForm.ResumeLayout()
    End Sub
    ''' <summary>
    ''' Same scheme as Bold, adding FontStyle.Strikeout.
    ''' </summary>
    Public Sub StrikoutLine()
        ActiveRichTextBox = DirectCast(frmMain.ActiveMdiChild.Controls("rtxmain"), RichTextBox)
        ActiveMdiChildForm = frmMain.ActiveMdiChild

        ActiveMdiChildForm.SuspendLayout()
        Try
            If Not ActiveRichTextBox.SelectionFont Is Nothing And Not ActiveRichTextBox.SelectionFont.Size = 13 Then
                ActiveRichTextBox.SelectionFont = New Font(ActiveRichTextBox.SelectionFont.Name, ActiveRichTextBox.SelectionFont.Size, ActiveRichTextBox.SelectionFont.Style Or FontStyle.Strikeout)
            Else
                Dim defaultSelectionStart As Integer = ActiveRichTextBox.SelectionStart
                Dim defaultSelectionLength As Integer = ActiveRichTextBox.SelectionLength
                Dim i As Integer = defaultSelectionStart
                Do While i <> defaultSelectionStart + defaultSelectionLength
                    ActiveRichTextBox.SelectionStart = i
                    ActiveRichTextBox.SelectionLength = 1
                    i += 1
                    ActiveRichTextBox.SelectionFont = New Font(ActiveRichTextBox.SelectionFont.Name, ActiveRichTextBox.SelectionFont.Size, ActiveRichTextBox.SelectionFont.Style Or FontStyle.Strikeout)
                Loop
                ActiveRichTextBox.SelectionStart = defaultSelectionStart
                ActiveRichTextBox.SelectionLength = defaultSelectionLength
            End If
        Catch ex As Exception
            If TypeOf ex Is NullReferenceException Then
                Dim defaultSelectionStart As Integer = ActiveRichTextBox.SelectionStart
                Dim defaultSelectionLength As Integer = ActiveRichTextBox.SelectionLength
                Dim i As Integer = defaultSelectionStart
                Do While i <> defaultSelectionStart + defaultSelectionLength
                    ActiveRichTextBox.SelectionStart = i
                    ActiveRichTextBox.SelectionLength = 1
                    i += 1
                    ActiveRichTextBox.SelectionFont = New Font(ActiveRichTextBox.SelectionFont.Name, ActiveRichTextBox.SelectionFont.Size, ActiveRichTextBox.SelectionFont.Style Or FontStyle.Strikeout)
                Loop
                ActiveRichTextBox.SelectionStart = defaultSelectionStart
                ActiveRichTextBox.SelectionLength = defaultSelectionLength

            End If
        End Try
        ActiveMdiChildForm.ResumeLayout()
    End Sub

    '设置富文本文件字体大小
    Public Sub ChangeFontSize()
        ' Applies the size chosen in ComboFontSize while keeping each part's font name and style.
        ' It uses the same uniform-or-per-character scheme as Bold.
        ActiveRichTextBox = DirectCast(frmMain.ActiveMdiChild.Controls("rtxmain"), RichTextBox)
        ActiveMdiChildForm = frmMain.ActiveMdiChild

        ActiveMdiChildForm.SuspendLayout()

        ' Assigning the item's text to a Single relies on implicit conversion, so "10.5" becomes
        ' 10.5. Text that is not a number throws InvalidCastException before the Try, and no font
        ' is changed.
        Dim size As Single = frmMain.ComboFontSize.SelectedItem.ToString
        Try
            If Not ActiveRichTextBox.SelectionFont Is Nothing And Not ActiveRichTextBox.SelectionFont.Size = 13 Then
                ActiveRichTextBox.SelectionFont = New Font(ActiveRichTextBox.SelectionFont.Name, size, ActiveRichTextBox.SelectionFont.Style)
            Else
                Dim defaultSelectionStart As Integer = ActiveRichTextBox.SelectionStart
                Dim defaultSelectionLength As Integer = ActiveRichTextBox.SelectionLength
                Dim i As Integer = defaultSelectionStart
                Do While i <> defaultSelectionStart + defaultSelectionLength
                    ActiveRichTextBox.SelectionStart = i
                    ActiveRichTextBox.SelectionLength = 1
                    i += 1
                    ActiveRichTextBox.SelectionFont = New Font(ActiveRichTextBox.SelectionFont.Name, size, ActiveRichTextBox.SelectionFont.Style)
                Loop
                ActiveRichTextBox.SelectionStart = defaultSelectionStart
                ActiveRichTextBox.SelectionLength = defaultSelectionLength
            End If
        Catch ex As Exception
            If TypeOf ex Is NullReferenceException Then
                Dim defaultSelectionStart As Integer = ActiveRichTextBox.SelectionStart
                Dim defaultSelectionLength As Integer = ActiveRichTextBox.SelectionLength
                Dim i As Integer = defaultSelectionStart
                Do While i <> defaultSelectionStart + defaultSelectionLength
                    ActiveRichTextBox.SelectionStart = i
                    ActiveRichTextBox.SelectionLength = 1
                    i += 1
                    ActiveRichTextBox.SelectionFont = New Font(ActiveRichTextBox.SelectionFont.Name, size, ActiveRichTextBox.SelectionFont.Style)
                Loop
                ActiveRichTextBox.SelectionStart = defaultSelectionStart
                ActiveRichTextBox.SelectionLength = defaultSelectionLength

            End If
        End Try
        ActiveMdiChildForm.ResumeLayout()
    End Sub
    '设置富文本文件字体
    Public Sub ChangeFontStyle()
        ' Applies the family chosen in ComboFontStyle while keeping each part's size and style, by
        ' the same scheme as Bold.
        ActiveRichTextBox = DirectCast(frmMain.ActiveMdiChild.Controls("rtxmain"), RichTextBox)
        ActiveMdiChildForm = frmMain.ActiveMdiChild

        ActiveMdiChildForm.SuspendLayout()
        ' Built once before the Try and shared by every new Font below. A name that is not an
        ' installed family makes this constructor throw ArgumentException, which the Try does not
        ' cover.
        Dim family As New FontFamily(frmMain.ComboFontStyle.SelectedItem.ToString)

        Try
            If Not ActiveRichTextBox.SelectionFont Is Nothing And Not ActiveRichTextBox.SelectionFont.Size = 13 Then
                ' If the family lacks a part's style, the Font constructor throws
                ' ArgumentException, and the Catch drops it, leaving the text as it was.
                ActiveRichTextBox.SelectionFont = New Font(family, ActiveRichTextBox.SelectionFont.Size, ActiveRichTextBox.SelectionFont.Style)
            Else
                Dim defaultSelectionStart As Integer = ActiveRichTextBox.SelectionStart
                Dim defaultSelectionLength As Integer = ActiveRichTextBox.SelectionLength
                Dim i As Integer = defaultSelectionStart
                Do While i <> defaultSelectionStart + defaultSelectionLength
                    ActiveRichTextBox.SelectionStart = i
                    ActiveRichTextBox.SelectionLength = 1
                    ' Here i advances after the font is set, unlike the other loops; the order
                    ' does not change which characters are touched.
                    ActiveRichTextBox.SelectionFont = New Font(family, ActiveRichTextBox.SelectionFont.Size, ActiveRichTextBox.SelectionFont.Style)
                    i += 1
                Loop
                ActiveRichTextBox.SelectionStart = defaultSelectionStart
                ActiveRichTextBox.SelectionLength = defaultSelectionLength
            End If
        Catch ex As Exception
            If TypeOf ex Is NullReferenceException Then
                Dim defaultSelectionStart As Integer = ActiveRichTextBox.SelectionStart
                Dim defaultSelectionLength As Integer = ActiveRichTextBox.SelectionLength
                Dim i As Integer = defaultSelectionStart
                Do While i <> defaultSelectionStart + defaultSelectionLength
                    ActiveRichTextBox.SelectionStart = i
                    ActiveRichTextBox.SelectionLength = 1
                    ActiveRichTextBox.SelectionFont = New Font(family, ActiveRichTextBox.SelectionFont.Size, ActiveRichTextBox.SelectionFont.Style)
                    i += 1
                Loop
                ActiveRichTextBox.SelectionStart = defaultSelectionStart
                ActiveRichTextBox.SelectionLength = defaultSelectionLength

            End If
        End Try
        ActiveMdiChildForm.ResumeLayout()
    End Sub

    '列表符号
    Public Sub Bullets()
        ActiveRichTextBox = DirectCast(frmMain.ActiveMdiChild.Controls("rtxmain"), RichTextBox)
        '设置列表
        ActiveRichTextBox.SelectionBullet = Not ActiveRichTextBox.SelectionBullet

    End Sub

    '上标
    Public Sub SuperScript(ByVal Enabled As Boolean)
        ' Raises the selection by the pixel offset typed in TextBoxSuperScript. CInt rounds "3.6"
        ' to 4 and throws InvalidCastException on text that is not a number. Turning it off sets
        ' the offset to 0, which also clears a subscript, since both use SelectionCharOffset.
        ActiveRichTextBox = DirectCast(frmMain.ActiveMdiChild.Controls("rtxmain"), RichTextBox)

        If Enabled = True Then
            ActiveRichTextBox.SelectionCharOffset = CInt(frmMain.TextBoxSuperScript.Text)
        Else
            '取消上标
            ActiveRichTextBox.SelectionCharOffset = 0
        End If
    End Sub
    '下标
    Public Sub SubScript(ByVal Enabled As Boolean)
        ActiveRichTextBox = DirectCast(frmMain.ActiveMdiChild.Controls("rtxmain"), RichTextBox)

        If Enabled = True Then
            ' Uses TextBoxSubScript's value as typed, without changing its sign. The text is
            ' lowered only if that value is negative.
            ActiveRichTextBox.SelectionCharOffset = CInt(frmMain.TextBoxSubScript.Text)

        Else
            '取消下标
            ActiveRichTextBox.SelectionCharOffset = 0

        End If
    End Sub

    ' 左对齐
    Public Sub LeftAlignText()
        ' The alignment applies to every paragraph the selection touches, as with the centre and
        ' right versions below.
        ActiveRichTextBox = DirectCast(frmMain.ActiveMdiChild.Controls("rtxmain"), RichTextBox)
        '文本左对齐
        ActiveRichTextBox.SelectionAlignment = HorizontalAlignment.Left
    End Sub
    '居中对齐
    Public Sub CenterAlignText()
        ActiveRichTextBox = DirectCast(frmMain.ActiveMdiChild.Controls("rtxmain"), RichTextBox)
        '文本居中对齐
        ActiveRichTextBox.SelectionAlignment = HorizontalAlignment.Center
    End Sub
    '右对齐
    Public Sub RightAlignText()
        ActiveRichTextBox = DirectCast(frmMain.ActiveMdiChild.Controls("rtxmain"), RichTextBox)
        '文本右对齐
        ActiveRichTextBox.SelectionAlignment = HorizontalAlignment.Right
    End Sub

    ''' <summary>
    ''' 页面设置、打印和打印预览共用的打印文档；PrintPage 把当前文档的文本按页打印出来。
    ''' </summary>
    Private WithEvents PrintDocument As New Printing.PrintDocument
    ''' <summary>
    ''' Holds the text still to be printed. BeginPrint fills it with the whole document, each
    ''' PrintPage call removes what it drew, and the job ends once it is empty.
    ''' </summary>
    Private PrintText As String

    ' 页面设置
    Public Sub PageSetting()
        ' The dialog edits PrintDocument's default page settings, so the margins and paper chosen
        ' here carry over to later prints and previews.
        Using dialog As New PageSetupDialog With {.Document = PrintDocument}
            dialog.ShowDialog()
        End Using
    End Sub

    ' 打印
    Public Sub PrintFile()
        ' The printer chosen in the dialog is stored on PrintDocument. Print then raises
        ' BeginPrint and one PrintPage call per page.
        Using dialog As New PrintDialog With {.Document = PrintDocument}
            If dialog.ShowDialog = DialogResult.OK Then PrintDocument.Print()
        End Using
    End Sub

    ' 打印预览
    Public Sub PrintPreview()
        ' Under Mono a print or preview leaves a controller on the document that keeps the next
        ' preview from its pages and the next print from the printer: each starts from the standard one.
        PrintDocument.PrintController = New Printing.StandardPrintController
        Using dialog As New PrintPreviewDialog With {.Document = PrintDocument}
            dialog.ShowDialog()
        End Using
        PrintDocument.PrintController = New Printing.StandardPrintController
    End Sub

    ''' <summary>
    ''' Copies the active document's plain text at the start of each print or preview run, so every
    ''' run begins at page one with the full text.
    ''' </summary>
    Private Sub PrintDocument_BeginPrint(ByVal sender As Object, ByVal e As Printing.PrintEventArgs) Handles PrintDocument.BeginPrint
        PrintText = frmMain.ActiveMdiChild.Controls("rtxmain").Text
    End Sub

    Private Sub PrintDocument_PrintPage(ByVal sender As Object, ByVal e As Printing.PrintPageEventArgs) Handles PrintDocument.PrintPage
        ' Every line is drawn in the control's base Font and in black, not in the per-character
        ' fonts of a rich document.
        Dim font As Font = frmMain.ActiveMdiChild.Controls("rtxmain").Font
        ' 以磅为单位绘制(Mono 打印时文字总按磅定位)，页边距从百分之一英寸换算成磅。
        e.Graphics.PageUnit = GraphicsUnit.Point
        ' MarginBounds is in hundredths of an inch and a point is 1/72 inch, so each value is
        ' multiplied by 0.72; a 100-unit left margin becomes 72 points.
        Dim area As New RectangleF(e.MarginBounds.X * 0.72F, e.MarginBounds.Y * 0.72F, e.MarginBounds.Width * 0.72F, e.MarginBounds.Height * 0.72F)
        ' The height of one line of this font on this Graphics, in the point unit just set; each
        ' printed line moves y down by this amount.
        Dim lineHeight As Single = font.GetHeight(e.Graphics)
        Dim y As Single = area.Top
        ' 逐行打印到页面写满；过长的行在页宽处折到下一行(量一行时留一行半的高度)。
        Do While PrintText.Length > 0 And y + lineHeight <= area.Bottom
            ' Takes the text up to the first line feed, or all of the remaining text if no line
            ' feed is left.
            Dim line As String = PrintText.Split(vbLf)(0)
            Dim chars, lines As Integer
            ' The count in chars is how many characters of the line fit across the page width, and
            ' it decides both what is drawn and what is consumed.
            e.Graphics.MeasureString(line, font, New SizeF(area.Width, lineHeight * 1.5F), StringFormat.GenericTypographic, chars, lines)
            e.Graphics.DrawString(line.Substring(0, Math.Min(chars, line.Length)), font, Brushes.Black, area.Left, y, StringFormat.GenericTypographic)
            ' If the whole line fitted, the line and its line feed are removed, and Min covers a
            ' last line with no line feed. Otherwise only the characters that fitted are removed,
            ' and Max forces at least one, so a character too wide for the page cannot stall the
            ' loop. A 120-character line of which 80 fit leaves 40 to start the next printed line.
            ' An empty line removes just its line feed but still moves y down.
            PrintText = PrintText.Substring(If(chars >= line.Length, Math.Min(line.Length + 1, PrintText.Length), Math.Max(chars, 1)))
            y += lineHeight
        Loop
        ' Remaining text makes the framework call PrintPage again for another page.
        e.HasMorePages = PrintText.Length > 0
    End Sub

    ' 插入图片
    Public Sub InsertImage()
        ' Inserts a picture by way of the clipboard. The chosen file is loaded as a Bitmap and
        ' placed on the clipboard, then pasted into the document in bitmap format, and then the
        ' earlier clipboard contents are put back.
        ActiveRichTextBox = DirectCast(frmMain.ActiveMdiChild.Controls("rtxmain"), RichTextBox)
        Dim Image As Bitmap = Nothing

        Dim Dialog As OpenFileDialog = frmMain.OpenFileDialog

        Dialog.Filter = ImageDialogFilter
        Dialog.RestoreDirectory = True

        If Dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' FromFile keeps the picture file open until the Image is disposed at the end. If the
            ' dialog is cancelled, Image stays Nothing and the clipboard steps below still run.
            Image = DirectCast(Drawing.Image.FromFile(Dialog.FileName), Bitmap)
        End If

        ' 通过剪贴板粘贴图片
        Dim Data As New DataObject
        ' The user's clipboard is saved here and put back after the paste, so inserting a picture
        ' leaves it as it was. Mono gives Nothing for an empty clipboard, which stands for an empty
        ' data object.
        Dim oldData As DataObject = DirectCast(If(Clipboard.GetDataObject(), New DataObject), DataObject)

        ' The True argument lets the clipboard also offer the bitmap in formats it can be
        ' converted to.
        Data.SetData(System.Windows.Forms.DataFormats.Bitmap, True, Image)
        ' The second argument keeps the data on the clipboard after the program exits.
        Clipboard.SetDataObject(Data, True)
        Dim Format As DataFormats.Format = DataFormats.GetFormat(DataFormats.Bitmap)
        ' CanPaste checks that the editor accepts the bitmap format; if it does not, the document
        ' is left unchanged.
        If ActiveRichTextBox.CanPaste(Format) Then ActiveRichTextBox.Paste(Format)
        Clipboard.SetDataObject(oldData, True)
        ' Releases the picture file that FromFile holds open.
        If Image IsNot Nothing Then Image.Dispose()
    End Sub

    ' 删除文件
    Public Sub DeleteFileFormDisk()
        ' 读取注册表确定删除方式
        ActiveMdiChildForm = frmMain.ActiveMdiChild
        ' The path comes from the cleaned title, so a document with unsaved changes still deletes
        ' its file on disk. An untitled document has no file and is refused below.
        Dim Path As String = GetActiveFilePath()
        If Not Path.StartsWith("未命名文件") Then
            Try
                ' Reads the user's chosen deletion mode. GetValue returns the given default,
                ' Nothing, when the key or the value is missing.
                Dim Value As Object = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "DelectFileTo", Nothing)
                ' The comparisons are late-bound against strings. RecycleBin and a missing value
                ' both send the file to the Recycle Bin, and Permanently deletes it outright. Any
                ' other stored value deletes nothing and leaves the window open.
                If Value = ModuleMain.DelectFileRecycleBin Then
                    ' AllDialogs shows the system confirmation; cancelling it throws
                    ' OperationCanceledException, which its empty Catch drops, so the window closes
                    ' only after a deletion that went through. Other failures are shown.
                    FileIO.FileSystem.DeleteFile(Path, FileIO.UIOption.AllDialogs, FileIO.RecycleOption.SendToRecycleBin)
                    ActiveMdiChildForm.Close()
                ElseIf Value = ModuleMain.DelectFilePermanently Then
                    FileIO.FileSystem.DeleteFile(Path, FileIO.UIOption.AllDialogs, FileIO.RecycleOption.DeletePermanently)
                    ActiveMdiChildForm.Close()
                ElseIf Value = Nothing Then
                    FileIO.FileSystem.DeleteFile(Path, FileIO.UIOption.AllDialogs, FileIO.RecycleOption.SendToRecycleBin)
                    ActiveMdiChildForm.Close()
                End If

            Catch ex As OperationCanceledException
            Catch ex As Exception
                MessageBox.Show(ex.Message, "错误", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        Else
            ' Only a message is shown, and no file is touched.
            MessageBox.Show("必须先保存才能删除文件。", "错误", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        End If


    End Sub

    ' 字体对话框
    Public Sub ShowFontDialog()
        ' Opens the font dialog preset with the selection's font and applies the chosen font to
        ' the selection. It then mirrors the font's bold, italic, underline, strikeout, name and
        ' size onto frmMain's ribbon controls so they match the text.
        ActiveRichTextBox = DirectCast(frmMain.ActiveMdiChild.Controls("rtxmain"), RichTextBox)
        frmMain.FontDialog.Font = ActiveRichTextBox.SelectionFont
        If frmMain.FontDialog.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            ActiveRichTextBox.SelectionFont = frmMain.FontDialog.Font
            frmMain.ButtonBold.Checked = frmMain.FontDialog.Font.Bold

            frmMain.ButtonItalic.Checked = frmMain.FontDialog.Font.Italic
            frmMain.ButtonUnderLine.Checked = frmMain.FontDialog.Font.Underline
            frmMain.ButtonStrikoutLine.Checked = frmMain.FontDialog.Font.Strikeout
            frmMain.ComboFontStyle.Text = frmMain.FontDialog.Font.Name
            frmMain.ComboFontSize.Text = CStr(frmMain.FontDialog.Font.Size)

        End If
    End Sub

    ''' <summary>
    ''' Enables or disables only the format, zoom and insert ribbon bars; OpenFile calls it with
    ''' False for plain-text files.
    ''' </summary>
    Public Sub FormatEnabled(ByVal Enabled As Boolean)
        frmMain.RibbonBarFormat.Enabled = Enabled

        frmMain.RibbonBarZoom.Enabled = Enabled
        frmMain.RibbonBarInsert.Enabled = Enabled

    End Sub

    ''' <summary>
    ''' Switches all document-dependent commands together: the save, print, undo and redo buttons,
    ''' the start-menu save, print and delete items, the zoom slider, the clipboard bar, and the
    ''' same three bars as FormatEnabled. It also switches the word-wrap box on frmOptions.
    ''' </summary>
    Public Sub ToolBarButtonAndMenuItemEnabled(ByVal Enabled As Boolean)
        frmOptions.chkWordWrap.Enabled = Enabled
        frmMain.TopButtonSave.Enabled = Enabled
        frmMain.TopButtonPrint.Enabled = Enabled
        frmMain.TopButtonUndo.Enabled = Enabled
        frmMain.TopButtonRedo.Enabled = Enabled
        frmMain.StartButtonItemSave.Enabled = Enabled
        frmMain.StartButtonItemSaveAs.Enabled = Enabled
        frmMain.StartButtonItemSaveAll.Enabled = Enabled
        frmMain.StartButtonItemPrint.Enabled = Enabled
        frmMain.StartButtonItemPrintPreview.Enabled = Enabled
        frmMain.StartButtonItemDeleteFileFormDisk.Enabled = Enabled
        frmMain.SliderZoom.Enabled = Enabled
        frmMain.RibbonBarClipardBord.Enabled = Enabled

        frmMain.RibbonBarFormat.Enabled = Enabled
        frmMain.RibbonBarZoom.Enabled = Enabled
        frmMain.RibbonBarInsert.Enabled = Enabled

    End Sub

End Module
