' Holds the editor's shared command logic as module-level routines that act on frmMain's active
' MDI child and the RichTextBox named rtxmain inside it. Each command looks up that window and box
' again and stores them in the shared fields ActiveMdiChildForm and ActiveRichTextBox, so callers
' pass no arguments but an MDI child must be active. A document window's title doubles as its file
' path: NewDoc gives it a numbered untitled name, open and save set it to the full path, and save,
' delete and the path helpers read it back with any ' *' removed. A .rtf ending picks rich or
' plain streams on every load and save, and opening plain text turns the format toolbar and menus
' off through FormatEnabled. One PrintDocument is shared by page setup, print and preview;
' BeginPrint captures the active text and PrintPage draws it line by line across pages.
Imports System.Drawing.Printing
Imports System.IO
Module ModuleMain
    ''' <summary>
    ''' Holds the last size ChangeToolBarImageSize applied, as text ("16" or "32"), because the
    ''' Integer assigned to it converts to String; other sizes leave it unchanged.
    ''' </summary>
    Public ToolBarImageSize As String
#Region "聚焦键 "

    ''' <summary>
    ''' Win32 keybd_event synthesizes a press or release of the given virtual-key code as if it had
    ''' been typed.
    ''' </summary>
    Public Declare Sub keybd_event Lib "user32 " (ByVal bVk As Byte, ByVal bScan As Byte, ByVal dwFlags As Integer, ByVal dwExtraInfo As IntPtr)


    ''' <summary>
    ''' Win32 GetKeyState returns a Short whose low-order bit is set while a toggle key such as Caps
    ''' Lock or Num Lock is on, and whose high-order bit is set while the key is held down.
    ''' </summary>
    Public Declare Function GetKeyState Lib "user32 " (ByVal nVirtKey As Integer) As Short
    Public CaspLockKeyStatus As Boolean
    Public NumLockKeyStatus As Boolean
    Public InsertKeyStatus As Boolean

    Public Const KEYSTATUS_KEYUP As Integer = &H0
    Public Const KEYSTATUS_KEYDOWN As Integer = &H1
#End Region

    ''' <summary>
    ''' Scratch references that most routines below overwrite from frmMain.ActiveMdiChild before
    ''' use, so they describe only the window that was active at the last call. The WinForms
    ''' Controls("rtxmain") lookup ignores case, so it also matches a control named rtxMain.
    ''' </summary>
    Public ActiveRichTextBox As RichTextBox
    Public ActiveMdiChildForm As Form

#Region "枚举"
    Public Const StyleOffice2003 As String = "Office2003"
    Public Const StyleRibbon As String = "Ribbon"
    ''' <summary>
    ''' The two delete options are compared with the DelectFileTo registry value in
    ''' DeleteFileFormDisk; they are stored as text, not as an enumeration.
    ''' </summary>
    Public Const DelectFileRecycleBin As String = "RecycleBin"
    Public Const DelectFilePermanently As String = "Permanently"
    Public Const FileIconStyleClassic As String = "Classic"
    Public Const FileIconStyleXP As String = "XP"
    Public Const FileOpenStyleIntegration As String = "Integration"
    Public Const FileOpenStyleExternalExceptionUseIntegeration As String = "ExternalExceptionUseIntegeration"
    Public Const FileOpenStyleExternalExceptionUseExternal As String = "ExternalExceptionUseExternal"

    ''' <summary>
    ''' Dialog filter used by open and save: pairs of display text and pattern separated by '|'. All
    ''' files comes first, so it is the default choice.
    ''' </summary>
    Public FileDialogFilter As String = "所有文件(*.*)|*.*|纯文本文件(*.txt)|*.txt|INI文件(*.ini)|*.ini|批处理文件(*.bat)|*.bat|富文本文件(*.rtf)|*.rtf|HTML文件(*.htm;*.html)|*.htm;*.html|CSS文件(*.css)|*.css|XML文件(*.xml)|*.xml"
    ''' <summary>
    ''' Filter for InsertImage; its first entry gathers every listed picture extension into one
    ''' pattern.
    ''' </summary>
    Public ImageDialogFilter As String = "所有图片文件(*.jpg;*.jpeg;*.gif;*.png;*.bmp)|*.jpg;*.jpeg;*.gif;*.png;*.bmp|JPG图像文件(*.jpg;*.jpeg)|*.jpg;*jpeg|GIF图像文件(*.gif)|*.gif|PNG图像文件(*.png)|*.png|位图图像(*.bmp)|*.bmp"
    ''' <summary>
    ''' Refers to the window NewDoc created most recently, or to this initial instance before any
    ''' call. OpenFile relies on it to load a file into the window it has just created.
    ''' </summary>
    Public NewForm As New frmDoc
#End Region

#Region "编辑菜单使用的函数"

    ''' <summary>
    ''' Once a window has been opened or saved, its title is the full path, so removing every ' *'
    ''' and trimming gives the path. For example, 'C:\notes.txt *' becomes 'C:\notes.txt'. An
    ''' untitled window yields its untitled name.
    ''' </summary>
    Public Function GetActiveFilePath() As String 'Returns the active child form file name
        ActiveMdiChildForm = frmMain.ActiveMdiChild
        Return ActiveMdiChildForm.Text.Replace(" *", "").Trim
    End Function
    ''' <summary>
    ''' Returns the same stripped title, lowercased. Callers only test its ending with
    ''' EndsWith(".rtf"), so the title 'C:\A.RTF *' gives 'c:\a.rtf' and matches.
    ''' </summary>
    Public Function GetActiveFileExtension() As String 'Return the active child form file extension
        ActiveMdiChildForm = frmMain.ActiveMdiChild
        Return ActiveMdiChildForm.Text.Replace(" *", "").ToLower.Trim
    End Function

    ''' <summary>
    ''' Each call creates and shows a new frmDoc as a child of frmMain and stores it in NewForm
    ''' before returning, so the caller can fill it at once.
    ''' </summary>
    Public Sub NewDoc()
        'Description:创建一个新的编辑窗口，供用户查看或编辑。
        NewForm = New frmDoc
        ' Static keeps the counter between calls for the life of the program. Names run 1, 2, 3,
        ' and a number is not reused after its window closes.
        Static newFileNum As Integer
        newFileNum += 1
        With NewForm
            .MdiParent = frmMain
            .Text = "未命名文件" & newFileNum
            .Show()
        End With
    End Sub
    'Description:创建一个新的编辑窗口，供用户查看或编辑。


    Sub OpenFile()
        'Description:打开已有文档。
        With frmMain.OpenFileDialog
            ' RestoreDirectory puts the process's current directory back after the dialog closes,
            ' so browsing does not move relative paths used elsewhere.
            .RestoreDirectory = True
            .Filter = FileDialogFilter
            If .ShowDialog = System.Windows.Forms.DialogResult.OK Then
                ' Only the extension picks the load format: .rtf is read as rich text and anything
                ' else as plain text, whatever the file actually holds.
                If .FileName.ToLower.EndsWith(".rtf") Then
                    NewDoc()
                    ' NewDoc must run first so that NewForm is the new window and not the previous
                    ' one.
                    NewForm.rtxMain.LoadFile(.FileName, RichTextBoxStreamType.RichText)
                    NewForm.Text = .FileName
                    ' The dialog's read-only check box locks and greys the editor, whatever the
                    ' file's own attribute says.
                    If .ReadOnlyChecked Then
                        NewForm.rtxMain.ReadOnly = True
                        NewForm.rtxMain.BackColor = Color.LightGray
                    End If
                    frmMain.tslblStatus.Text = "正在打开文件 " & frmMain.OpenFileDialog.FileName
                    frmMain.tslblStatus.Text = "已打开文件 " & frmMain.OpenFileDialog.FileName
                    frmMain.tmrChangeStatusText.Enabled = True
                Else
                    NewDoc()
                    NewForm.rtxMain.LoadFile(.FileName, RichTextBoxStreamType.PlainText)
                    NewForm.Text = .FileName
                    If .ReadOnlyChecked Then
                        NewForm.rtxMain.ReadOnly = True
                        NewForm.rtxMain.BackColor = Color.LightGray
                    End If
                    frmMain.tslblStatus.Text = "正在打开文件 " & frmMain.OpenFileDialog.FileName
                    frmMain.tslblStatus.Text = "已打开文件 " & frmMain.OpenFileDialog.FileName
                    frmMain.tmrChangeStatusText.Enabled = True
                    ' Only the plain-text branch switches the format toolbar, format menu and zoom
                    ' item off, since a plain-text stream keeps no formatting.
                    FormatEnabled(False)
                End If
                ' FileSaved is reported after loading in both branches, so a freshly opened file
                ' starts unchanged. FileName is then cleared so the next dialog opens without a
                ' preselected name.
                frmDoc.CurrentFileChangedOrSaved(frmDoc.FileState.FileSaved)
                .FileName = ""
            End If
        End With

    End Sub
    'Description:打开已有文档。

    Public Sub OpenFile(ByVal Path As String)
        'Description:以一个即有文件的路径打开文件。
        If Path.ToLower.EndsWith(".rtf") Then
            ' Same steps as the dialog overload, but for a path supplied by the caller.
            NewDoc()
            NewForm.rtxMain.LoadFile(Path, RichTextBoxStreamType.RichText)
            NewForm.Text = Path
            ' Here the file's own read-only attribute, read from disk by GetFileInfo, decides
            ' whether the editor is locked and grey.
            If My.Computer.FileSystem.GetFileInfo(Path).IsReadOnly Then
                NewForm.rtxMain.ReadOnly = True
                NewForm.rtxMain.BackColor = Color.LightGray
            End If
            frmMain.tslblStatus.Text = "正在打开文件 " & Path
            frmMain.tslblStatus.Text = "已打开文件 " & Path
            frmMain.tmrChangeStatusText.Enabled = True
        Else
            NewDoc()
            NewForm.rtxMain.LoadFile(Path, RichTextBoxStreamType.PlainText)
            NewForm.Text = Path
            If My.Computer.FileSystem.GetFileInfo(Path).IsReadOnly Then
                NewForm.rtxMain.ReadOnly = True
                NewForm.rtxMain.BackColor = Color.LightGray
            End If
            frmMain.tslblStatus.Text = "正在打开文件 " & Path
            frmMain.tslblStatus.Text = "已打开文件 " & Path
            frmMain.tmrChangeStatusText.Enabled = True
            FormatEnabled(False)
        End If
        frmDoc.CurrentFileChangedOrSaved(frmDoc.FileState.FileSaved)
    End Sub
    'Description:以一个即有文件的路径打开文件。


    Sub SaveFile()
        'Description:保存当前窗口文档。
        ActiveRichTextBox = frmMain.ActiveMdiChild.Controls("rtxmain")
        ' Both fields are taken from the same active child, so the text that is saved and the
        ' title that is updated belong to one window.
        ActiveMdiChildForm = frmMain.ActiveMdiChild
        With frmMain.SaveFileDialog
            .RestoreDirectory = True
            .Filter = FileDialogFilter
            ' The expression reduces to the title starting with the untitled prefix. Only
            ' documents never saved go to the dialog; a titled one, marked with ' *' or not, is
            ' written straight back to its path.
            If (ActiveMdiChildForm.Text.StartsWith("未命名文件") Or ActiveMdiChildForm.Text.EndsWith(" *")) And ActiveMdiChildForm.Text.StartsWith("未命名文件") Then
                ' A cancel, or OK with an empty name, saves nothing and leaves the window
                ' untitled.
                If .ShowDialog = Windows.Forms.DialogResult.OK And .FileName.Length > 0 Then
                    ' The stream type follows the name chosen in the dialog.
                    If .FileName.ToLower.EndsWith(".rtf") Then
                        ActiveRichTextBox.SaveFile(.FileName, RichTextBoxStreamType.RichText)
                    Else
                        ActiveRichTextBox.SaveFile(.FileName, RichTextBoxStreamType.PlainText)
                    End If
                    ActiveMdiChildForm.Text = .FileName
                    frmMain.tslblStatus.Text = "正在保存文件 " & .FileName
                    frmMain.tslblStatus.Text = "已保存文件 " & .FileName
                    frmMain.tmrChangeStatusText.Enabled = True
                End If
            Else
                ' The path comes from the title, so a re-save writes to where the file was opened
                ' or last saved. For example, the title 'D:\memo.rtf *' saves rich text to
                ' 'D:\memo.rtf', and the title loses its ' *'.
                If GetActiveFileExtension().EndsWith(".rtf") Then

                    ActiveRichTextBox.SaveFile(GetActiveFilePath, RichTextBoxStreamType.RichText)
                    ActiveMdiChildForm.Text = GetActiveFilePath()
                Else
                    ActiveRichTextBox.SaveFile(GetActiveFilePath, RichTextBoxStreamType.PlainText)
                    ActiveMdiChildForm.Text = GetActiveFilePath()
                End If
            End If
            ' A cancelled dialog leaves the document untitled and still marked as changed.
            If Not ActiveMdiChildForm.Text.StartsWith("未命名文件") Then frmDoc.CurrentFileChangedOrSaved(frmDoc.FileState.FileSaved)
            ' Clearing FileName keeps the next save dialog from proposing this document's name.
            .FileName = ""
        End With
    End Sub
    'Description:保存当前窗口文档。

    Public Sub SaveAsFile()
        'Description:为文档另取文件名并保存。
        ActiveRichTextBox = frmMain.ActiveMdiChild.Controls("rtxmain")
        ' Always asks for a name, even for a titled document. The chosen path becomes the title,
        ' so later SaveFile and DeleteFileFormDisk act on the new file, and the old file is left
        ' as it was.
        ActiveMdiChildForm = frmMain.ActiveMdiChild
        With frmMain.SaveFileDialog
            .RestoreDirectory = True
            .Filter = FileDialogFilter
            If .ShowDialog = Windows.Forms.DialogResult.OK And .FileName.Length > 0 Then
                ' The stream type follows the new name chosen in the dialog.
                If .FileName.ToLower.EndsWith(".rtf") Then

                    ActiveRichTextBox.SaveFile(.FileName, RichTextBoxStreamType.RichText)
                    ActiveMdiChildForm.Text = .FileName
                Else
                    ActiveRichTextBox.SaveFile(.FileName, RichTextBoxStreamType.PlainText)
                    ActiveMdiChildForm.Text = .FileName
                End If
                .FileName = ""
            End If
        End With
    End Sub
    'Description:为文档另取文件名并保存。

    Public Sub SaveAllFile()
        'Description:保存所有窗口文档。
        For Each doc As Form In frmMain.MdiChildren
            ' Each document is activated in turn, so the routines that read the active window
            ' work on it.
            doc.Activate()
            ActiveRichTextBox = frmMain.ActiveMdiChild.Controls("rtxmain")
            ActiveMdiChildForm = frmMain.ActiveMdiChild
            With frmMain.SaveFileDialog
                .RestoreDirectory = True
                .Filter = FileDialogFilter
                ' An untitled document prompts for a name. Cancelling, or giving an empty name,
                ' ends the whole loop: documents after it in MdiChildren are not saved, while
                ' those already processed stay saved.
                If ActiveMdiChildForm.Text.StartsWith("未命名文件") Then
                    If .ShowDialog = Windows.Forms.DialogResult.OK And .FileName.Length > 0 Then
                        ' The stream type follows the chosen extension, as in SaveFile, written
                        ' here as one If expression.
                        ActiveRichTextBox.SaveFile(.FileName, If(.FileName.ToLower.EndsWith(".rtf"), RichTextBoxStreamType.RichText, RichTextBoxStreamType.PlainText))
                        frmMain.tslblStatus.Text = "正在保存文件 " & .FileName
                        frmMain.tslblStatus.Text = "已保存文件 " & .FileName
                        frmMain.tmrChangeStatusText.Enabled = True
                        ActiveMdiChildForm.Text = .FileName
                    Else
                        Exit For
                    End If
                Else
                    If GetActiveFileExtension.EndsWith(".rtf") Then
                        ActiveRichTextBox.SaveFile(GetActiveFilePath, RichTextBoxStreamType.RichText)
                    Else
                        ActiveRichTextBox.SaveFile(GetActiveFilePath, RichTextBoxStreamType.PlainText)
                    End If
                End If
                ' Reached for every document saved in either branch, because a cancel leaves
                ' through Exit For before this line.
                frmDoc.CurrentFileChangedOrSaved(frmDoc.FileState.FileSaved)
                .FileName = ""
            End With
        Next
    End Sub
    'Description:保存所有窗口文档。
#End Region

#Region "编辑菜单使用的函数"
    Public Sub SelectAll()
        'Description:全选函数。
        ActiveRichTextBox = frmMain.ActiveMdiChild.Controls("rtxmain")
        ' Selecting from 0 for TextLength characters covers the whole text; with empty text the
        ' selection is just the caret at 0.
        With ActiveRichTextBox
            .SelectionStart = 0
            .SelectionLength = .TextLength
        End With
    End Sub
    'Description:全选函数。

    Public Sub Cut()
        'Description:剪切选中的文本。
        ActiveRichTextBox = frmMain.ActiveMdiChild.Controls("rtxmain")
        ActiveRichTextBox.Cut()
    End Sub
    'Description:剪切选中的文本。

    Public Sub CutAllText()
        'Description:剪切所有的文本。
        ActiveRichTextBox = frmMain.ActiveMdiChild.Controls("rtxmain")
        ' The whole text goes to the clipboard and is removed from the box; the selection is not
        ' restored because nothing remains.
        ActiveRichTextBox.SelectAll()
        ActiveRichTextBox.Cut()
    End Sub
    'Description:剪切所有的文本。


    Public Sub Copy()
        'Description:复制选中的文本。
        ActiveRichTextBox = frmMain.ActiveMdiChild.Controls("rtxmain")
        ActiveRichTextBox.Copy()
    End Sub
    'Description:复制选中的文本。

    Public Sub CopyAllText()
        'Description:复制所有的文本。
        ActiveRichTextBox = frmMain.ActiveMdiChild.Controls("rtxmain")
        ' The user's selection is saved and put back after everything is copied, so the caret and
        ' highlight look unchanged. For example, a selection from 5 to 8 is reset to start 5,
        ' length 3.
        Dim start As Integer = ActiveRichTextBox.SelectionStart
        Dim length As Integer = ActiveRichTextBox.SelectionLength
        ActiveRichTextBox.SelectAll()
        ActiveRichTextBox.Copy()
        ActiveRichTextBox.SelectionStart = start
        ActiveRichTextBox.SelectionLength = length
    End Sub
    'Description:复制所有的文本。

    Public Sub Paste()
        'Description:粘贴复制好的内容。
        ActiveRichTextBox = frmMain.ActiveMdiChild.Controls("rtxmain")
        ' Paste replaces the selected text, if any.
        ActiveRichTextBox.Paste()
    End Sub
    'Description:粘贴复制好的内容。

    Public Sub Find()
        'Description:查找文本。
        ActiveRichTextBox = frmMain.ActiveMdiChild.Controls("rtxmain")
        ' Cancelling the prompt or entering nothing ends the search.
        Dim text As String = InputBox("查找内容:", "查找")
        If text = "" Then Exit Sub
        ' The search starts just after the current selection, so repeating Find steps to the next
        ' match; with SelectionStart 10 and SelectionLength 3 it looks from index 13.
        ' RichTextBoxFinds.None ignores case and does not wrap to the start, so a match that lies
        ' only before the caret is reported as not found.
        Dim found As Integer = ActiveRichTextBox.Find(text, ActiveRichTextBox.SelectionStart + ActiveRichTextBox.SelectionLength, RichTextBoxFinds.None)
        If found = -1 Then
            MessageBox.Show("找不到 """ & text & """。", "查找", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' Selecting the match also sets the start point for the next Find.
            ActiveRichTextBox.Select(found, text.Length)
        End If
    End Sub
    'Description:查找文本。

    Public Sub Undo()
        'Description:撤销上一步操作。
        ActiveRichTextBox = frmMain.ActiveMdiChild.Controls("rtxmain")
        ' Undo and Redo use the box's own history and do nothing when there is nothing left to
        ' undo or redo.
        ActiveRichTextBox.Undo()
    End Sub
    'Description:撤销上一步操作。

    Public Sub Redo()
        'Description:重做上一步操作。
        ActiveRichTextBox = frmMain.ActiveMdiChild.Controls("rtxmain")
        ActiveRichTextBox.Redo()
    End Sub
    'Description:重做上一步操作。
#End Region

#Region "格式菜单使用的函数。"


    Public Sub Bold()
        'Description:对文本加粗。
        ActiveRichTextBox = frmMain.ActiveMdiChild.Controls("rtxmain")
        ActiveMdiChildForm = frmMain.ActiveMdiChild
        ' Layout of the window is suspended around the whole restyle and resumed after the Try on
        ' both the normal path and the exception path.
        ActiveMdiChildForm.SuspendLayout()
        Try
            ' The plain And evaluates both sides, so a Nothing SelectionFont still reaches .Size
            ' and raises NullReferenceException, which the Catch below handles. SelectionFont is
            ' Nothing when the selection mixes fonts. Those selections, and a font of exactly size
            ' 13, are restyled one character at a time so each character keeps its own name and
            ' size. Xor turns bold on where it is off and off where it is on.
            If ActiveRichTextBox.SelectionFont IsNot Nothing And ActiveRichTextBox.SelectionFont.Size <> 13 Then
                ActiveRichTextBox.SelectionFont = New Font(ActiveRichTextBox.SelectionFont.Name, ActiveRichTextBox.SelectionFont.Size, CType(ActiveRichTextBox.SelectionFont.Style Xor FontStyle.Bold, FontStyle))
            Else
                Dim start As Integer = ActiveRichTextBox.SelectionStart
                Dim length As Integer = ActiveRichTextBox.SelectionLength
                ' The loop restyles positions start to start+length-1 one at a time. Start 4 with
                ' length 3 visits 4, 5 and 6 and stops when i reaches 7; a length of 0 runs no
                ' pass. The original selection is restored afterwards.
                Dim i As Integer = start
                Do While i <> start + length
                    ActiveRichTextBox.SelectionStart = i
                    ActiveRichTextBox.SelectionLength = 1
                    i += 1
                    ' Each character's own name, size and style are read after it is selected, so
                    ' toggling bold on a mixed run flips each character separately instead of
                    ' applying one shared style.
                    ActiveRichTextBox.SelectionFont = New Font(ActiveRichTextBox.SelectionFont.Name, ActiveRichTextBox.SelectionFont.Size, CType(ActiveRichTextBox.SelectionFont.Style Xor FontStyle.Bold, FontStyle))
                Loop
                ActiveRichTextBox.SelectionStart = start
                ActiveRichTextBox.SelectionLength = length
            End If
        Catch ex As Exception
            ' A NullReferenceException (a mixed selection) is handled one character at a time. Any
            ' other exception is swallowed and the selection keeps its current formatting.
            If TypeOf ex Is NullReferenceException Then
                Dim start As Integer = ActiveRichTextBox.SelectionStart
                Dim length As Integer = ActiveRichTextBox.SelectionLength
                Dim i As Integer = start
                Do While i <> start + length
                    ActiveRichTextBox.SelectionStart = i
                    ActiveRichTextBox.SelectionLength = 1
                    i += 1
                    ActiveRichTextBox.SelectionFont = New Font(ActiveRichTextBox.SelectionFont.Name, ActiveRichTextBox.SelectionFont.Size, CType(ActiveRichTextBox.SelectionFont.Style Xor FontStyle.Bold, FontStyle))
                Loop
                ActiveRichTextBox.SelectionStart = start
                ActiveRichTextBox.SelectionLength = length
            End If
        End Try
        ActiveMdiChildForm.ResumeLayout()
    End Sub
    'Description:对文本加粗。

    Public Sub Italic()
        'Description:对文本设置斜体。
        ActiveRichTextBox = frmMain.ActiveMdiChild.Controls("rtxmain")
        ActiveMdiChildForm = frmMain.ActiveMdiChild
        ActiveMdiChildForm.SuspendLayout()
        Try
            ' Same scheme as Bold, toggling FontStyle.Italic.
            If ActiveRichTextBox.SelectionFont IsNot Nothing And ActiveRichTextBox.SelectionFont.Size <> 13 Then
                ActiveRichTextBox.SelectionFont = New Font(ActiveRichTextBox.SelectionFont.Name, ActiveRichTextBox.SelectionFont.Size, CType(ActiveRichTextBox.SelectionFont.Style Xor FontStyle.Italic, FontStyle))
            Else
                Dim start As Integer = ActiveRichTextBox.SelectionStart
                Dim length As Integer = ActiveRichTextBox.SelectionLength
                Dim i As Integer = start
                Do While i <> start + length
                    ActiveRichTextBox.SelectionStart = i
                    ActiveRichTextBox.SelectionLength = 1
                    i += 1
                    ActiveRichTextBox.SelectionFont = New Font(ActiveRichTextBox.SelectionFont.Name, ActiveRichTextBox.SelectionFont.Size, CType(ActiveRichTextBox.SelectionFont.Style Xor FontStyle.Italic, FontStyle))
                Loop
                ActiveRichTextBox.SelectionStart = start
                ActiveRichTextBox.SelectionLength = length
            End If
        Catch ex As Exception
            If TypeOf ex Is NullReferenceException Then
                Dim start As Integer = ActiveRichTextBox.SelectionStart
                Dim length As Integer = ActiveRichTextBox.SelectionLength
                Dim i As Integer = start
                Do While i <> start + length
                    ActiveRichTextBox.SelectionStart = i
                    ActiveRichTextBox.SelectionLength = 1
                    i += 1
                    ActiveRichTextBox.SelectionFont = New Font(ActiveRichTextBox.SelectionFont.Name, ActiveRichTextBox.SelectionFont.Size, CType(ActiveRichTextBox.SelectionFont.Style Xor FontStyle.Italic, FontStyle))
                Loop
                ActiveRichTextBox.SelectionStart = start
                ActiveRichTextBox.SelectionLength = length
            End If
        End Try
        ActiveMdiChildForm.ResumeLayout()
    End Sub
    'Description:对文本设置斜体。

    Public Sub UnderLine()
        'Description:对文本增加下划线。
        ActiveRichTextBox = frmMain.ActiveMdiChild.Controls("rtxmain")
        ActiveMdiChildForm = frmMain.ActiveMdiChild
        ActiveMdiChildForm.SuspendLayout()
        Try
            ' Same scheme as Bold, toggling FontStyle.Underline.
            If ActiveRichTextBox.SelectionFont IsNot Nothing And ActiveRichTextBox.SelectionFont.Size <> 13 Then
                ActiveRichTextBox.SelectionFont = New Font(ActiveRichTextBox.SelectionFont.Name, ActiveRichTextBox.SelectionFont.Size, CType(ActiveRichTextBox.SelectionFont.Style Xor FontStyle.Underline, FontStyle))
            Else
                Dim start As Integer = ActiveRichTextBox.SelectionStart
                Dim length As Integer = ActiveRichTextBox.SelectionLength
                Dim i As Integer = start
                Do While i <> start + length
                    ActiveRichTextBox.SelectionStart = i
                    ActiveRichTextBox.SelectionLength = 1
                    i += 1
                    ActiveRichTextBox.SelectionFont = New Font(ActiveRichTextBox.SelectionFont.Name, ActiveRichTextBox.SelectionFont.Size, CType(ActiveRichTextBox.SelectionFont.Style Xor FontStyle.Underline, FontStyle))
                Loop
                ActiveRichTextBox.SelectionStart = start
                ActiveRichTextBox.SelectionLength = length
            End If
        Catch ex As Exception
            If TypeOf ex Is NullReferenceException Then
                Dim start As Integer = ActiveRichTextBox.SelectionStart
                Dim length As Integer = ActiveRichTextBox.SelectionLength
                Dim i As Integer = start
                Do While i <> start + length
                    ActiveRichTextBox.SelectionStart = i
                    ActiveRichTextBox.SelectionLength = 1
                    i += 1
                    ActiveRichTextBox.SelectionFont = New Font(ActiveRichTextBox.SelectionFont.Name, ActiveRichTextBox.SelectionFont.Size, CType(ActiveRichTextBox.SelectionFont.Style Xor FontStyle.Underline, FontStyle))
                Loop
                ActiveRichTextBox.SelectionStart = start
                ActiveRichTextBox.SelectionLength = length
            End If
        End Try
        ActiveMdiChildForm.ResumeLayout()
    End Sub
    'Description:对文本增加下划线。

    Public Sub StrikoutLine()
        'Description:对文本增加删除线。
        ActiveRichTextBox = frmMain.ActiveMdiChild.Controls("rtxmain")
        ActiveMdiChildForm = frmMain.ActiveMdiChild
        ActiveMdiChildForm.SuspendLayout()
        Try
            ' Same scheme as Bold, toggling FontStyle.Strikeout.
            If ActiveRichTextBox.SelectionFont IsNot Nothing And ActiveRichTextBox.SelectionFont.Size <> 13 Then
                ActiveRichTextBox.SelectionFont = New Font(ActiveRichTextBox.SelectionFont.Name, ActiveRichTextBox.SelectionFont.Size, CType(ActiveRichTextBox.SelectionFont.Style Xor FontStyle.Strikeout, FontStyle))
            Else
                Dim start As Integer = ActiveRichTextBox.SelectionStart
                Dim length As Integer = ActiveRichTextBox.SelectionLength
                Dim i As Integer = start
                Do While i <> start + length
                    ActiveRichTextBox.SelectionStart = i
                    ActiveRichTextBox.SelectionLength = 1
                    i += 1
                    ActiveRichTextBox.SelectionFont = New Font(ActiveRichTextBox.SelectionFont.Name, ActiveRichTextBox.SelectionFont.Size, CType(ActiveRichTextBox.SelectionFont.Style Xor FontStyle.Strikeout, FontStyle))
                Loop
                ActiveRichTextBox.SelectionStart = start
                ActiveRichTextBox.SelectionLength = length
            End If
        Catch ex As Exception
            If TypeOf ex Is NullReferenceException Then
                Dim start As Integer = ActiveRichTextBox.SelectionStart
                Dim length As Integer = ActiveRichTextBox.SelectionLength
                Dim i As Integer = start
                Do While i <> start + length
                    ActiveRichTextBox.SelectionStart = i
                    ActiveRichTextBox.SelectionLength = 1
                    i += 1
                    ActiveRichTextBox.SelectionFont = New Font(ActiveRichTextBox.SelectionFont.Name, ActiveRichTextBox.SelectionFont.Size, CType(ActiveRichTextBox.SelectionFont.Style Xor FontStyle.Strikeout, FontStyle))
                Loop
                ActiveRichTextBox.SelectionStart = start
                ActiveRichTextBox.SelectionLength = length
            End If
        End Try
        ActiveMdiChildForm.ResumeLayout()
    End Sub
    'Description:对文本增加删除线。

    Public Sub ChangeFontSize()
        'Description:用户改变字体大小。
        ActiveRichTextBox = frmMain.ActiveMdiChild.Controls("rtxmain")
        ActiveMdiChildForm = frmMain.ActiveMdiChild
        ActiveMdiChildForm.SuspendLayout()
        ' The selected combo item is converted to Single implicitly, so the item '12' gives 12.0.
        Dim size As Single = frmMain.tscmbFontSize.SelectedItem.ToString
        Try
            ' Same split as Bold. A uniform selection gets one new font at the new size with its
            ' style kept; a mixed selection, or one of size 13, is resized one character at a
            ' time, keeping each character's own name and style.
            If ActiveRichTextBox.SelectionFont IsNot Nothing And ActiveRichTextBox.SelectionFont.Size <> 13 Then
                ActiveRichTextBox.SelectionFont = New Font(ActiveRichTextBox.SelectionFont.Name, size, ActiveRichTextBox.SelectionFont.Style)
            Else
                Dim start As Integer = ActiveRichTextBox.SelectionStart
                Dim length As Integer = ActiveRichTextBox.SelectionLength
                Dim i As Integer = start
                Do While i <> start + length
                    ActiveRichTextBox.SelectionStart = i
                    ActiveRichTextBox.SelectionLength = 1
                    i += 1
                    ActiveRichTextBox.SelectionFont = New Font(ActiveRichTextBox.SelectionFont.Name, size, ActiveRichTextBox.SelectionFont.Style)
                Loop
                ActiveRichTextBox.SelectionStart = start
                ActiveRichTextBox.SelectionLength = length
            End If
        Catch ex As Exception
            If TypeOf ex Is NullReferenceException Then
                Dim start As Integer = ActiveRichTextBox.SelectionStart
                Dim length As Integer = ActiveRichTextBox.SelectionLength
                Dim i As Integer = start
                Do While i <> start + length
                    ActiveRichTextBox.SelectionStart = i
                    ActiveRichTextBox.SelectionLength = 1
                    i += 1
                    ActiveRichTextBox.SelectionFont = New Font(ActiveRichTextBox.SelectionFont.Name, size, ActiveRichTextBox.SelectionFont.Style)
                Loop
                ActiveRichTextBox.SelectionStart = start
                ActiveRichTextBox.SelectionLength = length
            End If
        End Try
        ActiveMdiChildForm.ResumeLayout()
    End Sub
    'Description:用户改变字体大小。


    Public Sub ChangeFontStyle()
        'Description:用户改变字体。
        ActiveRichTextBox = frmMain.ActiveMdiChild.Controls("rtxmain")
        ActiveMdiChildForm = frmMain.ActiveMdiChild
        ActiveMdiChildForm.SuspendLayout()
        ' The FontFamily is built once from the chosen name and reused for every character. Only
        ' the family changes; each character keeps its size and style.
        Dim family As New FontFamily(frmMain.tscmbFontStyle.SelectedItem.ToString)
        Try
            If ActiveRichTextBox.SelectionFont IsNot Nothing And ActiveRichTextBox.SelectionFont.Size <> 13 Then
                ActiveRichTextBox.SelectionFont = New Font(family, ActiveRichTextBox.SelectionFont.Size, ActiveRichTextBox.SelectionFont.Style)
            Else
                Dim start As Integer = ActiveRichTextBox.SelectionStart
                Dim length As Integer = ActiveRichTextBox.SelectionLength
                Dim i As Integer = start
                Do While i <> start + length
                    ActiveRichTextBox.SelectionStart = i
                    ActiveRichTextBox.SelectionLength = 1
                    ' Unlike the other loops, i is advanced after the font is set, but the
                    ' positions visited are the same.
                    ActiveRichTextBox.SelectionFont = New Font(family, ActiveRichTextBox.SelectionFont.Size, ActiveRichTextBox.SelectionFont.Style)
                    i += 1
                Loop
                ActiveRichTextBox.SelectionStart = start
                ActiveRichTextBox.SelectionLength = length
            End If
        Catch ex As Exception
            If TypeOf ex Is NullReferenceException Then
                Dim start As Integer = ActiveRichTextBox.SelectionStart
                Dim length As Integer = ActiveRichTextBox.SelectionLength
                Dim i As Integer = start
                Do While i <> start + length
                    ActiveRichTextBox.SelectionStart = i
                    ActiveRichTextBox.SelectionLength = 1
                    ActiveRichTextBox.SelectionFont = New Font(family, ActiveRichTextBox.SelectionFont.Size, ActiveRichTextBox.SelectionFont.Style)
                    i += 1
                Loop
                ActiveRichTextBox.SelectionStart = start
                ActiveRichTextBox.SelectionLength = length
            End If
        End Try
        ActiveMdiChildForm.ResumeLayout()
    End Sub
    'Description:用户改变字体。

    Public Sub Bullets()
        'Description:为选中的文本添加无序列表符号。
        ActiveRichTextBox = frmMain.ActiveMdiChild.Controls("rtxmain")
        ' Toggles bullets for the paragraphs touched by the selection, based on the state the
        ' property currently reports.
        ActiveRichTextBox.SelectionBullet = Not ActiveRichTextBox.SelectionBullet
    End Sub
    'Description:为选中的文本添加无序列表符号。

    Public Sub SuperScript(ByVal Enabled As Boolean)
        'Description:将文本设置为上标(未启用关闭上标)。
        ActiveRichTextBox = frmMain.ActiveMdiChild.Controls("rtxmain")
        If Enabled Then
            ' The offset text is converted implicitly to an Integer number of pixels. Positive
            ' values raise the text above the baseline and negative ones lower it; the control
            ' accepts values from -2000 to 2000.
            ActiveRichTextBox.SelectionCharOffset = frmMain.tstxtSuperScript.Text
        Else
            ActiveRichTextBox.SelectionCharOffset = 0
        End If

    End Sub
    'Description:将文本设置为上标(未启用关闭上标)。

    Public Sub SubScript(ByVal Enabled As Boolean)
        'Description:将文本设置为下标(未启用关闭下标)。
        ActiveRichTextBox = frmMain.ActiveMdiChild.Controls("rtxmain")
        If Enabled Then
            ' Uses the same property as SuperScript, so the sign typed in tstxtSubScript, not this
            ' routine, decides the direction. Enabled False returns the text to the baseline
            ' either way.
            ActiveRichTextBox.SelectionCharOffset = frmMain.tstxtSubScript.Text
        Else
            ActiveRichTextBox.SelectionCharOffset = 0
        End If
    End Sub
    'Description:将文本设置为下标(未启用关闭下标)。

    Public Sub LeftAlignText()
        'Description:将选中段落文本设置为左对齐。
        ActiveRichTextBox = frmMain.ActiveMdiChild.Controls("rtxmain")
        ' Alignment applies to every paragraph the selection touches, or to the caret's paragraph
        ' when nothing is selected.
        ActiveRichTextBox.SelectionAlignment = HorizontalAlignment.Left
    End Sub
    'Description:将选中段落文本设置为左对齐。

    Public Sub CenterAlignText()
        'Description:将选中段落文本设置为居中对齐。
        ActiveRichTextBox = frmMain.ActiveMdiChild.Controls("rtxmain")
        ActiveRichTextBox.SelectionAlignment = HorizontalAlignment.Center
    End Sub
    'Description:将选中段落文本设置为居中对齐。

    Public Sub RightAlignText()
        'Description:将选中段落文本设置为右对齐。
        ActiveRichTextBox = frmMain.ActiveMdiChild.Controls("rtxmain")
        ActiveRichTextBox.SelectionAlignment = HorizontalAlignment.Right
    End Sub
    'Description:将选中段落文本设置为右对齐。


#End Region

#Region "文件菜单使用的函数。"
    ''' <summary>
    ''' 页面设置、打印和打印预览共用的打印文档；PrintPage 把当前文档的文本按页打印出来。
    ''' </summary>
    Private WithEvents PrintDocument As New PrintDocument
    ''' <summary>
    ''' Text not yet printed. BeginPrint fills it from the active document, and each PrintPage
    ''' consumes text from its front, so the next page resumes where the last one stopped.
    ''' </summary>
    Private PrintText As String

    Public Sub PageSetting()
        'Description:实现页面设置功能。
        Using dialog As New PageSetupDialog With {.Document = PrintDocument}
            dialog.ShowDialog()
        End Using
    End Sub
    'Description:实现页面设置功能。

    Public Sub PrintFile()
        'Description:打印文件。
        Using dialog As New PrintDialog With {.Document = PrintDocument}
            ' The dialog writes the chosen printer and copy count into
            ' PrintDocument.PrinterSettings; a cancel prints nothing.
            If dialog.ShowDialog = DialogResult.OK Then PrintDocument.Print()
        End Using
    End Sub
    'Description:打印文件功能。


    Public Sub PrintPreview()
        'Description:打印预览。
        ' Under Mono a print or preview leaves a controller on the document that keeps the next
        ' preview from its pages and the next print from the printer: each starts from the standard one.
        PrintDocument.PrintController = New StandardPrintController
        Using dialog As New PrintPreviewDialog With {.Document = PrintDocument}
            dialog.ShowDialog()
        End Using
        PrintDocument.PrintController = New StandardPrintController
    End Sub
    'Description:打印预览。

    Private Sub PrintDocument_BeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles PrintDocument.BeginPrint
        ' Runs at the start of every print and every preview, so each one starts over from the
        ' full text of whichever document is active at that moment.
        PrintText = frmMain.ActiveMdiChild.Controls("rtxmain").Text
    End Sub

    Private Sub PrintDocument_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles PrintDocument.PrintPage
        ' Every page uses the box's default Font in black only, so per-character formatting is not
        ' printed.
        Dim font As Font = frmMain.ActiveMdiChild.Controls("rtxmain").Font
        ' 以磅为单位绘制(Mono 打印时文字总按磅定位)，页边距从百分之一英寸换算成磅。
        e.Graphics.PageUnit = GraphicsUnit.Point
        ' A hundredth of an inch is 0.72 point, so margins at X 100 and Y 100 become an offset of
        ' 72 by 72 points, which is one inch.
        Dim area As New RectangleF(e.MarginBounds.X * 0.72F, e.MarginBounds.Y * 0.72F, e.MarginBounds.Width * 0.72F, e.MarginBounds.Height * 0.72F)
        ' GetHeight takes its unit from the Graphics, so it must come after PageUnit is set to
        ' points; otherwise the line height would use a different unit from area.
        Dim lineHeight As Single = font.GetHeight(e.Graphics)
        Dim y As Single = area.Top
        ' 逐行打印到页面写满；过长的行在页宽处折到下一行(量一行时留一行半的高度)。
        Do While PrintText.Length > 0 And y + lineHeight <= area.Bottom
            Dim line As String = PrintText.Split(vbLf)(0)
            Dim chars, lines As Integer
            ' The layout box is one and a half lines tall, so MeasureString fits at most one line,
            ' and chars reports how many characters of the line fit the width.
            e.Graphics.MeasureString(line, font, New SizeF(area.Width, lineHeight * 1.5F), StringFormat.GenericTypographic, chars, lines)
            e.Graphics.DrawString(line.Substring(0, Math.Min(chars, line.Length)), font, Brushes.Black, area.Left, y, StringFormat.GenericTypographic)
            ' If the whole line fit, the line and its line feed are removed. For 'ab' & LF & 'cd',
            ' chars is 2, so 3 characters go and 'cd' is left; for a last line 'cd' with no line
            ' feed, Min removes only 2. An empty line removes just its line feed and still
            ' advances y. If the line did not fit, only the drawn characters are removed and the
            ' rest prints on the next line. Max removes at least one character, so a glyph wider
            ' than the page cannot stall the loop.
            PrintText = PrintText.Substring(If(chars >= line.Length, Math.Min(line.Length + 1, PrintText.Length), Math.Max(chars, 1)))
            y += lineHeight
        Loop
        ' A page ends when the next line would cross the bottom margin; any text left requests
        ' another page, which continues from PrintText.
        e.HasMorePages = PrintText.Length > 0
    End Sub

    ''' <summary>
    ''' 插入图片
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub InsertImage()
        'Description:向文档中插入图片。
        ActiveRichTextBox = frmMain.ActiveMdiChild.Controls("rtxmain")
        Dim img As Bitmap = Nothing
        With frmMain.OpenFileDialog
            ' The open dialog is shared with OpenFile, which sets FileDialogFilter again before
            ' each use, so switching the filter here does not carry over there.
            .Filter = ImageDialogFilter
            .RestoreDirectory = True
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                img = System.Drawing.Image.FromFile(.FileName)
            End If
            'Copy to clipboard
            Dim newDataObj As New DataObject
            Dim oldDataObj As DataObject
            ' The previous clipboard contents are kept and put back at the end, so inserting an
            ' image does not replace what the user had copied. Mono gives Nothing for an empty
            ' clipboard, which stands for an empty data object.
            oldDataObj = If(Clipboard.GetDataObject, New DataObject)
            ' Passing True for autoConvert lets the clipboard also offer the bitmap in formats
            ' converted from it.
            newDataObj.SetData(DataFormats.Bitmap, True, img)
            ' The True argument keeps the data on the clipboard after the program exits.
            Clipboard.SetDataObject(newDataObj, True)
            ' Ensure the image format is bitmap or DIB.        
            Dim dataformat As DataFormats.Format = DataFormats.GetFormat(DataFormats.Bitmap)
            ' The picture is pasted through the clipboard only if the box accepts the Bitmap
            ' format; otherwise nothing is inserted, but the old clipboard contents are still put
            ' back.
            If ActiveRichTextBox.CanPaste(dataformat) Then
                ActiveRichTextBox.Paste(dataformat)
            End If
            Clipboard.SetDataObject(oldDataObj, True)
            ' Releases the picture file that FromFile holds open.
            If img IsNot Nothing Then img.Dispose()
        End With
    End Sub
    'Description:向文档中插入图片。

    Public Sub DeleteFileFormDisk()
        ActiveMdiChildForm = frmMain.ActiveMdiChild
        ' The title serves as the path. An untitled window has no file, so the request is refused
        ' with a message and nothing is deleted.
        Dim FullPath As String = GetActiveFilePath()
        If Not FullPath.StartsWith("未命名文件") Then
            Try
                ' The option is read from HKEY_CURRENT_USER. A missing value yields Nothing and
                ' is treated like RecycleBin. Any other stored text matches no case, so nothing is
                ' deleted and the window stays open.
                Select Case My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "DelectFileTo", Nothing)
                    Case DelectFileRecycleBin
                        ' AllDialogs shows the shell's confirmation and progress dialogs. If the
                        ' user cancels, DeleteFile throws OperationCanceledException, its empty
                        ' Catch absorbs it and the window stays open; other failures are shown.
                        ' The window closes only after the delete returns.
                        FileIO.FileSystem.DeleteFile(FullPath, Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, FileIO.RecycleOption.SendToRecycleBin)
                        ActiveMdiChildForm.Close()
                    Case DelectFilePermanently
                        FileIO.FileSystem.DeleteFile(FullPath, Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, FileIO.RecycleOption.DeletePermanently)
                        ActiveMdiChildForm.Close()
                    Case Nothing
                        FileIO.FileSystem.DeleteFile(FullPath, Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, FileIO.RecycleOption.SendToRecycleBin)
                        ActiveMdiChildForm.Close()
                End Select
            Catch ex As OperationCanceledException
            Catch ex As Exception
                MessageBox.Show(ex.Message, "错误", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            MessageBox.Show("必须先保存才能删除文件。", "错误", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
#End Region


#Region "弹出式对话框与ToolBarButton"
    Public Sub ShowFontDialog()
        'Description:弹出字体对话框供用户选择字体。 
        ActiveRichTextBox = frmMain.ActiveMdiChild.Controls("rtxmain")

        With frmMain.FontDialog
            ' The dialog opens showing the selection's font. On OK, the style buttons and font
            ' combos are set from the chosen font so they match the selection.
            .Font = ActiveRichTextBox.SelectionFont
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                ActiveRichTextBox.SelectionFont = .Font
                frmMain.tsbBold.Checked = .Font.Bold
                frmMain.tsbItalic.Checked = .Font.Italic
                frmMain.tsbUnderLine.Checked = .Font.Underline
                frmMain.tsbStrikoutLine.Checked = .Font.Strikeout
                frmMain.tscmbFontStyle.Text = .Font.Name
                ' Font.Size is a Single and is converted implicitly to the combo box's text.
                frmMain.tscmbFontSize.Text = .Font.Size
            End If
        End With
    End Sub
    'Description:弹出字体对话框供用户选择字体。 
    Public Sub ShowFontColorDialog()
        ActiveRichTextBox = frmMain.ActiveMdiChild.Controls("rtxmain")
        With frmMain.ColorDialog
            ' The dialog starts from the selection's current color; a cancel leaves the text's
            ' color unchanged.
            .Color = ActiveRichTextBox.SelectionColor
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                ActiveRichTextBox.SelectionColor = .Color
            End If
        End With
    End Sub
#End Region
    ''' <summary>
    ''' 改变工具栏图标大小
    ''' </summary>
    ''' <param name="Size"></param>
    ''' <remarks></remarks>
    Public Sub ChangeToolBarImageSize(ByVal Size As String)
        With frmMain
            ' Size is a String compared with numbers, so VB compares them numerically. '16' or
            ' '32' match; any other value changes no icons and leaves ToolBarImageSize as it was.
            If Size = 16 Then
                .tsbNew.Image = My.Resources.新建
                .tsbOpen.Image = My.Resources.打开
                .tsbSave.Image = My.Resources.保存
                .tsbSaveAll.Image = My.Resources.保存全部
                .tsbPrint.Image = My.Resources.打印
                .tsbPrintPreview.Image = My.Resources.打印预览
                .tsbCut.Image = My.Resources.剪切
                .tsbCopy.Image = My.Resources.复制
                .tsbPaste.Image = My.Resources.粘贴
                .tsbUndo.Image = My.Resources.撤销
                .tsbRedo.Image = My.Resources.重做
                .tsbFind.Image = My.Resources.查找
                .tsmiZoom.Image = My.Resources.显示比例
                ' 格式工具栏只有16像素图标。
                .tsbBold.Image = My.Resources.加粗
                .tsbItalic.Image = My.Resources.倾斜
                .tsbUnderLine.Image = My.Resources.下划线
                .tsbStrikoutLine.Image = My.Resources.删除线
                .tsbLeft.Image = My.Resources.左对齐
                .tsbCenter.Image = My.Resources.居中
                .tsbRight.Image = My.Resources.右对齐
                .tsbFont.Image = My.Resources.字体
                .tsbFontColor.Image = My.Resources.字体颜色
                .tsbInsterImage.Image = My.Resources.添加图片
                ToolBarImageSize = 16
            ElseIf Size = 32 Then
                ' Only the standard toolbar buttons and the zoom item get 32-pixel images; the
                ' format buttons keep whatever images they already had.
                .tsbNew.Image = My.Resources.新建32
                .tsbOpen.Image = My.Resources.打开32
                .tsbSave.Image = My.Resources.保存32
                .tsbSaveAll.Image = My.Resources.保存全部32
                .tsbPrint.Image = My.Resources.打印32
                .tsbPrintPreview.Image = My.Resources.打印预览32
                .tsbCut.Image = My.Resources.剪切32
                .tsbCopy.Image = My.Resources.复制32
                .tsbPaste.Image = My.Resources.粘贴32
                .tsbUndo.Image = My.Resources.撤销32
                .tsbRedo.Image = My.Resources.重做32
                .tsbFind.Image = My.Resources.查找32
                .tsmiZoom.Image = My.Resources.显示比例32
                ToolBarImageSize = 32
            End If

        End With
    End Sub
    ''' <summary>
    ''' 置格式菜单使能状态
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub FormatEnabled(ByVal Enabled As Boolean)
        ' Switches the format toolbar, format menu and zoom item on or off together; OpenFile
        ' calls it with False for plain-text files.
        With frmMain
            .tsrFormat.Enabled = Enabled
            .tsmiFormat.Enabled = Enabled
            .tsmiZoom.Enabled = Enabled
        End With
    End Sub
    ''' <summary>
    ''' 设置工具栏按钮和菜单子项的使能状态
    ''' </summary>
    ''' <param name="Enabled"></param>
    ''' <remarks></remarks>
    Public Sub ToolBarButtonAndMenuItemEnabled(ByVal Enabled As Boolean)
        ' Turns every listed document-dependent command on or off in one call, including
        ' frmOptions' word-wrap box. New and Open are not in the list, so they stay available.
        ' tsmiZoom and tsrFormat are also set by FormatEnabled, so whichever of the two routines
        ' runs last decides their state.
        With frmMain
            ' 选项对话框的换行复选框。
            frmOptions.chkWordWrap.Enabled = Enabled
            ' 工具条。
            .tsbSave.Enabled = Enabled
            .tsbSaveAll.Enabled = Enabled
            .tsbPrint.Enabled = Enabled
            .tsbPrintPreview.Enabled = Enabled
            .tsbCut.Enabled = Enabled
            .tsbCopy.Enabled = Enabled
            .tsbPaste.Enabled = Enabled
            .tsbUndo.Enabled = Enabled
            .tsbRedo.Enabled = Enabled
            .tsbFind.Enabled = Enabled
            .tsmiZoom.Enabled = Enabled
            .tsrFormat.Enabled = Enabled
            '主菜单。
            '文件菜单
            .tsmiFileSave.Enabled = Enabled
            .tsmiFileSaveAs.Enabled = Enabled
            .tsmiFileSaveAll.Enabled = Enabled
            .tsmiFilePageSetting.Enabled = Enabled
            .tsmiFilePrint.Enabled = Enabled
            .tsmiFilePrintPreview.Enabled = Enabled
            .tsmiFileDeleteFileFormDisk.Enabled = Enabled
            '编辑菜单
            .tsmiEdit.Enabled = Enabled
            '格式菜单
            .tsmiFormat.Enabled = Enabled
        End With
    End Sub

End Module
