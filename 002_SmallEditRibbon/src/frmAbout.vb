' About dialog: on load it fills text boxes with fixed contact lines and a text file from the
' program folder, and shows the version; clicking the link opens its text in Internet Explorer.
Imports System.IO
Public Class frmAbout
    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        txtContactInformation.Text = "百度账号:sample_user" + vbCrLf + "QQ:10000001" + vbCrLf _
& "Email:contact1@mail.example" + vbCrLf + "      contact2@mail.example" + vbCrLf _
& "      contact3@mail.example" + vbCrLf + "      contact4@mail.example"
        ' The file is decoded with the system's default ANSI code page.
        txtUpdateInformation.Text = File.ReadAllText(My.Application.Info.DirectoryPath + "\更新说明.txt", System.Text.Encoding.Default())
        lblVersion.Text = "V" & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build
    End Sub

    Private Sub llbWebSite_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbWebSite.LinkClicked
        System.Diagnostics.Process.Start("iexplore.exe", llbWebSite.Text)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
End Class
