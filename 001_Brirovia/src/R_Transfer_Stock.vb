''' <summary>
''' Builds a transfer-stock report for a date range, either for every destination or for one chosen
''' destination, and shows it in the viewer CR. On load, the form sizes itself to the MDI parent,
''' applies the saved style and theme, and fills the destination combo. The header and detail
''' buttons each load a different .rpt file into the shared cryRpt object, then call Show_Report.
''' Show_Report fills the report parameters through GET_PARAMETER, builds the record selection
''' formula, calls CrDBLogin, and finally assigns the report to the viewer. btnLayout opens the
''' currently loaded .rpt file with its associated program.
''' </summary>
Public Class R_Transfer_Stock
    Sub GET_PARAMETER()
        ' Parameter definitions come from whichever .rpt is currently loaded into cryRpt, so this
        ' must run after cryRpt.Load. Each block looks up one field by name, adds one discrete
        ' value to it and applies the values.
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
        crParameterFieldLocation = crParameterFieldDefinitions.Item("Naper")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
        crParameterDiscreteValue.Value = Naper
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        'Alamat
        crParameterFieldLocation = crParameterFieldDefinitions.Item("Alamat")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
        crParameterDiscreteValue.Value = Alamat
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        'telp
        crParameterFieldLocation = crParameterFieldDefinitions.Item("Telpon")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
        crParameterDiscreteValue.Value = Telpon
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions.Item("Dari")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
        ' Dari gets the bare date, which is midnight at the start of that day.
        crParameterDiscreteValue.Value = dtDari.Value.Date
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions.Item("Sampai")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
        ' The date is joined to text here, so the value is a String. It reaches 23:59:59 so that
        ' records from the whole last day are included.
        crParameterDiscreteValue.Value = dtSampai.Value.Date & " 23:59:59"
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
    End Sub
    Private Sub Stock_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' For example, with a parent height of 800, a ribbon of 150 and a status strip of 22, the
        ' form height is 800 - 150 - 22 - 40 = 588.
        Me.Size = New Size(MDI_Parent.Width - 20, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 40)
        StyleManager.ManagerStyle = My.Settings.Style
        ' These checks are independent Ifs. A style not listed here leaves BackColor as it was.
        If My.Settings.Style = DevComponents.DotNetBar.eStyle.Office2007Blue Then Me.BackColor = Color.FromArgb(194, 217, 247)
        If My.Settings.Style = DevComponents.DotNetBar.eStyle.Office2007Silver Then Me.BackColor = Color.FromArgb(202, 205, 214)
        If My.Settings.Style = DevComponents.DotNetBar.eStyle.Office2007Black Then Me.BackColor = Color.FromArgb(125, 125, 125)
        If My.Settings.Style = DevComponents.DotNetBar.eStyle.Office2007VistaGlass Then Me.BackColor = Color.FromArgb(238, 243, 250)
        If My.Settings.Style = DevComponents.DotNetBar.eStyle.Office2010Silver Then Me.BackColor = Color.WhiteSmoke
        If My.Settings.Style = DevComponents.DotNetBar.eStyle.Office2010Blue Then Me.BackColor = Color.FromArgb(207, 221, 238)
        If My.Settings.Style = DevComponents.DotNetBar.eStyle.Office2010Black Then Me.BackColor = Color.FromArgb(211, 211, 211)
        If My.Settings.Style = DevComponents.DotNetBar.eStyle.Windows7Blue Then Me.BackColor = Color.WhiteSmoke
        If My.Settings.Style = DevComponents.DotNetBar.eStyle.VisualStudio2010Blue Then Me.BackColor = Color.FromArgb(208, 215, 226)
        If My.Settings.Style = DevComponents.DotNetBar.eStyle.Metro Then Me.BackColor = Color.White
        ' A theme value matching none of these branches leaves the background image unchanged.
        ' Only "None" clears it.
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
        If My.Settings.MultiLocation = True Then
            With cboTujuan
                ' When bound, Nama is the text shown and Kode is the SelectedValue that
                ' Show_Report uses in the filter.
                .DataSource = dtLokasi
                .DisplayMember = "Nama"
                .ValueMember = "Kode"
                .Text = My.Settings.Location
            End With
        Else
            ' With no data source, SelectedValue stays Nothing, so the filter falls back to this
            ' Text.
            cboTujuan.Text = My.Settings.Location
        End If
        ' The form starts with all destinations checked, so the first report is filtered by date
        ' only.
        chkAllTujuan.Checked = True
    End Sub

    Private Sub btnHeader_Click(sender As Object, e As EventArgs) Handles btnHeader.Click
        Application.DoEvents()
        ' Closing first lets the same cryRpt object load a different .rpt file. Both report
        ' buttons share this object and Show_Report.
        cryRpt.Close()
        cryRpt.Load(Application.StartupPath & "\Report\Transfer_Stock.rpt")
        Show_Report()
    End Sub
    Private Sub btnDetail_Click(sender As Object, e As EventArgs) Handles btnDetail.Click
        Application.DoEvents()
        cryRpt.Close()
        cryRpt.Load(Application.StartupPath & "\Report\Transfer_Stock_Detail.rpt")
        Show_Report()
    End Sub
    Private Sub Show_Report()
        GET_PARAMETER()
        If chkAllTujuan.Checked = False Then
            ' This also rejects a bound combo whose typed text matches no item, because
            ' SelectedValue is then Nothing. In that case the message box shows and the viewer
            ' keeps its previous report.
            If cboTujuan.Text = "" OrElse (cboTujuan.DataSource IsNot Nothing AndAlso cboTujuan.SelectedValue Is Nothing) Then
                MsgBox("Silahkan Pilih Tujuan Transfer", vbInformation)
                Exit Sub
            Else
                ' Quotes in the location code are doubled so they cannot end the formula's string
                ' literal. The filter uses SelectedValue (Kode), or Text when the combo has no
                ' data source.
                cryRpt.RecordSelectionFormula = "{Transfer_Stock.Tanggal} IN #" & dtDari.Value.Date & "# TO #" & dtSampai.Value.Date & " 23:59:59# AND {Transfer_Stock.Ke}='" & Replace(CStr(If(cboTujuan.SelectedValue, cboTujuan.Text)), "'", "''") & "'"
            End If
        Else
            ' This uses the same date bounds as the Dari and Sampai parameters. The end is built
            ' from the date text plus 23:59:59 inside Crystal # date delimiters.
            cryRpt.RecordSelectionFormula = "{Transfer_Stock.Tanggal} IN #" & dtDari.Value.Date & "# TO #" & dtSampai.Value.Date & " 23:59:59#"
        End If
        ' CrDBLogin runs before ReportSource is assigned, so the viewer receives the report only
        ' after that call.
        CrDBLogin()
        CR.ReportSource = cryRpt
    End Sub
    Private Sub btnLayout_Click(sender As Object, e As EventArgs) Handles btnLayout.Click
        Dim process As New Process
        Dim processInfo As New ProcessStartInfo(Replace(cryRpt.FileName, "rassdk://", ""))
        processInfo.UseShellExecute = True
        processInfo.WindowStyle = ProcessWindowStyle.Normal
        process.StartInfo = processInfo
        process.Start()
    End Sub

End Class
