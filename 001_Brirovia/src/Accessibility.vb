''' <summary>
''' Lets the user choose a font-size offset and a no-bold option, previews them on three labels, and
''' saves them to application settings. FIRST_LOAD, called from the Load handler, copies the saved
''' values into fontPercent and the switch. Every button and the switch then go through the same
''' UpdateFontSizeLabel and UpdatePreview pair. Nothing is stored until Save, which then calls
''' AccessibilityHelper on MDI_Parent.
''' </summary>
Public Class Accessibility

    ''' <summary>
    ''' Whole percent added to the base font sizes; the buttons keep it between -15 and +15, but
    ''' FIRST_LOAD accepts any saved value.
    ''' </summary>
    Private fontPercent As Integer = 0 ' offset percent, e.g. +10, -5
    ''' <summary>
    ''' These fonts belong to this form; each UpdatePreview call replaces all three and disposes the
    ''' previous ones.
    ''' </summary>
    Private previewFont, previewBoldFont, previewLargeFont As Font

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub FIRST_LOAD()
        ' Load saved settings
        chkNoBold.Value = My.Settings.Accessibility_NoBold
        fontPercent = My.Settings.Accessibility_FontSizeOffset

        ' Update UI to reflect saved settings
        UpdateFontSizeLabel()
        UpdatePreview()
    End Sub

    Public Sub UpdateFontSizeLabel()
        ' Zero counts as non-negative, so the label reads +0%.
        If fontPercent >= 0 Then
            lblFontSizeValue.Text = "+" & fontPercent.ToString & "%"
        Else
            lblFontSizeValue.Text = fontPercent.ToString & "%"
        End If
    End Sub

    Public Sub UpdatePreview()
        Dim bold As Boolean = chkNoBold.Value
        ' At +10 the multiplier is 1.1, giving 10.725 pt regular and 15.4 pt large; at -15 it is
        ' 0.85, giving 8.2875 pt regular.
        Dim multiplier As Single = 1.0F + (fontPercent / 100.0F)

        ' Base font size
        Dim baseSize As Single = 9.75F

        ' Preview regular
        Dim regStyle As FontStyle = FontStyle.Regular
        Dim regSize As Single = baseSize * multiplier
        ' The 6 pt floor only applies to a saved offset of about -39% or lower, which is outside
        ' the button range.
        If regSize < 6 Then regSize = 6
        ' The old fonts are captured before they are replaced, and disposed only after each label
        ' holds a new font, so no label keeps a disposed one.
        Dim oldFonts() As Font = {previewFont, previewBoldFont, previewLargeFont}
        previewFont = New Font("Segoe UI", regSize, regStyle)
        lblPreview.Font = previewFont

        ' Preview bold
        Dim boldStyle As FontStyle = FontStyle.Regular
        ' The bold sample is drawn in regular weight when the no-bold switch is on.
        If Not bold Then boldStyle = FontStyle.Bold
        previewBoldFont = New Font("Segoe UI", regSize, boldStyle)
        lblPreviewBold.Font = previewBoldFont

        ' Preview large
        Dim largeSize As Single = 14.0F * multiplier
        If largeSize < 6 Then largeSize = 6
        previewLargeFont = New Font("Segoe UI", largeSize, regStyle)
        lblPreviewLarge.Font = previewLargeFont
        For Each oldFont As Font In oldFonts
            If oldFont IsNot Nothing Then oldFont.Dispose()
        Next
    End Sub

    Private Sub Accessibility_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Caps the form height at the MDI parent's height minus the ribbon, the status strip and a
        ' 30 px margin.
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            Me.Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If

        ' Set StyleManager DotNetBar
        StyleManager.ManagerStyle = My.Settings.Style

        ' First Load
        FIRST_LOAD()
    End Sub

    Private Sub chkNoBold_ValueChanged(sender As Object, e As EventArgs) Handles chkNoBold.ValueChanged
        UpdatePreview()
    End Sub

    Private Sub btnIncrease_Click(sender As Object, e As EventArgs) Handles btnIncrease.Click
        If fontPercent < 15 Then
            fontPercent += 1
            UpdateFontSizeLabel()
            UpdatePreview()
        End If
    End Sub

    Private Sub btnDecrease_Click(sender As Object, e As EventArgs) Handles btnDecrease.Click
        If fontPercent > -15 Then
            fontPercent -= 1
            UpdateFontSizeLabel()
            UpdatePreview()
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        My.Settings.Accessibility_NoBold = chkNoBold.Value
        My.Settings.Accessibility_FontSizeOffset = fontPercent
        My.Settings.Save()

        ' Apply accessibility to MDI_Parent
        AccessibilityHelper.ApplyAccessibility(MDI_Parent)

        ' Force re-layout with new font sizes
        MDI_Parent.ribbonControl.RecalcLayout()

        MsgBox("Pengaturan aksesibilitas disimpan. Efek akan terlihat pada form yang dibuka selanjutnya.", MsgBoxStyle.Information, "Accessibility")
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click
        ' Reset only changes the preview; the saved offset stays as it is until Save, and the
        ' no-bold switch is not touched.
        fontPercent = 0
        UpdateFontSizeLabel()
        UpdatePreview()
    End Sub

End Class
