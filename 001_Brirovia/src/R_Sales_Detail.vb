Imports CrystalDecisions.Shared

' Sales detail: every sales line of the period (Report\rptSales_Detail.rpt), of one sales type
' (POS / Faktur / NonPPN) or all, at this location unless several locations are kept, handed to
' the viewer. Opened from MDI_Parent.
Public Class R_Sales_Detail
    Private Sub R_Sales_Detail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Size = New Size(MDI_Parent.Width - 20, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 40)
        StyleManager.ManagerStyle = My.Settings.Style
        dtDari.Value = GetFirstDayOfMonth(Date.Today)
        dtSampai.Value = Date.Today
        cboType.Items.AddRange({"POS", "Faktur"})
        If My.Settings.PPN Then cboType.Items.Add("NonPPN")
        chkAllType.Checked = True
    End Sub

    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        If Not chkAllType.Checked And cboType.Text = "" Then
            MsgBox("Silahkan Pilih Tipe Penjualan", vbInformation)
            Exit Sub
        End If
        Application.DoEvents()
        cryRpt.Close()
        cryRpt.Load(Application.StartupPath & "\Report\rptSales_Detail.rpt")
        Dim Formula As String = "{Jual_Head_Detail.TglFak} IN #" & dtDari.Value.Date & "# TO #" & dtSampai.Value.Date & " 23:59:59#"
        If Not My.Settings.MultiLocation Then Formula &= " AND {Jual_Head_Detail.Lokasi}='" & My.Settings.Location & "'"
        If Not chkAllType.Checked Then Formula &= " AND {Jual_Head_Detail.SalesType}='" & Replace(cboType.Text, "'", "''") & "'"
        cryRpt.RecordSelectionFormula = Formula
        For Each p In New Dictionary(Of String, Object) From {{"Naper", Naper}, {"Alamat", Alamat}, {"Telpon", Telpon}, {"Dari", dtDari.Value.Date}, {"Sampai", dtSampai.Value.Date.AddDays(1).AddSeconds(-1)}, {"Tipe", If(chkAllType.Checked, "POS dan Faktur", cboType.Text)}}
            crParameterValues = New ParameterValues
            crParameterValues.Add(New ParameterDiscreteValue With {.Value = p.Value})
            cryRpt.DataDefinition.ParameterFields.Item(p.Key).ApplyCurrentValues(crParameterValues)
        Next
        CrDBLogin()
        CR.ReportSource = cryRpt
    End Sub
End Class
