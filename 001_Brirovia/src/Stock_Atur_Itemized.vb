''' <summary>
''' A form for choosing an item and a date range for the per-item stock report. The user moves
''' through the two date pickers to the item code with Enter. In the code box, Enter looks the item
''' up in Barang and F5 opens the item search form. btnPreview starts disabled and is enabled only
''' by a successful lookup. The preview button then stores the report type in
''' GlobalVariable.ReportType and opens Reports, so the shared global must be set before that form
''' runs its own preview.
''' </summary>
Public Class Stock_Atur_Itemized
    ''' <summary>
    ''' Runs a parameterised query for the typed code and takes the first matching row only; an
    ''' empty code still runs the query and falls through to the not-found message.
    ''' </summary>
    Sub CEK_BARANG()
        Dim CMD As New SqlClient.SqlCommand
        With CMD
            .CommandText = "Select * From Barang WHERE Kode=@Kode"
            .Parameters.AddWithValue("@Kode", txtKodeBarang.Text)
            ' Any query error is reported, the item name is cleared and btnPreview is disabled.
            Try
                ' The reader is kept in the shared GlobalVariable.Reader rather than a local, so
                ' it is the same object other code in the program reads.
                GlobalVariable.Reader = SQL_Safe.ExecuteReaderSafe(CMD)
                If GlobalVariable.Reader.Read Then
                    ' Column ordinal 1 is the second column of Barang in table order, because the
                    ' query uses Select *; reordering the table's columns changes what lands in
                    ' the name box.
                    txtNamaBarang.Text = GlobalVariable.Reader.GetValue(1)
                    btnPreview.Enabled = True
                Else
                    GlobalVariable.Msg = MsgBox("Barang dengan kode " & txtKodeBarang.Text & " Tidak ditemukan. Masukkan kembali kode barang atau tekan F5 Untuk Mencari", MsgBoxStyle.Exclamation)
                    btnPreview.Enabled = False
                End If
            Catch ex As Exception
                ' A failed query was already reported by ExecuteReaderSafe, which then returns Nothing.
                If GlobalVariable.Reader IsNot Nothing Then GlobalVariable.Msg = MsgBox(ex.Message, MsgBoxStyle.Critical)
                txtNamaBarang.Text = ""
                btnPreview.Enabled = False
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Enter triggers the lookup, and F5 opens the search form inside the MDI parent; its Status
    ''' string names this form as the caller.
    ''' </summary>
    Private Sub txtKodeBarang_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKodeBarang.KeyDown
        If e.KeyCode = Keys.Enter Then
            CEK_BARANG()
        End If

        If e.KeyCode = Keys.F5 Then
            With Find_Barang
                .Lokasi = My.Settings.Location
                .Status = "Stock Atur Per Item"
                .MdiParent = MDI_Parent
                .Show()
                .Focus()
            End With
        End If
    End Sub

    Private Sub Sales_Itemized_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Caps the height to the MDI client space; for example, parent 800, ribbon 150, status
        ' strip 22 gives 800-150-22-30 = 598, so a 650-high form shrinks to 598 with width kept.
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            Me.Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If
        ' Style numbers 0 to 9 each pick a back colour, with 4 and 7 both giving WhiteSmoke; any
        ' other value keeps the designer colour.
        StyleManager.ManagerStyle = My.Settings.Style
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

        ' Only Green Doted tiles its image, and the other named themes stretch theirs; an
        ' unrecognised theme name leaves the current background image untouched.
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
        ' Starting disabled means no report can open until CEK_BARANG has found an item.
        btnPreview.Enabled = False
       
    End Sub

    Private Sub dtDari_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtDari.KeyDown
        ' Enter chains focus from the start date to the end date and then to the item code, the
        ' order the fields are filled in.
        If e.KeyCode = Keys.Enter Then dtSampai.Select()
    End Sub

    Private Sub dtSampai_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtSampai.KeyDown
        If e.KeyCode = Keys.Enter Then txtKodeBarang.Select()
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        ' The type is set before Reports is shown and its preview clicked, so the value is in
        ' place when that click runs; the hidden label carries the same text.
        GlobalVariable.ReportType = "Stock Atur Per Item"
        With Reports
            .MdiParent = MDI_Parent
            .CR.Dock = DockStyle.Fill
            .lblReport.Visible = False
            .lblReport.Text = GlobalVariable.ReportType
            .Show()
            .Focus()
            .btnPreview.PerformClick()
        End With
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
