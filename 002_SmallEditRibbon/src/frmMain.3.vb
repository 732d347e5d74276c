Imports DevComponents.DotNetBar, DevComponents.DotNetBar.Controls, DevComponents.Editors
Imports System.IO, System.Text.Encoding

Partial Public Class frmMain
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    Dim ActiveRichTextBox As RichTextBox

    Private Sub TextBoxZoom_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBoxZoom.KeyDown
        ' This needs an active MDI child holding a control named rtxmain. It runs before the Try,
        ' so a failure here is not caught.
        ActiveRichTextBox = Me.ActiveMdiChild.Controls.Item("rtxmain")
        Try
            If e.KeyCode = Keys.Enter Then
                ' The implicit conversion throws on non-numeric or empty text, and the Catch below
                ' then resets the box to 100.
                Dim zoompercent As Single = TextBoxZoom.Text
                ' Both bounds are exclusive, matching the RichTextBox ZoomFactor range of 1/64 to
                ' 64. For example, 150 becomes 1.5.
                If zoompercent < 6400 And zoompercent > 1.5625 Then
                    ActiveRichTextBox.ZoomFactor = zoompercent / 100
                    ' All presets are cleared first, so a typed value that is not a preset leaves
                    ' none checked.
                    ButtonZoom25.Checked = False
                    ButtonZoom50.Checked = False
                    ButtonZoom75.Checked = False
                    ButtonZoom100.Checked = False
                    ButtonZoom150.Checked = False
                    ButtonZoom200.Checked = False
                    ' The slider stops at 200, so a typed 300 zooms the text to 3.0 but puts the
                    ' slider at 200.
                    If zoompercent <= 200 Then SliderZoom.Value = zoompercent Else SliderZoom.Value = 200
                Else
                    MessageBox.Show("缩放比例必须大于 1.5625% 并小于 6400%", "错误", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    TextBoxZoom.Text = 100
                End If
            End If
        Catch ex As Exception
            ' Only the text is reset, and the current zoom stays as it was.
            TextBoxZoom.Text = 100
        End Try
    End Sub

    Private Sub SliderZoom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SliderZoom.ValueChanged
        TextBoxZoom.Text = SliderZoom.Value
        ' The text box gets the bare number, while the slider label gets a percent sign.
        SliderZoom.Text = SliderZoom.Value & "%"
        ' The slider value is a percentage, so 75 gives 0.75.
        NewForm.rtxMain.ZoomFactor = SliderZoom.Value / 100
        ' At most one preset button is checked, and only when the value exactly equals that
        ' preset.
        Select Case SliderZoom.Value
            Case 25
                ButtonZoom25.Checked = True
                ButtonZoom50.Checked = False
                ButtonZoom75.Checked = False
                ButtonZoom100.Checked = False
                ButtonZoom150.Checked = False
                ButtonZoom200.Checked = False
            Case 50
                ButtonZoom50.Checked = True
                ButtonZoom25.Checked = False
                ButtonZoom75.Checked = False
                ButtonZoom100.Checked = False
                ButtonZoom150.Checked = False
                ButtonZoom200.Checked = False
            Case 75
                ButtonZoom75.Checked = True
                ButtonZoom25.Checked = False
                ButtonZoom50.Checked = False
                ButtonZoom100.Checked = False
                ButtonZoom150.Checked = False
                ButtonZoom200.Checked = False
            Case 100
                ButtonZoom100.Checked = True
                ButtonZoom25.Checked = False
                ButtonZoom50.Checked = False
                ButtonZoom75.Checked = False
                ButtonZoom150.Checked = False
                ButtonZoom200.Checked = False
            Case 150
                ButtonZoom150.Checked = True
                ButtonZoom25.Checked = False
                ButtonZoom50.Checked = False
                ButtonZoom75.Checked = False
                ButtonZoom100.Checked = False
                ButtonZoom200.Checked = False
            Case 200
                ButtonZoom200.Checked = True
                ButtonZoom25.Checked = False
                ButtonZoom50.Checked = False
                ButtonZoom75.Checked = False
                ButtonZoom100.Checked = False
                ButtonZoom150.Checked = False
            Case Else
                ButtonZoom25.Checked = False
                ButtonZoom50.Checked = False
                ButtonZoom75.Checked = False
                ButtonZoom100.Checked = False
                ButtonZoom150.Checked = False
                ButtonZoom200.Checked = False
        End Select

    End Sub

    Private Sub ColorPickerFontColor_SelectedColorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColorPickerFontColor.SelectedColorChanged
        ActiveRichTextBox = Me.ActiveMdiChild.Controls.Item("rtxmain")
        ' A default Color equals Color.Empty, so when no colour is picked the selection is left
        ' unchanged.
        Dim errcol As System.Drawing.Color
        If ColorPickerFontColor.SelectedColor <> errcol Then
            ActiveRichTextBox.SelectionColor = ColorPickerFontColor.SelectedColor
        Else
            Exit Sub
        End If
    End Sub

End Class
