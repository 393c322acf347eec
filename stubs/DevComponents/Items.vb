' Stand-in for the DevComponents DotNetBar UI library: ribbon, menu and tab items (BaseItem and its kinds).
' Each item is shown through a WinForms ToolStrip item (its "view") that its host control puts on a ToolStrip.
Namespace DotNetBar
    ''' <summary>Items of a ribbon, bar, tab strip or button; tells the owner of each item added.</summary>
    Public Class SubItemsCollection
        Inherits Collection(Of BaseItem)
        Private ReadOnly _added As Action(Of BaseItem)
        Friend Sub New(added As Action(Of BaseItem))
            _added = added
        End Sub
        Public Sub AddRange(items As BaseItem())
            For Each i In items
                Add(i)
            Next
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As BaseItem)
            MyBase.InsertItem(index, item)
            _added(item)
        End Sub
    End Class

    Public Class BaseItem
        Inherits Component
        Private _text As String = "", _visible As Boolean = True, _enabled As Boolean = True
        Protected View As ToolStripItem
        Public Property Name As String = ""
        Public ReadOnly Property SubItems As SubItemsCollection

        Public Sub New()
            SubItems = New SubItemsCollection(AddressOf SubItemAdded)
        End Sub

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value
                Sync()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                Sync()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                Sync()
            End Set
        End Property

        Public ReadOnly Property VisibleSubItems As Integer
            Get
                Return SubItems.Where(Function(i) i.Visible).Count()
            End Get
        End Property

        ''' <summary>The ToolStrip item showing this item; nested items (in a drop-down) are menu items.</summary>
        Friend Function GetView(nested As Boolean) As ToolStripItem
            If View Is Nothing Then
                View = If(nested, New ToolStripMenuItem(), CreateView())
                AddHandler View.Click, Sub(s, e) OnViewClick()
                Sync()
                For Each i In SubItems
                    SubItemAdded(i)
                Next
            End If
            Return View
        End Function

        Protected Overridable Function CreateView() As ToolStripItem
            Return New ToolStripDropDownButton() With {.ShowDropDownArrow = False}
        End Function

        Protected Overridable Sub OnViewClick()
        End Sub

        ''' <summary>Copies this item's state to its view.</summary>
        Protected Sub Sync()
            If View IsNot Nothing Then ApplyView()
        End Sub

        Protected Overridable Sub ApplyView()
            View.Text = _text
            View.Available = _visible
            View.Enabled = _enabled
        End Sub

        Private Sub SubItemAdded(item As BaseItem)
            Dim dd = TryCast(View, ToolStripDropDownItem)
            If dd Is Nothing Then Return
            dd.DropDownItems.Add(item.GetView(True))
            If TypeOf dd Is ToolStripDropDownButton Then DirectCast(dd, ToolStripDropDownButton).ShowDropDownArrow = True
        End Sub
    End Class

    ''' <summary>Ribbon/menu button: raises Click, may hold sub-items (a drop-down) and shortcut keys.</summary>
    Public Class ButtonItem
        Inherits BaseItem
        Private _image As Image, _imageFixedSize As Size, _imagePosition As eImagePosition, _fontBold As Boolean
        Public Event Click As EventHandler
        Public ReadOnly Property Shortcuts As New List(Of eShortcut)
        Public Property AutoExpandOnClick As Boolean
        Public Property ButtonStyle As eButtonStyle
        Public Property FixedSize As Size
        Public Property ImagePaddingHorizontal As Integer
        Public Property ImagePaddingVertical As Integer
        Public Property RibbonWordWrap As Boolean

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value
                Sync()
            End Set
        End Property

        Public Property ImageFixedSize As Size
            Get
                Return _imageFixedSize
            End Get
            Set(value As Size)
                _imageFixedSize = value
                Sync()
            End Set
        End Property

        Public Property ImagePosition As eImagePosition
            Get
                Return _imagePosition
            End Get
            Set(value As eImagePosition)
                _imagePosition = value
                Sync()
            End Set
        End Property

        Public Property FontBold As Boolean
            Get
                Return _fontBold
            End Get
            Set(value As Boolean)
                _fontBold = value
                Sync()
            End Set
        End Property

        Protected Overrides Sub ApplyView()
            MyBase.ApplyView()
            Dim sized = _image IsNot Nothing AndAlso Not _imageFixedSize.IsEmpty
            View.Image = If(sized, New Bitmap(_image, _imageFixedSize), _image)
            View.ImageScaling = If(sized, ToolStripItemImageScaling.None, ToolStripItemImageScaling.SizeToFit)
            View.TextImageRelation = If(_imagePosition = eImagePosition.Top AndAlso Not TypeOf View Is ToolStripMenuItem, TextImageRelation.ImageAboveText, TextImageRelation.ImageBeforeText)
            If _fontBold Then View.Font = New Font(View.Font, FontStyle.Bold)
        End Sub

        Protected Overrides Sub OnViewClick()
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub

        ''' <summary>The visible, enabled button among items (and their sub-items) that has the key as a shortcut.</summary>
        Friend Shared Function FindShortcut(items As IEnumerable(Of BaseItem), key As Keys) As ButtonItem
            For Each i In items.Where(Function(x) x.Visible AndAlso x.Enabled)
                Dim b = TryCast(i, ButtonItem)
                If b IsNot Nothing AndAlso b.Shortcuts.Contains(CType(key, eShortcut)) Then Return b
                b = FindShortcut(i.SubItems, key)
                If b IsNot Nothing Then Return b
            Next
            Return Nothing
        End Function

        Friend Sub RaiseClick()
            OnViewClick()
        End Sub
    End Class

    ''' <summary>Ribbon tab header; selecting it shows its Panel in the RibbonControl.</summary>
    Public Class RibbonTabItem
        Inherits BaseItem
        Private _checked As Boolean
        Friend Ribbon As RibbonControl
        Public Property Panel As RibbonPanel

        Public Property Checked As Boolean
            Get
                Return _checked
            End Get
            Set(value As Boolean)
                If value AndAlso Ribbon IsNot Nothing Then Ribbon.SelectTab(Me) Else SetChecked(value)
            End Set
        End Property

        Public Sub [Select]()
            Checked = True
        End Sub

        Friend Sub SetChecked(value As Boolean)
            _checked = value
            Sync()
        End Sub

        Protected Overrides Function CreateView() As ToolStripItem
            Return New ToolStripButton()
        End Function

        Protected Overrides Sub ApplyView()
            MyBase.ApplyView()
            DirectCast(View, ToolStripButton).Checked = _checked
        End Sub

        Protected Overrides Sub OnViewClick()
            [Select]()
        End Sub
    End Class

    ''' <summary>Tab header of a SuperTabControl; selecting it shows its AttachedControl.</summary>
    Public Class SuperTabItem
        Inherits BaseItem
        Friend Owner As SuperTabControl
        Public Property AttachedControl As SuperTabControlPanel
        Public Property GlobalItem As Boolean

        Protected Overrides Function CreateView() As ToolStripItem
            Return New ToolStripButton()
        End Function

        Protected Overrides Sub ApplyView()
            MyBase.ApplyView()
            DirectCast(View, ToolStripButton).Checked = Owner IsNot Nothing AndAlso Owner.SelectedTab Is Me
        End Sub

        Protected Overrides Sub OnViewClick()
            If Owner IsNot Nothing Then Owner.SelectedTab = Me
        End Sub

        Friend Sub Refresh()
            Sync()
        End Sub
    End Class
End Namespace
