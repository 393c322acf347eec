' Stand-in for the DevComponents DotNetBar UI library: ButtonX and the DevComponents.DotNetBar.Controls namespace
' (DataGridViewX, SwitchButton, CircularProgress), each a plain WinForms control.
Namespace DotNetBar
    Public Class ButtonX
        Inherits Button
        Public Property AntiAlias As Boolean
        Public Property ColorTable As eButtonColor
        Public Property Style As eDotNetBarStyle
    End Class
End Namespace

Namespace DotNetBar.Controls
    Public Class DataGridViewX
        Inherits DataGridView
    End Class

    ''' <summary>On/off switch: a push-like check box showing ON or OFF; Value is Checked.</summary>
    Public Class SwitchButton
        Inherits CheckBox
        Public Event ValueChanged As EventHandler
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property Style As eDotNetBarStyle

        Public Sub New()
            Appearance = Appearance.Button
            TextAlign = ContentAlignment.MiddleCenter
            Text = "OFF"
        End Sub

        Public Property Value As Boolean
            Get
                Return Checked
            End Get
            Set(value As Boolean)
                Checked = value
            End Set
        End Property

        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            Text = If(Checked, "ON", "OFF")
            MyBase.OnCheckedChanged(e)
            RaiseEvent ValueChanged(Me, e)
        End Sub
    End Class

    ''' <summary>Round progress indicator: an arc for Value of Maximum (Value is kept within 0..Maximum), and ProgressText.</summary>
    Public Class CircularProgress
        Inherits Control
        Private _value As Integer, _maximum As Integer = 100
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property FocusCuesEnabled As Boolean
        Public Property ProgressBarType As eCircularProgressType
        Public Property ProgressColor As Color = Color.DarkSlateGray
        Public Property ProgressText As String = ""
        Public Property ProgressTextColor As Color = Color.Black
        Public Property ProgressTextVisible As Boolean
        Public Property Style As eDotNetBarStyle

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property Value As Integer
            Get
                Return _value
            End Get
            Set(value As Integer)
                _value = Math.Max(0, Math.Min(value, _maximum))
                Invalidate()
            End Set
        End Property

        Public Property Maximum As Integer
            Get
                Return _maximum
            End Get
            Set(value As Integer)
                _maximum = value
                Me.Value = _value
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim w = Math.Max(2, Math.Min(Width, Height) \ 10), d = Math.Min(Width, Height) - w - 4
            If d <= 0 Then Return
            Dim r As New Rectangle((Width - d) \ 2, (Height - d) \ 2, d, d)
            e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            Using track As New Pen(Color.Gainsboro, w), bar As New Pen(ProgressColor, w)
                e.Graphics.DrawEllipse(track, r)
                If _maximum > 0 AndAlso _value > 0 Then e.Graphics.DrawArc(bar, r, -90, 360.0F * _value / _maximum)
            End Using
            Dim text = If(ProgressTextVisible, ProgressText, "")
            TextRenderer.DrawText(e.Graphics, text, Font, ClientRectangle, ProgressTextColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.WordBreak)
        End Sub
    End Class
End Namespace
