' Stand-in for DevComponents DotNetBar's TabStrip (not to be had here): one tab per MDI child of
' MdiForm, a click on a tab activates its document, the close button closes the active document.
Public Class TabStrip
    Inherits ToolStrip

    Private WithEvents ParentMdiForm As Form
    Private WithEvents CloseButton As New ToolStripButton("×") With {.Alignment = ToolStripItemAlignment.Right}

    ''' <summary>
    ''' These settings are only stored and change nothing shown, whereas in DotNetBar's TabStrip
    ''' they change how tabs look and act, such as CanReorderTabs letting the user drag tabs into a
    ''' new order.
    ''' </summary>
    Public Property AutoSelectAttachedControl As Boolean
    Public Property CanReorderTabs As Boolean
    Public Property CloseButtonOnTabsVisible As Boolean
    Public Property CloseButtonPosition As eTabCloseButtonPosition
    Public Property MdiTabbedDocuments As Boolean
    Public Property SelectedTab As TabItem
    Public Property SelectedTabFont As Font
    Public Property Style As eTabStripStyle
    Public Property TabAlignment As eTabStripAlignment
    Public Property TabLayoutType As eTabLayoutType

    Public Sub New()
        MyBase.New(New ToolStripItem() {})
        GripStyle = ToolStripGripStyle.Hidden
        Items.Add(CloseButton)
    End Sub

    Public Property CloseButtonVisible As Boolean
        Get
            Return CloseButton.Visible
        End Get
        Set(ByVal value As Boolean)
            CloseButton.Visible = value
        End Set
    End Property

    Public Property MdiForm As Form
        Get
            Return ParentMdiForm
        End Get
        Set(ByVal value As Form)
            ParentMdiForm = value
        End Set
    End Property

    Private Sub ParentMdiForm_MdiChildActivate(ByVal sender As Object, ByVal e As EventArgs) Handles ParentMdiForm.MdiChildActivate
        Dim active As Form = ParentMdiForm.ActiveMdiChild
        If active IsNot Nothing AndAlso Not Items.OfType(Of TabItem).Any(Function(t) t.AttachedControl Is active) Then
            Items.Add(New TabItem(active))
        End If
        SelectedTab = Nothing
        For Each tab As TabItem In Items.OfType(Of TabItem)()
            tab.Checked = tab.AttachedControl Is active
            tab.Font = If(tab.Checked AndAlso SelectedTabFont IsNot Nothing, SelectedTabFont, Font)
            If tab.Checked Then SelectedTab = tab
        Next
    End Sub

    Private Sub CloseButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CloseButton.Click
        If ParentMdiForm.ActiveMdiChild IsNot Nothing Then ParentMdiForm.ActiveMdiChild.Close()
    End Sub
End Class

''' <summary>A document's tab: it follows the document's title and goes when the document closes.</summary>
Public Class TabItem
    Inherits ToolStripButton

    Private WithEvents Document As Form

    Public Sub New(ByVal document As Form)
        Me.Document = document
        Text = document.Text
    End Sub

    Public ReadOnly Property AttachedControl As Control
        Get
            Return Document
        End Get
    End Property

    Protected Overrides Sub OnClick(ByVal e As EventArgs)
        MyBase.OnClick(e)
        Document.Activate()
    End Sub

    Private Sub Document_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Document.TextChanged
        Text = Document.Text
    End Sub

    Private Sub Document_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Document.FormClosed
        If Owner IsNot Nothing Then Owner.Items.Remove(Me)
    End Sub
End Class
