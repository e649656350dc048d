' Stand-in for the TD.SandBar menu and toolbar library, which no registry serves. It holds only the
' members that FrmMain uses and builds them on the Windows Forms MenuStrip and ToolStrip.
Imports System.ComponentModel

Namespace Global.TD.SandBar

    Public Class SandBarManager
        Inherits Component

        Public Property OwnerForm As Form
        Public Property TopContainer As ToolBarContainer
        Public Property BottomContainer As ToolBarContainer
        Public Property LeftContainer As ToolBarContainer
        Public Property RightContainer As ToolBarContainer
        Public Property Renderer As Object = New Office2003Renderer
    End Class

    ''' <summary>Only keeps the colour scheme that the form chooses.</summary>
    Public Class Office2003Renderer
        Public Enum Office2003ColorScheme
            LunaBlue
            LunaOlive
            LunaSilver
            Standard
        End Enum

        ''' <summary>
        ''' Only stored here; in TD.SandBar the renderer paints bars and menus in the chosen
        ''' scheme's colours, while these strips keep their default look.
        ''' </summary>
        Public Property ColorScheme As Office2003ColorScheme
    End Class

    ''' <summary>Docked panel that holds the bars at the places the designer gives them.</summary>
    Public Class ToolBarContainer
        Inherits Panel

        Public Property Manager As SandBarManager
    End Class

    ''' <summary>Wraps the strip item that shows it; Visible and Text show at once.</summary>
    Public MustInherit Class ToolbarItemBase
        Inherits Component

        Friend ReadOnly Item As ToolStripItem

        Protected Sub New(ByVal item As ToolStripItem)
            Me.Item = item
        End Sub

        Public Property Text As String
            Get
                Return Item.Text
            End Get
            Set(ByVal value As String)
                Item.Text = value
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return Item.Available
            End Get
            Set(ByVal value As Boolean)
                Item.Available = value
            End Set
        End Property

        Public Property Icon As Icon
            Get
                Return _icon
            End Get
            Set(ByVal value As Icon)
                _icon = value
                If value IsNot Nothing Then Item.Image = value.ToBitmap()
            End Set
        End Property
        Private _icon As Icon

        ''' <summary>
        ''' Only stored here; in TD.SandBar it draws a separator line before the item, but no
        ''' separator is added to the strip.
        ''' </summary>
        Public Property BeginGroup As Boolean
    End Class

    ''' <summary>The items of a bar or a menu; a toolbar's buttons raise its ButtonClick.</summary>
    Public Class ToolbarItemCollection
        Private ReadOnly _items As ToolStripItemCollection
        Private ReadOnly _bar As ToolBar

        Friend Sub New(ByVal items As ToolStripItemCollection, Optional ByVal bar As ToolBar = Nothing)
            _items = items
            _bar = bar
        End Sub

        Public Sub AddRange(ByVal items As ToolbarItemBase())
            For Each i As ToolbarItemBase In items
                _items.Add(i.Item)
                Dim button As ButtonItemBase = TryCast(i, ButtonItemBase)
                If _bar IsNot Nothing AndAlso button IsNot Nothing Then
                    AddHandler i.Item.Click, Sub(s, e) _bar.RaiseButtonClick(button)
                End If
            Next
        End Sub
    End Class

    Public Class MenuBar
        Inherits MenuStrip

        Public Sub New()
            Dock = DockStyle.None
            Buttons = New ToolbarItemCollection(Items)
        End Sub

        Public ReadOnly Property Buttons As ToolbarItemCollection
        Public Property Guid As Guid
    End Class

    Public Class ToolBar
        Inherits ToolStrip

        Public Event ButtonClick As EventHandler(Of ToolBarItemEventArgs)

        Public Sub New()
            MyBase.New(New ToolStripItem() {})
            Dock = DockStyle.None
            AutoSize = False
            Buttons = New ToolbarItemCollection(Items, Me)
        End Sub

        Public ReadOnly Property Buttons As ToolbarItemCollection
        Public Property Guid As Guid
        Public Property DockLine As Integer
        Public Property DrawActionsButton As Boolean

        Friend Sub RaiseButtonClick(ByVal button As ButtonItemBase)
            RaiseEvent ButtonClick(Me, New ToolBarItemEventArgs(button))
        End Sub
    End Class

    Public Class ToolBarItemEventArgs
        Inherits EventArgs

        Public Sub New(ByVal item As ButtonItemBase)
            Me.Item = item
        End Sub

        Public ReadOnly Property Item As ButtonItemBase
    End Class

    Public MustInherit Class ButtonItemBase
        Inherits ToolbarItemBase

        Protected Sub New(ByVal item As ToolStripItem)
            MyBase.New(item)
        End Sub

        ''' <summary>The button shows its Tag as text, since the project has no icons for it.</summary>
        Public Property Tag As Object
            Get
                Return _tag
            End Get
            Set(ByVal value As Object)
                _tag = value
                If Text = "" Then Text = CStr(value)
            End Set
        End Property
        Private _tag As Object
    End Class

    Public Class ItemPadding
        Public Property Left As Integer
        Public Property Right As Integer
    End Class

    Public Class ButtonItem
        Inherits ButtonItemBase

        Public Sub New()
            MyBase.New(New ToolStripButton)
        End Sub

        Public ReadOnly Property Padding As New ItemPadding
    End Class

    Public Class MenuButtonItem
        Inherits ToolbarItemBase

        Public Event Activate As EventHandler

        Public Sub New()
            MyBase.New(New ToolStripMenuItem)
            AddHandler Item.Click, Sub(s, e) RaiseEvent Activate(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class MenuBarItem
        Inherits ToolbarItemBase

        Public Sub New()
            MyBase.New(New ToolStripMenuItem)
            MenuItems = New ToolbarItemCollection(CType(Item, ToolStripMenuItem).DropDownItems)
        End Sub

        Public ReadOnly Property MenuItems As ToolbarItemCollection
    End Class

    ''' <summary>A menu that opens elsewhere, so it takes no place on the bar.</summary>
    Public Class ContextMenuBarItem
        Inherits MenuBarItem

        Public Sub New()
            Visible = False
        End Sub
    End Class

End Namespace
