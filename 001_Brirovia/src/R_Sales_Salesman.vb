' Builds per-salesman sales reports from a chosen date range and either one salesman or all of
' them. The Process button empties the staging tables Salesman_JualHead and Salesman_Piutang, then
' refills them from JualHead and Piutang for the date range, moving the progress bar PB to 100 in
' four steps of 25. The Preview, Head and Detail buttons each load a Crystal report file into the
' shared cryRpt, fill its parameters through GET_PARAMETER, add a salesman filter when needed, log
' in and show the report in CR. Changing either date disables those buttons until Process runs
' again.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient

Public Class R_Sales_Salesman
    ''' <summary>
    ''' Needs cryRpt to be loaded first with a report that defines the parameters Naper, Alamat,
    ''' Telpon, Dari, Sampai and Tipe. Each block reuses the same shared crParameter variables: it
    ''' takes the parameter's current values, adds one discrete value and applies the collection
    ''' back to the report.
    ''' </summary>
    Public Sub GET_PARAMETER()
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
        'NAMA PERUSAHAAN'
        crParameterFieldLocation = crParameterFieldDefinitions("Naper")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue()
        crParameterDiscreteValue.Value = Naper
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        'ALAMAT'
        crParameterFieldLocation = crParameterFieldDefinitions("Alamat")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue()
        crParameterDiscreteValue.Value = Alamat
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        'TELPON'
        crParameterFieldLocation = crParameterFieldDefinitions("Telpon")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue()
        crParameterDiscreteValue.Value = Telpon
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        'Awal Tanggal'
        crParameterFieldLocation = crParameterFieldDefinitions("Dari")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue()
        crParameterDiscreteValue.Value = dtDari.Value.Date
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        'SAMPAI Tanggal'
        crParameterFieldLocation = crParameterFieldDefinitions("Sampai")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue()
        ' The value is a string, not a date: the end date's text with " 23:59:59" appended, so the
        ' report header shows the whole end day. The date part follows the current culture's date
        ' format.
        crParameterDiscreteValue.Value = dtSampai.Value.Date & " 23:59:59"
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        'Jenis'
        If chkAllType.Checked = True Then
            crParameterFieldLocation = crParameterFieldDefinitions("Tipe")
            crParameterValues = crParameterFieldLocation.CurrentValues
            crParameterDiscreteValue = New ParameterDiscreteValue()
            crParameterDiscreteValue.Value = "Semua Salesman"
            crParameterValues.Add(crParameterDiscreteValue)
            crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        Else
            crParameterFieldLocation = crParameterFieldDefinitions("Tipe")
            crParameterValues = crParameterFieldLocation.CurrentValues
            crParameterDiscreteValue = New ParameterDiscreteValue()
            crParameterDiscreteValue.Value = cboSalesman.Text
            crParameterValues.Add(crParameterDiscreteValue)
            crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        End If
    End Sub
    ''' <summary>
    ''' If the query fails, the error is handled and the combo is still bound to whatever dtSalesman
    ''' holds.
    ''' </summary>
    Sub SELECT_Salesman()
        Try
            DTCreate("Select * From Salesman", dtSalesman)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
        With cboSalesman
            ' With more than 10 salesmen the designer's drop-down style is kept. With 10 or fewer,
            ' the combo is locked to DropDownList, so only listed names can be picked.
            If dtSalesman.Rows.Count > 10 Then
            Else
                .DropDownStyle = ComboBoxStyle.DropDownList
            End If
            .DataSource = dtSalesman
            .DisplayMember = "Salesman"
            .ValueMember = "Salesman"
        End With
    End Sub
    ''' <summary>
    ''' Each table is cleared in its own Try, so a failure on the first still lets the second run.
    ''' Together these add 50 to PB, and Copy adds the other 50.
    ''' </summary>
    Sub Delete()
        Dim CMD As New SqlClient.SqlCommand
        With CMD
            Try
                .CommandText = "Delete FROM Salesman_JualHead"
                ExecuteNonQuerySafe(CMD, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
            PB.Value += 25
            Try
                .CommandText = "Delete FROM Salesman_Piutang"
                ExecuteNonQuerySafe(CMD, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
            PB.Value += 25
        End With
    End Sub
    Sub Copy()
        Dim CMD As New SqlClient.SqlCommand
        With CMD
            ' Both bounds are dates at midnight. @Sampai is midnight after the end day, so the
            ' whole end day is included and the upper bound itself is excluded.
            .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
            ' Example: Dari 1 March and Sampai 31 March give @Sampai of 1 April 00:00, so every
            ' invoice on 31 March is copied.
            .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date.AddDays(1))
            Try
                .CommandText = "DROP Table [dbo].[Salesman_JualHead]"
                ExecuteNonQuerySafe(CMD, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                .CommandText = "SELECT * INTO Salesman_JualHead FROM JualHead" &
                " WHERE TglFaktur >= @Dari AND TglFaktur < @Sampai"
                ExecuteNonQuerySafe(CMD, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
            PB.Value += 25
            Try
                .CommandText = "DROP Table [dbo].[Salesman_Piutang]"
                ExecuteNonQuerySafe(CMD, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                .CommandText = "SELECT * INTO Salesman_Piutang FROM Piutang" &
                " WHERE TglFaktur >= @Dari AND TglFaktur < @Sampai"
                ExecuteNonQuerySafe(CMD, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
            PB.Value += 25
        End With
    End Sub

    Private Sub Stock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fills the MDI parent's height minus the ribbon, the status strip and a 40-pixel margin,
        ' and its width minus 20.
        Me.Size = New Size(MDI_Parent.Width - 20, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 40)

        StyleManager.ManagerStyle = My.Settings.Style
        ' Style values 0 to 9 each pick a back color. Any other value leaves the current color.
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

        ' Green Doted is tiled and the other images are stretched. An unknown theme name leaves
        ' the background image unchanged.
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

        ' The report buttons start disabled, so no report can be shown before Process has filled
        ' the staging tables.
        SELECT_Salesman()
        chkAllType.Checked = False

        btnPreview.Enabled = False
        btnHead.Enabled = False
        btnDetail.Enabled = False
    End Sub

    ''' <summary>
    ''' Loads the summary report and, for a single salesman, filters on Salesman.Salesman. Single
    ''' quotes are doubled so a name containing an apostrophe stays inside the Crystal string
    ''' literal.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Application.DoEvents()
        cryRpt.Close()
        cryRpt.Load(Application.StartupPath & "\Report\rptSales_Salesman.rpt")
        GET_PARAMETER()
        If chkAllType.Checked = False Then
            If cboSalesman.Text = "" Then
                MsgBox("Silahkan Pilih Salesman", MsgBoxStyle.Information)
                ' Leaves before CrDBLogin, so the viewer is not given the newly loaded report.
                Exit Sub
            Else
                cryRpt.RecordSelectionFormula = "{Salesman.Salesman}='" & Replace(cboSalesman.Text, "'", "''") & "'"
            End If
        End If
        ' Database login happens before the report is handed to the viewer, which is when it is
        ' rendered.
        CrDBLogin()
        CR.ReportSource = cryRpt
    End Sub

    Private Sub btnProcess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProcess.Click
        ' DoEvents lets the wait cursor appear before the blocking SQL work. Delete must run
        ' before Copy. The buttons are enabled afterward even if a step failed, because those
        ' errors are caught inside.
        PB.Value = 0
        Cursor = Cursors.WaitCursor
        Application.DoEvents()
        Delete()
        Copy()
        Cursor = Cursors.Default
        btnPreview.Enabled = True
        btnHead.Enabled = True
        btnDetail.Enabled = True
    End Sub

    Private Sub dtDari_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtDari.ValueChanged
        ' A new date makes the staging tables out of date, so the reports stay disabled until
        ' Process is run again.
        btnPreview.Enabled = False
        btnHead.Enabled = False
        btnDetail.Enabled = False
    End Sub

    Private Sub dtSampai_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtSampai.ValueChanged
        btnPreview.Enabled = False
        btnHead.Enabled = False
        btnDetail.Enabled = False
    End Sub

    Private Sub btnDetail_Click(sender As Object, e As EventArgs) Handles btnDetail.Click
        Application.DoEvents()
        cryRpt.Close()
        cryRpt.Load(Application.StartupPath & "\Report\rptSales_Salesman_Detail.rpt")
        GET_PARAMETER()
        If chkAllType.Checked = False Then
            If cboSalesman.Text = "" Then
                MsgBox("Silahkan Pilih Salesman", MsgBoxStyle.Information)
                Exit Sub
            Else
                ' The detail report filters on the Salesman column of JualDetail instead.
                cryRpt.RecordSelectionFormula = "{JualDetail.Salesman}='" & Replace(cboSalesman.Text, "'", "''") & "'"
            End If
        End If
        CrDBLogin()
        CR.ReportSource = cryRpt
    End Sub

    Private Sub btnHead_Click(sender As Object, e As EventArgs) Handles btnHead.Click
        Application.DoEvents()
        cryRpt.Close()
        cryRpt.Load(Application.StartupPath & "\Report\rptSales_Salesman_Head.rpt")
        GET_PARAMETER()
        If chkAllType.Checked = False Then
            If cboSalesman.Text = "" Then
                MsgBox("Silahkan Pilih Salesman", MsgBoxStyle.Information)
                Exit Sub
            Else
                ' Only this report also limits TglFaktur to the range, from the start date up to
                ' the end day's 23:59:59, written as Crystal # date literals in culture date
                ' format. This happens only for a single salesman; with all salesmen ticked, no
                ' filter is set here.
                cryRpt.RecordSelectionFormula = "{JualHead.Salesman}='" & Replace(cboSalesman.Text, "'", "''") & "' AND {JualHead.TglFaktur} IN #" & dtDari.Value.Date & "# TO #" & dtSampai.Value.Date & " 23:59:59#"
            End If
        End If
        CrDBLogin()
        CR.ReportSource = cryRpt
    End Sub

    Private Sub btnLayout_Click(sender As Object, e As EventArgs) Handles btnLayout.Click
        Dim myProc As New Process
        Dim myProcInf As New ProcessStartInfo(Replace(cryrpt.FileName, "rassdk://", ""))
        myProcInf.UseShellExecute = True
        myProcInf.WindowStyle = ProcessWindowStyle.Normal
        myProc.StartInfo = myProcInf
        myProc.Start()
        myProc.Dispose()
    End Sub
End Class
