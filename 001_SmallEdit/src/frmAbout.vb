' Fills the About form when it loads with fixed contact text, the contents of a notes file from
' the application directory and a version label; the link label starts a browser on its own text,
' and OK closes the form.
Imports System.IO
Public Class frmAbout
    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.txtContactInformation.Text = "百度账号:example_user" & vbCrLf & _
                                        "QQ:10000" & vbCrLf & _
                                        "Email:author@mail.example" & vbCrLf & _
                                        "      contact@mail.example" & vbCrLf & _
                                        "      support@mail.example" & vbCrLf & _
                                        "      info@mail.example"
        ' ReadAllText throws if the file is missing, which makes loading fail; the text is decoded
        ' with Encoding.Default.
        Me.txtUpdateInformation.Text = File.ReadAllText(My.Application.Info.DirectoryPath & "\更新说明.txt", System.Text.Encoding.Default)
        Me.lblVersion.Text = "V" & My.Application.Info.Version.Major & "." & _
                                  My.Application.Info.Version.Minor & "." & _
                                  My.Application.Info.Version.Build
    End Sub

    Private Sub llbWebSite_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbWebSite.LinkClicked
        System.Diagnostics.Process.Start("iexplore.exe", Me.llbWebSite.Text)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
End Class
