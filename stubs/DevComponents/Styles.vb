' Stand-in for the DevComponents DotNetBar UI library: the form base class, the style manager, style objects and enums.
' Styling (colour schemes, glass, Metro colours) is kept as set and not drawn; forms look like plain WinForms.
Namespace DotNetBar
    Public Enum eStyle
        Office2007Blue
        Office2007Silver
        Office2007Black
        Office2007VistaGlass
        Office2010Silver
        Office2010Blue
        Office2010Black
        Windows7Blue
        VisualStudio2010Blue
        Metro
    End Enum
    Public Enum eDotNetBarStyle
        OfficeXP
        StyleManagerControlled
        Metro
    End Enum
    Public Enum eButtonColor
        Blue
        OrangeWithBackground
    End Enum
    Public Enum eButtonStyle
        [Default]
        ImageAndText
    End Enum
    Public Enum eCircularProgressType
        Line
        Donut
    End Enum
    Public Enum eCornerType
        Square
    End Enum
    Public Enum eImagePosition
        Left
        Top
    End Enum
    Public Enum eTabStripAlignment
        Top
        Left
    End Enum
    ''' <summary>Shortcut keys of a ButtonItem; the values are those of Keys.</summary>
    Public Enum eShortcut
        None = 0
        F1 = Keys.F1
        F2 = Keys.F2
        F3 = Keys.F3
        F7 = Keys.F7
        F8 = Keys.F8
        F9 = Keys.F9
    End Enum

    ''' <summary>Look of a part of a control (background, title); kept, not drawn.</summary>
    Public Class ElementStyle
        Public Property [Class] As String = ""
        Public Property CornerType As eCornerType
    End Class

    ''' <summary>Sets the colour scheme of all DotNetBar forms; the scheme is application-wide, hence Shared.</summary>
    Public Class StyleManager
        Inherits Component
        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub
        Public Shared Property ManagerStyle As eStyle
        Public Property MetroColorParameters As Metro.ColorTables.MetroColorGeneratorParameters
    End Class

    ''' <summary>Form with the Office 2007 look: a plain Form here.</summary>
    Public Class Office2007Form
        Inherits Form
        Public Property EnableGlass As Boolean = True
        Public Property BottomLeftCornerSize As Integer
        ''' <summary>False greys out the window's close box (read when the window is created).</summary>
        Public Property CloseEnabled As Boolean = True

        Protected Overrides ReadOnly Property CreateParams As CreateParams
            Get
                Dim cp = MyBase.CreateParams
                If Not CloseEnabled Then cp.ClassStyle = cp.ClassStyle Or &H200 ' CS_NOCLOSE
                Return cp
            End Get
        End Property

        ''' <summary>Keys not taken by the focused form go to the shortcuts of the ribbon buttons on this form.</summary>
        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
            If MyBase.ProcessCmdKey(msg, keyData) Then Return True
            Return Controls.OfType(Of RibbonControl)().Any(Function(rc) rc.ProcessShortcut(keyData))
        End Function
    End Class
End Namespace

Namespace DotNetBar.Metro.ColorTables
    ''' <summary>Canvas and base colour of the Metro colour scheme; kept, not drawn.</summary>
    Public Structure MetroColorGeneratorParameters
        Public ReadOnly CanvasColor As Color, BaseColor As Color
        Public Sub New(canvasColor As Color, baseColor As Color)
            Me.CanvasColor = canvasColor
            Me.BaseColor = baseColor
        End Sub
    End Structure
End Namespace
