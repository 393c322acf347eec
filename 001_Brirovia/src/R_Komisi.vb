''' <summary>
''' Shows commission reports in the viewer CR, using the report file picked in cboType, a date range
''' and an optional member. The Load handler sizes and themes the form and fills cboType. A refresh
''' runs in a fixed order: it closes the previous report, loads the chosen file into cryRpt, fills
''' the report parameters through GET_PARAMETER, sets the record filter, calls CrDBLogin and binds
''' the report to the viewer. The parameter routine and the layout button both work on the shared
''' cryRpt object, so each relies on a report already being loaded.
''' </summary>
Public Class R_Komisi
    ''' <summary>
    ''' Each block looks up a named parameter in the loaded report, adds one discrete value to its
    ''' current values and applies them. It reads cryRpt's definitions, so it must run after
    ''' cryRpt.Load.
    ''' </summary>
    Sub GET_PARAMETER()
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
        crParameterFieldLocation = crParameterFieldDefinitions.Item("Naper")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Naper
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions.Item("Alamat")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Alamat
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions.Item("Telpon")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Telpon
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions.Item("Dari")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        ' Only the date part is passed, so the start of the range is midnight.
        crParameterDiscreteValue.Value = dtDari.Value.Date
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions.Item("Sampai")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        ' Joining a Date with a string makes text in the current culture's date format plus "
        ' 23:59:59", so the range covers the whole end day.
        crParameterDiscreteValue.Value = dtSampai.Value.Date & " 23:59:59"
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
    End Sub
    Private Sub Stock_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Fills the MDI parent's free area: its width less 20, and its height less the ribbon, the
        ' status strip and 40.
        Me.Size = New Size(MDI_Parent.Width - 20, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 40)
        StyleManager.ManagerStyle = My.Settings.Style
        ' Each of the Style values 0 to 9 picks a back colour. Any other value keeps the designer
        ' colour.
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

        ' Theme names must match exactly. "Green Doted" tiles its image while the others stretch,
        ' and an unknown name leaves the image unchanged.
        If My.Settings.Theme = "Silver" Then Me.BackgroundImage = My.Resources.Silver : Me.BackgroundImageLayout = ImageLayout.Stretch
        If My.Settings.Theme = "Light Blue" Then Me.BackgroundImage = My.Resources.Light_Blue : Me.BackgroundImageLayout = ImageLayout.Stretch
        If My.Settings.Theme = "Green Doted" Then Me.BackgroundImage = My.Resources.Green_Doted : Me.BackgroundImageLayout = ImageLayout.Tile
        If My.Settings.Theme = "Pink" Then Me.BackgroundImage = My.Resources.Pink : Me.BackgroundImageLayout = ImageLayout.Stretch
        If My.Settings.Theme = "Yellow" Then Me.BackgroundImage = My.Resources.Yellow : Me.BackgroundImageLayout = ImageLayout.Stretch
        If My.Settings.Theme = "Violet" Then Me.BackgroundImage = My.Resources.Violet : Me.BackgroundImageLayout = ImageLayout.Stretch
        If My.Settings.Theme = "None" Then Me.BackgroundImage = Nothing
        With cboType
            ' The item text becomes part of the report path, for example Report\Komisi_Group By
            ' Member.rpt.
            .Items.Clear()
            .Items.Add("List")
            .Items.Add("List Detail")
            .Items.Add("Group By Member")
            ' Setting the index raises SelectedIndexChanged, so the member controls are set up for
            ' "List".
            .SelectedIndex = 0
        End With
    End Sub
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        Application.DoEvents()
        ' Closing first releases the report that was loaded before, so a new type can be loaded.
        cryRpt.Close()
        cryRpt.Load(Application.StartupPath & "\Report\Komisi_" & cboType.Text & ".rpt")
        GET_PARAMETER()
        ' With no member chosen, the filter uses only the date range.
        If txtMember.Text = "" Then
            cryRpt.RecordSelectionFormula = "{Komisi.TglTrx} IN #" & dtDari.Value.Date & "# TO #" & dtSampai.Value.Date & " 23:59:59#"
        Else
            ' Single quotes are doubled so that a name such as O'Neil stays one string literal in
            ' the formula.
            cryRpt.RecordSelectionFormula = "{Komisi.TglTrx} IN #" & dtDari.Value.Date & "# TO #" & dtSampai.Value.Date & " 23:59:59# AND {Komisi.Member}='" & Replace(txtMember.Text, "'", "''") & "'"
        End If
        ' The database login is applied before the report reaches the viewer, which uses it to
        ' fetch the data.
        CrDBLogin()
        CR.ReportSource = cryRpt
    End Sub
    Private Sub btnLayout_Click(sender As Object, e As EventArgs) Handles btnLayout.Click
        Dim proc As Process = New Process()
        Dim ps As ProcessStartInfo = New ProcessStartInfo(Replace(cryRpt.FileName, "rassdk://", ""))
        ps.UseShellExecute = True
        ps.WindowStyle = ProcessWindowStyle.Normal
        proc.StartInfo = ps
        proc.Start()
    End Sub
    Private Sub cboType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboType.SelectedIndexChanged
        If cboType.Text = "Group By Member" Then
            ' The member group follows the form's own visibility.
            grpMember.Visible = Me.Visible
        Else
            grpMember.Visible = False
            ' Clearing the member makes the next refresh use only the date filter.
            txtMember.Text = ""
            txtNama.Text = ""
        End If
    End Sub
    Private Sub btnCariMember_Click(sender As Object, e As EventArgs) Handles btnCariMember.Click
        With Find_Customer
            ' Status is set before Show, so the lookup form knows which caller opened it.
            .Status = "R_Komisi"
            .Show()
            .Focus()
        End With
    End Sub
End Class
