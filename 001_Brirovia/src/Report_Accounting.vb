' Shows accounting reports by loading one of several Crystal Reports layouts chosen by the shared
' ReportType string. Load runs in a fixed order: it sizes and colors the window, then closes the
' previous cryRpt and loads the matching .rpt file, sometimes with a record selection formula. It
' then calls GET_PARAMETER to fill that report's parameter fields from other forms, calls
' Fungsi.CrDBLogin, and finally binds the report to the CR viewer. GET_PARAMETER must run after
' the new layout is loaded, because it reads ParameterFields from whatever cryRpt holds at that
' moment. The layout button opens the loaded report's file with its associated program.
Imports CrystalDecisions.CrystalReports.Engine

Public Class Report_Accounting
    ''' <summary>
    ''' Start and end of the reporting period. GET_PARAMETER sets both, then passes them to the
    ''' report's "Dari" and "Sampai" parameters.
    ''' </summary>
    Public Dari As Date
    Public Sampai As Date
    ''' <summary>
    ''' Sets the report-specific parameters first, then the five parameters sent for every report
    ''' type. Each block follows the same steps: look up a parameter field by name, take its
    ''' CurrentValues, add one discrete value, and apply the collection back. The names must exist
    ''' in the layout that Load picked for the same ReportType.
    ''' </summary>
    Public Sub GET_PARAMETER()
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
        ' If ReportType matches no case here, such as "Rugi Laba Periodic", Dari and Sampai keep
        ' whatever values they held before this call.
        Select Case ReportType
            Case "Jurnal Umum"
                ' Journal reports take their dates from the Jurnal_Umum form, while the other
                ' cases read them from Report_Form.
                Dari = Jurnal_Umum.dtDari.Value.Date
                ' Appending " 23:59:59" makes a string that is converted back into a Date, so the
                ' end bound covers the whole final day. For example, a picker set to 5 March gives
                ' 5 March 23:59:59.
                Sampai = Jurnal_Umum.dtSampai.Value.Date & " 23:59:59"
            Case "Neraca Saldo"
                Dari = Report_Form.dtDari.Value.Date
                Sampai = Report_Form.dtSampai.Value.Date & " 23:59:59"
            Case "Neraca Vertical"
                Dari = Report_Form.dtDari.Value.Date
                Sampai = Report_Form.dtSampai.Value.Date & " 23:59:59"

                ' The vertical balance sheet receives RL and Sum_Passiva from Report_Form, plus
                ' fixed values for Aktiva and Passiva. It gets no Sum_Aktiva, unlike the
                ' horizontal layout.
                crParameterFieldLocation = crParameterFieldDefinitions("RL")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                crParameterDiscreteValue.Value = Report_Form.RL
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                crParameterFieldLocation = crParameterFieldDefinitions("Sum_Passiva")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                crParameterDiscreteValue.Value = Report_Form.Passiva
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                crParameterFieldLocation = crParameterFieldDefinitions("Aktiva")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                ' Aktiva always receives the constant 1 and Passiva the constant 2, both here and
                ' in the horizontal case.
                crParameterDiscreteValue.Value = 1
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                crParameterFieldLocation = crParameterFieldDefinitions("Passiva")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                crParameterDiscreteValue.Value = 2
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
            Case "Rugi Laba"
                Dari = Report_Form.dtDari.Value.Date
                Sampai = Report_Form.dtSampai.Value.Date & " 23:59:59"
            Case "Rugi Laba Project"
                Dari = Report_Form.dtDari.Value.Date
                Sampai = Report_Form.dtSampai.Value.Date & " 23:59:59"
            Case "Rugi Laba Project All"
                Dari = Report_Form.dtDari.Value.Date
                Sampai = Report_Form.dtSampai.Value.Date & " 23:59:59"
            Case "Rugi Laba Divisi"
                Dari = Report_Form.dtDari.Value.Date
                Sampai = Report_Form.dtSampai.Value.Date & " 23:59:59"
            Case "Chart Rugi Laba"
                Dari = Report_Form.dtDari.Value.Date
                Sampai = Report_Form.dtSampai.Value.Date & " 23:59:59"
            Case "Buku Besar"
                Dari = Report_Form.dtDari.Value.Date
                Sampai = Report_Form.dtSampai.Value.Date & " 23:59:59"

                ' The ledger report receives the account number, account name and the opening and
                ' closing balances straight from the Buku_Besar text boxes, as text.
                crParameterFieldLocation = crParameterFieldDefinitions("NoKun")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                crParameterDiscreteValue.Value = Buku_Besar.txtNokun.Text
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                crParameterFieldLocation = crParameterFieldDefinitions("NaKun")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                crParameterDiscreteValue.Value = Buku_Besar.txtNakun.Text
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                crParameterFieldLocation = crParameterFieldDefinitions("Saldo_Awal")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                crParameterDiscreteValue.Value = Buku_Besar.txtAwal.Text
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                crParameterFieldLocation = crParameterFieldDefinitions("Saldo_Akhir")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                crParameterDiscreteValue.Value = Buku_Besar.txtSaldo.Text
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
            Case "Neraca Horizontal"
                Dari = Report_Form.dtDari.Value.Date
                Sampai = Report_Form.dtSampai.Value.Date & " 23:59:59"

                ' The horizontal balance sheet receives the same fixed Aktiva and Passiva values
                ' as the vertical one, plus RL and both column totals.
                crParameterFieldLocation = crParameterFieldDefinitions("Aktiva")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                crParameterDiscreteValue.Value = 1
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                crParameterFieldLocation = crParameterFieldDefinitions("Passiva")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                crParameterDiscreteValue.Value = 2
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                crParameterFieldLocation = crParameterFieldDefinitions("RL")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                crParameterDiscreteValue.Value = Report_Form.RL
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                crParameterFieldLocation = crParameterFieldDefinitions("Sum_Aktiva")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                crParameterDiscreteValue.Value = Report_Form.Aktiva
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                crParameterFieldLocation = crParameterFieldDefinitions("Sum_Passiva")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                crParameterDiscreteValue.Value = Report_Form.Passiva
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        End Select

        ' These five parameters are set for every ReportType, so each layout loaded in Report_Load
        ' has to define Dari, Sampai, Naper, Alamat and Telpon.
        crParameterFieldLocation = crParameterFieldDefinitions("Dari")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Dari
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Sampai")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Sampai
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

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
    End Sub
    ''' <summary>
    ''' Prepares the viewer in a set order: size and style, then report selection, then parameters,
    ''' then database login, then binding.
    ''' </summary>
    Private Sub Report_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' Fits the window inside the parent's area below the ribbon and above the status strip.
        ' For example, a 1200×800 parent with a 150-high ribbon and a 22-high status strip gives a
        ' 1180×588 form.
        Me.Size = New Size(MDI_Parent.Width - 20, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 40)

        StyleManager.ManagerStyle = My.Settings.Style
        ' Each saved style index from 0 to 9 gets a matching background color. Any other value
        ' leaves BackColor unchanged.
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

        Select Case ReportType
            Case "Jurnal Umum"
                ' Closing the previous document before replacing it releases that report before
                ' the new layout is loaded.
                cryRpt.Close()
                cryRpt = New ReportDocument
                cryRpt.Load(Application.StartupPath & "\Report\rptJurnal.rpt")
                ' Crystal date literals sit between # marks. The upper bound is the end date at
                ' 23:59:59, so journal entries from the whole final day are included.
                cryRpt.RecordSelectionFormula = "{Jurnal_Head.Tanggal} IN #" & Jurnal_Umum.dtDari.Value.Date & "# TO #" & Jurnal_Umum.dtSampai.Value.Date & " 23:59:59#"
            Case "Buku Besar"
                cryRpt.Close()
                cryRpt = New ReportDocument
                cryRpt.Load(Application.StartupPath & "\Report\rpt_BukuBesar.rpt")
                ' Filters ledger lines by date range and by one account code. Doubling single
                ' quotes keeps the code intact inside the quoted literal, so O'Neil becomes
                ' O''Neil.
                cryRpt.RecordSelectionFormula = "{Jurnal_Detail.Tanggal} IN #" & Buku_Besar.dtDari.Value.Date & "# TO #" & Buku_Besar.dtSampai.Value.Date & " 23:59:59# AND {Jurnal_Detail.KodeAkun}='" & Replace(Buku_Besar.txtNokun.Text, "'", "''") & "'"
            Case "Neraca Saldo"
                cryRpt.Close()
                cryRpt = New ReportDocument
                cryRpt.Load(Application.StartupPath & "\Report\rpt_Neraca_Saldo.rpt")
            Case "Neraca Horizontal"
                cryRpt.Close()
                cryRpt = New ReportDocument
                cryRpt.Load(Application.StartupPath & "\Report\rpt_Neraca.rpt")
            Case "Neraca Vertical"
                cryRpt.Close()
                cryRpt = New ReportDocument
                cryRpt.Load(Application.StartupPath & "\Report\rpt_Neraca_Vertical.rpt")
            Case "Rugi Laba"
                cryRpt.Close()
                cryRpt = New ReportDocument
                cryRpt.Load(Application.StartupPath & "\Report\rpt_Neraca_RL.rpt")
            Case "Rugi Laba Periodic"
                cryRpt.Close()
                cryRpt = New ReportDocument
                cryRpt.Load(Application.StartupPath & "\Report\rpt_Neraca_RL_Periodic.rpt")
            Case "Chart Rugi Laba"
                cryRpt.Close()
                cryRpt = New ReportDocument
                cryRpt.Load(Application.StartupPath & "\Report\rpt_Neraca_RL_Graph.rpt")
            Case "Rugi Laba Project"
                ' The project cases close and reload the existing cryRpt object instead of
                ' creating a new ReportDocument.
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rpt_RL_Project.rpt")
                ' Limits the report to one project code, with single quotes doubled in the same
                ' way as the account filter.
                cryRpt.RecordSelectionFormula = "{Q_Project.Kode} ='" & Replace(Report_Form.FilterProyek, "'", "''") & "'"

                ' Clearing the filter after use stops a later "Rugi Laba Project" load from
                ' reusing the old project code.
                Report_Form.FilterProyek = ""
            Case "Rugi Laba Project All"
                cryRpt.Close()
                ' Uses the same layout as the single-project case but sets no selection formula,
                ' so every project's rows are reported.
                cryRpt.Load(Application.StartupPath & "\Report\rpt_RL_Project.rpt")
            Case "Rugi Laba Divisi"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rpt_RL_Divisi.rpt")
        End Select
        ' Parameters are applied only after the Select Case above, because GET_PARAMETER reads the
        ' fields of the newly loaded document.
        GET_PARAMETER()
        Fungsi.CrDBLogin()
        ' The report is bound last, after parameters and login are set, so the viewer starts with
        ' a fully configured document.
        CR.ReportSource = cryRpt
    End Sub

    Private Sub btnLayout_Click(sender As Object, e As EventArgs) Handles btnLayout.Click
        Dim Rpt As New Process()
        Dim PSI As New ProcessStartInfo(Replace(cryRpt.FileName, "rassdk://", ""))
        ' Shell execution lets Windows open the .rpt file with whatever program is associated with
        ' that file type.
        PSI.UseShellExecute = True
        PSI.WindowStyle = ProcessWindowStyle.Normal
        Rpt.StartInfo = PSI
        Rpt.Start()
    End Sub
End Class
