''' <summary>
''' Stages sales detail rows for a chosen date range into a staging table, then opens a shared
''' report form to show them as "Top Sales". Refresh clears JualDetail_Perodic, copies the
''' JualDetail rows whose TglFak falls in the range, and advances the progress bar by half after
''' each step. Preview is enabled only after a refresh and reports on whatever the last refresh
''' staged. On load the form shrinks to fit under the parent's ribbon and status strip, and the
''' saved style and theme are applied.
''' </summary>
Public Class R_Sales_Top

    ''' <summary>
    ''' Deletes every row of the staging table with no filter, so each refresh starts empty; errors
    ''' go to Fungsi.HandleError and do not stop the caller.
    ''' </summary>
    Sub DEL_PI()
        Dim CMD As New SqlClient.SqlCommand
        With CMD
            .CommandText = "DELETE FROM JualDetail_Perodic "
            Try
                SQL_Safe.ExecuteNonQuerySafe(CMD, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Copies matching rows column for column; it must run after DEL_PI, or rows from an earlier
    ''' refresh would stay alongside the new ones.
    ''' </summary>
    Sub COPY_PI()
        Dim CMD As New SqlClient.SqlCommand
        With CMD
            .CommandText = "Insert Into JualDetail_Perodic " _
                           & "(NoFak,Idx,TglFak,KodeBrg,HPP,Harga,Discount,Qty,SubHPP,SubTotal,SubDiscount,UserID)" _
                           & "SELECT NoFak,Idx,TglFak,KodeBrg,HPP,Harga,Discount,Qty,SubHPP,SubTotal,SubDiscount,UserID FROM JualDetail WHERE TglFak BETWEEN @Dari AND @Sampai"
            .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
            ' The end date is moved to 23:59:59 so BETWEEN covers the whole last day; picking one
            ' day gives 00:00:00 to 23:59:59 of that day.
            .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date.Add(New TimeSpan(23, 59, 59)))
            Try
                SQL_Safe.ExecuteNonQuerySafe(CMD, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub

    Private Sub Sales_Itemized_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If the form is taller than the parent's free height, only the height is cut to parent
        ' height minus ribbon, status strip and 30 pixels; the width is kept.
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            Me.Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If
        ' Style values 0 to 9 each pick a background color; any other value leaves BackColor
        ' unchanged.
        StyleManager.ManagerStyle = My.Settings.Style 'bg color
        If My.Settings.Style = 0 Then Me.BackColor = Color.FromArgb(194, 217, 247) 'bg color
        If My.Settings.Style = 1 Then Me.BackColor = Color.FromArgb(202, 205, 214) 'bg color
        If My.Settings.Style = 2 Then Me.BackColor = Color.FromArgb(125, 125, 125) 'bg color Black
        If My.Settings.Style = 3 Then Me.BackColor = Color.FromArgb(238, 243, 250) 'bg color
        If My.Settings.Style = 4 Then Me.BackColor = Color.WhiteSmoke 'bg color
        If My.Settings.Style = 5 Then Me.BackColor = Color.FromArgb(207, 221, 238) 'bg color
        If My.Settings.Style = 6 Then Me.BackColor = Color.FromArgb(211, 211, 211) 'bg color
        If My.Settings.Style = 7 Then Me.BackColor = Color.WhiteSmoke 'bg color
        If My.Settings.Style = 8 Then Me.BackColor = Color.FromArgb(208, 215, 226) 'bg color
        If My.Settings.Style = 9 Then Me.BackColor = Color.White 'bg color
        ' "Green Doted" tiles its image while the other named themes stretch theirs; an unlisted
        ' theme name leaves the background image as it was.
        If My.Settings.Theme = "Silver" Then 'Gambar Background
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
        ' Preview stays off until a refresh has filled the staging table.
        btnPreview.Enabled = False
        rdoQty.Checked = True
    End Sub

    ''' <summary>
    ''' Enter moves from the start date to the end date.
    ''' </summary>
    Private Sub dtDari_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtDari.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtSampai.Select()
        End If
    End Sub

    ''' <summary>
    ''' Enter on the end date moves to Refresh.
    ''' </summary>
    Private Sub dtSampai_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtSampai.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnRefresh.Focus()
        End If
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        GlobalVariable.ReportType = "Top Sales"
        ' The report type is passed through the hidden lblReport, then clicking the report form's
        ' own preview builds the report.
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

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Resetting from 100 lets a repeat refresh start over; the two +50 steps reach 100 again
        ' after both calls.
        If Progress.Value = 100 Then Progress.Value = 0
        DEL_PI()
        Progress.Value += 50
        COPY_PI()
        Progress.Value += 50
        ' Preview is enabled even when a step raised an error, because both methods catch their
        ' own exceptions.
        btnPreview.Enabled = True
        btnPreview.Focus()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
