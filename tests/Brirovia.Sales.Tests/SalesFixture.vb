Imports System.IO
Imports System.Text.RegularExpressions

' One test database for the sales tests, made on the SQL Server stand-in from the program's own
' schema files, with two stocked items and a credit customer; the program's settings point at it
' and its POS printer spools into a temp folder. Message boxes are answered by Answer().
Public Class SalesFixture
    Public ReadOnly Db As String = "SalesT" & DateTime.Now.ToString("MMddHHmmss")
    Public ReadOnly Spool As String = Path.Combine(Path.GetTempPath(), "brsales-" & Guid.NewGuid().ToString("N"))
    Private Const Master As String = "Data Source=127.0.0.1,1433;User ID=sa;Password=123456;"

    Public Sub New()
        Exec(Master, "CREATE DATABASE [" & Db & "]")
        Dim opt = Path.Combine(SourceDir(), "..", "..", "001_Brirovia", "src", "DB Upgrade", "Optimize")
        For Each f In {"createTable", "createView", "Stock", "Customer", "Supplier", "createTrigger"}
            For Each batch In Regex.Split(File.ReadAllText(Path.Combine(opt, f & ".sql")), "^\s*GO\s*$", RegexOptions.Multiline)
                If batch.Trim <> "" Then Exec(Cs, batch)
            Next
        Next
        Exec(Cs, "INSERT INTO Barang (Kode,Nama,Jenis,Satuan,Satuan_G,HPP,Harga_G,Harga,Harga_GS,Harga_DO,Stock_A,Disc,Status,Stock_Minimum,Consignor,Stocked,BKP,Gambar,Point_Enabled) VALUES " &
                 "('BRG1','Sabun',1,'PCS',0,3000,4000,5000,4000,4000,0,0,1,0,'-',1,1,'',1),('BRG2','Sikat Gigi',1,'PCS',0,8000,11000,12000,11000,11000,0,0,1,0,'-',1,1,'',1);" &
                 "INSERT INTO Stock_Awal (KodeBrg,Lokasi,Stock_A) VALUES ('BRG1','TK',100),('BRG2','TK',50);" &
                 "INSERT INTO Customer (Kode,Nama,Alamat,Region,Telepon,SaldoAwal,Grosir,TipeHarga,NPWP,[Limit]) VALUES ('C01','Budi','Jl. Mawar','-','0811',0,0,'Standard','-',0)")
        Directory.CreateDirectory(Spool)
        With Brirovia.My.MySettings.Default
            .Server = "127.0.0.1,1433"
            .Authentication = "SQL Server Authentication"
            .UserID = "sa"
            .Password = "123456"
            .DBName = Db
            .Location = "TK"
            .MultiLocation = False
            .Printer_POS = "POS58"
            .Printer_Spool_Folder = Spool
            .Ukuran_Nota = "Small"
            .Auto_Price = True
            .Auto_Qty = True
            .Auto_Disc = True
            .Sale_Empty_Stock = "Jangan Izinkan"
            .PD = False
            .Point_Enabled = False
            .Telegram_Report = False
            ' AutoUpdate is on by default: MDI_Parent's update check asks this machine's update server.
            .Update_URL = "http://127.0.0.1:8080"
            .Apotek = False
            .Usaha_Jasa = False
            .Kas = CStr(Scalar("SELECT Kas FROM Settings"))
        End With
        User_ID = "ADM" : User_Name = "Admin" : Level = "Admin" : Editing = True
        Auto_Qty = True : Auto_Disc = True : Naper = "Toko Uji" : Alamat = "Jl. Uji" : Telpon = "0" : Promo = "-"
        Refresh_Barang()
        SELECT_Akun_Startup()
    End Sub

    Private Shared Function SourceDir(<Runtime.CompilerServices.CallerFilePath> Optional f As String = "") As String
        Return Path.GetDirectoryName(f)
    End Function

    Public ReadOnly Property Cs As String
        Get
            Return Master & "Initial Catalog=" & Db & ";"
        End Get
    End Property

    Public Shared Sub Exec(cs As String, sql As String)
        Using c As New SqlConnection(cs), cmd As New SqlCommand(sql, c)
            c.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Public Function Scalar(sql As String, ParamArray p() As Object) As Object
        Using c As New SqlConnection(Cs), cmd As New SqlCommand(sql, c)
            For i = 0 To p.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, p(i))
            Next
            c.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Public Function Stock(kode As String) As Decimal
        Return CDec(Scalar("SELECT ISNULL(SUM(Stock),0) FROM Lokasi_Stock WHERE Kode=@p0 AND Lokasi='TK'", kode))
    End Function

    ' Every message box shown while the timer runs is answered with the button whose text is
    ' given (e.g. "No", "OK"); its text is kept in Messages.
    Public ReadOnly Messages As New List(Of String)
    Private WithEvents Closer As Timer
    Private answerText As String = "OK"

    Public Sub Answer(button As String)
        answerText = button
        If Closer Is Nothing Then
            Closer = New Timer With {.Interval = 100}
            Closer.Start()
        End If
    End Sub

    Private Sub Closer_Tick(sender As Object, e As EventArgs) Handles Closer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If TypeOf f Is Marketing_KeikoPOS Then f.Close()
            If Not f.GetType().Name.Contains("MessageBox") Then Continue For
            Dim t = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Messages.Add(If(t Is Nothing, f.Text, CStr(t.GetValue(f))))
            Dim b = f.Controls.OfType(Of Button)().FirstOrDefault(Function(x) x.Text.Replace("&", "") = answerText)
            If b Is Nothing Then b = f.Controls.OfType(Of Button)().First()
            b.PerformClick()
        Next
    End Sub

    Public Shared Sub Pump()
        For i = 1 To 5
            Application.DoEvents()
        Next
    End Sub
End Class

<CollectionDefinition("sales")>
Public Class SalesCollection
    Implements ICollectionFixture(Of SalesFixture)
End Class
