' Sets up the MDI parent window's look and behaviour from saved settings when it loads, and
' resizes each MDI child to the font-size offset when it is activated. The load handler turns on
' double buffering for the MDI client area, applies the style colour and menu background theme,
' hides the contractor buttons, and decides whether the sync timer runs. Change_Image swaps the
' form's background picture, and GET_Settings copies transaction defaults into fields. Neither is
' called from the load handler.
Imports System.Reflection

Partial Public Class MDI_Parent
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Sub MDI_Utama_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        For Each c As Control In Controls
            If TypeOf c Is MdiClient Then
                ' SetStyle is protected on Control, so it is found with the NonPublic flag and
                ' invoked by reflection to enable OptimizedDoubleBuffer on the MdiClient, which
                ' the form cannot set directly.
                Dim p2 As MethodInfo = CType(c, MdiClient).GetType().GetMethod("SetStyle", BindingFlags.Instance Or BindingFlags.NonPublic)
                Dim Paramaters() As Object = {ControlStyles.OptimizedDoubleBuffer, True}
                p2.Invoke(CType(c, MdiClient), Paramaters)


            End If
        Next

        AccessibilityHelper.ApplyAccessibility(Me)
        ' Recalculate form to update the height of the ribbon
        ribbonControl.RecalcLayout()
        ' The integer Style setting is cast straight to eStyle, so the stored number is used as
        ' the enum's numeric value; the colour chains below key off the same integer.
        StyleManager.ManagerStyle = CType(My.Settings.Style, DevComponents.DotNetBar.eStyle)
        ' A Style outside 0 to 9 matches no branch in either chain and leaves BackColor unchanged.
        If My.Settings.Style = 0 Then
            Me.BackColor = Color.FromArgb(194, 217, 247)
        End If
        If My.Settings.Style = 1 Then
            Me.BackColor = Color.FromArgb(202, 205, 214)
        End If
        If My.Settings.Style = 2 Then
            Me.BackColor = Color.FromArgb(125, 125, 125)
        End If
        If My.Settings.Style = 3 Then
            Me.BackColor = Color.FromArgb(238, 243, 250)
        End If
        If My.Settings.Style = 4 Then
            Me.BackColor = Color.WhiteSmoke
        End If
        If My.Settings.Style = 5 Then
            Me.BackColor = Color.FromArgb(207, 221, 238)
        End If
        If My.Settings.Style = 6 Then
            Me.BackColor = Color.FromArgb(211, 211, 211)
        End If
        If My.Settings.Style = 7 Then
            Me.BackColor = Color.WhiteSmoke
        End If
        If My.Settings.Style = 8 Then
            Me.BackColor = Color.FromArgb(208, 215, 226)
        End If
        If My.Settings.Style = 9 Then
            Me.BackColor = Color.White
        End If

        ' This chain runs after the one above and overwrites its result. For styles 4 and 7 the
        ' values set here, 255,255,255 and 252,252,252, are the ones that remain.
        If My.Settings.Style = 0 Then
            Me.BackColor = Color.FromArgb(194, 217, 247)
        ElseIf My.Settings.Style = 1 Then
            Me.BackColor = Color.FromArgb(202, 205, 214)
        ElseIf My.Settings.Style = 2 Then
            Me.BackColor = Color.FromArgb(125, 125, 125)
        ElseIf My.Settings.Style = 3 Then
            Me.BackColor = Color.FromArgb(238, 243, 250)
        ElseIf My.Settings.Style = 4 Then
            Me.BackColor = Color.FromArgb(255, 255, 255)
        ElseIf My.Settings.Style = 5 Then
            Me.BackColor = Color.FromArgb(207, 221, 238)
        ElseIf My.Settings.Style = 6 Then
            Me.BackColor = Color.FromArgb(211, 211, 211)
        ElseIf My.Settings.Style = 7 Then
            Me.BackColor = Color.FromArgb(252, 252, 252)
        ElseIf My.Settings.Style = 8 Then
            Me.BackColor = Color.FromArgb(208, 215, 226)
        ElseIf My.Settings.Style = 9 Then
            Me.BackColor = Color.White
        End If
        ' Copied after both chains so the status strip matches the final form colour.
        StatusStrip.BackColor = Me.BackColor
        ' Theme names are compared exactly, including case and spacing, and an unrecognised name
        ' leaves the menu background as it was.
        If My.Settings.Theme = "Silver" Then
            MenuStrip.BackgroundImage = My.Resources.Resources.Silver
            MenuStrip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Light Blue" Then
            MenuStrip.BackgroundImage = My.Resources.Resources.Light_Blue
            MenuStrip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Green Doted" Then
            MenuStrip.BackgroundImage = My.Resources.Resources.Green_Doted
            ' Green Doted is the only theme tiled; the others are stretched to the strip.
            MenuStrip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Tile
        ElseIf My.Settings.Theme = "Pink" Then
            MenuStrip.BackgroundImage = My.Resources.Resources.Pink
            MenuStrip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Yellow" Then
            MenuStrip.BackgroundImage = My.Resources.Resources.Yellow
            MenuStrip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Violet" Then
            MenuStrip.BackgroundImage = My.Resources.Resources.Violet
            MenuStrip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        ElseIf My.Settings.Theme = "None" Then
            MenuStrip.BackgroundImage = Nothing
        End If
        If My.Settings.Kontraktor = False Then
            btnProyek.Visible = False
            btnJurnalProyek.Visible = False
        End If
        ' With SemiOnlineDB off, AutoUpload is switched off and saved, so the check below sees
        ' False and the timer stays off until the setting is turned on again.
        If My.Settings.AutoUpload = True And My.Settings.SemiOnlineDB = False Then
            My.Settings.AutoUpload = False
            My.Settings.Save()
        End If
        ' The timer starts only with AutoUpload on and OServer not exactly "Localhost"; otherwise
        ' the progress bar and sync labels are hidden.
        If My.Settings.AutoUpload = True And My.Settings.OServer <> "Localhost" Then
            TimerSync.Enabled = True
            TimerSync.Start()
        Else
            PB.Visible = False
            lblSync.Visible = False
            lblTimerSyncCount.Visible = False
        End If
        ' Records the primary screen's full bounds, taskbar included.
        ScreenWidth = My.Computer.Screen.Bounds.Size.Width
        ScreenHeight = My.Computer.Screen.Bounds.Size.Height
    End Sub
    Private Sub MDI_Utama_MdiChildActivate(sender As Object, e As EventArgs) Handles Me.MdiChildActivate
        ' Adjust the size of the active child form based on the size that is equal to
        ' what it would have as the font size increased/decreased
        ' like it would have if Accessibility_FontSizeOffset was applied
        If Me.ActiveMdiChild Is Nothing Then
            ' MdiChildActivate also fires when the last child closes, leaving no active child to
            ' resize.
            Exit Sub
        End If
        Dim form As Form = TryCast(Me.ActiveMdiChild, Form)

        ' Tag keeps the child's size from its first activation, so each activation scales from
        ' that size rather than compounding. With offset 20 the factor is 1.2, and an 800x600
        ' child becomes 960x720 each time, not 1152x864 on the second.
        If form.Tag Is Nothing OrElse Not TypeOf form.Tag Is Size Then
            ' This form hasn't been shown yet
            form.Tag = form.Size
        End If

        AccessibilityHelper.ApplyAccessibility(form)

        Dim fontSizeOffset As Integer = My.Settings.Accessibility_FontSizeOffset
        ' The offset is a percentage: -10 gives 0.9, and 0 leaves the size unchanged.
        Dim factor As Single = 1 + (fontSizeOffset / 100.0F)

        ' size of the form when it is loaded on this screen
        Dim previousSize As Size = DirectCast(form.Tag, Size)

        ' Scale the size based on the font size preference
        Dim scaledWidth As Integer = CInt(previousSize.Width * factor)
        Dim scaledHeight As Integer = CInt(previousSize.Height * factor)

        ' Adjust the form size to compensate for the larger fonts
        form.Size = New Size(scaledWidth, scaledHeight)

    End Sub
    Public Sub Change_Image()
        ' The old image is kept so it can be disposed after the swap, releasing the file it was
        ' loaded from. It is skipped if the same object came back.
        Dim oldImage As Image = Me.BackgroundImage
        ' If loading throws, the old image stays in place, undisposed, and the layout is not
        ' changed.
        Try
            If My.Settings.BckImage <> "" Then

                Me.BackgroundImage = Image.FromFile(My.Settings.BckImage)
            Else
                ' An empty BckImage falls back to Background.jpg in the Gambar folder under the
                ' startup path.
                Me.BackgroundImage = Image.FromFile(Application.StartupPath & "\Gambar\" & "Background.jpg")
            End If
            If oldImage IsNot Nothing AndAlso oldImage IsNot Me.BackgroundImage Then
                oldImage.Dispose()
            End If
            ' Any Layout other than Stretch or Center, including an empty one, tiles the image.
            If My.Settings.Layout = "Stretch" Then
                Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
            ElseIf My.Settings.Layout = "Center" Then
                Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
            Else
                Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Tile
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Copies transaction defaults from settings into fields, refreshing them on each call.
    ''' </summary>
    Public Sub GET_Settings()
        '================ SETTING Default Trans ===========

        Usaha = My.Settings.JenisUsaha
        Customer_Based = My.Settings.Customer_Based
        Auto_Print = My.Settings.Auto_Print
        Size_Nota = My.Settings.Ukuran_Nota
        Auto_Qty = My.Settings.Auto_Qty
        Auto_Disc = My.Settings.Auto_Disc
        Def_Disc = My.Settings.Standard_Disc

        ' ByOpMenu is enabled exactly when Auto_Journal is off.
        If My.Settings.Auto_Journal = True Then
            ByOpMenu.Enabled = False
        Else
            ByOpMenu.Enabled = True
        End If
    End Sub
End Class
