Imports CrystalDecisions.Shared
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("Brirovia.Reports.Tests")>

' The generic report window. MDI items and report forms set lblReport (= ReportType), show it and
' click btnPreview; the preview loads Report\<name>.rpt with a record selection formula built from
' the period (its own or that of the report form that opened it) and the code in grpDetail, sets
' the Dari/Sampai and company parameters and hands the report to the viewer.
Public Class Reports
    Public Dari As Date
    Public Sampai As Date

    Private Sub Reports_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Size = New Size(MDI_Parent.Width - 20, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 40)
        StyleManager.ManagerStyle = My.Settings.Style
        dtDari.Value = GetFirstDayOfMonth(Date.Today)
        dtSampai.Value = Date.Today
    End Sub

    ' "{field} IN #Dari# TO #Sampai 23:59:59#": the period, its last day taken whole.
    Private Function Periode(field As String) As String
        Return "{" & field & "} IN #" & Dari & "# TO #" & Sampai & " 23:59:59#"
    End Function

    ' "{field}='code'", the quotes in the code doubled.
    Private Function Sama(field As String, code As String) As String
        Return "{" & field & "}='" & Replace(code, "'", "''") & "'"
    End Function

    ' " AND {field}='code'", or nothing when no code is given (all codes).
    Private Function Dengan(field As String, code As String) As String
        Return If(code = "", "", " AND " & Sama(field, code))
    End Function

    ' Takes the period of the report form that opened this window.
    Private Sub Ambil(d1 As DateTimePicker, d2 As DateTimePicker)
        dtDari.Value = d1.Value.Date
        dtSampai.Value = d2.Value.Date
        Dari = dtDari.Value.Date
        Sampai = dtSampai.Value.Date
    End Sub

    Private Sub SET_PARAMETER(name As String, value As Object)
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
        crParameterFieldLocation = crParameterFieldDefinitions.Item(name)
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue()
        crParameterDiscreteValue.Value = value
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
    End Sub

    ''' <summary>The report must define parameters named "Dari" and "Sampai".</summary>
    Public Sub GET_PARAMETER_DATE()
        SET_PARAMETER("Dari", Dari)
        SET_PARAMETER("Sampai", Sampai)
    End Sub

    ''' <summary>The report must define parameters named "Naper", "Alamat" and "Telpon".</summary>
    Public Sub GET_PARAMETER()
        SET_PARAMETER("Naper", Naper)
        SET_PARAMETER("Alamat", Alamat)
        SET_PARAMETER("Telpon", Telpon)
    End Sub

    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        ReportType = lblReport.Text
        Dari = dtDari.Value.Date
        Sampai = dtSampai.Value.Date
        Dim Rpt As String, Formula As String = ""
        Dim Kode As String = txtKode.Text.Trim
        Select Case ReportType
            Case "Customers_Detail", "Supplier_Detail", "Periodic Sales Consigment Per Consignor", "Periodic Sales Consigment Sumaries Per Consignor", "Stock Consigment", "Stock Consigment Max"
                If Kode = "" Then
                    MsgBox("Silahkan Isi Kode atau tekan F5 untuk Mencari", MsgBoxStyle.Information)
                    grpDetail.Visible = True
                    txtKode.Select()
                    Exit Sub
                End If
        End Select
        Select Case ReportType
            Case "Periodic Piutang" : Rpt = "rptPiutang" : Formula = Periode("Piutang.TglFaktur")
            Case "Periodic Hutang" : Rpt = "rptHutang" : Formula = Periode("Hutang.TglFaktur")
            Case "Piutang Jatuh Tempo" : Rpt = "rptPiutang_Jatuh_Tempo" : Formula = "{Jual_Head.Sisa_Faktur}>0 AND {Jual_Head.JTempo}<=#" & Dari & " 23:59:59#"
            Case "Hutang Jatuh Tempo" : Rpt = "rptHutang_Jatuh_Tempo" : Formula = "{Beli_Head.Sisa_Faktur}>0 AND {Beli_Head.JTempo}<=#" & Dari & " 23:59:59#"
            Case "CustomersPiutang" : Rpt = "rptCustomer_Piutang" : Formula = "{Customer_Periodic.Piutang}<>0"
            Case "SuppliersHutang" : Rpt = "rptSupplier_Hutang" : Formula = "{Supplier_Detail.Saldo}<>0"
            Case "Customers" : Rpt = "rptCustomer"
            Case "Suppliers" : Rpt = "rptSupplier"
            Case "Customers_Detail" : Rpt = "rptCustomer_Detail" : Formula = Sama("Customer_Detail.Kode", Kode)
            Case "Supplier_Detail" : Rpt = "rptSupplier_Detail" : Formula = Sama("Supplier_Detail.Kode", Kode)
            Case "Daftar Anggota" : Rpt = "rptAnggota"
            Case "Sales Return" : Rpt = "rptSales_Return" : Formula = Periode("ReturJualHead.Tanggal")
            Case "Purchase Return" : Rpt = "rptPurchase_Return" : Formula = Periode("ReturBeliHead.Tanggal")
            Case "Atur Stock" : Rpt = "rptStock_Atur" : Formula = Periode("AturStock.Tanggal")
            Case "RL_By_HPP" : Rpt = "rptLR_By_HPP" : Formula = Periode("LR_By_HPP.Tanggal")
            Case "Biaya Operasional" : Rpt = "rptBiaya_Operasional" : Formula = Periode("Jurnal_Kasir.Tgl_Trx")
            Case "Periodic Purchase" : Rpt = "rptPurchase_Detail" : Formula = Periode("Beli_Detail.TglFak")
            Case "Periodic Purchase Head" : Rpt = "rptPurchase_Head" : Formula = Periode("Beli_Head.TglFaktur")
            Case "Periodic Sales Consigment" : Rpt = "rptSales_Consigment" : Formula = Periode("Jual_Detail.TglFak") & " AND {Barang.Consignor}<>''"
            Case "Periodic Sales Consigment Per Consignor" : Rpt = "rptSales_Consigment_Consignor" : Formula = Periode("Jual_Detail.TglFak") & Dengan("Barang.Consignor", Kode)
            Case "Periodic Sales Consigment Sumaries Per Consignor" : Rpt = "rptSales_Consigment_Sumaries" : Formula = Periode("Jual_Detail.TglFak") & Dengan("Barang.Consignor", Kode)
            Case "Stock Consigment" : Rpt = "rptStock_Consigment" : Formula = Sama("Lokasi_Stock_Sales.Consignor", Kode)
            Case "Stock Consigment Max" : Rpt = "rptStock_Consigment_Max" : Formula = Sama("Lokasi_Stock_Sales.Consignor", Kode)
            Case "Periodic Sales Per Kasir Header" : Rpt = "rptSales_Kasir_Head" : Formula = Periode("Jual_Head_Detail.TglFaktur")
            Case "Periodic Sales Per Kasir Detail" : Rpt = "rptSales_Kasir_Detail" : Formula = Periode("Jual_Detail.TglFak")
            Case "Penggunaan Point" : Rpt = "rptPoint_Use" : Formula = Periode("PStock_Detail.Tanggal") & " AND {PStock_Detail.Point_Used}>0"
            Case "Stock Kritis" : Rpt = "rptStock_Kritis" : Formula = "{Stock_Kritis.Stock}<{Stock_Kritis.Stock_Minimum}"
            Case "Periodic Purchase Per Item"
                Ambil(Purchase_Itemized.dtDari, Purchase_Itemized.dtSampai)
                Rpt = "rptPurchase_Itemized" : Formula = Periode("Beli_Detail.TglFak") & Dengan("Beli_Detail.KodeBrg", Purchase_Itemized.txtKodeBarang.Text)
            Case "Periodic Purchase Per Supplier"
                Ambil(Purchase_Supplier.dtDari, Purchase_Supplier.dtSampai)
                Rpt = "rptPurchase_Supplier" : Formula = Periode("Beli_Head.TglFaktur") & Dengan("Beli_Head.Supplier", Purchase_Supplier.txtKodeSupplier.Text)
            Case "Sales Return Per Item"
                Ambil(Sales_Return_Itemized.dtDari, Sales_Return_Itemized.dtSampai)
                Rpt = "rptSales_Return_Itemized" : Formula = Periode("ReturJual.Tanggal") & Dengan("ReturJual.KodeBrg", Sales_Return_Itemized.txtKodeBarang.Text)
            Case "Purchase Return Per Item"
                Ambil(Purchase_Return_Itemized.dtDari, Purchase_Return_Itemized.dtSampai)
                Rpt = "rptPurchase_Return_Itemized" : Formula = Periode("ReturBeli.Tanggal") & Dengan("ReturBeli.KodeBrg", Purchase_Return_Itemized.txtKodeBarang.Text)
            Case "Stock Atur Per Item"
                Ambil(Stock_Atur_Itemized.dtDari, Stock_Atur_Itemized.dtSampai)
                Rpt = "rptStock_Atur_Itemized" : Formula = Periode("AturStock.Tanggal") & Dengan("AturStock.KodeBrg", Stock_Atur_Itemized.txtKodeBarang.Text)
            Case "Periodic Sales Per Item", "Periodic Sales Per Item Group By Customer"
                Ambil(Sales_Itemized.dtDari, Sales_Itemized.dtSampai)
                Rpt = If(ReportType = "Periodic Sales Per Item", "rptSales_Per_Item", "rptSales_Per_Item_Customer")
                Formula = Periode("Jual_Head_Detail.TglFak") & Dengan("Jual_Head_Detail.KodeBrg", Sales_Itemized.txtKodeBarang.Text)
            Case "Periodic Sales Per Jenis"
                Ambil(Sales_Jenis.dtDari, Sales_Jenis.dtSampai)
                Rpt = "rptSales_Jenis" : Formula = Periode("Jual_Detail.TglFak")
                If Not Sales_Jenis.chkAll.Checked And Sales_Jenis.txtKodeJenis.Text <> "" Then Formula &= " AND {Jual_Detail.Jenis}=" & Val(Sales_Jenis.txtKodeJenis.Text)
            Case "Periodic Sales Per User", "Periodic Sales Per User Header", "Periodic Sales Per User Sumaries", "Rekap Sales User"
                Ambil(R_Sales_User.dtDari, R_Sales_User.dtSampai)
                Dim User As String = If(R_Sales_User.txtKodeUser.Text = "Z_TOTAL", "", R_Sales_User.txtKodeUser.Text)
                Select Case ReportType
                    Case "Periodic Sales Per User" : Rpt = "rptSales_User" : Formula = Periode("Jual_Detail.TglFak") & Dengan("Jual_Detail.UserID", User)
                    Case "Periodic Sales Per User Header" : Rpt = "rptSales_User_Head" : Formula = Periode("Jual_Head_Detail.TglFaktur") & Dengan("Jual_Head_Detail.UserID", User)
                    Case "Periodic Sales Per User Sumaries" : Rpt = "rptSales_User_Sumaries" : Formula = If(User = "", "", Sama("Sales_User.User_ID", User))
                    Case Else : Rpt = "rptSales_User_Rekap" : Formula = Periode("Sales_User_Rekap.Tgl") & Dengan("Sales_User_Rekap.User_ID", User)
                End Select
            Case "Top Sales"
                Ambil(R_Sales_Top.dtDari, R_Sales_Top.dtSampai)
                Rpt = If(R_Sales_Top.rdoHarga.Checked, "rptSales_Top_Harga", If(R_Sales_Top.rdoLaba.Checked, "rptSales_Top_Laba", "rptSales_Top_Qty"))
            Case Else
                MsgBox("Laporan " & ReportType & " tidak tersedia.", MsgBoxStyle.Information)
                Exit Sub
        End Select
        Application.DoEvents()
        cryRpt.Close()
        cryRpt.Load(Application.StartupPath & "\Report\" & Rpt & ".rpt")
        cryRpt.RecordSelectionFormula = Formula
        GET_PARAMETER_DATE()
        GET_PARAMETER()
        CrDBLogin()
        CR.ReportSource = cryRpt
    End Sub

    Private Sub txtKode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKode.KeyDown
        If e.KeyCode = Keys.Enter Then btnPreview.PerformClick()
        If e.KeyCode = Keys.F5 Then btnCari.PerformClick()
    End Sub

    ' Customers come from Find_Customer; suppliers and consignors from Find_Supplier. Both put the
    ' code back here and preview.
    Private Sub btnCari_Click(sender As Object, e As EventArgs) Handles btnCari.Click
        If lblReport.Text = "Customers_Detail" Then
            Find_Customer.Status = "Customers_Detail"
            Find_Customer.MdiParent = MDI_Parent
            Find_Customer.Show()
            Find_Customer.Focus()
        Else
            Find_Supplier.Status = "Supplier_Detail"
            Find_Supplier.MdiParent = MDI_Parent
            Find_Supplier.Show()
            Find_Supplier.Focus()
        End If
    End Sub

    Private Sub btnLayout_Click(sender As Object, e As EventArgs) Handles btnLayout.Click
        Process.Start(New ProcessStartInfo(Replace(cryRpt.FileName, "rassdk://", "")) With {.UseShellExecute = True})
    End Sub
End Class
