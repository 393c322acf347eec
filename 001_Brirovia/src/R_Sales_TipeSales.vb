' Builds a sales report in a Crystal Reports viewer, filtered by sale type, stock location and a
' date range. On load, the form sizes itself to the parent window, applies the saved style and
' theme, and fills the type and location pickers. Each of the three report buttons follows the
' same steps: close and reload one of two report files, depending on whether all locations are
' wanted; push header and range values into report parameters through GET_PARAMETER; build a
' record selection formula from the two "all" checkboxes; then log in and hand the report to the
' viewer. The BKP and non-BKP buttons differ only by an extra condition on the detail BKP flag.
' The report object cryRpt is state shared by all handlers, and the parameters must be applied
' after each Load because they belong to the file just loaded.
Imports CrystalDecisions.Shared
Public Class R_Sales_TipeSales
    ''' <summary>
    ''' Must run after cryRpt.Load, since it reads the parameter definitions of whichever report is
    ''' currently loaded. Each field follows one pattern: look it up by name, take its current
    ''' values, add a single discrete value and apply them back.
    ''' </summary>
    Public Sub GET_PARAMETER()
        'Menambahkan Parameter Naper
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
        crParameterFieldLocation = crParameterFieldDefinitions("Naper")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = Naper
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        'Menambahkan Parameter Alamat
        crParameterFieldLocation = crParameterFieldDefinitions("Alamat")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = Alamat
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        'Menambahkan Parameter Telpon
        crParameterFieldLocation = crParameterFieldDefinitions("Telpon")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = Telpon
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        'Menambahkan Parameter Dari
        crParameterFieldLocation = crParameterFieldDefinitions("Dari")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        ' Only the date part is passed, so the range starts at midnight of the chosen day.
        crParameterDiscreteValue.Value = dtDari.Value.Date
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        'Menambahkan Parameter Sampai
        crParameterFieldLocation = crParameterFieldDefinitions("Sampai")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        ' The end of the range is the date concatenated with the text " 23:59:59", so the value
        ' becomes a string that covers the whole last day. Because & converts the Date with the
        ' current culture, the date part's text follows the machine's date format.
        crParameterDiscreteValue.Value = dtSampai.Value.Date & " 23:59:59"
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        'Menambahkan Parameter Tipe
        If chkAllType.Checked Then
            crParameterFieldLocation = crParameterFieldDefinitions("Tipe")
            crParameterValues = crParameterFieldLocation.CurrentValues
            crParameterDiscreteValue = New ParameterDiscreteValue
            crParameterDiscreteValue.Value = "POS dan Faktur"
            crParameterValues.Add(crParameterDiscreteValue)
            crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        Else
            crParameterFieldLocation = crParameterFieldDefinitions("Tipe")
            crParameterValues = crParameterFieldLocation.CurrentValues
            crParameterDiscreteValue = New ParameterDiscreteValue
            crParameterDiscreteValue.Value = cboType.Text
            crParameterValues.Add(crParameterDiscreteValue)
            crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        End If
    End Sub

    Private Sub Stock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Width is the parent's width minus 20. Height removes the ribbon, the status strip and 40
        ' more from the parent's height. For example, a parent 1000 high with a 150 ribbon and a
        ' 22 status strip gives 788.
        Me.Size = New Size(MDI_Parent.Width - 20, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 40)

        StyleManager.ManagerStyle = My.Settings.Style
        ' Styles 0 to 9 each map to a back colour, with 4 and 7 both giving WhiteSmoke. Any other
        ' value leaves the form's default colour.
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

        ' Theme names are compared exactly. "Green Doted" tiles its image while the others stretch
        ' theirs, and an unrecognised name leaves the background image untouched.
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
            ' The NonPPN type is offered only when the PPN setting is on.
            If My.Settings.PPN Then .Items.Add("NonPPN")
            ' Clearing the text means no type starts selected, so the report buttons ask for one
            ' unless All Type is checked.
            .Text = ""
        End With

        With cboLocation
            ' The list comes from dtLokasi and both shows and returns the Kode column. The saved
            ' location is then preselected through Text.
            .DataSource = dtLokasi
            .DisplayMember = "Kode"
            .ValueMember = "Kode"
            .Text = My.Settings.Location
        End With

        chkAllLocation.Checked = False
        ' On single-location setups both controls are locked with All Location unchecked, so every
        ' button loads the per-location report filtered by the saved location.
        If My.Settings.MultiLocation = False Then
            chkAllLocation.Enabled = False
            cboLocation.Enabled = False
        End If
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Lets pending window messages run before the report work starts.
        System.Windows.Forms.Application.DoEvents()
        ' Closing first releases the previously loaded file before another is loaded into the same
        ' object.
        cryRpt.Close()
        ' All Location uses the report without a location filter; otherwise the location variant
        ' is loaded and filtered by Lokasi below.
        If chkAllLocation.Checked Then
            'untuk All Location
            cryRpt.Load(Application.StartupPath & "\Report\rptSales_Produk.rpt") 'Crystal Report
        Else
            cryRpt.Load(Application.StartupPath & "\Report\rptSales_Produk_Location.rpt") 'Crystal Report
        End If


        ' Parameters are set right after Load and before validation, so they always match the file
        ' just loaded.
        GET_PARAMETER()
        ' The four checkbox combinations are handled separately. Each branch that filters by type
        ' or by location first insists that the matching combo has text, and shows a message and
        ' stops otherwise.
        If chkAllLocation.Checked = True And chkAllType.Checked = False Then
            If cboType.Text = "" Then
                MsgBox("Silahkan Pilih Tipe Penjualan", vbInformation)
                Exit Sub
            Else
                ' Crystal date literals are wrapped in #, and the end literal gets 23:59:59
                ' appended so invoices from the last day are included. The type text goes inside
                ' single quotes after escaping.
                cryRpt.RecordSelectionFormula = "{Jual_Head.TglFaktur} IN #" & dtDari.Value.Date & "# TO #" & dtSampai.Value.Date & " 23:59:59# AND {Jual_Head.SalesType}='" & EscapeFormula(cboType.Text) & "'"
            End If
        ElseIf chkAllLocation.Checked = True And chkAllType.Checked = True Then
            ' With both checkboxes set, only the date range filters the records.
            cryRpt.RecordSelectionFormula = "{Jual_Head.TglFaktur} IN #" & dtDari.Value.Date & "# TO #" & dtSampai.Value.Date & " 23:59:59#"

        ElseIf chkAllLocation.Checked = False And chkAllType.Checked = False Then
            If cboType.Text = "" Then
                MsgBox("Silahkan Pilih Tipe Penjualan", vbInformation)
                Exit Sub
            ElseIf cboLocation.Text = "" Then
                MsgBox("Silahkan Pilih Lokasi", vbInformation)
                Exit Sub
            Else
                ' Location is matched on the detail rows and sale type on the header, so a sale
                ' appears only through its detail lines at the chosen location.
                cryRpt.RecordSelectionFormula = "{Jual_Head.TglFaktur} IN #" & dtDari.Value.Date & "# TO #" & dtSampai.Value.Date & " 23:59:59# AND {Jual_Detail.Lokasi}='" & EscapeFormula(cboLocation.Text) & "' AND {Jual_Head.SalesType}='" & EscapeFormula(cboType.Text) & "'"
            End If
        ElseIf chkAllLocation.Checked = False And chkAllType.Checked = True Then
            If cboLocation.Text = "" Then
                MsgBox("Silahkan Pilih Lokasi", vbInformation)
                Exit Sub
            Else
                cryRpt.RecordSelectionFormula = "{Jual_Head.TglFaktur} IN #" & dtDari.Value.Date & "# TO #" & dtSampai.Value.Date & " 23:59:59# AND {Jual_Detail.Lokasi}='" & EscapeFormula(cboLocation.Text) & "'"
            End If
        End If

        ' Login runs after the formula is set and before the report is handed to the viewer. Under
        ' SQL Server authentication, the stored user and password are then set on the report as
        ' well.
        Fungsi.CrDBLogin()
        CR.ReportSource = cryRpt

        If My.Settings.Authentication = "SQL Server Authentication" Then
            cryRpt.SetDatabaseLogon(My.Settings.UserID, My.Settings.Password) 'User And Password for SQL (Cr 10 & 11)
        End If
    End Sub

    Private Sub btnLayout_Click(sender As Object, e As EventArgs) Handles btnLayout.Click
        Dim p As New Process
        Dim s As New ProcessStartInfo(Replace(cryRpt.FileName, "rassdk://", ""))
        s.UseShellExecute = True
        s.WindowStyle = ProcessWindowStyle.Normal
        p.StartInfo = s
        p.Start()
    End Sub

    ''' <summary>
    ''' Same flow as the refresh button, but every formula also requires the detail BKP flag to be
    ''' True.
    ''' </summary>
    Private Sub btnBKP_Click(sender As Object, e As EventArgs) Handles btnBKP.Click
        System.Windows.Forms.Application.DoEvents()
        cryRpt.Close()
        If chkAllLocation.Checked Then
            'untuk All Location
            cryRpt.Load(Application.StartupPath & "\Report\rptSales_Produk.rpt") 'Crystal Report
        Else
            cryRpt.Load(Application.StartupPath & "\Report\rptSales_Produk_Location.rpt") 'Crystal Report
        End If


        GET_PARAMETER()
        If chkAllLocation.Checked = True And chkAllType.Checked = False Then
            If cboType.Text = "" Then
                MsgBox("Silahkan Pilih Tipe Penjualan", vbInformation)
                Exit Sub
            Else
                ' The extra spaces before AND are ignored by the formula parser.
                cryRpt.RecordSelectionFormula = "{Jual_Head.TglFaktur} IN #" & dtDari.Value.Date & "# TO #" & dtSampai.Value.Date & " 23:59:59# AND {Jual_Head.SalesType}='" & EscapeFormula(cboType.Text) & "'  AND {Jual_Detail.BKP}=True"
            End If
        ElseIf chkAllLocation.Checked = True And chkAllType.Checked = True Then
            ' With all locations and all types selected, the date range and the BKP flag are the
            ' only filters.
            cryRpt.RecordSelectionFormula = "{Jual_Head.TglFaktur} IN #" & dtDari.Value.Date & "# TO #" & dtSampai.Value.Date & " 23:59:59# AND {Jual_Detail.BKP}=True"

        ElseIf chkAllLocation.Checked = False And chkAllType.Checked = False Then
            If cboType.Text = "" Then
                MsgBox("Silahkan Pilih Tipe Penjualan", vbInformation)
                Exit Sub
            ElseIf cboLocation.Text = "" Then
                MsgBox("Silahkan Pilih Lokasi", vbInformation)
                Exit Sub
            Else
                cryRpt.RecordSelectionFormula = "{Jual_Head.TglFaktur} IN #" & dtDari.Value.Date & "# TO #" & dtSampai.Value.Date & " 23:59:59# AND {Jual_Detail.Lokasi}='" & EscapeFormula(cboLocation.Text) & "' AND {Jual_Head.SalesType}='" & EscapeFormula(cboType.Text) & "' AND {Jual_Detail.BKP}=True"
            End If
        ElseIf chkAllLocation.Checked = False And chkAllType.Checked = True Then
            If cboLocation.Text = "" Then
                MsgBox("Silahkan Pilih Lokasi", vbInformation)
                Exit Sub
            Else
                cryRpt.RecordSelectionFormula = "{Jual_Head.TglFaktur} IN #" & dtDari.Value.Date & "# TO #" & dtSampai.Value.Date & " 23:59:59# AND {Jual_Detail.Lokasi}='" & EscapeFormula(cboLocation.Text) & "'  AND {Jual_Detail.BKP}=True"
            End If
        End If

        Fungsi.CrDBLogin()
        CR.ReportSource = cryRpt

        If My.Settings.Authentication = "SQL Server Authentication" Then
            cryRpt.SetDatabaseLogon(My.Settings.UserID, My.Settings.Password) 'User And Password for SQL (Cr 10 & 11)
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the BKP button, with every formula requiring the detail BKP flag to be False
    ''' instead.
    ''' </summary>
    Private Sub btnNonBKP_Click(sender As Object, e As EventArgs) Handles btnNonBKP.Click
        System.Windows.Forms.Application.DoEvents()
        cryRpt.Close()
        If chkAllLocation.Checked Then
            'untuk All Location
            cryRpt.Load(Application.StartupPath & "\Report\rptSales_Produk.rpt") 'Crystal Report
        Else
            cryRpt.Load(Application.StartupPath & "\Report\rptSales_Produk_Location.rpt") 'Crystal Report
        End If


        GET_PARAMETER()
        If chkAllLocation.Checked = True And chkAllType.Checked = False Then
            If cboType.Text = "" Then
                MsgBox("Silahkan Pilih Tipe Penjualan", vbInformation)
                Exit Sub
            Else
                cryRpt.RecordSelectionFormula = "{Jual_Head.TglFaktur} IN #" & dtDari.Value.Date & "# TO #" & dtSampai.Value.Date & " 23:59:59# AND {Jual_Head.SalesType}='" & EscapeFormula(cboType.Text) & "'  AND {Jual_Detail.BKP}=False"
            End If
        ElseIf chkAllLocation.Checked = True And chkAllType.Checked = True Then
            ' This keeps only detail lines whose BKP flag is False within the date range.
            cryRpt.RecordSelectionFormula = "{Jual_Head.TglFaktur} IN #" & dtDari.Value.Date & "# TO #" & dtSampai.Value.Date & " 23:59:59# AND {Jual_Detail.BKP}=False"

        ElseIf chkAllLocation.Checked = False And chkAllType.Checked = False Then
            If cboType.Text = "" Then
                MsgBox("Silahkan Pilih Tipe Penjualan", vbInformation)
                Exit Sub
            ElseIf cboLocation.Text = "" Then
                MsgBox("Silahkan Pilih Lokasi", vbInformation)
                Exit Sub
            Else
                cryRpt.RecordSelectionFormula = "{Jual_Head.TglFaktur} IN #" & dtDari.Value.Date & "# TO #" & dtSampai.Value.Date & " 23:59:59# AND {Jual_Detail.Lokasi}='" & EscapeFormula(cboLocation.Text) & "' AND {Jual_Head.SalesType}='" & EscapeFormula(cboType.Text) & "' AND {Jual_Detail.BKP}=False"
            End If
        ElseIf chkAllLocation.Checked = False And chkAllType.Checked = True Then
            If cboLocation.Text = "" Then
                MsgBox("Silahkan Pilih Lokasi", vbInformation)
                Exit Sub
            Else
                cryRpt.RecordSelectionFormula = "{Jual_Head.TglFaktur} IN #" & dtDari.Value.Date & "# TO #" & dtSampai.Value.Date & " 23:59:59# AND {Jual_Detail.Lokasi}='" & EscapeFormula(cboLocation.Text) & "'  AND {Jual_Detail.BKP}=False"
            End If
        End If

        ' The same order as the other buttons applies here: login, assign the viewer source, then
        ' set the SQL logon if that authentication mode is configured.
        Fungsi.CrDBLogin()
        CR.ReportSource = cryRpt

        If My.Settings.Authentication = "SQL Server Authentication" Then
            cryRpt.SetDatabaseLogon(My.Settings.UserID, My.Settings.Password) 'User And Password for SQL (Cr 10 & 11)
        End If
    End Sub

    'Menggandakan tanda kutip agar teks aman di dalam formula Crystal
    Private Function EscapeFormula(ByVal value As String) As String
        ' Each single quote is doubled so that user text cannot end the quoted formula literal
        ' early. For example, A'B becomes A''B, which the formula reads as one quote inside the
        ' string.
        Return Replace(value, "'", "''")
    End Function
End Class
