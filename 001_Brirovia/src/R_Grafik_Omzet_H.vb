' Builds a sales graph report: each button click empties the Grafik_Harian table and refills it
' with per-date, per-location sales, cost, discount and margin from JualDetail joined to JualHead
' for the dtDari–dtSampai range. It then loads a Crystal Reports file, passes the same range as
' the Dari and Sampai parameters, calls CrDBLogin and binds the report to the CR viewer.
' Copy_Harian must run before the report is bound, because the report reads the table it fills.
' The year and month combos rewrite dtDari and dtSampai to a whole calendar month whenever either
' selection changes.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Rendering
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms

Public Class R_Grafik_Omzet_H
    Sub Copy_Harian()
        ' The whole table is cleared, not just the chosen range or location, so each run replaces
        ' every earlier row.
        Dim SQLCmd = New SqlCommand("DELETE FROM Grafik_Harian", CONN.Open)
        ExecuteNonQuerySafe(SQLCmd, "", True, True)

        Dim tglAwal As Date = dtDari.Value.Date
        ' The range ends at the last second of the dtSampai day, so BETWEEN includes invoices
        ' timed during that day; for example, 31 Jan becomes 31 Jan 23:59:59.
        Dim tglAkhir As Date = dtSampai.Value.Date.AddDays(1).AddSeconds(-1)

        ' Determine grouping depth
        Dim dateGrouping As String

        ' The outer query still groups by the full invoice date, so the result is one row per date
        ' and location. The expression only chooses how that date is stored in Tanggal. For 5
        ' March 2024, it gives 5 within one month, 305 within one year and 240305 across years,
        ' and each form sorts in date order.
        If tglAwal.Year = tglAkhir.Year AndAlso tglAwal.Month = tglAkhir.Month Then
            ' Same month, group by day
            dateGrouping = "DAY(TanggalFaktur)"
        ElseIf tglAwal.Year = tglAkhir.Year Then
            ' Same year, group by month-day
            dateGrouping = "(MONTH(TanggalFaktur) * 100 + DAY(TanggalFaktur))"
        Else
            ' Different years, group by year-month-day
            dateGrouping = "CAST(RIGHT('0' + CAST(YEAR(TanggalFaktur) % 100 AS VARCHAR(2)), 2) + " &
                       "RIGHT('0' + CAST(MONTH(TanggalFaktur) AS VARCHAR(2)), 2) + " &
                       "RIGHT('0' + CAST(DAY(TanggalFaktur) AS VARCHAR(2)), 2) AS INT)"
        End If

        ' Discounts are summed per invoice first to avoid double counting
        Dim query As String = "INSERT INTO Grafik_Harian (Tanggal, SubTotal, SubHPP, SubDiscount, Persentase, Lokasi) " &
                         "SELECT " & dateGrouping & " AS Tanggal, " &
                         "    SUM(TotalKotor) AS TotalHarian, " &
                         "    SUM(TotalHPP) AS HPPHarian, " &
                         "    SUM(TotalDisc) AS DiscHarian, " &
                         "    CAST(CASE WHEN (SUM(TotalKotor) - SUM(TotalDisc)) = 0 THEN 0 " &
                         "         ELSE ((SUM(TotalKotor) - SUM(TotalHPP) - SUM(TotalDisc)) / " &
                         "               NULLIF(SUM(TotalKotor) - SUM(TotalDisc), 0)) * 100 " &
                         "         END AS DECIMAL(18,2)) AS PersenLaba, " &
                         "    Lokasi " &
                         "FROM (" &
                         "    SELECT " &
                         "        CAST(jd.TglFak AS DATE) AS TanggalFaktur, " &
                         "        jd.Lokasi, " &
                         "        jd.NoFak, " &
                         "        SUM(jd.SubTotal) as TotalKotor, " &
                         "        SUM(jd.SubHPP) as TotalHPP, " &
                         "        SUM(jd.SubDiscount) + MAX(ISNULL(jh.Disc_Akhir, 0)) as TotalDisc " &
                         "    FROM JualDetail jd " &
                         "    INNER JOIN JualHead jh ON jd.NoFak = jh.NoFaktur " &
                         "    WHERE jd.TglFak BETWEEN @tglAwal AND @tglAkhir " &
                         "    GROUP BY CAST(jd.TglFak AS DATE), jd.Lokasi, jd.NoFak " &
                         ") AS RekapFaktur " &
                         "GROUP BY TanggalFaktur, Lokasi"

        ' The bounds are bound as Date parameters rather than concatenated into the SQL text.
        SQLCmd = New SqlCommand(query, CONN.Open)
        SQLCmd.Parameters.AddWithValue("@tglAwal", tglAwal)
        SQLCmd.Parameters.AddWithValue("@tglAkhir", tglAkhir)

        ExecuteNonQuerySafe(SQLCmd, "", True, True)
    End Sub
    ''' <summary>
    ''' Fills the year combo before the month combo. Setting SelectedItem fires
    ''' cboTahun_SelectedIndexChanged while cboBulan is still empty, so the guard in
    ''' UpdateTanggalDariSampai returns. The range is then set when cboBulan.SelectedIndex is
    ''' assigned.
    ''' </summary>
    Private Sub InitTahunBulan()
        Dim tahunNow As Integer = Date.Now.Year

        ' Isi combo tahun
        cboTahun.Items.Clear()
        ' Lists the current year and the nine years before it, oldest first.
        For i As Integer = tahunNow - 9 To tahunNow
            cboTahun.Items.Add(i.ToString())
        Next
        cboTahun.SelectedItem = tahunNow.ToString()

        ' Isi combo bulan
        cboBulan.Items.Clear()
        For i As Integer = 1 To 12
            ' Each entry is the two-digit month plus the month name from MonthName. The handler
            ' relies on the index, not the text, so index 0 is month 1.
            cboBulan.Items.Add(i.ToString("00") & " - " & MonthName(i))
        Next
        cboBulan.SelectedIndex = Date.Now.Month - 1
    End Sub
    Private Sub UpdateTanggalDariSampai()
        ' Returns while either combo has no selection, which happens during InitTahunBulan.
        If cboTahun.SelectedItem Is Nothing OrElse cboBulan.SelectedIndex = -1 Then Return

        Dim tahun As Integer = Integer.Parse(cboTahun.SelectedItem.ToString())
        Dim bulan As Integer = cboBulan.SelectedIndex + 1

        Dim firstDate As New Date(tahun, bulan, 1)
        ' Finds the last day by stepping to the next month's first day and back one day. For
        ' example, February 2024 gives 1 Mar − 1 = 29 Feb.
        Dim lastDate As Date = firstDate.AddMonths(1).AddDays(-1)

        dtDari.Value = firstDate
        dtSampai.Value = lastDate
    End Sub
    Sub GET_PARAMETER()
        ' The crParameter fields are shared and are reused for both parameters in turn. Each click
        ' loads the report fresh, so the values added here apply to that load.
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
        crParameterFieldLocation = crParameterFieldDefinitions.Item("Dari")
        crParameterValues = crParameterFieldLocation.CurrentValues

        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = dtDari.Value.Date

        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        'Parameter Hingga
        crParameterFieldLocation = crParameterFieldDefinitions.Item("Sampai")
        crParameterValues = crParameterFieldLocation.CurrentValues

        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        ' Concatenating a Date with a string yields text in the current culture's date format
        ' followed by the time, so Sampai receives a string rather than a Date.
        crParameterDiscreteValue.Value = dtSampai.Value.Date & " 23:59:59"

        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
    End Sub
    Private Sub Stock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Sizes the form to fit the MDI parent's height minus the ribbon and status strip, with a
        ' small margin.
        Me.Size = New System.Drawing.Size(MDI_Parent.Width - 20, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 40)
        ''Themes context

        StyleManager.ManagerStyle = My.Settings.Style
        ' Each Style value from 0 to 9 sets a matching back color; any other value leaves the
        ' designer color.
        If My.Settings.Style = 0 Then Me.BackColor = Color.FromArgb(194, 217, 247) 'Blue
        If My.Settings.Style = 1 Then Me.BackColor = Color.FromArgb(202, 205, 214) 'Black
        If My.Settings.Style = 2 Then Me.BackColor = Color.FromArgb(125, 125, 125) 'Silver
        If My.Settings.Style = 3 Then Me.BackColor = Color.FromArgb(238, 243, 250) 'Office 2010
        If My.Settings.Style = 4 Then Me.BackColor = Color.WhiteSmoke 'Windows7
        If My.Settings.Style = 5 Then Me.BackColor = Color.FromArgb(207, 221, 238) 'VS2010
        If My.Settings.Style = 6 Then Me.BackColor = Color.FromArgb(211, 211, 211) 'Blue Dark
        If My.Settings.Style = 7 Then Me.BackColor = Color.WhiteSmoke 'Blue Light
        If My.Settings.Style = 8 Then Me.BackColor = Color.FromArgb(208, 215, 226) 'Office 2007 Black
        If My.Settings.Style = 9 Then Me.BackColor = Color.White 'Blue 2010

        ''Themes
        If My.Settings.Theme = "Silver" Then
            Me.BackgroundImage = My.Resources.Resources.Silver
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Light Blue" Then
            Me.BackgroundImage = My.Resources.Resources.Light_Blue
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Green Doted" Then
            Me.BackgroundImage = My.Resources.Resources.Green_Doted
            Me.BackgroundImageLayout = ImageLayout.Tile
        ElseIf My.Settings.Theme = "Pink" Then
            Me.BackgroundImage = My.Resources.Resources.Pink
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Yellow" Then
            Me.BackgroundImage = My.Resources.Resources.Yellow
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Violet" Then
            Me.BackgroundImage = My.Resources.Resources.Violet
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "None" Then
            Me.BackgroundImage = Nothing
        End If

        ' These defaults are overwritten by InitTahunBulan with the same current month.
        dtDari.Text = GetFirstDayOfMonth(Date.Today.Date)
        dtSampai.Text = GetLastDayOfMonth(Date.Today.Date)

        With cboLocation
            ' Binds locations from dtLokasi, using Kode as both the display and the value, and
            ' preselects the saved location.
            .DataSource = dtLokasi
            .DisplayMember = "Kode"
            .ValueMember = "Kode"
            .Text = My.Settings.Location
        End With

        chkAllLocation.Checked = False

        InitTahunBulan()
    End Sub
    ''' <summary>
    ''' Despite its name, this handler serves btnGrafik and always loads the general graph, whatever
    ''' the location checkbox says.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnGrafik.Click
        Copy_Harian()

        ' Closes any previously loaded report before loading the next file into the same object.
        cryRpt.Close()

        cryRpt.Load(Application.StartupPath & "\Report\rptSales_Graph.rpt")
        With cryRpt.PrintOptions
            Try
                .PrinterName = My.Settings.Printer_Faktur
                .PaperSize = CrystalDecisions.Shared.PaperSize.PaperLetter
                .PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Landscape
            Catch ex As Exception
                MsgBox("Oops!! Tampilan Laporan Tidak Pas. Silahkan Tentukan 2nd Printer Pada Tools-->Setting-->Peralatan Kasir", MsgBoxStyle.Information)
            End Try
        End With

        GET_PARAMETER()
        CrDBLogin()

        CR.ReportSource = cryRpt
    End Sub
    Private Sub btnValue_Click(sender As Object, e As EventArgs) Handles btnValue.Click
        Copy_Harian()

        cryRpt.Close()

        ' Both report variants read the same freshly rebuilt table. The location variant is then
        ' narrowed with a record selection formula.
        If chkAllLocation.Checked = True Then
            cryRpt.Load(Application.StartupPath & "\Report\rptSales_Graph_Value.rpt")
        Else
            cryRpt.Load(Application.StartupPath & "\Report\rptSales_Graph_Value_Location.rpt")
            ' Single quotes in the location code are doubled, so the value stays one string
            ' literal inside the formula.
            cryRpt.RecordSelectionFormula = "{Grafik_Harian.Lokasi}='" & Replace(cboLocation.Text, "'", "''") & "'"
        End If

        GET_PARAMETER()
        CrDBLogin()

        CR.ReportSource = cryRpt
    End Sub
    Private Sub btnLayout_Click(sender As Object, e As EventArgs) Handles btnLayout.Click
        Dim p As New Process
        Dim ps As New ProcessStartInfo
        ps.FileName = Replace(cryRpt.FileName, "rassdk://", "")
        ps.UseShellExecute = True
        ps.WindowStyle = ProcessWindowStyle.Normal
        p.StartInfo = ps
        p.Start()
    End Sub
    ''' <summary>
    ''' A change to either combo recomputes the whole-month range.
    ''' </summary>
    Private Sub cboTahun_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTahun.SelectedIndexChanged
        UpdateTanggalDariSampai()
    End Sub
    Private Sub cboBulan_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboBulan.SelectedIndexChanged
        UpdateTanggalDariSampai()
    End Sub
End Class
