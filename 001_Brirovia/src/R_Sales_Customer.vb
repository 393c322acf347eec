Imports System.Data.SqlClient
Imports CrystalDecisions.Shared

' Sales per customer: Report\rptSales_Customer.rpt for the period, for one customer and/or one item
' when their codes are filled (all otherwise), handed to the viewer. Find_Customer and Find_Barang
' ("Sales Customer") fill the codes. Opened from MDI_Parent.
Public Class R_Sales_Customer
    Private Sub R_Sales_Customer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Size = New Size(MDI_Parent.Width - 20, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 40)
        StyleManager.ManagerStyle = My.Settings.Style
        dtDari.Value = GetFirstDayOfMonth(Date.Today)
        dtSampai.Value = Date.Today
    End Sub

    ''' <summary>Shows the name of the customer in txtKodeCustomer, or warns when there is none.</summary>
    Public Sub CEK_Customer()
        Dim cmd As New SqlCommand("SELECT Nama FROM Customer WHERE Kode=@Kode")
        cmd.Parameters.AddWithValue("@Kode", txtKodeCustomer.Text)
        Dim Nama As Object = ExecuteScalarSafe(cmd)
        txtNamaCustomer.Text = If(Nama Is Nothing, "", Nama.ToString)
        If Nama Is Nothing Then MsgBox("Customer dengan kode " & txtKodeCustomer.Text & " tidak ditemukan. Tekan F5 untuk mencari", MsgBoxStyle.Exclamation)
    End Sub

    Private Sub txtKodeCustomer_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKodeCustomer.KeyDown
        If e.KeyCode = Keys.Enter And txtKodeCustomer.Text <> "" Then CEK_Customer()
        If e.KeyCode = Keys.F5 Then btnCariCustomer.PerformClick()
    End Sub

    Private Sub txtKodeBarang_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKodeBarang.KeyDown
        If e.KeyCode = Keys.F5 Then btnCariBarang.PerformClick()
    End Sub

    Private Sub btnCariCustomer_Click(sender As Object, e As EventArgs) Handles btnCariCustomer.Click
        With Find_Customer
            .Status = "Sales Customer"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnCariBarang_Click(sender As Object, e As EventArgs) Handles btnCariBarang.Click
        With Find_Barang
            .Lokasi = My.Settings.Location
            .Status = "Sales Customer"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        Application.DoEvents()
        cryRpt.Close()
        cryRpt.Load(Application.StartupPath & "\Report\rptSales_Customer.rpt")
        Dim Formula As String = "{Jual_Head_Detail.TglFak} IN #" & dtDari.Value.Date & "# TO #" & dtSampai.Value.Date & " 23:59:59#"
        If txtKodeCustomer.Text <> "" Then Formula &= " AND {Jual_Head_Detail.Customer}='" & Replace(txtKodeCustomer.Text, "'", "''") & "'"
        If txtKodeBarang.Text <> "" Then Formula &= " AND {Jual_Head_Detail.KodeBrg}='" & Replace(txtKodeBarang.Text, "'", "''") & "'"
        cryRpt.RecordSelectionFormula = Formula
        For Each p In New Dictionary(Of String, Object) From {{"Naper", Naper}, {"Alamat", Alamat}, {"Telpon", Telpon}, {"Dari", dtDari.Value.Date}, {"Sampai", dtSampai.Value.Date.AddDays(1).AddSeconds(-1)}}
            crParameterValues = New ParameterValues
            crParameterValues.Add(New ParameterDiscreteValue With {.Value = p.Value})
            cryRpt.DataDefinition.ParameterFields.Item(p.Key).ApplyCurrentValues(crParameterValues)
        Next
        CrDBLogin()
        CR.ReportSource = cryRpt
    End Sub
End Class
