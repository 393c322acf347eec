' Builds a monthly sales-turnover table for one year and shows it through Crystal Reports, either
' as a graph or as a value listing. Both report buttons first call Copy_Bulanan to rebuild
' Grafik_Bulanan from JualDetail and JualHead for the year in txtTahun. They then reload the
' shared cryRpt document, set its "Judul" title parameter and hand it to the viewer. The form's
' Load handler must run first, because it fills txtTahun and the location list that those steps
' read. btnLayout opens whichever report file cryRpt last loaded.
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared

Public Class R_Grafik_Omzet_B

    ''' <summary>
    ''' The whole Grafik_Bulanan table is emptied before the insert, whatever year it held.
    ''' Rerunning therefore never stacks rows, and after a successful run the table holds only the
    ''' year just requested. Both buttons call this before loading a report, so the report reads the
    ''' fresh rows.
    ''' </summary>
    Public Sub Copy_Bulanan()
        Dim CmdD As New SqlCommand("DELETE FROM Grafik_Bulanan", CONN.Open)
        SQL_Safe.ExecuteNonQuerySafe(CmdD, "", True, True) ' --> Menjalankan CmdD

        ' Net turnover is SubTotal minus both line and head discounts, and margin is taken against
        ' it. Example: turnover 1000, cost 600, discounts 100 gives (1000-600-100)/(1000-100)*100
        ' = 33.33. NULLIF makes Persentase NULL when net turnover is zero instead of failing on
        ' division.
        ' The inner query adds up each invoice once per location; Disc_Akhir repeats on every joined
        ' detail row, so MAX takes it once per invoice.
        Const insertQuery As String = "INSERT INTO Grafik_Bulanan (Bulan, SubTotal, SubHPP, SubDiscount, Persentase, Lokasi) SELECT   Bulan,   SUM(SubTotal) AS Total,   SUM(SubHPP) AS HPP,   SUM(SubDiscount) + ISNULL(SUM(TotalDiscHead), 0) AS TotalDiscount,   CAST(((SUM(SubTotal) - SUM(SubHPP) - (SUM(SubDiscount) + ISNULL(SUM(TotalDiscHead), 0))) / NULLIF(SUM(SubTotal) - (SUM(SubDiscount) + ISNULL(SUM(TotalDiscHead), 0)), 0)) * 100 AS DECIMAL(18,2)) AS Persentase,   Lokasi FROM (   SELECT     MONTH(jd.TglFak) AS Bulan,     jd.Lokasi,     SUM(jd.SubTotal) AS SubTotal,     SUM(jd.SubHPP) AS SubHPP,     SUM(jd.SubDiscount) AS SubDiscount,     MAX(ISNULL(jh.Disc_Akhir, 0)) AS TotalDiscHead   FROM JualDetail jd   LEFT JOIN JualHead jh ON jd.NoFak = jh.NoFaktur   WHERE YEAR(jd.TglFak) = @Tahun   GROUP BY MONTH(jd.TglFak), jd.Lokasi, jd.NoFak ) AS DataGabungan GROUP BY Bulan, Lokasi"

        Dim CmdI As New SqlCommand(insertQuery, CONN.Open)
        ' The year goes in as the textbox text, so SQL Server must convert it to compare it with
        ' YEAR(); non-numeric text makes that conversion fail. Months without sales produce no row
        ' at all.
        CmdI.Parameters.AddWithValue("@Tahun", txtTahun.Text)
        SQL_Safe.ExecuteNonQuerySafe(CmdI, "", True, True)
    End Sub

    ''' <summary>
    ''' Sets the graph report's title, for example "GRAFIK OMZET BULANAN TAHUN " followed by the
    ''' four-digit year. The loaded report must define a parameter named Judul.
    ''' </summary>
    Sub GET_PARAMETER()
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
        crParameterFieldLocation = crParameterFieldDefinitions("Judul")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = "GRAFIK OMZET BULANAN TAHUN " & txtTahun.Text & ""
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
    End Sub
    ''' <summary>
    ''' Differs from GET_PARAMETER only in the title text, which here leaves out the leading
    ''' "GRAFIK".
    ''' </summary>
    Sub GET_PARAMETER_VALUE()
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
        crParameterFieldLocation = crParameterFieldDefinitions("Judul")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = "OMZET BULANAN TAHUN " & txtTahun.Text & ""
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
    End Sub
    Private Sub Stock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fits the form to the MDI parent, minus the heights of the ribbon and the status strip
        ' and a 40-pixel margin.
        Me.Size = New Size(MDI_Parent.Width - 20, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 40)
        Me.StyleManager.ManagerStyle = My.Settings.Style

        ' Style values 0 to 9 each pick a background colour; any other value keeps the designer
        ' default.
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
        ' A theme name not matched here leaves the current background image untouched, while
        ' "None" clears it.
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

        ' The four-digit current year becomes the default for both the query filter and the report
        ' titles.
        txtTahun.Text = Format(Date.Today.Date, "yyyy")

        ' Kode serves as both display and value, and the saved location is preselected.
        With cboLocation
            .DataSource = GlobalVariable.dtLokasi
            .DisplayMember = "Kode"
            .ValueMember = "Kode"
            .Text = My.Settings.Location
        End With
        ' Starting unchecked means the value report filters by the selected location unless the
        ' user ticks this box.
        chkAllLocation.Checked = False
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGrafik.Click
        Copy_Bulanan()

        ' Closing releases the previously loaded document before the same cryRpt object loads a
        ' new one.
        cryRpt.Close()
        cryRpt.Load(Application.StartupPath & "\Report\rptSales_Graph_Bulanan.rpt")

        With cryRpt.PrintOptions
            ' An invalid saved printer name throws here. The user is told to set the printer, but
            ' the report is still shown.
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

    ''' <summary>
    ''' Unlike the graph button, this handler applies no printer settings; it chooses between an
    ''' all-locations layout and a per-location one.
    ''' </summary>
    Private Sub btnValue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValue.Click
        Copy_Bulanan()

        cryRpt.Close()
        If chkAllLocation.Checked = True Then
            cryRpt.Load(Application.StartupPath & "\Report\rptSales_Graph_Bulanan_Value.rpt")
        Else
            cryRpt.Load(Application.StartupPath & "\Report\rptSales_Graph_Bulanan_Value_location.rpt")
            ' Doubling each single quote keeps a location code containing an apostrophe inside one
            ' string literal of the selection formula.
            cryRpt.RecordSelectionFormula = "{Grafik_Harian.Lokasi}='" & Replace(cboLocation.Text, "'", "''") & "'"
        End If

        GET_PARAMETER_VALUE()
        CrDBLogin()
        CR.ReportSource = cryRpt
    End Sub

    Private Sub btnLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLayout.Click
        Dim StartInfo As ProcessStartInfo
        Dim MyProcess As New Process
        StartInfo = New ProcessStartInfo(Replace(cryRpt.FileName, "rassdk://", ""))

        With StartInfo
            .UseShellExecute = True
            .WindowStyle = ProcessWindowStyle.Normal
        End With

        With MyProcess
            .StartInfo = StartInfo
            .Start()
        End With

    End Sub

End Class
