Imports System.Reflection
Imports Brirovia.My

' Proses Penjurnalan journals a day's cash sale; its lines (written without a Posted value) reach Laporan Keuangan,
' which takes the unposted lines of the period, and are closed by Tutup Buku. Opened from MDI_Parent, on the sales
' tests' fixture (linked); the sale is on a day of its own, away from the other tests' journals of today.
<Collection("sales")>
Public Class PostedTests
    Private Shared ReadOnly D As New Date(2026, 2, 10)
    Private Const JID As String = "2602101000"

    Public Sub New(fx As SalesFixture)
        MySettings.Default.Kas = "1111011001"
        If Not MyProject.Forms.MDI_Parent.Visible Then Dialogs(Sub() MyProject.Forms.MDI_Parent.Show(), "No")
        ' The fixture's answerer, if an earlier class started it (with No), would decline the confirmations here.
        fx.Answer("Yes")
        ParamExec("DELETE FROM JualHead WHERE NoFaktur='PJ01'; DELETE FROM JualDetail WHERE NoFak='PJ01';" &
                  "INSERT INTO JualHead (NoFaktur,TglFaktur,JTempo,Customer,Total,Discount,Bayar,Sisa,Jurnal_ID,SalesType,Lunas,Sisa_Faktur,Salesman,Kas_ID,Disc_Akhir,Charge) VALUES ('PJ01',@D,@D,'000',20000,0,20000,0,'Auto','POS',1,0,'-','1111011001',0,0);" &
                  "INSERT INTO JualDetail (NoFak,Idx,TglFak,Jenis,KodeBrg,HPP,Harga,Discount,Qty,SubHPP,SubTotal,SubDiscount,UserID,Lokasi,BKP,Point_Enabled,Satuan2,Konversi) VALUES ('PJ01',1,@D,1,'BRG1',3000,10000,0,2,6000,20000,0,'ADM','TK',1,1,'PCS',1)", "@D", D)
    End Sub

    ' Runs act while a timer answers each message box (the given button where offered).
    Private Shared Sub Dialogs(act As Action, Optional answer As String = "Yes")
        Using t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) TypeOf x Is Marketing_KeikoPOS).ToList()
                                       f.Close()
                                   Next
                                   For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType().Name = "MessageBoxForm").ToList()
                                       Dim b = f.Controls.OfType(Of Button)().FirstOrDefault(Function(x) x.Text.Replace("&", "") = answer)
                                       If b IsNot Nothing Then b.PerformClick() Else f.Close()
                                   Next
                               End Sub
            t.Start()
            act()
        End Using
    End Sub

    Private Shared Function Count(sql As String) As Integer
        Return CInt(ParamTable(sql, "@J", JID).Rows(0)(0))
    End Function

    <Fact>
    Sub Automatic_journal_lines_reach_the_statements_and_are_closed()
        Dim mdi = MyProject.Forms.MDI_Parent
        mdi.btnProsesJurnal.GetType().GetMethod("OnViewClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(mdi.btnProsesJurnal, Nothing)
        Dim pj = MyProject.Forms.Proses_Jurnal
        pj.dtDari.Value = D : pj.dtSampai.Value = D
        Dialogs(Sub() pj.btnProses.PerformClick())
        Dim lines = Count("SELECT COUNT(*) FROM Jurnal_Detail WHERE No_Trx=@J")
        Assert.True(lines >= 2)

        mdi.LaporanKeuanganToolStripMenuItem.PerformClick()
        Dim rf = MyProject.Forms.Report_Form
        rf.dtDari.Value = D : rf.dtSampai.Value = D
        Dialogs(Sub() rf.btnRefresh.PerformClick())
        Assert.Equal(lines, Count("SELECT COUNT(*) FROM Jurnal_PI WHERE No_Trx=@J"))

        mdi.TutupBukuToolStripMenuItem.PerformClick()
        Dim tb = MyProject.Forms.Tutup_Buku
        tb.dtDari.Value = D : tb.dtSampai.Value = D
        Dialogs(Sub() tb.btnProses.PerformClick())
        Assert.Equal(lines, Count("SELECT COUNT(*) FROM Jurnal_Detail WHERE No_Trx=@J AND Posted=1"))
        Assert.Equal(lines, Count("SELECT COUNT(*) FROM Jurnal_Closed WHERE No_Trx=@J"))
    End Sub

    ' Cancelling a range deletes only that range's journals: the day processed before, outside it, keeps its own.
    <Fact>
    Sub Cancelling_a_range_keeps_the_journal_of_a_day_outside_it()
        Dim d11 = D.AddDays(1)
        Dim heads = Function() CInt(ParamTable("SELECT COUNT(*) FROM Jurnal_Head WHERE No_Trx=@J", "@J", "2602111000").Rows(0)(0))
        Dim mdi = MyProject.Forms.MDI_Parent
        mdi.btnProsesJurnal.GetType().GetMethod("OnViewClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(mdi.btnProsesJurnal, Nothing)
        Dim pj = MyProject.Forms.Proses_Jurnal
        pj.dtDari.Value = d11 : pj.dtSampai.Value = d11
        Dialogs(Sub() pj.btnProses.PerformClick())
        Assert.Equal(1, heads())
        pj.dtDari.Value = d11.AddDays(-5) : pj.dtSampai.Value = d11.AddDays(-5)
        Dialogs(Sub() pj.btnBatal.PerformClick())
        Assert.Equal(1, heads())
    End Sub

    ' Laporan Keuangan for 14/12 and Tutup Buku to 14/12 take the journal of 14/12 (Kas -400,000) and leave out that
    ' of 15/12 (Kas +100,000): the statement's Kas opens at the last closing's balance and ends 400,000 lower, and
    ' the closing stores that.
    <Fact>
    Sub Statements_and_closing_take_only_their_period()
        Dim d14 As New Date(2025, 12, 14)
        ParamExec("DELETE FROM Jurnal_Detail WHERE No_Trx LIKE 'PRD1_';" &
                  "INSERT INTO Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,Debet,Kredit) VALUES ('PRD14',@A,1,'1111011001',0,400000),('PRD14',@A,2,'5151011001',400000,0)," &
                  "('PRD15',@B,1,'1111011001',100000,0),('PRD15',@B,2,'4141011001',0,100000)", "@A", d14, "@B", d14.AddDays(1))
        Dim kas = Function(sql As String) ParamTable(sql & " WHERE KodeAkun='1111011001'").Rows(0).ItemArray.Select(Function(v) CDec(v)).ToArray()
        Dim before = kas("SELECT Saldo_Awal FROM Akun_Awal")(0)
        Dim mdi = MyProject.Forms.MDI_Parent
        mdi.LaporanKeuanganToolStripMenuItem.PerformClick()
        Dim rf = MyProject.Forms.Report_Form
        rf.dtDari.Value = d14 : rf.dtSampai.Value = d14
        Dialogs(Sub() rf.btnRefresh.PerformClick())
        Assert.Equal({before, before - 400000D}, kas("SELECT Saldo_Awal, Saldo FROM rpt_Neraca_Aktiva"))

        mdi.TutupBukuToolStripMenuItem.PerformClick()
        Dim tb = MyProject.Forms.Tutup_Buku
        tb.dtDari.Value = d14 : tb.dtSampai.Value = d14
        Dialogs(Sub() tb.btnProses.PerformClick())
        Assert.Equal(before - 400000D, kas("SELECT Saldo_Awal FROM Akun_Awal_Closed")(0))
    End Sub
End Class
