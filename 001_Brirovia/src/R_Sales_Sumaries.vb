Imports CrystalDecisions.Shared

' Sales summaries: the sales invoices of the period with their totals, discounts and payments
' (Report\rptSales_Sumaries.rpt), handed to the viewer. Opened from MDI_Parent.
Public Class R_Sales_Sumaries
    Private Sub R_Sales_Sumaries_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Size = New Size(MDI_Parent.Width - 20, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 40)
        StyleManager.ManagerStyle = My.Settings.Style
        dtDari.Value = GetFirstDayOfMonth(Date.Today)
        dtSampai.Value = Date.Today
    End Sub

    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        Application.DoEvents()
        cryRpt.Close()
        cryRpt.Load(Application.StartupPath & "\Report\rptSales_Sumaries.rpt")
        cryRpt.RecordSelectionFormula = "{Jual_Head.TglFaktur} IN #" & dtDari.Value.Date & "# TO #" & dtSampai.Value.Date & " 23:59:59#"
        For Each p In New Dictionary(Of String, Object) From {{"Naper", Naper}, {"Alamat", Alamat}, {"Telpon", Telpon}, {"Dari", dtDari.Value.Date}, {"Sampai", dtSampai.Value.Date.AddDays(1).AddSeconds(-1)}}
            crParameterValues = New ParameterValues
            crParameterValues.Add(New ParameterDiscreteValue With {.Value = p.Value})
            cryRpt.DataDefinition.ParameterFields.Item(p.Key).ApplyCurrentValues(crParameterValues)
        Next
        CrDBLogin()
        CR.ReportSource = cryRpt
    End Sub
End Class
