Imports System.ComponentModel

' Stand-in for DevComponents DotNetBar's docking (not to be had here): DotNetBarManager keeps its
' settings, a DockSite holds its bars, a docked Bar shows its caption above its panel, and a Bar of
' items shows them on a tool strip.
Public Class DotNetBarManager
    Inherits Component

    Public ReadOnly Property AutoDispatchShortcuts As New List(Of eShortcut)
    Public Property BottomDockSite As DockSite
    Public Property LeftDockSite As DockSite
    Public Property RightDockSite As DockSite
    Public Property TopDockSite As DockSite
    Public Property ToolbarBottomDockSite As DockSite
    Public Property ToolbarLeftDockSite As DockSite
    Public Property ToolbarRightDockSite As DockSite
    Public Property ToolbarTopDockSite As DockSite
    Public Property EnableFullSizeDock As Boolean
    Public Property ParentForm As Form
    Public Property Style As eDotNetBarStyle

    Public Sub New(ByVal container As IContainer)
        container.Add(Me)
    End Sub
End Class

Public Class DockSite
    Inherits Control

    ''' <summary>
    ''' Setting DocumentDockContainer only stores it here, whereas DotNetBar's DockSite lays out its
    ''' docked bars by it.
    ''' </summary>
    Public Property DocumentDockContainer As DocumentDockContainer

    Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
        MyBase.OnControlAdded(e)
        e.Control.Dock = DockStyle.Fill
    End Sub
End Class

Public MustInherit Class DocumentBaseContainer
End Class

Public Class DocumentBarContainer
    Inherits DocumentBaseContainer

    ''' <summary>
    ''' The bar, width and height are ignored here, whereas DotNetBar's DocumentBarContainer keeps
    ''' the bar and its size for the document layout.
    ''' </summary>
    Public Sub New(ByVal bar As Bar, ByVal width As Integer, ByVal height As Integer)
    End Sub
End Class

Public Class DocumentDockContainer
    Inherits DocumentBaseContainer

    Public Sub New()
    End Sub

    ''' <summary>
    ''' The documents and orientation are discarded here, whereas DotNetBar's DocumentDockContainer
    ''' holds them as its child containers, laid out in that orientation.
    ''' </summary>
    Public Sub New(ByVal documents As DocumentBaseContainer(), ByVal orientation As eOrientation)
    End Sub
End Class

Public Class Bar
    Inherits Control
    Implements ISupportInitialize

    Private Const CaptionHeight As Integer = 20
    Private ReadOnly Strip As New StatusStrip With {.Dock = DockStyle.Fill, .SizingGrip = False}
    Private BarLayout As eLayoutType

    Public Property AutoHide As Boolean
    Public Property AutoSyncBarCaption As Boolean
    Public Property CanDockBottom As Boolean
    Public Property CanDockDocument As Boolean
    Public Property CanDockTop As Boolean
    Public Property CloseSingleTab As Boolean
    Public Property GrabHandleStyle As eGrabHandleStyle
    Public Property Stretch As Boolean
    Public Property Style As eDotNetBarStyle

    Public Sub New()
        Controls.Add(Strip)
    End Sub

    Public ReadOnly Property Items As ToolStripItemCollection
        Get
            Return Strip.Items
        End Get
    End Property

    Public Property LayoutType As eLayoutType
        Get
            Return BarLayout
        End Get
        Set(ByVal value As eLayoutType)
            BarLayout = value
            If value = eLayoutType.DockContainer Then
                Controls.Remove(Strip)
            End If
        End Set
    End Property

    Public Overrides ReadOnly Property DisplayRectangle As Rectangle
        Get
            If BarLayout <> eLayoutType.DockContainer Then Return MyBase.DisplayRectangle
            Return New Rectangle(0, CaptionHeight, Width, Math.Max(0, Height - CaptionHeight))
        End Get
    End Property

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        If BarLayout = eLayoutType.DockContainer Then
            e.Graphics.FillRectangle(SystemBrushes.ActiveCaption, 0, 0, Width, CaptionHeight)
            TextRenderer.DrawText(e.Graphics, Text, Font, New Rectangle(4, 0, Width - 4, CaptionHeight), SystemColors.ActiveCaptionText, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
        End If
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
End Class

Public Class ColorEx
    Public Property ColorSchemePart As eColorSchemePart
End Class

Public Class ElementStyle
    Public Property Alignment As StringAlignment
    Public Property GradientAngle As Integer
    Public ReadOnly Property BackColor1 As New ColorEx
    Public ReadOnly Property BorderColor As New ColorEx
    Public ReadOnly Property ForeColor As New ColorEx
End Class

Public Class PanelDockContainer
    Inherits Panel

    Public ReadOnly Property Style As New ElementStyle
End Class

''' <summary>An item of a bar: a menu item whose sub items drop down from it.</summary>
Public Class BaseItem
    Inherits ToolStripMenuItem

    Public ReadOnly Property SubItems As ToolStripItemCollection
        Get
            Return DropDownItems
        End Get
    End Property
End Class

Public Class DockContainerItem
    Inherits BaseItem

    Private DockedControl As Control

    Public Property DefaultFloatingSize As Size

    Public Property Control As Control
        Get
            Return DockedControl
        End Get
        Set(ByVal value As Control)
            DockedControl = value
            value.Dock = DockStyle.Fill
        End Set
    End Property
End Class
