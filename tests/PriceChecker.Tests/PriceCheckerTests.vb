Imports System.Data
Imports System.Data.SqlClient
Imports System.Reflection
Imports Price_Checker.My

' Drives the price checker's own forms against the SQL Server stand-in (started by .ci/run), on a database of its own
' that is loaded here from the shop's schema script when missing.
Public Class PriceCheckerTests
    Private Const Srv = "Data Source=127.0.0.1,1433;User ID=sa;Password=123456;"

    Shared Sub New()
        With MySettings.Default
            .TCP = False : .FTP = False
            .Server = "127.0.0.1,1433" : .Authentication = "SQL Server Authentication"
            .Port = "1433" : .UserID = "sa" : .Password = "123456" : .DBName = "PriceCheckerTest"
        End With
        Using cn As New SqlConnection(Srv)
            cn.Open()
            Dim dbs As New List(Of String)
            Using cmd As New SqlCommand("sp_databases", cn) With {.CommandType = CommandType.StoredProcedure}, r = cmd.ExecuteReader()
                While r.Read : dbs.Add(r.GetString(0)) : End While
            End Using
            If Not dbs.Contains("PriceCheckerTest") Then
                Dim root = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(GetType(PriceCheckerTests).Assembly.Location), "..", "..", ".."))
                Dim psi As New ProcessStartInfo("dotnet", "build/stubs/SqlServer/SqlServer.dll --data data/sql --load PriceCheckerTest ""001_Brirovia/src/DB Upgrade/Optimize/createTable.sql""") With {.WorkingDirectory = root, .UseShellExecute = False}
                Using p = Process.Start(psi) : p.WaitForExit() : End Using
            End If
        End Using
        Using cn As New SqlConnection(Srv & "Initial Catalog=PriceCheckerTest;")
            cn.Open()
            Call New SqlCommand("DELETE FROM Barang_Multi_Harga; DELETE FROM Barang", cn).ExecuteNonQuery()
            For Each b In {({"P001", "KOPI BUBUK 100G", 10000, 9500, True}), ({"P002", "TEH CELUP 25S", 7000, 6800, True}), ({"P003", "KOPI SACHET LAMA", 1500, 1400, False})}
                Dim cmd As New SqlCommand("INSERT INTO Barang (Kode, Nama, Satuan, Harga, Harga_G, Status) VALUES (@Kode, @Nama, 'PCS', @Harga, @Harga_G, @Status)", cn)
                cmd.Parameters.AddWithValue("@Kode", b(0)) : cmd.Parameters.AddWithValue("@Nama", b(1))
                cmd.Parameters.AddWithValue("@Harga", b(2)) : cmd.Parameters.AddWithValue("@Harga_G", b(3)) : cmd.Parameters.AddWithValue("@Status", b(4))
                cmd.ExecuteNonQuery()
            Next
            For Each t In {({1, 10000, 10000, "ECER", "8990001"}), ({6, 9000, 54000, "1/2 LUSIN", "8990006"}), ({12, 8500, 102000, "LUSIN", "8990012"})}
                Dim cmd As New SqlCommand("INSERT INTO Barang_Multi_Harga (Kode, Qty_Min, Harga, Harga_Gab, Margin, Keterangan, Barcode) VALUES ('P001', @Qty, @Harga, @Gab, 0, @Ket, @Barcode)", cn)
                cmd.Parameters.AddWithValue("@Qty", t(0)) : cmd.Parameters.AddWithValue("@Harga", t(1)) : cmd.Parameters.AddWithValue("@Gab", t(2))
                cmd.Parameters.AddWithValue("@Ket", t(3)) : cmd.Parameters.AddWithValue("@Barcode", t(4))
                cmd.ExecuteNonQuery()
            Next
        End Using
    End Sub

    ' Runs act while a timer closes each message box the program shows; returns their texts.
    Private Shared Function Dialogs(act As Action) As List(Of String)
        Dim seen As New List(Of String)
        Using t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType().Name = "MessageBoxForm").ToList()
                                       seen.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                                       f.Close()
                                   Next
                               End Sub
            t.Start()
            act()
        End Using
        Return seen
    End Function

    ' Raises a control's event the way WinForms does, through its protected On<Event> method.
    Private Shared Sub Raise(c As Control, onEvent As String, e As EventArgs)
        c.GetType().GetMethod(onEvent, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    Private Shared Function Key(c As Control, k As Keys) As List(Of String)
        Return Dialogs(Sub() Raise(c, "OnKeyDown", New KeyEventArgs(k)))
    End Function

    Private Shared Function Barang() As Price_Checker.Barang
        Dim b = MyProject.Forms.Barang
        b.Show()
        Return b
    End Function

    <Theory>
    <InlineData("8990006", "6", 54000)>
    <InlineData("P001", "1", 10000)>
    Public Sub ScanShowsProductWithTierPriceAndBatalClears(code As String, qty As String, price As Decimal)
        Dim b = Barang()
        b.txtKodeBrg.Text = code
        Assert.Empty(Key(b.txtKodeBrg, Keys.Enter))
        Assert.Equal({"P001", "KOPI BUBUK 100G", "PCS", qty, Format(price, "###,##0"), ""},
                     {b.txtKodeBrg2.Text, b.txtNama.Text, b.txtSatuan.Text, b.txtQty.Text, b.txtHarga.Text, b.txtHarga_G.Text})
        Assert.Equal({"8990001", "8990006", "8990012"}, b.DGX.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("Barcode").Value)))
        Raise(b.btnBatal, "OnClick", EventArgs.Empty)
        Assert.Equal("", b.txtNama.Text & b.txtHarga.Text & b.txtKodeBrg2.Text)
    End Sub

    <Fact>
    Public Sub ProductWithoutTiersKeepsItsOwnPrices()
        Dim b = Barang()
        b.txtKodeBrg.Text = "P002"
        Assert.Empty(Key(b.txtKodeBrg, Keys.Enter))
        Assert.Equal({"TEH CELUP 25S", Format(7000, "###,##0"), Format(6800, "###,##0"), 0},
                     {b.txtNama.Text, b.txtHarga.Text, b.txtHarga_G.Text, CObj(b.DGX.Rows.Count)})
    End Sub

    <Fact>
    Public Sub UnknownCodeSaysNotFoundAndClears()
        Dim b = Barang()
        b.txtKodeBrg.Text = "P001"
        Key(b.txtKodeBrg, Keys.Enter)
        b.txtKodeBrg.Text = "NOPE"
        Assert.Equal({"Barang Tidak Ditemukan"}, Key(b.txtKodeBrg, Keys.Enter))
        Assert.Equal("", b.txtNama.Text & b.txtHarga.Text & b.txtKodeBrg2.Text & b.txtQty.Text)
    End Sub

    <Fact>
    Public Sub FindListsActiveProductsNarrowsByNameAndHandsCodeBack()
        Dim b = Barang()
        Key(b.txtKodeBrg, Keys.F5)
        Dim f = MyProject.Forms.Find_Barang
        Dim codes = Function() f.DGX.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)).ToList()
        Assert.Equal({"P001", "P002"}, codes())
        f.txtCariNama.Text = "KOPI"
        Assert.Equal({"P001"}, codes())
        Assert.Empty(Key(f.DGX, Keys.Enter))
        Assert.True(f.IsDisposed)
        Assert.Equal("KOPI BUBUK 100G", b.txtNama.Text)
    End Sub

    ' A search form opened while the database cannot be reached shows the error and an empty list, also as a name is typed.
    <Fact>
    Public Sub FindWithoutADatabaseShowsTheErrorAndAnEmptyList()
        Price_Checker.Public_Var.dsBarang = New DataSet
        Dim b = Barang()
        MySettings.Default.DBName = "NoSuchDb"
        Dim seen As List(Of String)
        Dim f As Price_Checker.Find_Barang
        Try
            seen = Key(b.txtKodeBrg, Keys.F5)
            f = MyProject.Forms.Find_Barang
            seen.AddRange(Dialogs(Sub() f.txtCariNama.Text = "KOPI"))
        Finally
            MySettings.Default.DBName = "PriceCheckerTest"
        End Try
        Assert.Contains(seen, Function(t) t.StartsWith("Program error"))
        Assert.Equal(0, f.DGX.RowCount)
        f.Close()
    End Sub

    <Fact>
    Public Sub ServerSettingListsDatabasesTestsAndSaves()
        Dim b = Barang()
        b.ServerSettingToolStripMenuItem.PerformClick()
        Dim s = MyProject.Forms.Server
        Assert.Equal({"127.0.0.1,1433", "SQL Server Authentication", "PriceCheckerTest"}, {s.cmbServer.Text, s.cmbAuthentication.Text, s.cboDBName.Text})
        Raise(s.cboDBName, "OnDropDown", EventArgs.Empty)
        Assert.Contains("PriceCheckerTest", s.cboDBName.Items.Cast(Of String))
        Assert.Equal({"Koneksi Sukses"}, Dialogs(AddressOf s.btnTest.PerformClick))
        s.txtPort.Text = "1434"
        Assert.Equal({"Pengaturan Tersimpan"}, Dialogs(AddressOf s.btnSave.PerformClick))
        Assert.Equal("1434", MySettings.Default.Port)
    End Sub
End Class
