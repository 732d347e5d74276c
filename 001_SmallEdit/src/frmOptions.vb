''' <summary>
''' Options dialog that reads editor settings from the registry key HKCU\Software\SmallEdit\Options
''' on Load, shows them in its controls, and on Accept applies them to frmMain and its MDI children
''' before writing them back to the same key. Every value is stored as a string, so Load and Accept
''' must agree on the exact spellings of each choice. The list of extension exceptions works
''' differently: it is written to the registry as soon as an item is added or deleted, joined with
''' "|", and Load splits it again. Cancel only closes, leaving earlier list edits saved. The
''' file-open radio buttons' CheckedChanged handlers turn the list controls on or off, including
''' when Load sets those buttons.
''' </summary>
Public Class frmOptions

    ''' <summary>
    ''' Applies the choices to the running windows, then writes every setting under
    ''' HKCU\Software\SmallEdit\Options before closing.
    ''' </summary>
    Private Sub btnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        ' Toolbar size is 16 for the small radio and 32 for the large; if neither is checked,
        ' ChangeToolBarImageSize is not called.
        If rdoSmallImageSize.Checked Then
            ChangeToolBarImageSize(16)
        ElseIf rdoLargeImageSize.Checked Then
            ChangeToolBarImageSize(32)
        End If
        Me.TopMost = chkTopMostForm.Checked
        frmMain.TopMost = chkTopMostForm.Checked
        For Each doc In frmMain.MdiChildren
            ' Each MDI child must hold a control keyed "rtxmain" (the ControlCollection key lookup
            ' ignores case). If one does not, DirectCast yields Nothing and setting WordWrap
            ' throws.
            DirectCast(doc.Controls("rtxmain"), System.Windows.Forms.RichTextBox).WordWrap = chkWordWrap.Checked
        Next
        ' The track bar holds a percentage and Opacity takes 0 to 1, so 85 becomes 0.85; Load does
        ' the reverse.
        frmMain.Opacity = (trbOpacity.Value / 100)

        If rdoStyleOffice2003.Checked Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "Style", "Office2003", Microsoft.Win32.RegistryValueKind.String)
        ElseIf rdoStyleRibbon.Checked Then
            ' Only a switch to Ribbon shows the restart warning. Office2003 is saved silently.
            MessageBox.Show("更改样式将在下一次启动时生效。", "警告", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "Style", "Ribbon", Microsoft.Win32.RegistryValueKind.String)
        End If

        If rdoDelectFileRecycleBin.Checked Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "DelectFileTo", "RecycleBin", Microsoft.Win32.RegistryValueKind.String)
        ElseIf rdoDelectFilePermanently.Checked Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "DelectFileTo", "Permanently", Microsoft.Win32.RegistryValueKind.String)
        End If

        ' The new image list takes effect in the tree at once, as well as being saved for later
        ' loads.
        If rdoFileIconStyleXP.Checked Then
            frmMain.tvwFile.ImageList = frmMain.imgFileXP
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "FileIconStyle", "XP", Microsoft.Win32.RegistryValueKind.String)
        ElseIf rdoFileIconStyleClassic.Checked Then
            frmMain.tvwFile.ImageList = frmMain.imgFileClassic
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "FileIconStyle", "Classic", Microsoft.Win32.RegistryValueKind.String)
        End If

        If rdoFileIntegration.Checked Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "FileOpenStyle", "Integration", Microsoft.Win32.RegistryValueKind.String)
        ElseIf rdoFileExternalRtfUseIntegeration.Checked Then
            ' These stored spellings differ from the radio names; Load's Select Case matches the
            ' same strings, so change both together.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "FileOpenStyle", "ExternalExceptionUseIntegeration", Microsoft.Win32.RegistryValueKind.String)
        ElseIf rdoFileExternalRtfUseExternal.Checked Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "FileOpenStyle", "ExternalExceptionUseExternal", Microsoft.Win32.RegistryValueKind.String)
        End If

        ' Booleans are saved as the strings "True"/"False" (ToString: Mono's registry takes only
        ' a string for a String value); Load converts them back.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "FileVolumeLabel", chkFileVolumeLabel.Checked.ToString, Microsoft.Win32.RegistryValueKind.String)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "FileToopTips", chkFileToopTips.Checked.ToString, Microsoft.Win32.RegistryValueKind.String)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "NewFileWhenStart", chkNewFileWhenStart.Checked.ToString, Microsoft.Win32.RegistryValueKind.String)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "TopMostForm", chkTopMostForm.Checked.ToString, Microsoft.Win32.RegistryValueKind.String)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "WordWrap", chkWordWrap.Checked.ToString, Microsoft.Win32.RegistryValueKind.String)
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub trbOpacity_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trbOpacity.Scroll
        lblOpacity.Text = "透明度:" & trbOpacity.Value & "%"
        If lblOpacity.Text = "透明度:100%" Then
            lblOpacity.Text = lblOpacity.Text & "(不透明)"
        End If
    End Sub

    Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' GetValue returns Nothing when the key or value is absent, and Nothing converts to False.
        ' A stored "True" or "False" string converts implicitly to the matching Boolean.
        Dim TopMostForm As Boolean = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "TopMostForm", Nothing)
        Dim WordWrap As Boolean = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "WordWrap", Nothing)
        Dim Style As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "Style", Nothing)
        Dim NewFileWhenStart As Boolean = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "NewFileWhenStart", Nothing)
        Dim DelectFileTo As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "DelectFileTo", Nothing)
        Dim FileToopTips As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "FileToopTips", Nothing)
        Dim FileIconStyle As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "FileIconStyle", Nothing)
        Dim FileVolumeLabel As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "FileVolumeLabel", Nothing)
        Dim FileOpenStyle As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "FileOpenStyle", Nothing)
        Dim FileOpenStyleException As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "FileOpenStyleException", Nothing)
        ' Any true Boolean or any stored string counts as saved settings, but Style alone does
        ' not. If nothing counts, the Else branch copies the live window state instead.
        If TopMostForm = True Or WordWrap = True Or NewFileWhenStart = True Or DelectFileTo <> Nothing Or FileToopTips <> Nothing Or FileIconStyle <> Nothing Or FileVolumeLabel <> Nothing Or FileOpenStyle <> Nothing Or FileOpenStyleException <> Nothing Then
            ' If guards against a missing value, so Split gets "" and returns one empty entry. The
            ' empty entry is then dropped by the filter below.
            Dim FileOpenStyleExceptionList As String() = If(FileOpenStyleException, "").Split("|")
            chkTopMostForm.Checked = TopMostForm
            chkWordWrap.Checked = WordWrap
            chkNewFileWhenStart.Checked = NewFileWhenStart
            ' Booleans are stored as the strings "True"/"False" and converted back implicitly; an
            ' absent value reads as unchecked.
            chkFileVolumeLabel.Checked = If(FileVolumeLabel, "False")
            chkFileToopTips.Checked = If(FileToopTips, "False")
            Select Case Style
                Case "Office2003"
                    rdoStyleOffice2003.Checked = True
                Case "Ribbon"
                    rdoStyleRibbon.Checked = True
                ' Case Nothing also matches "" in VB string comparison. An unrecognised stored
                ' value matches no case and leaves the designer defaults.
                Case Nothing
                    rdoStyleOffice2003.Checked = False
                    rdoStyleRibbon.Checked = False
            End Select
            Select Case DelectFileTo
                Case "RecycleBin"
                    rdoDelectFileRecycleBin.Checked = True
                Case "Permanently"
                    rdoDelectFilePermanently.Checked = True
                Case Nothing
                    rdoDelectFileRecycleBin.Checked = False
                    rdoDelectFilePermanently.Checked = False
            End Select
            ' Without a Case Nothing here, a missing icon style leaves whichever radio the
            ' designer checked.
            Select Case FileIconStyle
                Case "XP"
                    rdoFileIconStyleXP.Checked = True
                Case "Classic"
                    rdoFileIconStyleClassic.Checked = True
            End Select
            ' Checking one of these radios fires its CheckedChanged handler, which enables or
            ' disables the exception controls to match.
            Select Case FileOpenStyle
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
            ' "NoException" is the marker written when the last exception is deleted, so it must
            ' not be listed as an extension.
            If Not FileOpenStyleException = "NoException" Then
                For Each Extension In FileOpenStyleExceptionList
                    ' Saved lists contain "||" between entries, so splitting yields empty strings
                    ' that must be skipped. For example, ".txt||.rtf" splits into ".txt", "",
                    ' ".rtf".
                    If Not Extension = Nothing And Not Extension = "" Then
                        lstFileOpenStyleException.Items.Add(Extension)
                    End If
                Next
            End If

        Else
            chkTopMostForm.Checked = frmMain.TopMost
            ' NewForm's rtxMain stands in for the saved word-wrap setting when no settings are
            ' stored.
            chkWordWrap.Checked = NewForm.rtxMain.WordWrap
            chkFileToopTips.Checked = frmMain.tvwFile.ShowNodeToolTips
        End If
        ' Double-to-Integer assignment rounds, so an Opacity of 0.85 gives 85.
        trbOpacity.Value = frmMain.Opacity * 100
        ' The label follows the value set here as it follows the user's scrolling.
        trbOpacity_Scroll(Nothing, Nothing)
    End Sub

    Private Sub btnFileOpenStyleAddException_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFileOpenStyleAddException.Click
        ' The array is sized from the count before the Add below, and a VB bound is the last
        ' index, so its length equals the count after the Add.
        Dim items(lstFileOpenStyleException.Items.Count) As String
        Dim exceptionList As String = Nothing
        Dim index As Integer
        ' Accepts only text that starts with "." and has no later dot: ".txt" passes, while "txt"
        ' and ".tar.gz" are rejected. No duplicate check is made.
        If txtFileOpenStyleException.Text.StartsWith(".") AndAlso txtFileOpenStyleException.Text.IndexOf(".", 1) = -1 Then
            lstFileOpenStyleException.Items.Add(txtFileOpenStyleException.Text)
            lstFileOpenStyleException.Items.CopyTo(items, 0)
            ' Trace for [".txt", ".rtf"]: the first item gives ".txt|" and the last gives "|.rtf",
            ' producing ".txt||.rtf". A single item takes the last-item branch and gives "|.txt".
            For Each item In items
                If index = items.Length - 1 Then
                    exceptionList = exceptionList & "|" & item
                ElseIf index = 0 Then
                    exceptionList = exceptionList & item & "|"
                Else
                    exceptionList = exceptionList & "|" & item & "|"
                End If
                index = index + 1
            Next
            ' The appended "|||" guarantees that IndexOf finds a match, so Remove always has a
            ' valid index. Remove then cuts the string back to the joined items.
            exceptionList = exceptionList & "|||"

            txtFileOpenStyleException.Text = ""
            ' Saved immediately, so Cancel does not undo an added exception.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "FileOpenStyleException", exceptionList.Remove(exceptionList.IndexOf("|||")), Microsoft.Win32.RegistryValueKind.String)
        Else
            MessageBox.Show("文件格式语法错误,请重新输入。", "错误", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            txtFileOpenStyleException.Text = ""
        End If
    End Sub

    Private Sub btnFileOpenStyleDeleteException_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFileOpenStyleDeleteException.Click
        ' Exits early because the delete button can be enabled by a radio handler even when no
        ' item is selected.
        If lstFileOpenStyleException.SelectedIndex = -1 Then Exit Sub
        lstFileOpenStyleException.Items.RemoveAt(lstFileOpenStyleException.SelectedIndex)
        ' Sized after RemoveAt, so the array has one extra trailing Nothing slot. If the list is
        ' now empty, items(0) is that Nothing.
        Dim items(lstFileOpenStyleException.Items.Count) As String
        Dim index As Integer
        Dim exceptionList As String = Nothing
        lstFileOpenStyleException.Items.CopyTo(items, 0)
        If items(0) <> Nothing Then
            ' Trace for [".txt", ".rtf", Nothing]: the loop gives ".txt||.rtf||", the extra "|"
            ' makes a closing "|||", and cutting there leaves ".txt||.rtf", the same format Add
            ' writes.
            For Each item In items
                If index = items.Length - 1 Then
                    exceptionList = exceptionList & "|" & item
                ElseIf index = 0 Then
                    exceptionList = exceptionList & item & "|"
                Else
                    exceptionList = exceptionList & "|" & item & "|"
                End If
                index = index + 1
            Next
            exceptionList = exceptionList & "|"
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "FileOpenStyleException", exceptionList.Remove(exceptionList.IndexOf("|||")), Microsoft.Win32.RegistryValueKind.String)
        Else
            ' An empty list is saved as the marker that Load skips rather than as an empty string.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "FileOpenStyleException", "NoException", Microsoft.Win32.RegistryValueKind.String)
        End If

    End Sub

    Private Sub lstFileOpenStyleException_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstFileOpenStyleException.SelectedIndexChanged
        If lstFileOpenStyleException.SelectedIndex <> -1 Then
            btnFileOpenStyleDeleteException.Enabled = True
        Else
            btnFileOpenStyleDeleteException.Enabled = False
        End If
    End Sub

    Private Sub txtFileOpenStyleException_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFileOpenStyleException.TextChanged
        ' Comparing with Nothing treats it as "", so the add button is enabled only while the box
        ' holds text.
        If txtFileOpenStyleException.Text <> Nothing Then
            btnFileOpenStyleAddException.Enabled = True
        Else
            btnFileOpenStyleAddException.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Integration mode uses no exceptions, so the list, box and both buttons are disabled. The
    ''' radio that is switched on re-enables them.
    ''' </summary>
    Private Sub rdoFileIntegration_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoFileIntegration.CheckedChanged
        If rdoFileIntegration.Checked = True Then
            lstFileOpenStyleException.Enabled = False
            txtFileOpenStyleException.Enabled = False
            btnFileOpenStyleAddException.Enabled = False
            btnFileOpenStyleDeleteException.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Either external mode uses the exception list, so all four controls are enabled. Delete is
    ''' enabled regardless of selection, and its handler exits early when nothing is selected.
    ''' </summary>
    Private Sub rdoFileExternalRtfUseIntegeration_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoFileExternalRtfUseIntegeration.CheckedChanged
        If rdoFileExternalRtfUseIntegeration.Checked = True Then
            lstFileOpenStyleException.Enabled = True
            txtFileOpenStyleException.Enabled = True
            btnFileOpenStyleAddException.Enabled = True
            btnFileOpenStyleDeleteException.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Same enabling as the other external mode; the two differ only in the value Accept stores.
    ''' </summary>
    Private Sub rdoFileExternalRtfUseExternal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoFileExternalRtfUseExternal.CheckedChanged
        If rdoFileExternalRtfUseExternal.Checked = True Then
            lstFileOpenStyleException.Enabled = True
            txtFileOpenStyleException.Enabled = True
            btnFileOpenStyleAddException.Enabled = True
            btnFileOpenStyleDeleteException.Enabled = True
        End If

    End Sub
End Class
