<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbout))
        Me.btnOK = New System.Windows.Forms.Button
        Me.txtUpdateInformation = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblVersion = New System.Windows.Forms.Label
        Me.txtContactInformation = New System.Windows.Forms.TextBox
        Me.lblAnother = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.llbWebSite = New System.Windows.Forms.LinkLabel
        Me.picLogo = New System.Windows.Forms.PictureBox
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(336, 296)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 27
        Me.btnOK.Text = "确定(&O)"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'txtUpdateInformation
        '
        Me.txtUpdateInformation.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUpdateInformation.Location = New System.Drawing.Point(138, 210)
        Me.txtUpdateInformation.Multiline = True
        Me.txtUpdateInformation.Name = "txtUpdateInformation"
        Me.txtUpdateInformation.ReadOnly = True
        Me.txtUpdateInformation.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtUpdateInformation.Size = New System.Drawing.Size(275, 80)
        Me.txtUpdateInformation.TabIndex = 26
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(138, 194)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 12)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "更新说明:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(138, 110)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 12)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "联系方式:"
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblVersion.Location = New System.Drawing.Point(284, 65)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(49, 14)
        Me.lblVersion.TabIndex = 23
        Me.lblVersion.Text = "版本号"
        '
        'txtContactInformation
        '
        Me.txtContactInformation.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtContactInformation.Location = New System.Drawing.Point(138, 125)
        Me.txtContactInformation.Multiline = True
        Me.txtContactInformation.Name = "txtContactInformation"
        Me.txtContactInformation.ReadOnly = True
        Me.txtContactInformation.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtContactInformation.Size = New System.Drawing.Size(275, 64)
        Me.txtContactInformation.TabIndex = 22
        '
        'lblAnother
        '
        Me.lblAnother.AutoSize = True
        Me.lblAnother.Location = New System.Drawing.Point(138, 89)
        Me.lblAnother.Name = "lblAnother"
        Me.lblAnother.Size = New System.Drawing.Size(107, 12)
        Me.lblAnother.TabIndex = 21
        Me.lblAnother.Text = "作者:SampleAuthor"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("宋体", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(138, 20)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(195, 35)
        Me.lblTitle.TabIndex = 20
        Me.lblTitle.Text = "小小编辑器"
        '
        'llbWebSite
        '
        Me.llbWebSite.AutoSize = True
        Me.llbWebSite.Location = New System.Drawing.Point(280, 110)
        Me.llbWebSite.Name = "llbWebSite"
        Me.llbWebSite.Size = New System.Drawing.Size(131, 12)
        Me.llbWebSite.TabIndex = 28
        Me.llbWebSite.TabStop = True
        Me.llbWebSite.Text = "editor-site.example"
        '
        'picLogo
        '
        Me.picLogo.Image = CType(resources.GetObject("picLogo.Image"), System.Drawing.Image)
        Me.picLogo.Location = New System.Drawing.Point(12, 11)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(120, 262)
        Me.picLogo.TabIndex = 19
        Me.picLogo.TabStop = False
        '
        'frmAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(425, 327)
        Me.Controls.Add(Me.llbWebSite)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtUpdateInformation)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.txtContactInformation)
        Me.Controls.Add(Me.lblAnother)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.picLogo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.Padding = New System.Windows.Forms.Padding(9, 8, 9, 8)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "关于"
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents txtUpdateInformation As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents txtContactInformation As System.Windows.Forms.TextBox
    Friend WithEvents lblAnother As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents llbWebSite As System.Windows.Forms.LinkLabel
End Class
