Option Explicit On
Imports System.Data.SqlClient
Imports System.IO.Pipes
''' <summary>
''' Login form that loads startup data in the background and then checks a typed user name and
''' password against the Users table. When the form is shown, BW_Loader runs upgrades and fills the
''' shared lists while TimerLoader animates the progress bar CP, and the Login button is refused
''' while CP is visible. A login first uses CheckUsers to see whether the name exists, then
''' Find_User to read the stored password and the shared User_ID, User_Name and Level. On a match it
''' sets the cooperative menus on MDI_Parent, applies rights through Hak_Akses, and opens
''' MDI_Parent, or Sales in cashier mode.
''' </summary>
Public Class Login
#Region "Variables Login"
    ''' <summary>
    ''' Stored password read by Find_User; Nothing means no row was read or the read failed, and
    ''' btnLogin_Click treats that as a wrong password.
    ''' </summary>
    Dim Password As String
    ''' <summary>
    ''' Set when the login succeeds while CP is still visible, so that BW_Loader_RunWorkerCompleted
    ''' hides the form once loading finishes.
    ''' </summary>
    Public isBackgroundLoading As Boolean = False
#End Region

#Region "Mencari User"
    'Function Mencari User diTable


    Private Sub CheckUsers()
        ' Fills the shared objDataTable, whose row count decides the "UserName tidak ada" branch;
        ' single quotes are doubled so that a name such as O'Neil stays inside the SQL literal.
        DTCreate("SELECT * FROM Users WHERE UserName = '" & txtUser.Text.Replace("'", "''") & "' ", objDataTable)
    End Sub

#End Region

#Region "Procedure Mencari User"

    Private Sub Find_User()
        objCommand = New SqlCommand
        With objCommand
            .CommandText = "Select [User_ID],[UserName],[Password],[Level] from [Users] where [UserName]='" & Trim(txtUser.Text).Replace("'", "''") & "' "
        End With

        Reader = SQL_Safe.ExecuteReaderSafe(objCommand)
        Password = Nothing
        Try
            ' If several rows match, the last row's values are the ones kept in Password and in
            ' the shared User_ID, User_Name and Level fields.
            While Reader.Read()
                User_ID = Reader.GetValue(0)
                User_Name = Reader.GetValue(1)
                Password = Reader.GetValue(2)
                Level = Reader.GetValue(3)
            End While
        Catch ex As Exception
            ' Cleared again so that a failure part way through a read counts as a wrong password
            ' rather than keeping a partly read value.
            Password = Nothing
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try

    End Sub

    ''' <summary>
    ''' Hides the master data, user, company and accounting menus on MDI_Parent.
    ''' </summary>
    Private Sub Admin()
        With MDI_Parent
            .mnuBarang.Visible = False
            .mnuJenis.Visible = False
            .mnuUser.Visible = False
            .mnuPerusahaan.Visible = False
            .TransaksiAkuntansiMnu.Visible = False
            .LaporanAkuntansiMnu.Visible = False
            .PencarianTransaksiToolStripMenuItem.Visible = False
            .SetupAcountListMenu.Visible = False
            .SetupSaldoAwal.Visible = False
            .AutoJurnalMnu.Visible = False
            .TutupBukuToolStripMenuItem.Visible = False
            .BatalTutupBukuToolStripMenuItem.Visible = False

        End With
    End Sub

    ''' <summary>
    ''' Hides both the menu item and the matching toolbar button for each area, so neither path
    ''' stays open; btnPenjualanFaktur is disabled rather than hidden.
    ''' </summary>
    Private Sub Kasir()
        With MDI_Parent

            .TransaksiAkuntansiMnu.Visible = False
            .tabTransaksiAkuntansi.Visible = False

            .LaporanAkuntansiMnu.Visible = False
            .TabLaporanAkuntansi.Visible = False

            .btnBarang.Visible = False
            .btnJenis.Visible = False
            .btnSupplier.Visible = False

            .mnuUser.Visible = False
            .btnUser.Visible = False

            .mnuPerusahaan.Visible = False
            .btnPerusahaan.Visible = False

            .mnuPenyesuaianStock.Visible = False
            .btnPenyesuaian.Visible = False

            .mnuPembelian.Visible = False
            .btnPembelian.Visible = False
            .mnuHutang.Visible = False
            .btnHutang.Visible = False

            .ToolMnu.Visible = False
            .TabTools.Visible = False

            .mnuReturPembelian.Visible = False
            .btnReturBeli.Visible = False

            .TabLaporan.Visible = False
            .btnPiutang.Visible = False
            .btnPenggunaan.Visible = False
            .btnPenjualanFaktur.Enabled = False

            'Transfer
            .btnTransfer.Visible = False
        End With
    End Sub
#End Region

#Region "Koperasi atau Non Koperasi"
    ''' <summary>
    ''' Hides every cooperative member and savings entry; Koperasi below sets the same five controls
    ''' back to visible.
    ''' </summary>
    Private Sub Non_Koperasi()
        With MDI_Parent
            .mnuAnggotaMaster.Visible = False
            .mnuAnggotaSimpanan.Visible = False
            .KoperasiToolStripMenuItem.Visible = False
            .btnAnggotaKoperasi.Visible = False
            .barTransaksiKoperasi.Visible = False

        End With
    End Sub
    Private Sub Koperasi()
        With MDI_Parent
            'Jika Opsi KOPERASI
            .mnuAnggotaMaster.Visible = True
            .mnuAnggotaSimpanan.Visible = True
            .KoperasiToolStripMenuItem.Visible = True
            .btnAnggotaKoperasi.Visible = True
            .barTransaksiKoperasi.Visible = True
        End With
    End Sub
#End Region

#Region "Tombol Login"
    Private Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogin.Click
        'Diberikan Pemberitahuan Jika Masih dalam Proses
        If CP.Visible = True Then
            MsgBox("Mohon Tunggu Proses Loading Data Selesai", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Runs before the empty-field checks, so the user query is sent even when the boxes are
        ' blank; only the last branch reads its result.
        CheckUsers()
        If txtUser.Text.Trim() = "" And txtPassword.Text.Trim = "" Then
            Msg = MsgBox("Masukan UserName dan Password", MsgBoxStyle.Critical)
            txtUser.Select()
        ElseIf txtUser.Text = "" Then
            Msg = MsgBox("Masukan UserName ", MsgBoxStyle.Critical)
            txtUser.Select()
        ElseIf txtPassword.Text = "" Then
            Msg = MsgBox("Masukan Password ", MsgBoxStyle.Critical)
            txtPassword.Select()

        ElseIf objDataTable.Rows.Count > 0 Then
            Find_User()
            ' The typed password is trimmed and both sides are upper-cased, so typing "abc "
            ' matches a stored "ABC".
            If Password Is Nothing OrElse Trim(txtPassword.Text).ToUpper <> Password.ToUpper Then
                Msg = MsgBox("Password salah!", MsgBoxStyle.Critical)
                txtPassword.Text = ""
                txtPassword.Select()
            Else
                GET_System()
                If CP.Visible = False Then
                    Me.Hide()
                Else
                    ' The form stays up but leaves the taskbar; it is hidden when the background
                    ' worker completes.
                    isBackgroundLoading = True
                    ShowInTaskbar = False
                End If
                'Jika Opsi KOPERASI

                If My.Settings.JenisUsaha = "KOPERASI" Or My.Settings.JenisUsaha = "KSU" Or My.Settings.JenisUsaha = "KOP" Then
                    Koperasi()
                Else
                    Non_Koperasi()
                End If

                MDI_Parent.Hak_Akses()
                MDI_Parent.Show()
                MDI_Parent.Focus()
                ' In cashier mode MDI_Parent is shown and then hidden again, leaving only Sales on
                ' screen.
                If My.Settings.Mode_Kasir = True Then
                    Sales.Show()
                    MDI_Parent.Hide()
                End If
                ' In trial status the company settings button stays disabled.
                If Status_Aktivasi = "Uji Coba" Then
                    With MDI_Parent
                        .btnPerusahaan.Enabled = False
                    End With
                End If
            End If
        Else
            Msg = MsgBox("UserName tidak ada ", MsgBoxStyle.Critical)
            txtUser.Text = ""
            txtPassword.Text = ""
            txtUser.Select()
        End If
    End Sub
#End Region

#Region "Enter Login"
    Private Sub txtUser_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUser.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtPassword.Select()
        End If
    End Sub

    Private Sub txtPassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPassword.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Pressing Enter in the password box runs the same checks as clicking Login.
            btnLogin.PerformClick()
        End If
    End Sub
#End Region

#Region "Tombol btnBatal"

    Private Sub btnBatal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBatal.Click
        ' End stops the whole process at once, right after Close_Telegram returns.
        Close_Telegram()
        End
    End Sub

#End Region

#Region "Load Materia Style"

    Private Sub Login_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        StyleManager.ManagerStyle = My.Settings.Style

        ' Style values 0 to 9 each map to a back colour, and 4 and 7 share WhiteSmoke; any other
        ' value keeps the designer's colour.
        If My.Settings.Style = 0 Then
            BackColor = Color.FromArgb(194, 217, 247)
        End If
        If My.Settings.Style = 1 Then
            BackColor = Color.FromArgb(202, 205, 214)
        End If
        If My.Settings.Style = 2 Then
            BackColor = Color.FromArgb(125, 125, 125)
        End If
        If My.Settings.Style = 3 Then
            BackColor = Color.FromArgb(238, 243, 250)
        End If
        If My.Settings.Style = 4 Then
            BackColor = Color.WhiteSmoke
        End If
        If My.Settings.Style = 5 Then
            BackColor = Color.FromArgb(207, 221, 238)
        End If
        If My.Settings.Style = 6 Then
            BackColor = Color.FromArgb(211, 211, 211)
        End If
        If My.Settings.Style = 7 Then
            BackColor = Color.WhiteSmoke
        End If
        If My.Settings.Style = 8 Then
            BackColor = Color.FromArgb(208, 215, 226)
        End If
        If My.Settings.Style = 9 Then
            BackColor = Color.White
        End If
    End Sub

#End Region

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Process.Start("https://help.example/?app=Brirovia")
    End Sub


    Private Sub btnOSK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOSK.Click
        Try
            ' Joins the major and minor version digits into one number: version 6.1 gives 61 and
            ' starts osk.exe, while 6.2 gives 62 and 10.0 gives 100, which both start TabTip.
            If CDbl(System.Environment.OSVersion.Version.Major.ToString + System.Environment.OSVersion.Version.Minor.ToString) > 61 Then
                System.Diagnostics.Process.Start("C:\Program Files\Common Files\Microsoft Shared\ink\TabTip.exe")
            Else
                System.Diagnostics.Process.Start("osk.exe")
            End If
        Catch Ex As Exception
            HandleError(Ex, "N/A (Handled by Global)", "", True)
        End Try
        ' Focus goes back to the user name box whether or not the keyboard started.
        txtUser.Focus()
    End Sub

#Region "Background Get And Load Device"
    ''' <summary>
    ''' Runs on a worker thread; ApplyVersionedUpgrades runs first, before the item, location,
    ''' account, bank account and supplier lists are loaded.
    ''' </summary>
    Private Sub BW_Loader_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BW_Loader.DoWork
        ' ProgressChanged does nothing, so what the user sees comes from TimerLoader and not from
        ' this report.
        BW_Loader.ReportProgress(0)
        DB_Upgrade.ApplyVersionedUpgrades(True)
        Dim addr As String
        addr = System.Environment.MachineName
        Refresh_Barang()
        ' The lists that many forms bind to (locations, accounts, bank accounts, suppliers).
        SELECT_Lokasi_Startup()
        SELECT_Akun_Startup()
        SELECT_Akun_Bank_Startup()
        SELECT_Supplier_Startup()

    End Sub

    Private Sub BW_Loader_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles BW_Loader.ProgressChanged

    End Sub

    ''' <summary>
    ''' Runs back on the UI thread; even after a worker error is reported, it still runs
    ''' CekMemberPrice, stops the timer and hides CP, which unlocks the Login button.
    ''' </summary>
    Private Sub BW_Loader_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BW_Loader.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            HandleError(e.Error, "N/A (Handled by Global)", "", True)
        End If
        CekMemberPrice()
        TimerLoader.Stop()
        CP.Visible = False

        If isBackgroundLoading = True Then
            Me.Hide()
        End If
    End Sub

#End Region

    Private Sub TimerLoader_Tick(sender As Object, e As EventArgs) Handles TimerLoader.Tick
        ' Keeps the bar cycling, because the real load time is unknown: with Maximum 100, a tick
        ' at 100 resets the value to 0 and then steps it to 1.
        If CP.Value = CP.Maximum Then
            CP.Value = 0
            CP.Update()
        End If
        CP.Value += 1
        CP.Update()
    End Sub

    Private Sub Login_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Starting in Shown rather than Load means the form is already on screen while the worker
        ' runs; the timer starts first so that the bar moves at once.
        TimerLoader.Start()
        BW_Loader.RunWorkerAsync()
    End Sub

End Class
