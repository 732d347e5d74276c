<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDoc
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.rtxMain = New System.Windows.Forms.RichTextBox()
        Me.SuspendLayout()
        '
        'rtxMain
        '
        Me.rtxMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtxMain.Name = "rtxMain"
        Me.rtxMain.TabIndex = 0
        '
        'frmDoc
        '
        Me.ClientSize = New System.Drawing.Size(600, 400)
        Me.Controls.Add(Me.rtxMain)
        Me.Name = "frmDoc"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rtxMain As System.Windows.Forms.RichTextBox
End Class
