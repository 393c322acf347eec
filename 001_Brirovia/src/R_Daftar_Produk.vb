Imports CrystalDecisions.Shared

' Product list: the active items with their prices (Report\rptDaftar_Produk.rpt), of one item type
' (Jenis) or all, handed to the viewer. Opened from MDI_Parent's btnLDaftarProduk.
Public Class R_Daftar_Produk
    Private dtJenis As New DataTable

    Private Sub R_Daftar_Produk_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Size = New Size(MDI_Parent.Width - 20, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 40)
        StyleManager.ManagerStyle = My.Settings.Style
        DTCreate("SELECT * FROM Jenis", dtJenis)
        With cboJenis
            .DataSource = dtJenis
            .DisplayMember = "NamaJenis"
            .ValueMember = "KodeJenis"
            .Text = ""
        End With
        chkAllJenis.Checked = True
    End Sub

    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        If Not chkAllJenis.Checked And cboJenis.Text = "" Then
            MsgBox("Silahkan Pilih Jenis", MsgBoxStyle.Information)
            Exit Sub
        End If
        Application.DoEvents()
        cryRpt.Close()
        cryRpt.Load(Application.StartupPath & "\Report\rptDaftar_Produk.rpt")
        cryRpt.RecordSelectionFormula = "{Barang.Status}=True" & If(chkAllJenis.Checked, "", " AND {Barang.Jenis}=" & cboJenis.SelectedValue)
        For Each p In New Dictionary(Of String, Object) From {{"Naper", Naper}, {"Alamat", Alamat}, {"Telpon", Telpon}}
            crParameterValues = New ParameterValues
            crParameterValues.Add(New ParameterDiscreteValue With {.Value = p.Value})
            cryRpt.DataDefinition.ParameterFields.Item(p.Key).ApplyCurrentValues(crParameterValues)
        Next
        CrDBLogin()
        CR.ReportSource = cryRpt
    End Sub
End Class
