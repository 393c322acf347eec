' Stand-in for the DevComponents DotNetBar UI library: the ribbon (RibbonControl with tab headers, RibbonPanel per tab,
' RibbonBar of buttons), drawn as plain WinForms ToolStrips. RibbonBar and RibbonPanel keep their names: callers find them
' by GetType().Name.
Namespace DotNetBar
    ''' <summary>A strip of tab headers (RibbonTabItems) and buttons on top; below it the RibbonPanel of the selected tab.</summary>
    Public Class RibbonControl
        Inherits Control
        Private ReadOnly _strip As New ToolStrip() With {.Dock = DockStyle.Top, .GripStyle = ToolStripGripStyle.Hidden}
        Public ReadOnly Property Items As SubItemsCollection
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public ReadOnly Property SystemText As New RibbonLocalization
        Public Property KeyTipsFont As Font
        Public Property Style As eDotNetBarStyle
        Public Property TabGroupHeight As Integer

        Public Sub New()
            Items = New SubItemsCollection(AddressOf ItemAdded)
            Controls.Add(_strip)
        End Sub

        Private Sub ItemAdded(item As BaseItem)
            If TypeOf item Is RibbonTabItem Then DirectCast(item, RibbonTabItem).Ribbon = Me
            _strip.Items.Add(item.GetView(False))
        End Sub

        ' Docking goes from the last control to the first, so the header strip stays last to take the top edge.
        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If e.Control IsNot _strip Then _strip.SendToBack()
        End Sub

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            Dim tabs = Items.OfType(Of RibbonTabItem)()
            Dim sel = If(tabs.FirstOrDefault(Function(t) t.Checked), tabs.FirstOrDefault(Function(t) t.Visible))
            If sel IsNot Nothing Then SelectTab(sel)
        End Sub

        Friend Sub SelectTab(tab As RibbonTabItem)
            For Each t In Items.OfType(Of RibbonTabItem)()
                t.SetChecked(t Is tab)
                If t.Panel IsNot Nothing Then t.Panel.Visible = t Is tab
            Next
        End Sub

        Public Sub RecalcLayout()
            PerformLayout()
        End Sub

        ''' <summary>Clicks the visible button of this ribbon that has the key as a shortcut.</summary>
        Friend Function ProcessShortcut(key As Keys) As Boolean
            Dim bars = Items.OfType(Of RibbonTabItem)().Where(Function(t) t.Visible AndAlso t.Panel IsNot Nothing).
                SelectMany(Function(t) t.Panel.Controls.OfType(Of RibbonBar)())
            Dim hit = If(ButtonItem.FindShortcut(Items, key), bars.Select(Function(b) ButtonItem.FindShortcut(b.Items, key)).FirstOrDefault(Function(b) b IsNot Nothing))
            If hit Is Nothing Then Return False
            hit.RaiseClick()
            Return True
        End Function
    End Class

    ''' <summary>Texts of the ribbon's own menus (quick access toolbar); kept.</summary>
    Public Class RibbonLocalization
        Public Property MaximizeRibbonText As String
        Public Property MinimizeRibbonText As String
        Public Property QatAddItemText As String
        Public Property QatCustomizeMenuLabel As String
        Public Property QatCustomizeText As String
        Public Property QatDialogAddButton As String
        Public Property QatDialogCancelButton As String
        Public Property QatDialogCaption As String
        Public Property QatDialogCategoriesLabel As String
        Public Property QatDialogOkButton As String
        Public Property QatDialogPlacementCheckbox As String
        Public Property QatDialogRemoveButton As String
        Public Property QatPlaceAboveRibbonText As String
        Public Property QatPlaceBelowRibbonText As String
        Public Property QatRemoveItemText As String
    End Class

    ''' <summary>The page of one ribbon tab; holds RibbonBars.</summary>
    Public Class RibbonPanel
        Inherits Panel
        Public Property ColorSchemeStyle As eDotNetBarStyle
        Public Property DialogResult As DialogResult
        Public ReadOnly Property Style As New ElementStyle
        Public ReadOnly Property StyleMouseDown As New ElementStyle
        Public ReadOnly Property StyleMouseOver As New ElementStyle
    End Class

    ''' <summary>A group of ribbon buttons (Items), shown as a ToolStrip with images above text.</summary>
    Public Class RibbonBar
        Inherits Control
        Private ReadOnly _strip As New ToolStrip() With {.Dock = DockStyle.Fill, .GripStyle = ToolStripGripStyle.Hidden, .ImageScalingSize = New Size(32, 32)}
        Public ReadOnly Property Items As SubItemsCollection
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public ReadOnly Property BackgroundMouseOverStyle As New ElementStyle
        Public ReadOnly Property TitleStyle As New ElementStyle
        Public ReadOnly Property TitleStyleMouseOver As New ElementStyle
        Public Property AutoOverflowEnabled As Boolean
        Public Property AutoSizeItems As Boolean
        Public Property ContainerControlProcessDialogKey As Boolean
        Public Property Style As eDotNetBarStyle
        Public Property TitleVisible As Boolean

        Public Sub New()
            Items = New SubItemsCollection(Sub(i) _strip.Items.Add(i.GetView(False)))
            Controls.Add(_strip)
        End Sub
    End Class
End Namespace
