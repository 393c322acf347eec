''' <summary>
''' Lets the user check an item code against the Barang table and then open the shared Reports form
''' for the "Sales Return Per Item" report. Pressing Enter in the code box runs the lookup, and F5
''' opens the Find_Barang search form instead. Preview is turned off when the form loads and is
''' turned on only after a lookup finds a row, so a successful lookup must come before a preview.
''' The form shares several values with the rest of the program: Reader, Msg, ReportType, MDI_Parent
''' and the Find_Barang and Reports forms.
''' </summary>
Public Class Sales_Return_Itemized
    ''' <summary>
    ''' Looks up the typed code through a parameter and enables preview only when a row comes back.
    ''' A missing code or a failed query leaves preview turned off.
    ''' </summary>
    Sub CEK_BARANG()
        Dim comm As New SqlClient.SqlCommand
        With comm
            .CommandText = "Select * From Barang WHERE Kode=@Kode"
            .Parameters.AddWithValue("@Kode", txtKodeBarang.Text)
            Try
                Reader = SQL_Safe.ExecuteReaderSafe(comm)
                If Reader.Read Then
                    ' Index 1 is the second column of the row from Select *, so this depends on
                    ' the column order of Barang.
                    txtNamaBarang.Text = Reader.GetValue(1)
                    btnPreview.Enabled = True
                Else
                    Msg = MsgBox("Barang dengan kode " & txtKodeBarang.Text & " Tidak ditemukan. Masukkan kembali kode barang atau tekan F5 Untuk Mencari", MsgBoxStyle.Exclamation)
                    btnPreview.Enabled = False
                End If
            Catch ex As Exception
                txtNamaBarang.Text = ""
                btnPreview.Enabled = False
                ' A failed query was already reported by ExecuteReaderSafe, which then returns Nothing.
                If Reader IsNot Nothing Then Msg = MsgBox(ex.Message, MsgBoxStyle.Critical)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Enter runs the lookup. F5 instead opens Find_Barang inside the MDI parent, passing it the
    ''' location setting and this form's report name in Status.
    ''' </summary>
    Private Sub txtKodeBarang_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKodeBarang.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call CEK_BARANG()
        End If
        If e.KeyCode = Keys.F5 Then
            With Find_Barang
                .Lokasi = My.Settings.Location
                .Status = "Sales Return Per Item"
                .MdiParent = MDI_Parent
                .Show()
                .Focus()
            End With
        End If
    End Sub

    Private Sub Sales_Itemized_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Keeps the form inside the free area of the parent window and leaves the width as it is.
        ' For example, a parent 800 high with a 150 ribbon and a 22 status strip gives a limit of
        ' 800-150-22-30=598, so a form 650 high shrinks to 598.
        If Me.Size.Height > (MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30) Then
            Me.Size = New Size(Me.Width, (MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30))
        End If

        StyleManager.ManagerStyle = My.Settings.Style

        ' Style values 0 to 9 each pick a back colour. Any other value keeps the designer colour.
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

        ' Theme names must match exactly. An unlisted name leaves the current background image in
        ' place. Green Doted tiles its image, and the other themes stretch theirs.
        If My.Settings.Theme = "Silver" Then
            Me.BackgroundImage = My.Resources.Silver
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Light Blue" Then
            Me.BackgroundImage = My.Resources.Light_Blue
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Green Doted" Then
            Me.BackgroundImage = My.Resources.Green_Doted
            Me.BackgroundImageLayout = ImageLayout.Tile
        ElseIf My.Settings.Theme = "Pink" Then
            Me.BackgroundImage = My.Resources.Pink
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Yellow" Then
            Me.BackgroundImage = My.Resources.Yellow
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Violet" Then
            Me.BackgroundImage = My.Resources.Violet
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "None" Then
            Me.BackgroundImage = Nothing
        End If

        ' Starts disabled so nothing can be previewed before a successful lookup.
        btnPreview.Enabled = False
    End Sub

    ''' <summary>
    ''' Enter moves focus from dtDari to dtSampai and then to the code box, so the whole form can be
    ''' filled from the keyboard.
    ''' </summary>
    Private Sub dtDari_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtDari.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtSampai.Select()
        End If
    End Sub

    Private Sub dtSampai_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtSampai.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtKodeBarang.Select()
        End If
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        ' ReportType is set before Reports is shown, and the same text is put into the hidden
        ' lblReport. Show runs before PerformClick so that Reports' own preview runs on a form
        ' that is already open.
        ReportType = "Sales Return Per Item"
        With Reports
            .MdiParent = MDI_Parent
            .CR.Dock = DockStyle.Fill
            .lblReport.Visible = False
            .lblReport.Text = ReportType
            .Show()
            .Focus()
            .btnPreview.PerformClick()
        End With
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
