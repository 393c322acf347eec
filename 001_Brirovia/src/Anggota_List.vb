' Lists members from Anggota_Daftar_Q, filters them by name or member number as the user types,
' and shows the totals of SP, SW and SS. Every refresh runs the same sequence: a handler sets
' strSQLAnggota and strSQLSumAnggota, SELECT_Anggota fills dtAnggota from the first query,
' DG_Anggota binds that table to DG, FORMAT_DG styles the columns, and SUM_DB fills the three
' total boxes from the second query. Choosing a row passes its first column to another form, and
' Status_Form decides which form that is.
Imports System.Data.SqlClient

Public Class Anggota_List
    ''' <summary>
    ''' Set by the caller before showing the form. Only the exact value "From Simpanan" is tested;
    ''' any other value, including Nothing, sends the choice to the Anggota form.
    ''' </summary>
    Public Status_Form As String
    Sub SELECT_Anggota()
        '--------------------------------------------------------------------------------------------------------------------
        'Disini mengambil data dari SQL Server ke dalam DateTable yang telah ditentukan(Select)
        '--------------------------------------------------------------------------------------------------------------------
        Try
            ' Reads whatever strSQLAnggota the last handler set. A failure is passed to
            ' Fungsi.HandleError, and DG_Anggota still binds whatever dtAnggota holds.
            Fungsi.DTCreate(strSQLAnggota, dtAnggota)
        Catch ex As Exception
            Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    Sub DG_Anggota()
        '--------------------------------------------------------------------------------------------------------------------
        'Disini mengambil data dari SQL Server ke dalam Grid Data Sheet
        '--------------------------------------------------------------------------------------------------------------------
        With DG
            ' Binding regenerates the grid columns, so FORMAT_DG must run after this on every
            ' refresh.
            .DataSource = dtAnggota
        End With
    End Sub
    Sub SUM_DB()
        '--------------------------------------------------------------------------------------------------------------------
        'Disini menentukan nilai-nilai pada Subform ini
        '--------------------------------------------------------------------------------------------------------------------
        Dim Cmd = New SqlCommand
        With Cmd
            ' Both parameters are always added, so one command serves all three sum queries. The
            ' unfiltered and single-filter queries simply ignore the parameter they do not name.
            .Parameters.AddWithValue("@Kode", txtCariKode.Text)
            .Parameters.AddWithValue("@Nama", txtCariNama.Text)
            .CommandText = strSQLSumAnggota
        End With

        Try
            Reader = SQL_Safe.ExecuteReaderSafe(Cmd)
            While Reader.Read
                ' The format always shows two decimals, so under a comma-grouping culture
                ' 1234567.5 becomes "1,234,567.50". With no matching rows, SUM yields NULL, CDec
                ' then throws, and the Catch block below runs.
                txtSP.Text = Format(CDec(Reader.GetValue(0)), "###,##0.#0")
                txtSW.Text = Format(CDec(Reader.GetValue(1)), "###,##0.#0")
                txtSS.Text = Format(CDec(Reader.GetValue(2)), "###,##0.#0")
            End While
        Catch ex As Exception
            ' The integer 0 converts to the plain text "0", not the formatted "0.00" of the normal
            ' path.
            txtSP.Text = 0
            txtSW.Text = 0
            txtSS.Text = 0
        End Try
    End Sub
    Sub FORMAT_DG()
        '--------------------------------------------------------------------------------------------------------------------
        'Disini mengatur besar dan kecilnya kolom Grid
        '--------------------------------------------------------------------------------------------------------------------
        With DG
            ' Hides the blank new-entry row, so it never becomes CurrentRow for GET_KODE.
            .AllowUserToAddRows = False
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
            ' Indexes assume the column order of Select * on Anggota_Daftar_Q. Column 0 is the
            ' member number that GET_KODE reads, and column 3 keeps its default look.
            .Columns(0).Width = 30 : .Columns(0).HeaderText = "No."
            .Columns(1).Width = 30 : .Columns(1).HeaderText = "CID"
            .Columns(2).Width = 210
            ' Columns 4 to 6 use the same right alignment and number format as the three total
            ' boxes.
            With .Columns(4)
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
            With .Columns(5)
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
            With .Columns(6)
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
        End With
    End Sub
    Sub GET_KODE()
        '********************************************************************************************************************
        'PEMBUATAN PROGRAM(GET DATA TO FORM MAIN)
        '********************************************************************************************************************
        If DG.CurrentRow Is Nothing Then Exit Sub
        ' With "From Simpanan", the number goes into Anggota_Simpanan, its lookup runs, and this
        ' list closes. Otherwise Anggota opens as an MDI child and this list stays open.
        If Status_Form = "From Simpanan" Then
            With Anggota_Simpanan
                .txtNoAnggota.Text = DG(0, DG.CurrentRow.Index).Value
                .CEK_Anggota()
            End With
            Me.Close()
        Else
            With Anggota
                .MdiParent = MDI_Parent
                .Show()
                .Focus()
                ' The code is set and CEK_Anggota called only after Show, so the member form is
                ' already displayed.
                .txtKode.Text = DG(0, DG.CurrentRow.Index).Value
                .CEK_Anggota()
            End With
        End If
    End Sub
    Private Sub Find_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Caps the height to the MDI area under the ribbon and status strip, less 30 pixels. For a
        ' parent of 800 with a ribbon of 150 and a status strip of 22, the form is held to 598.
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            Me.Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If

        ' Style values 0 to 9 each pick a back color, and other values keep the designer color.
        ' This color must be set before FORMAT_DG, which copies it into the alternating grid rows.
        Me.StyleManager.ManagerStyle = My.Settings.Style
        '********************************************************************************************************************
        'PEMBUATAN PROGRAM(BACKGROUND FORM)
        '********************************************************************************************************************
        If My.Settings.Style = 0 Then Me.BackColor = Color.FromArgb(194, 217, 247)
        If My.Settings.Style = 1 Then Me.BackColor = Color.FromArgb(202, 205, 214)
        If My.Settings.Style = 2 Then Me.BackColor = Color.FromArgb(125, 125, 125)
        If My.Settings.Style = 3 Then Me.BackColor = Color.FromArgb(238, 243, 250)
        If My.Settings.Style = 4 Then Me.BackColor = Color.WhiteSmoke
        If My.Settings.Style = 5 Then Me.BackColor = Color.FromArgb(207, 221, 238)
        If My.Settings.Style = 6 Then Me.BackColor = Color.FromArgb(211, 211, 211)
        If My.Settings.Style = 7 Then Me.BackColor = Color.WhiteSmoke
        If My.Settings.Style = 8 Then Me.BackColor = Color.FromArgb(208, 215, 226)
        If My.Settings.Style = 9 Then Me.BackColor = Color.White

        ' Theme names are compared exactly, and an unknown name leaves the current background
        ' image. "Green Doted" tiles its image; the other themes stretch theirs.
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
        '********************************************************************************************************************
        txtCariNama.Select()
        ' The form opens unfiltered. The four calls below must keep this order: load, bind,
        ' format, sum.
        strSQLAnggota = "Select * From Anggota_Daftar_Q Order By NoAnggota"
        strSQLSumAnggota = "Select SUM(SP),SUM(SW),SUM(SS) From Anggota_Daftar_Q"
        SELECT_Anggota()
        DG_Anggota()
        FORMAT_DG()
        SUM_DB()
    End Sub
    Private Sub txtCariNama_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCariNama.KeyDown
        ' Enter or Down moves focus to the grid for picking a row, while Escape or End closes the
        ' list.
        If e.KeyCode = Keys.Enter Then DG.Focus()
        If e.KeyCode = Keys.Down Then DG.Focus()
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.KeyCode = Keys.End Then Me.Close()
    End Sub
    Private Sub txtCariNama_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCariNama.TextChanged
        ' Typing "ad" gives Nama Like '%ad%'. The list query builds its text by doubling single
        ' quotes, while the sum query passes the same text as @Nama. This filter replaces any
        ' member-number filter, so the two boxes never combine.
        strSQLAnggota = "Select * From Anggota_Daftar_Q Where Nama Like '%" & Replace(txtCariNama.Text, "'", "''") & "%'Order By NoAnggota"
        strSQLSumAnggota = "Select Sum(SP),SUM(SW),SUM(SS) From Anggota_Daftar_Q Where Nama Like '%' + @Nama + '%'"
        SELECT_Anggota()
        DG_Anggota()
        FORMAT_DG()
        SUM_DB()
    End Sub
    Private Sub DG_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DG.DoubleClick
        GET_KODE()
    End Sub
    Private Sub DG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DG.KeyDown
        ' Enter in the grid picks the row just as a double-click does.
        If e.KeyCode = Keys.Enter Then GET_KODE()
    End Sub
    Private Sub txtCariKode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCariKode.KeyDown
        If e.KeyCode = Keys.Enter Then DG.Focus()
        If e.KeyCode = Keys.Down Then DG.Focus()
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.KeyCode = Keys.End Then Me.Close()
    End Sub
    Private Sub txtCariKode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCariKode.TextChanged
        ' Matches any member number containing the typed text, and replaces any name filter.
        strSQLAnggota = "Select * From Anggota_Daftar_Q Where NoAnggota Like '%" & Replace(txtCariKode.Text, "'", "''") & "%' Order By NoAnggota"
        strSQLSumAnggota = "Select Sum(SP),SUM(SW),SUM(SS) From Anggota_Daftar_Q Where NoAnggota Like '%' + @Kode + '%'"
        SELECT_Anggota()
        DG_Anggota()
        FORMAT_DG()
        SUM_DB()
    End Sub
    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNew.Click
        ' Opens the member form empty, with no code filled in and no lookup run.
        With Anggota
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub btnPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        ' Resets the list and totals to unfiltered, but leaves the search boxes with their text.
        strSQLAnggota = "Select * From Anggota_Daftar_Q Order By NoAnggota"
        strSQLSumAnggota = "Select Sum(SP),SUM(SW),SUM(SS) From Anggota_Daftar_Q"
        SELECT_Anggota()
        DG_Anggota()
        FORMAT_DG()
        SUM_DB()
    End Sub
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrintPreview.Click
        ' ReportType is shared state. After setting it and the label, the Reports form's own
        ' preview button is clicked to build the report.
        ReportType = "Daftar Anggota"
        With Reports
            .MdiParent = MDI_Parent
            .lblReport.Text = ReportType
            .Show()
            .Focus()
            .btnPreview.PerformClick()
        End With
    End Sub
    Private Sub btnPrint_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Print reuses the preview path rather than printing directly.
        Me.btnPrintPreview.PerformClick()
    End Sub
    Private Sub AddToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddToolStripMenuItem.Click
        ' The menu entry behaves the same as the New button.
        Me.btnNew.PerformClick()
    End Sub
End Class
