Imports System.IO

Partial Class frmMain

#Region "文件视图"
    ''' <summary>
    ''' 按选项列出驱动器：卷标、提示和图标样式在启动时生效。节点的 Tag 是它的完整路径。
    ''' </summary>
    Private Sub LoadFileView()
        ' Options missing from the registry fall back to no volume labels, the tooltip setting the
        ' tree already has, the image list it already has, and integrated opening.
        IsShowVolumeLabel = If(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "FileVolumeLabel", Nothing), False)
        tvwFile.ShowNodeToolTips = If(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "FileToopTips", Nothing), tvwFile.ShowNodeToolTips)
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "FileIconStyle", Nothing) = FileIconStyleClassic Then tvwFile.ImageList = imgFileClassic
        OpenFileStyle = If(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "FileOpenStyle", Nothing), FileOpenStyleIntegration)
        For Each drive As DriveInfo In DriveInfo.GetDrives()
            ' 图标: 0 硬盘, 1 光驱, 2 可移动磁盘, 3 网络驱动器。
            Dim icon As Integer = Math.Max(0, Array.IndexOf(New DriveType() {DriveType.Fixed, DriveType.CDRom, DriveType.Removable, DriveType.Network}, drive.DriveType))
            Dim node As TreeNode = tvwFile.Nodes.Add(drive.Name, drive.Name, icon, icon)
            ' Tag holds the full path that BeforeExpand lists and a double-click opens; Text can
            ' gain a volume label, so it cannot serve as the path.
            node.Tag = drive.Name
            If drive.IsReady Then
                If IsShowVolumeLabel Then node.Text &= " (" & drive.VolumeLabel & ")"
                node.ToolTipText = "可用空间: " & drive.AvailableFreeSpace & " 字节" & vbCrLf & "总大小: " & drive.TotalSize & " 字节"
                ' The empty child only makes the node show as expandable, and BeforeExpand
                ' replaces it; a drive that is not ready gets no child and no tooltip, so it
                ' cannot be expanded.
                node.Nodes.Add("")
            End If
        Next
    End Sub

    Private Sub tvwFile_BeforeExpand(ByVal sender As Object, ByVal e As TreeViewCancelEventArgs) Handles tvwFile.BeforeExpand
        ' Clearing first drops the placeholder and any earlier listing, so each expansion reads
        ' the disk afresh.
        e.Node.Nodes.Clear()
        ' Only folder nodes switch image (5 while expanded, 4 after collapsing); drive nodes have
        ' no parent and keep their drive icon.
        If e.Node.Parent IsNot Nothing Then e.Node.ImageIndex = 5
        e.Node.SelectedImageIndex = e.Node.ImageIndex
        Try
            ' Folders are added before files, and each folder gets its own placeholder; files get
            ' image 6 and no children.
            For Each path As String In Directory.GetDirectories(e.Node.Tag)
                Dim info As New DirectoryInfo(path)
                With e.Node.Nodes.Add(info.Name, info.Name, 4, 4)
                    .Tag = path
                    .ToolTipText = "创建时间: " & info.CreationTime & vbCrLf & "修改时间: " & info.LastWriteTime
                    .Nodes.Add("")
                End With
            Next
            For Each path As String In Directory.GetFiles(e.Node.Tag)
                Dim info As New FileInfo(path)
                With e.Node.Nodes.Add(info.Name, info.Name, 6, 6)
                    .Tag = path
                    .ToolTipText = "大小: " & info.Length & " 字节" & vbCrLf & "创建时间: " & info.CreationTime & vbCrLf & "修改时间: " & info.LastWriteTime
                End With
            Next
        Catch ex As UnauthorizedAccessException
        End Try
    End Sub

    Private Sub tvwFile_AfterCollapse(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles tvwFile.AfterCollapse
        If e.Node.Parent IsNot Nothing Then e.Node.ImageIndex = 4
        e.Node.SelectedImageIndex = e.Node.ImageIndex
    End Sub

    ''' <summary>
    ''' 双击文件：按打开方式在编辑器中打开，或用系统为它设定的程序打开；例外列表里的扩展名反之。
    ''' </summary>
    Private Sub tvwFile_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As TreeNodeMouseClickEventArgs) Handles tvwFile.NodeMouseDoubleClick
        ' Drive and folder paths fail File.Exists, so only file nodes go on to be opened.
        Dim path As String = e.Node.Tag
        If Not File.Exists(path) Then Exit Sub
        ' The stored exceptions form a "|"-separated list compared in lower case, e.g. ".RTF|.doc"
        ' gives {".rtf", ".doc"}, so "X.Rtf" is listed; with nothing stored the list is {""},
        ' which matches files that have no extension.
        Dim exceptions As String() = CStr(If(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "FileOpenStyleException", Nothing), "")).ToLower.Split("|")
        Dim listed As Boolean = Array.IndexOf(exceptions, IO.Path.GetExtension(path).ToLower) >= 0
        ' Integration always opens in the editor; ExternalExceptionUseIntegeration opens only
        ' listed extensions in the editor, ExternalExceptionUseExternal only unlisted ones; every
        ' other case goes to xdg-open.
        If OpenFileStyle = FileOpenStyleIntegration Or (OpenFileStyle = FileOpenStyleExternalExceptionUseIntegeration And listed) Or (OpenFileStyle = FileOpenStyleExternalExceptionUseExternal And Not listed) Then
            OpenFile(path)
        Else
            ' 由系统为文件设定的程序打开(xdg-open)。
            Process.Start("xdg-open", """" & path & """")
        End If
    End Sub

    Private Sub tvwFile_BeforeLabelEdit(ByVal sender As Object, ByVal e As NodeLabelEditEventArgs) Handles tvwFile.BeforeLabelEdit
        ' The old full path is kept here because the rename in AfterLabelEdit needs it, and Tag,
        ' not the label text, holds the path.
        RenameFileOrDirOldName = e.Node.Tag
    End Sub

    ''' <summary>
    ''' 重命名磁盘上的文件或文件夹；失败时标签恢复原名。
    ''' </summary>
    Private Sub tvwFile_AfterLabelEdit(ByVal sender As Object, ByVal e As NodeLabelEditEventArgs) Handles tvwFile.AfterLabelEdit
        ' A null label means the edit ended with no change, so nothing is renamed.
        If e.Label Is Nothing Then Exit Sub
        Try
            ' File.Exists is false for a folder, so anything that is not a file is renamed as a
            ' folder.
            If File.Exists(RenameFileOrDirOldName) Then
                My.Computer.FileSystem.RenameFile(RenameFileOrDirOldName, e.Label)
            Else
                My.Computer.FileSystem.RenameDirectory(RenameFileOrDirOldName, e.Label)
                ' Collapsing hides children whose Tags still hold paths under the old folder name;
                ' BeforeExpand rebuilds them from the new Tag on the next expansion.
                e.Node.Collapse()
            End If
            ' The new Tag joins the old parent folder with the label, e.g. /tmp/a.txt renamed to
            ' b.txt gives /tmp/b.txt.
            e.Node.Tag = Path.Combine(Path.GetDirectoryName(RenameFileOrDirOldName), e.Label)
        Catch ex As Exception
            ' CancelEdit puts the old label back when the rename throws, for example because the
            ' name is already taken.
            e.CancelEdit = True
            MessageBox.Show(ex.Message, "错误", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

End Class
