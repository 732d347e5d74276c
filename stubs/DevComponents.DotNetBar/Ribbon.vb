' Stand-in for DevComponents DotNetBar's ribbon and items (not to be had here), built on Windows
' Forms tool strips: a ribbon tab shows its panel, buttons raise Click and show Checked, sub items
' drop down, and the combo box, text box, slider and colour picker raise their events.
Public Class Office2007RibbonForm
    Inherits Form
End Class

Public Enum eStyle
    Office2007Blue
    Office2007Silver
    Office2007Black
    Office2010Blue
    Office2010Silver
    Office2010Black
    Windows7Blue
    VisualStudio2010Blue
    Metro
End Enum

''' <summary>Holds the colour style of every ribbon; each ribbon shows it as its colours.</summary>
Public Class StyleManager
    Private Shared CurrentStyle As eStyle
    Friend Shared Event StyleChanged As EventHandler

    Public Shared Property Style As eStyle
        Get
            Return CurrentStyle
        End Get
        Set(ByVal value As eStyle)
            CurrentStyle = value
            RaiseEvent StyleChanged(Nothing, EventArgs.Empty)
        End Set
    End Property

    Friend Shared ReadOnly Property StyleColor As Color
        Get
            Return {Color.LightSteelBlue, Color.Silver, Color.DimGray, Color.LightBlue, Color.Gainsboro, Color.Gray, Color.AliceBlue, Color.SteelBlue, Color.White}(CurrentStyle)
        End Get
    End Property
End Class

''' <summary>The quick-access buttons and the tabs on a strip at the top, the selected tab's panel below.</summary>
Public Class RibbonControl
    Inherits Control

    Private ReadOnly Header As New ToolStrip With {.Dock = DockStyle.Top, .GripStyle = ToolStripGripStyle.Hidden}

    Public Sub New()
        Controls.Add(Header)
        AddHandler StyleManager.StyleChanged, AddressOf ShowStyle
        ShowStyle(Nothing, EventArgs.Empty)
    End Sub

    Public ReadOnly Property Items As ToolStripItemCollection
        Get
            Return Header.Items
        End Get
    End Property

    Public ReadOnly Property QuickToolbarItems As ToolStripItemCollection
        Get
            Return Header.Items
        End Get
    End Property

    Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
        MyBase.OnControlAdded(e)
        Header.SendToBack()
    End Sub

    Private Sub ShowStyle(ByVal sender As Object, ByVal e As EventArgs)
        BackColor = StyleManager.StyleColor
        Header.BackColor = StyleManager.StyleColor
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        RemoveHandler StyleManager.StyleChanged, AddressOf ShowStyle
        MyBase.Dispose(disposing)
    End Sub
End Class

Public Class RibbonPanel
    Inherits FlowLayoutPanel
End Class

Public Class RibbonBar
    Inherits ToolStrip

    Public Sub New()
        MyBase.New(New ToolStripItem() {})
        GripStyle = ToolStripGripStyle.Hidden
    End Sub
End Class

''' <summary>A button: Click, Checked (shown with a frame), sub items that drop down from it.</summary>
Public Class ButtonItem
    Inherits BaseItem

    Public Property AutoCheckOnClick As Boolean
        Get
            Return CheckOnClick
        End Get
        Set(ByVal value As Boolean)
            CheckOnClick = value
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        If Checked AndAlso Not IsOnDropDown Then e.Graphics.DrawRectangle(SystemPens.Highlight, 0, 0, Width - 1, Height - 1)
    End Sub
End Class

Public Class Office2007StartButton
    Inherits ButtonItem
End Class

Public Class QatCustomizeItem
    Inherits ButtonItem
End Class

''' <summary>A ribbon tab: checking it shows its panel, a click checks it and unchecks the other tabs.</summary>
Public Class RibbonTabItem
    Inherits ButtonItem

    Private TabPanel As RibbonPanel

    Public Property Panel As RibbonPanel
        Get
            Return TabPanel
        End Get
        Set(ByVal value As RibbonPanel)
            TabPanel = value
            value.Visible = Checked
        End Set
    End Property

    Protected Overrides Sub OnCheckedChanged(ByVal e As EventArgs)
        MyBase.OnCheckedChanged(e)
        If TabPanel IsNot Nothing Then TabPanel.Visible = Checked
    End Sub

    Protected Overrides Sub OnClick(ByVal e As EventArgs)
        For Each tab As RibbonTabItem In Owner.Items.OfType(Of RibbonTabItem)()
            tab.Checked = tab Is Me
        Next
        MyBase.OnClick(e)
    End Sub
End Class

''' <summary>
''' Groups its sub items: where it is placed they stand after it in the bar or menu it is put in,
''' set off by a separator.
''' </summary>
Public Class ItemContainer
    Inherits ToolStripSeparator

    Private ReadOnly Holder As New ToolStrip

    Public Property LayoutOrientation As eOrientation

    Public ReadOnly Property SubItems As ToolStripItemCollection
        Get
            Return Holder.Items
        End Get
    End Property

    Protected Overrides Sub OnOwnerChanged(ByVal e As EventArgs)
        MyBase.OnOwnerChanged(e)
        If Owner IsNot Nothing Then AddHandler Owner.ItemAdded, AddressOf PlaceSubItems
    End Sub

    Private Sub PlaceSubItems(ByVal sender As Object, ByVal e As ToolStripItemEventArgs)
        If e.Item IsNot Me Then Exit Sub
        Dim strip As ToolStrip = DirectCast(sender, ToolStrip)
        RemoveHandler strip.ItemAdded, AddressOf PlaceSubItems
        For Each item As ToolStripItem In Holder.Items.Cast(Of ToolStripItem)().Reverse().ToArray()
            strip.Items.Insert(strip.Items.IndexOf(Me) + 1, item)
        Next
    End Sub
End Class

Public Class GalleryContainer
    Inherits ItemContainer
End Class

Public Class LabelItem
    Inherits ToolStripStatusLabel
End Class

Public Class ComboBoxItem
    Inherits ToolStripComboBox
End Class

Public Class TextBoxItem
    Inherits ToolStripTextBox
End Class

''' <summary>A track bar with its label beside it; moving it raises ValueChanged.</summary>
Public Class SliderItem
    Inherits ToolStripControlHost

    Private ReadOnly Track As New TrackBar With {.AutoSize = False, .TickStyle = TickStyle.None, .Size = New Size(120, 22)}
    Private ReadOnly Caption As New Label With {.AutoSize = True, .Anchor = AnchorStyles.Left}

    Public Event ValueChanged As EventHandler

    Public Sub New()
        MyBase.New(New FlowLayoutPanel With {.AutoSize = True, .WrapContents = False, .BackColor = Color.Transparent})
        Control.Controls.AddRange(New Control() {Caption, Track})
        AddHandler Track.ValueChanged, Sub(sender, e) RaiseEvent ValueChanged(Me, e)
    End Sub

    Public Property Minimum As Integer
        Get
            Return Track.Minimum
        End Get
        Set(ByVal value As Integer)
            Track.Minimum = value
        End Set
    End Property

    Public Property Maximum As Integer
        Get
            Return Track.Maximum
        End Get
        Set(ByVal value As Integer)
            Track.Maximum = value
        End Set
    End Property

    Public Property Value As Integer
        Get
            Return Track.Value
        End Get
        Set(ByVal value As Integer)
            Track.Value = value
        End Set
    End Property

    Public Overrides Property Text As String
        Get
            Return Caption.Text
        End Get
        Set(ByVal value As String)
            Caption.Text = value
        End Set
    End Property
End Class

''' <summary>A button that lets the user pick a colour and raises SelectedColorChanged.</summary>
Public Class ColorPickerDropDown
    Inherits ButtonItem

    Public Property SelectedColor As Color
    Public Event SelectedColorChanged As EventHandler

    Protected Overrides Sub OnClick(ByVal e As EventArgs)
        MyBase.OnClick(e)
        Using dialog As New ColorDialog With {.Color = SelectedColor}
            If dialog.ShowDialog() = DialogResult.OK Then
                SelectedColor = dialog.Color
                RaiseEvent SelectedColorChanged(Me, EventArgs.Empty)
            End If
        End Using
    End Sub
End Class

Public Class SuperTooltip
    Inherits System.ComponentModel.Component
End Class

Namespace Global.DevComponents.Editors
    ''' <summary>An entry of a ComboBoxItem, shown by its Text.</summary>
    Public Class ComboItem
        Public Property Text As String

        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class
End Namespace
