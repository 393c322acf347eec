' Builds Crystal Reports sales summaries for a chosen date range, either for one product type
' (Jenis) or for all types. On load the form sizes itself to the MDI parent, applies the saved
' style and theme, and fills the type combo from dtJenis through SELECT_Jenis. Each of the four
' report buttons follows the same path on the shared cryRpt: validate the type choice, close and
' reload a .rpt file from the Report folder, set the parameters through GET_PARAMETER, set the
' record selection formula, call CrDBLogin, and hand the report to the viewer CR. GET_PARAMETER
' must run after the report is loaded, because the parameter definitions come from that report.
Imports System.Data.SqlClient
Public Class R_Sales_Customer_Extended
    Dim strSQLSumStock As String
    Dim cmdJenis As SqlCommand
    Dim daJenis As SqlDataAdapter

    ''' <summary>
    ''' Fills the shared dtStock from the strSQLStock query through DTCreate; any exception is
    ''' passed to HandleError instead of being rethrown.
    ''' </summary>
    Public Sub SELECT_Stock()
        Try
            Call DTCreate(strSQLStock, dtStock)
        Catch ex As Exception
            Call HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Filled by SELECT_Jenis and then bound to cboJenis in Stock_Load, so the fill must happen
    ''' before the binding.
    ''' </summary>
    Dim dtJenis As New DataTable
    Public Sub SELECT_Jenis()
        Try
            Dim strsql As String
            ' When the Usaha_Jasa setting is False, the type with code 1000 is left out of the
            ' list and cannot be chosen; otherwise every type is listed.
            If My.Settings.Usaha_Jasa = False Then
                strsql = "Select * From Jenis Where KodeJenis<>1000"
            Else
                strsql = "Select * From Jenis"
            End If
            Call DTCreate(strsql, dtJenis)
        Catch ex As Exception
            Call HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Each block follows the same pattern: look up the named parameter, add one discrete value to
    ''' its current values, and apply them. Naper, Alamat and Telpon come from shared company
    ''' values, while Dari and Sampai come from the date pickers.
    ''' </summary>
    Public Sub GET_PARAMETER()
        '//GET NAMA PERUSAHAAN
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
        crParameterFieldLocation = crParameterFieldDefinitions.Item("Naper")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Naper
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        '//GET ALAMAT PERUSAHAAN
        crParameterFieldLocation = crParameterFieldDefinitions.Item("Alamat")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Alamat
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        '//GET TELPON PERUSAHAAN
        crParameterFieldLocation = crParameterFieldDefinitions.Item("Telpon")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Telpon
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        '//GET PERIODE DARI
        crParameterFieldLocation = crParameterFieldDefinitions.Item("Dari")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        ' The time part is dropped, so the period starts at midnight of the first day.
        crParameterDiscreteValue.Value = dtDari.Value.Date
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        '//GET PERIODE SAMPAI
        crParameterFieldLocation = crParameterFieldDefinitions.Item("Sampai")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        ' Sampai is passed as text, with " 23:59:59" appended to the culture-formatted end date,
        ' so invoices from any time on the last day stay inside the period. The selection formulas
        ' in the button handlers use the same end bound.
        crParameterDiscreteValue.Value = CStr(dtSampai.Value.Date) + " 23:59:59"
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
    End Sub

    Private Sub Stock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Leaves a margin around the MDI client area. For example, a 1280x800 parent with a
        ' 150-pixel ribbon and a 22-pixel status strip gives a 1260x588 form.
        Me.Size = New Size(MDI_Parent.Width - 20, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 40)
        StyleManager.ManagerStyle = CType(My.Settings.Style, DevComponents.DotNetBar.eStyle)
        ' Style values 0 to 9 each set a back color, with 4 and 7 both giving WhiteSmoke. Any
        ' other value keeps the default color.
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
        ' "Green Doted" is tiled and the other images are stretched; "None" removes the image. An
        ' unrecognized theme name leaves the background unchanged.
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

        Call SELECT_Jenis()
        With cboJenis
            .DataSource = dtJenis
            .DisplayMember = "NamaJenis"
            .ValueMember = "KodeJenis"
            ' Clearing the text after binding means no type appears selected at first; the
            ' empty-text check in the report buttons depends on this.
            .Text = ""
        End With
        ' Starting checked makes the reports cover all types unless the user unchecks the box and
        ' picks a type.
        chkAllJenis.Checked = True

    End Sub
    Private Sub btnAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAll.Click
        ' Lets pending UI messages, such as repaints, be processed before the report work blocks
        ' the thread.
        Application.DoEvents()
        ' With a single type requested but none chosen, the handler exits before the previous
        ' report is closed, so the viewer keeps showing it.
        If chkAllJenis.Checked = False AndAlso cboJenis.Text = "" Then
            MsgBox("Silahkan Pilih Jenis", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Closes the previous report first, so the same cryRpt object can load a different .rpt
        ' file.
        cryRpt.Close()
        cryRpt.Load(Application.StartupPath & "\Report\rptSales_Sumaries_Extended.rpt")
        Call GET_PARAMETER()
        If chkAllJenis.Checked = False Then
            ' cboJenis.SelectedValue is put into the formula as it is, unquoted, so it is compared
            ' as a number. The dates are written with CStr inside # literals, so their text
            ' follows the current culture's date format.
            cryRpt.RecordSelectionFormula = "{Jual_Detail.Jenis}=" & cboJenis.SelectedValue & " AND {Jual_Detail.TglFak} IN #" & CStr(dtDari.Value.Date) & "# TO #" & CStr(dtSampai.Value.Date) + " 23:59:59" & "#"
        Else
            cryRpt.RecordSelectionFormula = "{Jual_Detail.TglFak} IN #" & CStr(dtDari.Value.Date) & "# TO #" & CStr(dtSampai.Value.Date) + " 23:59:59" & "#"
        End If
        ' CR receives the report only after the parameters, the selection formula and CrDBLogin
        ' are done, so it renders the fully configured report.
        Call CrDBLogin()
        CR.ReportSource = cryRpt
    End Sub

    ''' <summary>
    ''' Opens the Stock_Opname form as a child window of MDI_Parent.
    ''' </summary>
    Private Sub btnAtur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Stock_Opname.MdiParent = MDI_Parent
        Stock_Opname.Show()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Prints whatever report the viewer CR currently shows.
        CR.PrintReport()
    End Sub

    Private Sub btnLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLayout.Click
        Dim Proc As New Process
        Dim pi As New ProcessStartInfo(Replace(cryRpt.FileName, "rassdk://", ""))
        pi.UseShellExecute = True
        pi.WindowStyle = ProcessWindowStyle.Normal
        Proc.StartInfo = pi
        Proc.Start()
    End Sub

    ''' <summary>
    ''' Same flow as btnAll_Click; only the .rpt file differs, giving the Kabupaten breakdown.
    ''' </summary>
    Private Sub btnKabupaten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKabupaten.Click
        Application.DoEvents()
        If chkAllJenis.Checked = False AndAlso cboJenis.Text = "" Then
            MsgBox("Silahkan Pilih Jenis", MsgBoxStyle.Information)
            Exit Sub
        End If
        cryRpt.Close()
        cryRpt.Load(Application.StartupPath & "\Report\rptSales_Sumaries_Extended_Kabupaten.rpt")
        Call GET_PARAMETER()
        If chkAllJenis.Checked = False Then
            cryRpt.RecordSelectionFormula = "{Jual_Detail.Jenis}=" & cboJenis.SelectedValue & " AND {Jual_Detail.TglFak} IN #" & CStr(dtDari.Value.Date) & "# TO #" & CStr(dtSampai.Value.Date) + " 23:59:59" & "#"
        Else
            cryRpt.RecordSelectionFormula = "{Jual_Detail.TglFak} IN #" & CStr(dtDari.Value.Date) & "# TO #" & CStr(dtSampai.Value.Date) + " 23:59:59" & "#"
        End If
        Call CrDBLogin()
        CR.ReportSource = cryRpt
    End Sub

    ''' <summary>
    ''' Same flow as btnAll_Click; only the .rpt file differs, giving the Kecamatan breakdown.
    ''' </summary>
    Private Sub btnKecamatan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKecamatan.Click
        Application.DoEvents()
        If chkAllJenis.Checked = False AndAlso cboJenis.Text = "" Then
            MsgBox("Silahkan Pilih Jenis", MsgBoxStyle.Information)
            Exit Sub
        End If
        cryRpt.Close()
        cryRpt.Load(Application.StartupPath & "\Report\rptSales_Sumaries_Extended_Kecamatan.rpt")
        Call GET_PARAMETER()
        If chkAllJenis.Checked = False Then
            cryRpt.RecordSelectionFormula = "{Jual_Detail.Jenis}=" & cboJenis.SelectedValue & " AND {Jual_Detail.TglFak} IN #" & CStr(dtDari.Value.Date) & "# TO #" & CStr(dtSampai.Value.Date) + " 23:59:59" & "#"
        Else
            cryRpt.RecordSelectionFormula = "{Jual_Detail.TglFak} IN #" & CStr(dtDari.Value.Date) & "# TO #" & CStr(dtSampai.Value.Date) + " 23:59:59" & "#"
        End If
        Call CrDBLogin()
        CR.ReportSource = cryRpt
    End Sub

    ''' <summary>
    ''' Same flow as btnAll_Click; only the .rpt file differs, giving the Kelurahan breakdown.
    ''' </summary>
    Private Sub btnKelurahan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKelurahan.Click
        Application.DoEvents()
        If chkAllJenis.Checked = False AndAlso cboJenis.Text = "" Then
            MsgBox("Silahkan Pilih Jenis", MsgBoxStyle.Information)
            Exit Sub
        End If
        cryRpt.Close()
        cryRpt.Load(Application.StartupPath & "\Report\rptSales_Sumaries_Extended_Kelurahan.rpt")
        Call GET_PARAMETER()
        If chkAllJenis.Checked = False Then
            cryRpt.RecordSelectionFormula = "{Jual_Detail.Jenis}=" & cboJenis.SelectedValue & " AND {Jual_Detail.TglFak} IN #" & CStr(dtDari.Value.Date) & "# TO #" & CStr(dtSampai.Value.Date) + " 23:59:59" & "#"
        Else
            cryRpt.RecordSelectionFormula = "{Jual_Detail.TglFak} IN #" & CStr(dtDari.Value.Date) & "# TO #" & CStr(dtSampai.Value.Date) + " 23:59:59" & "#"
        End If
        Call CrDBLogin()
        CR.ReportSource = cryRpt
    End Sub
End Class
