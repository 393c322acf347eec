''' <summary>
''' Shows a Crystal sales-header report for a chosen date range, optionally limited to one sales
''' type. On load the form sizes itself to the MDI parent, applies the saved style colour and theme
''' image, and fills the type list. Refresh reloads the report file into the shared cryRpt and fills
''' its parameters through GET_PARAMETER. It then sets a record selection formula, calls CrDBLogin
''' and hands the report to the viewer CR. The layout button opens the loaded report file through
''' the shell.
''' </summary>
Public Class R_Sales_Head
    ''' <summary>
    ''' Fills the report parameters Naper, Alamat, Telpon, Dari, Sampai and Tipe, each the same way:
    ''' take the parameter's current values, add one discrete value, apply it. It reads definitions
    ''' from cryRpt, so it must run after cryRpt.Load.
    ''' </summary>
    Sub GET_PARAMETER()
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
        crParameterFieldLocation = crParameterFieldDefinitions("Naper")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Naper
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Alamat")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Alamat
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Telpon")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Telpon
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Dari")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        ' Only the date part is kept, so the picker's time of day never narrows the start of the
        ' range.
        crParameterDiscreteValue.Value = dtDari.Value.Date
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Sampai")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        ' Joining the date with " 23:59:59" turns it into text ending at the last second of that
        ' day, so the range includes the whole final day.
        crParameterDiscreteValue.Value = dtSampai.Value.Date & " 23:59:59"
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        ' With all types checked, Tipe gets a fixed label instead of the combo text. Otherwise the
        ' combo text is passed even when empty; refresh then stops before showing the report.
        If chkAllType.Checked = True Then
            crParameterFieldLocation = crParameterFieldDefinitions("Tipe")
            crParameterValues = crParameterFieldLocation.CurrentValues
            crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
            crParameterDiscreteValue.Value = "POS dan Faktur"
            crParameterValues.Add(crParameterDiscreteValue)
            crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        Else
            crParameterFieldLocation = crParameterFieldDefinitions("Tipe")
            crParameterValues = crParameterFieldLocation.CurrentValues
            crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
            crParameterDiscreteValue.Value = cboType.Text
            crParameterValues.Add(crParameterDiscreteValue)
            crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        End If
    End Sub


    Private Sub Stock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Fills the parent's width and height minus the ribbon, the status strip and fixed margins
        ' of 20 and 40 pixels.
        Me.Size = New Size(MDI_Parent.Width - 20, (MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 40))
        StyleManager.ManagerStyle = My.Settings.Style

        ' Each style index 0 to 9 has its own back colour; any other value leaves the colour
        ' unchanged.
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

        ' The theme name picks the background image. Green Doted tiles its image while the others
        ' stretch; an unknown name keeps the current image.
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
            ' NonPPN is offered only when the PPN setting is on.
            If My.Settings.PPN = True Then
                .Items.Add("NonPPN")
            End If
            .Text = ""
        End With
        ' Starts with all types selected, so the first refresh needs no type choice.
        chkAllType.Checked = True

    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Processes pending window messages before the possibly slow report load.
        Application.DoEvents()
        ' Closing first releases the previously loaded report before the file is loaded again.
        cryRpt.Close()
        cryRpt.Load(Application.StartupPath & "\Report\rptSales_Head.rpt")
        GET_PARAMETER()
        If chkAllType.Checked = False Then
            ' A specific type is required when the all-types box is cleared.
            If cboType.Text = "" Then
                MsgBox("Silahkan Pilih Tipe Penjualan", vbInformation)
                Exit Sub
            End If
            ' Repeats the parameter date range as a record filter. Single quotes in the type are
            ' doubled so the text stays one string literal in the formula.
            cryRpt.RecordSelectionFormula = "{JualHead.TglFaktur} IN #" & dtDari.Value.Date & "# TO #" & dtSampai.Value.Date & " 23:59:59# AND {JualHead.SalesType}='" & Replace(cboType.Text, "'", "''") & "'"
        Else
            cryRpt.RecordSelectionFormula = "{JualHead.TglFaktur} IN #" & dtDari.Value.Date & "# TO #" & dtSampai.Value.Date & " 23:59:59#"
        End If
        ' Database login happens after the formula is set and before the viewer receives the
        ' report.
        CrDBLogin()
        CR.ReportSource = cryRpt
    End Sub
    Private Sub btnLayout_Click(sender As Object, e As EventArgs) Handles btnLayout.Click
        Dim myProcess As New Process()
        Dim myProcessStartInfo As New ProcessStartInfo(Replace(cryRpt.FileName, "rassdk://", ""))
        myProcessStartInfo.UseShellExecute = True
        myProcessStartInfo.WindowStyle = ProcessWindowStyle.Normal
        myProcess.StartInfo = myProcessStartInfo
        myProcess.Start()
    End Sub
End Class
