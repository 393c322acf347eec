''' <summary>
''' Shows an itemized sales report in a Crystal Reports viewer, filtered by date range, sales type
''' and, on single-location setups, the current location. On load, the form sizes itself to the
''' parent window, applies the saved style and theme, and fills the sales-type list. Refresh reloads
''' the report file into the shared cryRpt object, fills its parameters through GET_PARAMETER,
''' builds the record selection formula, logs in to the database through CrDBLogin and only then
''' hands the report to the viewer CR. The layout button opens the same report file in whatever
''' program the shell associates with it.
''' </summary>
Public Class R_Sales_Detail_Itemized
    ''' <summary>
    ''' Fills the report's header and filter parameters. It must run after cryRpt.Load, because the
    ''' parameter definitions are read from the loaded report. Each block looks up a parameter by
    ''' its exact name in the .rpt, takes its current values, adds one discrete value and applies
    ''' the collection back.
    ''' </summary>
    Public Sub GET_PARAMETER()

        'Nama Cabang
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
        ' The name must match a parameter defined in rptSales_Itemized.rpt, or the lookup fails.
        crParameterFieldLocation = crParameterFieldDefinitions.Item("Naper")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Naper
        crParameterValues.Add(crParameterDiscreteValue)
        ' ApplyCurrentValues is what actually sets the value on the report. Adding to the
        ' collection alone is not enough.
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        'Alamat Cabang
        crParameterFieldLocation = crParameterFieldDefinitions.Item("Alamat")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Alamat
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        'Telpon Cabang
        crParameterFieldLocation = crParameterFieldDefinitions.Item("Telpon")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Telpon
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        '-----------------------------------------------------------------------------

        'Dari
        crParameterFieldLocation = crParameterFieldDefinitions.Item("Dari")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        ' Only the date part is passed, so the range starts at midnight of the chosen day.
        crParameterDiscreteValue.Value = dtDari.Value.Date
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        'Sampai
        crParameterFieldLocation = crParameterFieldDefinitions.Item("Sampai")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        ' This is passed as text, not a date: the date converted with CStr in the current
        ' culture's format, followed by " 23:59:59", so that the whole end day is shown as
        ' included.
        crParameterDiscreteValue.Value = CStr(dtSampai.Value.Date) + " 23:59:59"
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        '-----------------------------------------------------------------------------

        If chkAllType.Checked = True Then

            'Tipe Penjualan
            crParameterFieldLocation = crParameterFieldDefinitions.Item("Tipe")
            crParameterValues = crParameterFieldLocation.CurrentValues
            crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
            crParameterDiscreteValue.Value = "POS dan Faktur"
            crParameterValues.Add(crParameterDiscreteValue)
            crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        Else

            'Tipe Penjualan
            crParameterFieldLocation = crParameterFieldDefinitions.Item("Tipe")
            crParameterValues = crParameterFieldLocation.CurrentValues
            crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
            crParameterDiscreteValue.Value = cboType.Text
            crParameterValues.Add(crParameterDiscreteValue)
            crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        End If
    End Sub

    Private Sub Stock_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Fits the form inside the parent. For example, a 1200x800 parent with a 150-high ribbon
        ' and a 22-high status strip gives 1180 wide and 800-150-22-40 = 588 high.
        Me.Size = New System.Drawing.Size(MDI_Parent.Width - 20, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 40)


        ' Style values 0 to 9 each map to one background colour. Any other value leaves the
        ' current colour unchanged.
        StyleManager.ManagerStyle = My.Settings.Style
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

        ' Green Doted is tiled and the other images are stretched. A theme name not listed here
        ' leaves the background image as it is.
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

        With cboType
            .Items.Add("POS")
            .Items.Add("Faktur")
            ' The NonPPN sales type is only offered when the PPN setting is on.
            If My.Settings.PPN = True Then
                .Items.Add("NonPPN")
            End If
            .Text = ""
        End With

        ' Starting with all types checked lets the first refresh run without choosing anything in
        ' the combo.
        chkAllType.Checked = True
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        Application.DoEvents()
        ' Closing before reloading means each refresh starts again from the report file as saved,
        ' so nothing is left over from the previous run.
        cryRpt.Close()

        cryRpt.Load(Application.StartupPath & "\Report\rptSales_Itemized.rpt")
        ' Parameters are set before the sales-type check below, so they are already filled even
        ' when that check exits early.
        Call GET_PARAMETER()

        ' There are four branches. Single-location setups add a Lokasi filter using
        ' My.Settings.Location, and an unchecked all-types box adds a SalesType filter that
        ' requires a non-empty combo selection.
        If My.Settings.MultiLocation = False Then
            If chkAllType.Checked = False Then
                If cboType.Text = "" Then
                    MsgBox("Silahkan Pilih Tipe Penjualan", vbInformation)
                    Exit Sub
                Else
                    ' Replace doubles any single quote in the type text so it cannot close the
                    ' quoted literal in the formula. The end date gets 23:59:59 so the last day is
                    ' included in full.
                    cryRpt.RecordSelectionFormula = "{Jual_Detail.TglFak} IN #" & dtDari.Value.Date & "# TO #" & dtSampai.Value.Date & " 23:59:59# AND {Jual_Detail.Lokasi}='" & My.Settings.Location & "' AND {Jual_Head.SalesType}='" & Replace(cboType.Text, "'", "''") & "'"
                End If
            Else
                cryRpt.RecordSelectionFormula = "{Jual_Detail.TglFak} IN #" & dtDari.Value.Date & "# TO #" & dtSampai.Value.Date & " 23:59:59# AND {Jual_Detail.Lokasi}='" & My.Settings.Location & "' "
            End If
        Else
            If chkAllType.Checked = False Then
                If cboType.Text = "" Then
                    MsgBox("Silahkan Pilih Tipe Penjualan", vbInformation)
                    Exit Sub
                Else
                    cryRpt.RecordSelectionFormula = "{Jual_Detail.TglFak} IN #" & dtDari.Value.Date & "# TO #" & dtSampai.Value.Date & " 23:59:59# AND {Jual_Head.SalesType}='" & Replace(cboType.Text, "'", "''") & "'"
                End If
            Else
                cryRpt.RecordSelectionFormula = "{Jual_Detail.TglFak} IN #" & dtDari.Value.Date & "# TO #" & dtSampai.Value.Date & " 23:59:59#"
            End If
        End If

        ' The database login is done before the report is assigned to the viewer, which would
        ' otherwise try to fetch data without it.
        Call CrDBLogin()
        CR.ReportSource = cryRpt

    End Sub

    ''' <summary>
    ''' Opens the .rpt file through the shell so it can be edited in the program associated with
    ''' that file type. UseShellExecute is required to start a document rather than an executable.
    ''' </summary>
    Private Sub btnLayout_Click(sender As Object, e As EventArgs) Handles btnLayout.Click
        Dim p As New System.Diagnostics.Process()
        Dim psi As New System.Diagnostics.ProcessStartInfo(Application.StartupPath & "\Report\rptSales_Itemized.rpt")
        psi.UseShellExecute = True
        psi.WindowStyle = ProcessWindowStyle.Normal
        p.StartInfo = psi
        p.Start()
    End Sub
End Class
