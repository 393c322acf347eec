' Penjualan Salesman after a POS sale by a salesman: the report window refills its copies Salesman_JualHead and
' Salesman_Piutang for the dates, and its detail report selects the sale's lines on JualDetail.Salesman.
<Collection("sales")>
Public Class SalesmanTests
    Private ReadOnly fx As SalesFixture

    Public Sub New(f As SalesFixture)
        fx = f
        fx.Answer("OK")
        fx.Messages.Clear()
        App.MDI_Parent.Read_Setting()
        SalesFixture.Exec(fx.Cs, "IF NOT EXISTS (SELECT * FROM Salesman WHERE Salesman='Andi') INSERT INTO Salesman (Salesman,Target) VALUES ('Andi',0)")
    End Sub

    <Fact>
    Public Sub SalesmanReportIsProcessedWithoutErrorsAndSelectsTheSalesmansLines()
        App.Sales.Show()
        SalesFixture.Pump()
        Dim noFak = App.Sales.txtNoFak.Text
        App.Sales.txtKodeBarang.Text = "BRG2"
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(App.Sales.txtKodeBarang, {New KeyEventArgs(Keys.Enter)})
        SalesFixture.Pump()
        App.Sales.cboSalesman.Text = "Andi"
        App.Sales.BayarToolStripMenuItem.PerformClick()
        SalesFixture.Pump()
        App.Payment.txtCash.Text = "12000"
        App.Payment.btnOK.PerformClick()
        SalesFixture.Pump()
        App.Payment_CashBack.OK_Button.PerformClick()

        With App.R_Sales_Salesman
            .Show()
            SalesFixture.Pump()
            .dtDari.Value = Today : .dtSampai.Value = Today
            .btnProcess.PerformClick()
            SalesFixture.Pump()
            Assert.Empty(fx.Messages)
            Assert.Equal("Andi", CStr(fx.Scalar("SELECT Salesman FROM Salesman_JualHead WHERE NoFaktur=@p0", noFak)))
            .cboSalesman.SelectedValue = "Andi"
            .btnDetail.PerformClick()
            Assert.Contains("Selection: {JualDetail.Salesman}='Andi'", cryRpt.ToText())
            Assert.Equal(1, CInt(fx.Scalar("SELECT COUNT(*) FROM JualDetail WHERE NoFak=@p0 AND Salesman='Andi'", noFak)))
            .Close()
        End With
    End Sub

    ' An invoice timed in the afternoon of the period's last day is copied for the reports.
    <Fact>
    Public Sub SalesmanCopyTakesTheWholeLastDay()
        Dim d As New Date(2025, 2, 10)
        SalesFixture.Exec(fx.Cs, "INSERT INTO JualHead (NoFaktur,TglFaktur,Customer,Total,Salesman) VALUES ('SLM-END','2025-02-10T15:30:00','C01',1000,'Andi')")
        With App.R_Sales_Salesman
            .Show()
            SalesFixture.Pump()
            .dtDari.Value = d : .dtSampai.Value = d
            .btnProcess.PerformClick()
            SalesFixture.Pump()
            Assert.Equal(1, CInt(fx.Scalar("SELECT COUNT(*) FROM Salesman_JualHead WHERE NoFaktur='SLM-END'")))
            .Close()
        End With
        SalesFixture.Exec(fx.Cs, "DELETE FROM JualHead WHERE NoFaktur='SLM-END'")
    End Sub
End Class
