Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.SmallEdit_Ribbon.frmMain
        End Sub
    End Class
End Namespace
