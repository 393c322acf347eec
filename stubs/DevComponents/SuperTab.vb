' Stand-in for the DevComponents DotNetBar UI library: SuperTabControl (tab headers on a ToolStrip, one
' SuperTabControlPanel shown per selected SuperTabItem). Not a TabControl: it takes plain panels in Controls.
Namespace DotNetBar
    Public Class SuperTabControl
        Inherits Control
        Implements ISupportInitialize
        Private ReadOnly _strip As New ToolStrip() With {.Dock = DockStyle.Top, .GripStyle = ToolStripGripStyle.Hidden}
        Private _selected As SuperTabItem, _selectedIndex As Integer = -1
        Public ReadOnly Property Tabs As SubItemsCollection
        Public ReadOnly Property ControlBox As New SuperTabControlBox
        Public Property ReorderTabsEnabled As Boolean
        Public Property SelectedTabFont As Font
        Public Property TabFont As Font

        Public Sub New()
            Tabs = New SubItemsCollection(AddressOf TabAdded)
            Controls.Add(_strip)
        End Sub

        Private Sub TabAdded(item As BaseItem)
            Dim tab = TryCast(item, SuperTabItem)
            If tab IsNot Nothing Then tab.Owner = Me
            _strip.Items.Add(item.GetView(False))
            If Tabs.Count - 1 = _selectedIndex OrElse _selected Is Nothing Then SelectedTab = tab
        End Sub

        Public Property TabAlignment As eTabStripAlignment
            Get
                Return If(_strip.Dock = DockStyle.Left, eTabStripAlignment.Left, eTabStripAlignment.Top)
            End Get
            Set(value As eTabStripAlignment)
                _strip.Dock = If(value = eTabStripAlignment.Left, DockStyle.Left, DockStyle.Top)
                _strip.LayoutStyle = If(value = eTabStripAlignment.Left, ToolStripLayoutStyle.VerticalStackWithOverflow, ToolStripLayoutStyle.HorizontalStackWithOverflow)
            End Set
        End Property

        ''' <summary>The selected tab; its AttachedControl is shown, the other tabs' panels are hidden.</summary>
        Public Property SelectedTab As SuperTabItem
            Get
                Return _selected
            End Get
            Set(value As SuperTabItem)
                _selected = value
                For Each t In Tabs.OfType(Of SuperTabItem)()
                    If t.AttachedControl IsNot Nothing Then t.AttachedControl.Visible = t Is value
                    t.Refresh()
                Next
            End Set
        End Property

        Public Property SelectedTabIndex As Integer
            Get
                Return Tabs.IndexOf(_selected)
            End Get
            Set(value As Integer)
                _selectedIndex = value
                If value >= 0 AndAlso value < Tabs.Count Then SelectedTab = TryCast(Tabs(value), SuperTabItem)
            End Set
        End Property

        ' Docking goes from the last control to the first, so the header strip stays last to take its edge.
        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If e.Control IsNot _strip Then _strip.SendToBack()
        End Sub

        ' Tabs are usually linked to their panels after they are selected in InitializeComponent.
        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            SelectedTab = _selected
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>The page of one SuperTabItem.</summary>
    Public Class SuperTabControlPanel
        Inherits Panel
        Public Property TabItem As SuperTabItem
    End Class

    ''' <summary>The menu and close boxes at the end of the tab strip; kept, not shown.</summary>
    Public Class SuperTabControlBox
        Inherits BaseItem
        Public ReadOnly Property CloseBox As New BaseItem
        Public ReadOnly Property MenuBox As New BaseItem
    End Class
End Namespace
