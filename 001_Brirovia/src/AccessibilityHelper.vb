' Scales fonts and ribbon sizes on a form using two user settings: a bold-removal flag and a
' font-size percentage. ApplyAccessibility is the only entry point. It first walks the whole
' control tree, rescaling each control's font and, for grids, the fonts of their cell styles. It
' then resizes the ribbon panels, bars and buttons that sit directly on the form. Every size is
' scaled from the current value, so calling it again on the same form compounds the change.
Imports DevComponents.DotNetBar

Module AccessibilityHelper
    ' 21.33: Support Accessibility - Resize RibbonBar and RibbonPanel when font is enlarged
    Private Const RIBBON_PANEL_DEFAULT_HEIGHT As Integer = 80
    Private Const RIBBON_BAR_DEFAULT_HEIGHT As Integer = 77
    Private Const DEFAULT_BTN_PADDING As Integer = 12 ' approximate padding inside RibbonBar item for width calculation

    ''' <summary>
    ''' Fonts are rescaled before the ribbon because ResizeRibbon sets fixed pixel sizes that do not
    ''' follow later font changes; a percentage of 0 with noBold off leaves every font as it is.
    ''' </summary>
    Public Sub ApplyAccessibility(ByVal frm As Form)
        Dim noBold As Boolean = My.Settings.Accessibility_NoBold
        Dim fontSizePercent As Integer = My.Settings.Accessibility_FontSizeOffset
        ApplyAccessibilityRecursive(frm, noBold, fontSizePercent)
        ResizeRibbon(frm, fontSizePercent)
    End Sub

    Private Sub ResizeRibbon(ByVal frm As Form, ByVal fontSizePercent As Integer)
        ' Icons and fonts grow by the full percentage but heights grow by only half of it: at 20%,
        ' iconScaleFactor is 1.2 and fontScaleFactor is 1.1.
        Dim iconScaleFactor As Single = 1.0F + (fontSizePercent / 100.0F)
        Dim fontScaleFactor As Single = 1.0F + ((fontSizePercent / 2.0F) / 100.0F)
        For Each ctrl As Control In frm.Controls
            ' Matching is by type name and covers only the form's direct children, so a panel
            ' nested in another container, or a subclass with a different name, is left alone.
            If ctrl.GetType().Name = "RibbonPanel" Then
                ' 1. Permanent Ribbon Panel Height
                Dim permanentPanelHeight As Integer = CInt(RIBBON_PANEL_DEFAULT_HEIGHT * fontScaleFactor)
                ' At 20%, CInt(80 * 1.1) gives 88; the floor of 40 only applies once the
                ' percentage falls to about -100.
                If permanentPanelHeight < 40 Then permanentPanelHeight = 40
                ctrl.Height = permanentPanelHeight
                For Each innerCtrl As Control In ctrl.Controls
                    If innerCtrl.GetType().Name = "RibbonBar" Then
                        ' Calculate new default height of a ribbon bar (Add some buffer)
                        Dim permanentBarHeight As Integer = CInt(RIBBON_BAR_DEFAULT_HEIGHT * fontScaleFactor)
                        If permanentBarHeight < 30 Then permanentBarHeight = 30 ' Minimum height limit
                        innerCtrl.Height = permanentBarHeight

                        ' 2. Dynamic Button Width
                        ' Width only available in RibbonBar
                        Dim rb As RibbonBar = CType(innerCtrl, RibbonBar)
                        ' Only ButtonItem entries get fixed sizes; other item kinds keep their own
                        ' layout.
                        For Each btn As BaseItem In rb.Items
                            If TypeOf btn Is ButtonItem Then
                                Dim b As ButtonItem = CType(btn, ButtonItem)

                                ' 3. Dynamic Button Icon
                                ' Enlarge the image size
                                Dim btnImgSize As Integer = CInt(24 * iconScaleFactor)
                                ' At 20%, CInt(24 * 1.2) gives 29; the floor of 16 applies from
                                ' about -33% downward.
                                If btnImgSize < 16 Then btnImgSize = 16 ' Minimum width limit
                                b.ImageFixedSize = New System.Drawing.Size(btnImgSize, btnImgSize)

                                ' Calculate effective width of text
                                Dim originalFont As New System.Drawing.Font("Segoe UI", 8.25F) ' Default DotNetBar Ribbon font
                                Dim newFont As New System.Drawing.Font(originalFont.FontFamily, originalFont.Size * iconScaleFactor, originalFont.Style)

                                ' Calculate the text width using TextRenderer
                                Dim textWidth As Integer = Math.Ceiling(System.Windows.Forms.TextRenderer.MeasureText(b.Text, newFont).Width)
                                newFont.Dispose()
                                originalFont.Dispose()

                                ' Now the new width is just iconsize + textwidth
                                Dim permanentBtnWidth As Integer = textWidth + btnImgSize + DEFAULT_BTN_PADDING

                                ' Set Permanent height of button
                                Dim permanentBtnHeight As Integer = CInt(24 * fontScaleFactor)

                                b.FixedSize = New System.Drawing.Size(permanentBtnWidth, permanentBtnHeight)
                            End If
                        Next
                    End If
                Next

            End If
        Next
    End Sub

    ''' <summary>
    ''' Each control's font is replaced before its children are visited, so the tree is handled
    ''' depth-first from the parent down.
    ''' </summary>
    Private Sub ApplyAccessibilityRecursive(ByVal parent As Control, ByVal noBold As Boolean, ByVal fontSizePercent As Integer)
        Dim scaleFactor As Single = 1.0F + (fontSizePercent / 100.0F)

        For Each ctrl As Control In parent.Controls
            ' Handle DataGridView specifically
            If TypeOf ctrl Is DataGridView Then
                ApplyDataGridAccessibility(CType(ctrl, DataGridView), noBold, fontSizePercent)
            End If

            ' Apply general font settings
            If ctrl.Font IsNot Nothing Then
                Dim newStyle As System.Drawing.FontStyle = ctrl.Font.Style
                If noBold Then
                    ' Clearing only the Bold bit keeps Italic, Underline and the other style
                    ' flags.
                    newStyle = newStyle And Not System.Drawing.FontStyle.Bold
                End If

                Dim newSize As Single = ctrl.Font.Size * scaleFactor
                If newSize < 1 Then newSize = 1 ' Avoid microscopic fonts

                ' A new Font is built only when the style or size actually changes; otherwise the
                ' existing font object is kept.
                If newStyle <> ctrl.Font.Style OrElse Math.Abs(newSize - ctrl.Font.Size) > 0.01 Then
                    ctrl.Font = New System.Drawing.Font(ctrl.Font.FontFamily, newSize, newStyle)
                End If
            End If

            ' Recurse into children
            If ctrl.HasChildren Then
                ApplyAccessibilityRecursive(ctrl, noBold, fontSizePercent)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Only styles whose Font is explicitly set are touched; styles left as Nothing keep inheriting
    ''' from the grid's own scaled font, and matched fonts are replaced even when nothing changes.
    ''' </summary>
    Private Sub ApplyDataGridAccessibility(ByVal dgv As DataGridView, ByVal noBold As Boolean, ByVal fontSizePercent As Integer)
        Dim scaleFactor As Single = 1.0F + (fontSizePercent / 100.0F)

        ' DefaultCellStyle
        If dgv.DefaultCellStyle.Font IsNot Nothing Then
            Dim f = dgv.DefaultCellStyle.Font
            Dim newStyle = f.Style
            If noBold Then newStyle = newStyle And Not System.Drawing.FontStyle.Bold
            Dim newSize As Single = f.Size * scaleFactor
            If newSize < 1 Then newSize = 1
            dgv.DefaultCellStyle.Font = New System.Drawing.Font(f.FontFamily, newSize, newStyle)
        End If

        ' ColumnHeaderDefaultCellStyle
        If dgv.ColumnHeadersDefaultCellStyle.Font IsNot Nothing Then
            Dim f = dgv.ColumnHeadersDefaultCellStyle.Font
            Dim newStyle = f.Style
            If noBold Then newStyle = newStyle And Not System.Drawing.FontStyle.Bold
            Dim newSize As Single = f.Size * scaleFactor
            If newSize < 1 Then newSize = 1
            dgv.ColumnHeadersDefaultCellStyle.Font = New System.Drawing.Font(f.FontFamily, newSize, newStyle)
        End If

        ' RowTemplate Style
        If dgv.RowTemplate.DefaultCellStyle.Font IsNot Nothing Then
            Dim f = dgv.RowTemplate.DefaultCellStyle.Font
            Dim newStyle = f.Style
            If noBold Then newStyle = newStyle And Not System.Drawing.FontStyle.Bold
            Dim newSize As Single = f.Size * scaleFactor
            If newSize < 1 Then newSize = 1
            dgv.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font(f.FontFamily, newSize, newStyle)
        End If

        ' Column specific styles
        For Each col As DataGridViewColumn In dgv.Columns
            If col.DefaultCellStyle.Font IsNot Nothing Then
                Dim f = col.DefaultCellStyle.Font
                Dim newStyle = f.Style
                If noBold Then newStyle = newStyle And Not System.Drawing.FontStyle.Bold
                Dim newSize As Single = f.Size * scaleFactor
                If newSize < 1 Then newSize = 1
                col.DefaultCellStyle.Font = New System.Drawing.Font(f.FontFamily, newSize, newStyle)
            End If
        Next
    End Sub
End Module
