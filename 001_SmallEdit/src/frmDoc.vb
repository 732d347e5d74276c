''' <summary>
''' A document window: on load its rich text box takes WordWrap from the registry (True when unset),
''' and each text change marks the title of frmMain's active document, not necessarily this one,
''' with " *".
''' </summary>
Public Class frmDoc
    Public Enum FileState
        FileChanged
        FileSaved
    End Enum

    ''' <summary>
    ''' 标记当前文档：修改后标题加 " *"，保存后去掉。
    ''' </summary>
    Public Shared Sub CurrentFileChangedOrSaved(ByVal State As FileState)
        Dim doc As Form = frmMain.ActiveMdiChild
        If doc Is Nothing Then Exit Sub
        If State = FileState.FileChanged Then
            If Not doc.Text.EndsWith(" *") Then doc.Text &= " *"
        Else
            ' Replace strips every " *" in the title, including one that is part of a file name.
            doc.Text = doc.Text.Replace(" *", "")
        End If
    End Sub

    Private Sub frmDoc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        rtxMain.WordWrap = If(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\SmallEdit\Options", "WordWrap", Nothing), True)
    End Sub

    Private Sub rtxMain_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtxMain.TextChanged
        CurrentFileChangedOrSaved(FileState.FileChanged)
    End Sub
End Class
