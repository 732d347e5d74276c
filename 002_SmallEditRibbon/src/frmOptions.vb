' Lets the user edit the editor's options and keeps them as string values under
' HKEY_CURRENT_USER\Software\SmallEdit\Options. On load, the controls are filled from those values
' if any is present; otherwise they are filled from the live state of the main window. On OK,
' top-most, word wrap, opacity and tree icons are applied to the main window and its MDI children,
' and the settings are written back. The extension exception list works differently: each add or
' delete writes the whole list to the registry at once, so Cancel does not undo it.
Imports Microsoft.Win32

''' <summary>
''' Reads saved settings from HKEY_CURRENT_USER\Software\SmallEdit\Options on load and writes them
''' back on OK, applying some of them to the main form right away.
''' </summary>
Public Class frmOptions

    ''' <summary>
    ''' Applies the visible settings first and then persists them. Nothing is saved until this runs,
    ''' except the exception list, which its own buttons save.
    ''' </summary>
    Private Sub btnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccept.Click

        '窗体一直最前,自动换行应用功能
        Me.TopMost = Me.chkTopMostForm.Checked
        frmMain.TopMost = Me.chkTopMostForm.Checked
        Dim doc As Form
        ' Each MDI child's editor is found by the key "rtxmain". The ControlCollection string
        ' lookup ignores case, so it matches a control named rtxMain.
        For Each doc In frmMain.MdiChildren
            Dim rtxMain As RichTextBox
            rtxMain = doc.Controls.Item("rtxmain")
            rtxMain.WordWrap = Me.chkWordWrap.Checked
        Next

        '窗口透明度
        ' "/" is floating division here, so a track value of 75 gives opacity 0.75.
        frmMain.Opacity = trbOpacity.Value / 100

        '外观样式
        If rdoStyleOffice2003.Checked = True Then
            ' The warning shows on every OK while Office2003 is checked, even if it is already the
            ' saved style. Choosing Ribbon saves without a warning.
            MessageBox.Show("更改样式将在下一次启动时生效。", "警告", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Registry.SetValue creates the key if it does not exist. If neither radio in a group
            ' is checked, nothing is written for that value and the earlier one is kept.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "Style", "Office2003", RegistryValueKind.String)
        ElseIf rdoStyleRibbon.Checked = True Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "Style", "Ribbon", RegistryValueKind.String)
        End If

        '文件删除方式
        If rdoDelectFileRecycleBin.Checked = True Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "DelectFileTo", "RecycleBin", RegistryValueKind.String)
        ElseIf rdoDelectFilePermanently.Checked = True Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "DelectFileTo", "Permanently", RegistryValueKind.String)
        End If

        '文件图标样式
        If rdoFileIconStyleXP.Checked = True Then
            ' The tree's image list is swapped immediately as well as saved, so the icon change
            ' needs no restart.
            frmMain.tvwFile.ImageList = frmMain.imgFileXP
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "FileIconStyle", "XP", RegistryValueKind.String)
        ElseIf rdoFileIconStyleClassic.Checked = True Then
            frmMain.tvwFile.ImageList = frmMain.imgFileClassic
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "FileIconStyle", "Classic", RegistryValueKind.String)
        End If

        '文件打开方式(注意外部文本)
        If rdoFileIntegration.Checked = True Then
            ' These three strings must match the Case labels in frmOptions_Load, or the saved
            ' choice will not be re-selected.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "FileOpenStyle", "Integration", RegistryValueKind.String)
        ElseIf rdoFileExternalRtfUseIntegeration.Checked = True Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "FileOpenStyle", "ExternalExceptionUseIntegeration", RegistryValueKind.String)
        ElseIf rdoFileExternalRtfUseExternal.Checked = True Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "FileOpenStyle", "ExternalExceptionUseExternal", RegistryValueKind.String)
        End If

        ' These Booleans are stored as the strings "True" and "False" (ToString: Mono's registry
        ' takes only a string for a String value); Load converts them back when assigning to Checked.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "FileVolumeLabel", chkFileVolumeLabel.Checked.ToString, RegistryValueKind.String)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "FileToopTips", chkFileToopTips.Checked.ToString, RegistryValueKind.String)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "NewFileWhenStart", chkNewFileWhenStart.Checked.ToString, RegistryValueKind.String)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "TopMostForm", chkTopMostForm.Checked.ToString, RegistryValueKind.String)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "WordWrap", chkWordWrap.Checked.ToString, RegistryValueKind.String)

        ' Closing without checking for changes means OK always rewrites the check-box values, even
        ' when they are unchanged.
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub trbOpacity_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trbOpacity.Scroll
        lblOpacity.Text = "透明度:" & trbOpacity.Value & "%"
        ' The label text is tested rather than the value, so the suffix appears only at exactly
        ' 100.
        If lblOpacity.Text = "透明度:100%" Then
            lblOpacity.Text &= "(不透明)"
        End If
    End Sub

    Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim varDelectFileTo, varFileIconStyle As String
        Dim varFileVolumeLabel, varFileToopTips As String
        Dim varFileOpenStyle, varFileOpenStyleException As String, varFileShowHiddenFile, varFileShowSystemFile As Boolean
        Dim varTopMostForm, varWordWrap, varNewFileWhenStart As Boolean
        Dim varStyle As String

        ' GetValue returns Nothing when the key or value is missing. Assigning that to a Boolean
        ' gives False, while the stored strings "True" and "False" convert by name.
        varTopMostForm = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "TopMostForm", Nothing)
        varWordWrap = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "WordWrap", Nothing)
        varStyle = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "Style", Nothing)
        varNewFileWhenStart = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "NewFileWhenStart", Nothing)
        varDelectFileTo = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "DelectFileTo", Nothing)
        varFileToopTips = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "FileToopTips", Nothing)
        varFileIconStyle = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "FileIconStyle", Nothing)
        varFileVolumeLabel = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "FileVolumeLabel", Nothing)
        varFileOpenStyle = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "FileOpenStyle", Nothing)
        varFileOpenStyleException = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "FileOpenStyleException", Nothing)
        varFileShowHiddenFile = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "FileShowHiddenFile", Nothing)
        varFileShowSystemFile = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "FileShowSystemFile", Nothing)

        ' Decides whether the registry or the main window supplies the values. In VB, a string
        ' compared <> Nothing is also False for "". After any OK, FileVolumeLabel and FileToopTips
        ' are always present as strings, so this branch is taken from then on. A saved
        ' "NoException" also counts as present.
        If varTopMostForm = True Or varWordWrap = True Or varNewFileWhenStart = True Or varDelectFileTo <> Nothing Or varFileToopTips <> Nothing Or varFileIconStyle <> Nothing Or varFileVolumeLabel <> Nothing Or varFileOpenStyle <> Nothing Or varFileOpenStyleException <> Nothing Or varFileShowHiddenFile = True Or varFileShowSystemFile = True Then
            Dim varOpenStyleExceptionList As String()
            ' If turns a missing value into "" before splitting. For example, ".txt||.log" splits
            ' into ".txt", "" and ".log", and the empty pieces are skipped below.
            varOpenStyleExceptionList = If(varFileOpenStyleException, "").Split("|")
            chkTopMostForm.Checked = varTopMostForm
            chkWordWrap.Checked = varWordWrap
            chkNewFileWhenStart.Checked = varNewFileWhenStart
            ' A missing value defaults to the string "False", which is converted to Boolean when
            ' assigned to Checked.
            chkFileVolumeLabel.Checked = If(varFileVolumeLabel, "False")
            chkFileToopTips.Checked = If(varFileToopTips, "False")

            'Style
            Select Case varStyle
                Case "Office2003"
                    rdoStyleOffice2003.Checked = True
                Case "Ribbon"
                    rdoStyleRibbon.Checked = True
                ' Case Nothing also matches "", and it clears both radios. Any other unknown
                ' string leaves the radios as the designer set them.
                Case Nothing
                    rdoStyleOffice2003.Checked = False
                    rdoStyleRibbon.Checked = False
            End Select

            'DelectFileTo
            Select Case varDelectFileTo
                Case "RecycleBin"
                    rdoDelectFileRecycleBin.Checked = True
                Case "Permanently"
                    rdoDelectFilePermanently.Checked = True
                Case Nothing
                    rdoDelectFileRecycleBin.Checked = False
                    rdoDelectFilePermanently.Checked = False
            End Select

            'FileIconStyle
            Select Case varFileIconStyle
                ' There is no Case Nothing here, so a missing icon style leaves the designer's
                ' choice in place.
                Case "XP"
                    rdoFileIconStyleXP.Checked = True
                Case "Classic"
                    rdoFileIconStyleClassic.Checked = True
            End Select

            'FileOpenStyle
            Select Case varFileOpenStyle
                Case "Integration"
                    rdoFileIntegration.Checked = True
                Case "ExternalExceptionUseIntegeration"
                    rdoFileExternalRtfUseIntegeration.Checked = True
                Case "ExternalExceptionUseExternal"
                    rdoFileExternalRtfUseExternal.Checked = True
                Case Nothing
                    rdoFileIntegration.Checked = False
                    rdoFileExternalRtfUseIntegeration.Checked = False
                    rdoFileExternalRtfUseExternal.Checked = False
            End Select

            lstFileOpenStyleException.Items.Clear()
            ' "NoException" is the marker the delete button writes when the list becomes empty. It
            ' keeps the list empty instead of being added as an entry.
            If varFileOpenStyleException <> "NoException" Then
                Dim varExtension As String
                For Each varExtension In varOpenStyleExceptionList
                    If varExtension <> Nothing And varExtension <> "" Then
                        lstFileOpenStyleException.Items.Add(varExtension)
                    End If
                Next
            End If
        Else

            '常规
            chkTopMostForm.Checked = frmMain.TopMost
            ' Only three controls get a fallback here. The others keep their designer defaults
            ' until something has been saved.
            chkWordWrap.Checked = NewForm.rtxMain.WordWrap
            chkFileToopTips.Checked = frmMain.tvwFile.ShowNodeToolTips
        End If

        '透明度
        trbOpacity.Value = frmMain.Opacity * 100
        ' The label follows the value set here as it follows the user's scrolling.
        trbOpacity_Scroll(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Accepts one extension, adds it to the list, and at once saves the whole list, joined with
    ''' "|", to FileOpenStyleException.
    ''' </summary>
    Private Sub btnFileOpenStyleAddException_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFileOpenStyleAddException.Click
        Dim X As Integer
        ' The array is sized Count+1 before the Add, so once the new item is in it holds exactly
        ' every item with no empty slot.
        Dim varItems(lstFileOpenStyleException.Items.Count) As String
        Dim varOpenStyleExceptionAdd As String = Nothing
        ' The text must start with "." and have no other dot after the first character. ".txt"
        ' passes, while "txt" and ".tar.gz" are rejected. An empty text never reaches this point
        ' because the Add button is disabled.
        If txtFileOpenStyleException.Text.IndexOf(".", 1) = -1 And txtFileOpenStyleException.Text.StartsWith(".") = True Then
            lstFileOpenStyleException.Items.Add(txtFileOpenStyleException.Text)
            lstFileOpenStyleException.Items.CopyTo(varItems, 0)
            Dim varItem As String
            For Each varItem In varItems
                ' The first item gets a trailing "|", the last a leading "|", and the middle ones
                ' both. With three items the join gives ".a||.b||.c". With a single item only the
                ' last-item branch runs, giving "|.txt".
                If X = varItems.Length - 1 Then
                    varOpenStyleExceptionAdd &= "|" & varItem
                ElseIf X = 0 Then
                    varOpenStyleExceptionAdd &= varItem & "|"
                Else
                    varOpenStyleExceptionAdd &= "|" & varItem & "|"
                End If
                X = X + 1
            Next
            ' The appended "|||" marks the end of the string. The join only produces pairs of
            ' pipes, so the first "|||" is this marker: ".a||.b|||" is cut back to ".a||.b".
            varOpenStyleExceptionAdd &= "|||"
            ' Clearing the text fires TextChanged, which disables the Add button again.
            txtFileOpenStyleException.Text = ""
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "FileOpenStyleException", varOpenStyleExceptionAdd.Remove(varOpenStyleExceptionAdd.IndexOf("|||")), RegistryValueKind.String)
        Else
            MessageBox.Show("文件格式语法错误,请重新输入。", "错误", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFileOpenStyleException.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Removes the selected extension and rewrites the stored list. The button is enabled only
    ''' while an item is selected, so SelectedIndex is not -1 here.
    ''' </summary>
    Private Sub btnFileOpenStyleDeleteException_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFileOpenStyleDeleteException.Click
        lstFileOpenStyleException.Items.RemoveAt(lstFileOpenStyleException.SelectedIndex)
        ' After the removal the array is one longer than the list, so its last slot stays Nothing.
        ' The join then gives that slot only "|". For example, [".a", ".b", Nothing] becomes
        ' ".a||.b||", and the extra "|" makes ".a||.b|||", which is cut to ".a||.b".
        Dim varItems(lstFileOpenStyleException.Items.Count) As String
        Dim X As Integer
        Dim varOpenStyleExceptionDel As String = Nothing
        lstFileOpenStyleException.Items.CopyTo(varItems, 0)
        ' An empty first slot means the list is now empty. The "NoException" marker is stored
        ' instead of an empty string.
        If varItems(0) IsNot Nothing Then
            Dim varItem As String
            For Each varItem In varItems
                If X = varItems.Length - 1 Then
                    varOpenStyleExceptionDel &= "|" & varItem
                ElseIf X = 0 Then
                    varOpenStyleExceptionDel &= varItem & "|"
                Else
                    varOpenStyleExceptionDel &= "|" & varItem & "|"
                End If
                X = X + 1
            Next
            varOpenStyleExceptionDel &= "|"
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "FileOpenStyleException", varOpenStyleExceptionDel.Remove(varOpenStyleExceptionDel.IndexOf("|||")), RegistryValueKind.String)
        Else
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "FileOpenStyleException", "NoException", RegistryValueKind.String)
        End If
    End Sub

    Private Sub lstFileOpenStyleException_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstFileOpenStyleException.SelectedIndexChanged
        ' Deleting needs a selected item, so the Delete button follows the selection.
        If lstFileOpenStyleException.SelectedIndex <> -1 Then
            btnFileOpenStyleDeleteException.Enabled = True
        Else
            btnFileOpenStyleDeleteException.Enabled = False
        End If
    End Sub

    Private Sub txtFileOpenStyleException_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFileOpenStyleException.TextChanged
        ' In VB, a string compared <> Nothing is False for "", so the Add button is enabled only
        ' while some text is typed.
        If txtFileOpenStyleException.Text <> Nothing Then
            btnFileOpenStyleAddException.Enabled = True
        Else
            btnFileOpenStyleAddException.Enabled = False
        End If
    End Sub

    Private Sub rdoFileIntegration_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoFileIntegration.CheckedChanged
        ' Integrated opening uses no exceptions, so all four exception controls are disabled.
        If rdoFileIntegration.Checked = True Then
            lstFileOpenStyleException.Enabled = False
            txtFileOpenStyleException.Enabled = False
            btnFileOpenStyleAddException.Enabled = False
            btnFileOpenStyleDeleteException.Enabled = False
        End If
    End Sub

    Private Sub rdoFileExternalRtfUseIntegeration_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoFileExternalRtfUseIntegeration.CheckedChanged
        ' Only the list and text box are re-enabled here. The two buttons come back through the
        ' selection and text events.
        If rdoFileExternalRtfUseIntegeration.Checked = True Then
            lstFileOpenStyleException.Enabled = True
            txtFileOpenStyleException.Enabled = True
        End If
    End Sub

    Private Sub rdoFileExternalRtfUseExternal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoFileExternalRtfUseExternal.CheckedChanged
        ' Same as for the other external option: the buttons wait for a selection or typed text.
        If rdoFileExternalRtfUseExternal.Checked = True Then
            lstFileOpenStyleException.Enabled = True
            txtFileOpenStyleException.Enabled = True
        End If
    End Sub


End Class
