' Drives keyboard entry and the life cycle of the multi-line sales form. Enter in the item code,
' name, quantity, price and discount boxes passes the value to the matching lookup or entry
' routine. F5 opens the item finder, and Left moves back to the code box or the location list.
' KeyPress handlers filter which characters each numeric box accepts. Load sets up panels, the
' location list and colours from My.Settings, and closing either saves or clears the open
' transaction depending on Jenis_Sales, Pending and the user's answer. Sales_Form_Status is 1
' while the form is loaded and 0 after it closes.
Imports System.Data.SqlClient
Imports System.IO.Ports
Imports DevComponents.DotNetBar
Imports Brirovia.Fungsi
Imports Brirovia.CreateDSN
Imports DevComponents.DotNetBar.Controls
Imports agsXMPP
Imports agsXMPP.Xml.Dom
Imports Newtonsoft.Json.Linq
Imports Newtonsoft.Json

Partial Public Class Sales_Multi
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Enter with a non-blank code looks up the item through CEK_Multi_Harga, while Enter on a
    ''' blank box clicks the Bayar menu item instead. Down only acts when PopulateCombo is off and
    ''' the grid has rows: if the grid is not focused it takes focus, otherwise LANJUT runs.
    ''' </summary>
    Private Sub txtKodeBarang_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKodeBarang.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtKodeBarang.Text.Trim <> "" Then
                CEK_Multi_Harga()
            Else
                BayarToolStripMenuItem.PerformClick()
            End If
        ElseIf e.KeyCode = Keys.F5 Then
            ' Lokasi and Status are set before Show, so the finder opens with the current location
            ' and the "Sales" caller tag.
            With Find_Barang
                .Lokasi = cboLocation.Text
                .Status = "Sales"
                .Show()
                .Focus()
            End With
        ElseIf e.KeyCode = Keys.Down Then
            If My.Settings.PopulateCombo = False And DGX.RowCount > 0 Then
                If DGX.Focused = False Then
                    DGX.Focus()
                Else
                    LANJUT()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' This runs on KeyUp, after the numpad + or / has already been typed into the box, so the box
    ''' is cleared before the menu item is clicked and no stray symbol is left behind as a code.
    ''' </summary>
    Private Sub txtKodeBarang_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKodeBarang.KeyUp
        If e.KeyCode = Keys.Add Then
            txtKodeBarang.Text = ""
            UbahQtyToolStripMenuItem.PerformClick()
        ElseIf e.KeyCode = Keys.Divide Then
            txtKodeBarang.Text = ""
            AutoQtyOffToolStripMenuItem.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Enter and F5 work as in the code box, and Left returns to the code box. The three checks are
    ''' separate Ifs, but only one key code can match per press.
    ''' </summary>
    Private Sub txtNamaBarang_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNamaBarang.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNamaBarang.Text.Trim <> "" Then
                CEK_Multi_Harga()
            Else
                BayarToolStripMenuItem.PerformClick()
            End If
        End If
        If e.KeyCode = Keys.F5 Then
            With Find_Barang
                .Lokasi = cboLocation.Text
                .Status = "Sales"
                .Show()
                .Focus()
            End With
        End If
        If e.KeyCode = Keys.Left Then
            txtKodeBarang.Select()
        End If
    End Sub

    ''' <summary>
    ''' Enter is ignored on an empty box. Text that does not parse, or parses to zero or less, is
    ''' cleared. For example, "1.2.3" passes the KeyPress filter but fails TryParse here.
    ''' Qty_Lost_Focus stays False only while Qty_Entered runs.
    ''' </summary>
    Private Sub txtQty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQty.KeyDown
        If e.KeyCode = Keys.Enter And txtQty.Text <> "" Then
            Dim Qty As Double
            If Double.TryParse(txtQty.Text, Qty) AndAlso Qty > 0 Then
                Qty_Lost_Focus = False
                Qty_Entered()
                Qty_Lost_Focus = True
            Else
                txtQty.Text = ""
            End If
        End If
        ' With a single location the code box is the start of the row. With MultiLocation on,
        ' focus goes to the location list and it drops open so a location can be picked at once.
        If e.KeyCode = Keys.Left Then
            If My.Settings.MultiLocation = False Then
                txtKodeBarang.Select()
            Else
                cboLocation.Select()
                cboLocation.DroppedDown = True
            End If
        End If
        ' Numpad + opens the quantity dialog with a one-row unit table holding the current unit
        ' and the value 1, which matches SelectedVal = 1.
        If e.KeyCode = Keys.Add Then
            With Sales_Change_Qty
                .Source = "Qty"
                dtMultiHarga.Rows.Clear()
                ' The columns exist after the first use of dtMultiHarga, so Columns.Add then
                ' throws and the empty Catch lets the code carry on with the existing columns.
                Try
                    dtMultiHarga.Columns.Add("Text", GetType(System.String))
                    dtMultiHarga.Columns.Add("Value", GetType(System.Double))
                Catch ex As Exception

                End Try
                dtMultiHarga.Rows.Add(txtSatuan.Text, 1)
                .KodeBrg = txtKodeBarang.Text
                .lblNamaBrg.Text = txtNamaBarang.Text
                .txtNewQty.Text = txtQty.Text
                .SelectedVal = 1
                .HargaLama = txtHarga.Text
                .SatuanLama = txtSatuan.Text
                .HPP = txtHPP.Text
                .Show()
                .txtNewQty.Select()
                .txtNewQty.SelectAll()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Only digits, the dot and backspace (Asc 8) are let through, and any other key's character is
    ''' overwritten before it reaches the box. Several dots can still be typed, and those are
    ''' rejected later at Enter.
    ''' </summary>
    Private Sub txtQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQty.KeyPress
        If InStr("0123456789.", e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then
            e.KeyChar = ""
        End If
    End Sub

    ''' <summary>
    ''' When Sales_Under_HPP is off, a price below HPP is shown as an error and replaced by HPP.
    ''' Harga_Entered still runs with the corrected value. For example, a price of 9000 with an HPP
    ''' of 10000 becomes 10000 before entry.
    ''' </summary>
    Private Sub txtHarga_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHarga.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtHarga.Text = "" Then Exit Sub
            If My.Settings.Sales_Under_HPP = False Then
                Dim Harga As Double = txtHarga.Text
                Dim HPP As Double = txtHPP.Text
                If Harga < HPP Then
                    MsgBox("Harga Jual Minimum yang diizinkan adalah " & txtHPP.Text & "", 16)
                    txtHarga.Text = txtHPP.Text
                End If
            End If
            Harga_Entered()
        ElseIf e.KeyCode = Keys.Left Then
            If My.Settings.MultiLocation = False Then
                txtKodeBarang.Select()
            Else
                cboLocation.Select()
                cboLocation.DroppedDown = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Unlike the quantity and discount boxes, the price box accepts digits only, so prices are
    ''' whole numbers.
    ''' </summary>
    Private Sub txtHarga_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHarga.KeyPress
        If InStr("0123456789", e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then
            e.KeyChar = ""
        End If
    End Sub

    ''' <summary>
    ''' In percent mode the limit is MaxDisc itself. In rupiah mode it is MaxDisc percent of the
    ''' price. An over-limit value is clamped in the box without calling Disc_Entered, so Enter must
    ''' be pressed again to accept it.
    ''' </summary>
    Private Sub txtDisc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDisc.KeyDown
        If e.KeyCode = Keys.Enter And txtDisc.Text <> "" Then
            If rdoPercent.Checked = True Then
                Dim Disc As Double = txtDisc.Text
                Dim MaxDisc As Double = My.Settings.MaxDisc
                If Disc > MaxDisc Then
                    MsgBox("Discount Maximum yang diizinkan adalah " & MaxDisc & "%")
                    txtDisc.Text = MaxDisc
                Else
                    Disc_Entered()
                End If
            ElseIf rdoRP.Checked = True Then
                ' For example, MaxDisc 10 and price 50000 give a limit of 5000, so typing 6000
                ' puts 5000 back into the box.
                Dim Harga As Double = txtHarga.Text
                Dim Disc As Double = txtDisc.Text
                Dim MaxDisc As Double = My.Settings.MaxDisc / 100 * Harga
                If Disc > MaxDisc Then
                    MsgBox("Discount Maximum yang diizinkan adalah " & Format(CDec(MaxDisc), "###,##0") & "")
                    txtDisc.Text = MaxDisc
                Else
                    ' Only in rupiah mode does an accepted first discount reset the second
                    ' discount to 0 and re-run Disc_Entered_2. In percent mode txtDisc2 is left
                    ' unchanged.
                    Disc_Entered()
                    txtDisc2.Text = 0
                    Disc_Entered_2()
                End If
            End If

        ElseIf e.KeyCode = Keys.Left Then
            If My.Settings.MultiLocation = False Then
                txtKodeBarang.Select()
            Else
                cboLocation.Select()
                cboLocation.DroppedDown = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Follows the same limit rules as the first discount. In rupiah mode the limit is still taken
    ''' from the full price in txtHarga, not from the price after the first discount.
    ''' </summary>
    Private Sub txtDisc2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDisc2.KeyDown
        If e.KeyCode = Keys.Enter And txtDisc2.Text <> "" Then
            If rdoPercent.Checked = True Then
                Dim Disc As Double = txtDisc2.Text
                Dim MaxDisc As Double = My.Settings.MaxDisc
                If Disc > MaxDisc Then
                    MsgBox("Discount Maximum yang diizinkan adalah " & MaxDisc & "%")
                    txtDisc2.Text = MaxDisc
                Else
                    Disc_Entered_2()
                End If
            ElseIf rdoRP.Checked = True Then
                Dim Harga As Double = txtHarga.Text
                Dim Disc As Double = txtDisc2.Text
                Dim MaxDisc As Double = My.Settings.MaxDisc / 100 * Harga
                If Disc > MaxDisc Then
                    MsgBox("Discount Maximum yang diizinkan adalah " & Format(CDec(MaxDisc), "###,##0") & "")
                    txtDisc2.Text = MaxDisc
                Else
                    Disc_Entered_2()
                End If
            End If

        ElseIf e.KeyCode = Keys.Left Then
            If My.Settings.MultiLocation = False Then
                txtKodeBarang.Select()
            Else
                cboLocation.Select()
                cboLocation.DroppedDown = True
            End If
        End If
    End Sub

    Private Sub txtDisc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDisc.KeyPress
        If InStr("0123456789.", e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub txtDisc2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDisc2.KeyPress
        If InStr("0123456789.", e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then
            e.KeyChar = ""
        End If
    End Sub

#Region "Form Control"

    ''' <summary>
    ''' When the DSN setting is on, SQL() runs again every time the form is activated, not only on
    ''' the first load.
    ''' </summary>
    Private Sub Sales_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If My.Settings.DSN = True Then SQL()
        If Customer_Based = True Then Exit Sub
    End Sub

    ''' <summary>
    ''' Resets the status flag that Load set to 1. In cashier mode it shows Login again with empty
    ''' credentials. The XMPP close is wrapped so a failure there does not stop the form from
    ''' closing.
    ''' </summary>
    Private Sub Sales_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Sales_Form_Status = 0
        If My.Settings.Mode_Kasir = True Then
            With Login
                .txtUser.Text = ""
                .txtPassword.Text = ""
                .Show()
                .txtUser.Select()
            End With
        End If
        Try
            xmpp.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Records history and runs Update_Many first, and only then removes the temporary detail rows
    ''' and the sale header.
    ''' </summary>
    Public Sub Delete_On_Close()
        INS_MANY_History()
        Update_Many()
        DEL_JualDetailTemp()
        DELETE_JualHead()
    End Sub

    ''' <summary>
    ''' Non-"New" sales are never prompted. A pending sale has its pending header and detail deleted
    ''' and inserted again, which replaces them with the current rows. Any other non-"New" sale goes
    ''' through the history path but keeps its header.
    ''' </summary>
    Private Sub Sales_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Jenis_Sales <> "New" Then
            If Pending = True Then
                DEL_PendingDetail()
                DEL_PendingHead()
                INS_PendingHead()
                INS_PendingDetail()
                DEL_JualDetailTemp()
            Else
                INS_MANY_History()
                Update_Many()
                DEL_JualDetailTemp()
            End If
        Else
            ' A new sale with grid rows or a typed code asks for confirmation. MsgBox style 1
            ' shows OK/Cancel, and a result of 1 means OK, so any other answer keeps the form
            ' open.
            If DGX.RowCount > 0 Or txtKodeBarang.Text <> "" Then
                Msg = MsgBox("Transaksi Penjualan Nomor " & txtNoFak.Text & " Belum Disimpan, Apakah Akan Dibatalkan..?", 1)
                If Msg = 1 Then
                    If Editing = False Then
                        ' Cancelling an unauthorised new sale with OtorizeOnCancel on needs the
                        ' modal Verification dialog. If verification fails, the close is
                        ' cancelled. Editing sales and already authorised sales skip the check and
                        ' are cleared directly.
                        If My.Settings.OtorizeOnCancel = True Then
                            If Authorizhed = False Then
                                Req_Many()
                                With Verification
                                    .Source = "Closing"
                                    .ShowDialog()
                                End With
                                If Verification.Result = False Then
                                    e.Cancel = True
                                End If
                            Else
                                Delete_On_Close()
                            End If
                        Else
                            Delete_On_Close()
                        End If
                    Else
                        Delete_On_Close()
                    End If
                Else
                    e.Cancel = True
                End If
            Else
                ' An empty new sale is cleared without asking.
                DEL_JualDetailTemp()
                DELETE_JualHead()
            End If
            ' With the PD setting on, the serial device on Port_Name gets ChrW(12) followed by a
            ' greeting and Naper centred in 20 columns. For example, a length of 7 gives padStart
            ' (13)\2 = 6 and padEnd 7, while 20 or more characters get no padding. Any error only
            ' closes the port.
            If My.Settings.PD = True Then
                Try
                    Dim padStart As Integer
                    Dim padEnd As Integer
                    Dim StringRowSpace As Integer = Naper.Length
                    If Naper.Length < 20 Then
                        padStart = (20 - Naper.Length) \ 2
                        padEnd = 20 - Naper.Length - padStart
                    Else
                        padStart = 0
                        padEnd = 0
                    End If

                    With SP
                        .PortName = My.Settings.Port_Name
                        If .IsOpen = False Then .Open()
                        .Write(ChrW(12))
                        .WriteLine("" & Space(3) & "SELAMAT DATANG" & Space(3) & vbCr)
                        .WriteLine("" & Space(padStart) & "" & Naper & "" & Space(padEnd) & "")
                        If .IsOpen = True Then .Close()
                    End With

                Catch ex As Exception
                    If SP.IsOpen Then SP.Close()
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' If CekLock reports today's date as locked, the form closes at once and none of the setup
    ''' below runs.
    ''' </summary>
    Private Sub Sales_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim CekLock As Date = Today
        If Fungsi.CekLock(CekLock.Date) = True Then
            Me.Close()
        Else
            If My.Settings.Mode_Kasir = True Then
                Me.Text = My.Settings.JenisUsaha
            Else
                Me.Text = "POS " & My.Settings.JenisUsaha
            End If

            SmallStatusStrip.Cursor = Cursors.Hand
            If My.Settings.Standard_Disc = "Rupiah" Then
                rdoRP.Checked = True
            Else
                rdoPercent.Checked = True
            End If
            lblNaper.Text = Naper
            If My.Settings.Usaha_Jasa = True Then
                grpInfo.Visible = True
            Else
                grpInfo.Visible = False
            End If

            If My.Settings.HPP = True Then
                txtHPP.Visible = True
                lblPersen.Visible = True
            Else
                txtHPP.Visible = False
                lblPersen.Visible = False
            End If

            ' These strip items copy the visibility of the matching MDI_Parent buttons, so the
            ' form only offers what the main window shows.
            StripRetur.Visible = MDI_Parent.btnReturJual.Visible
            StripPiutang.Visible = MDI_Parent.btnPiutang.Visible
            stripLKPenjualan.Visible = MDI_Parent.btnLKPenjualan.Visible
            StripSalesAndStock.Visible = MDI_Parent.btnLSupplier.Visible
            stripHutang.Visible = MDI_Parent.btnHutang.Visible

            ' Caps the height to the parent's height minus the ribbon, the status strip and 30
            ' pixels. For example, a parent of 900 with a 150 ribbon and a 25 status strip gives
            ' at most 695.
            If Me.Size.Height > MDI_Parent.Height - (MDI_Parent.ribbonControl.Height + MDI_Parent.StatusStrip.Height + 30) Then
                Me.Size = New Drawing.Size(Me.Width, MDI_Parent.Height - (MDI_Parent.ribbonControl.Height + MDI_Parent.StatusStrip.Height + 30))
            End If

            ' Style values 0 to 9 each set a matching background colour, and any other value keeps
            ' the designer colour.
            DevComponents.DotNetBar.StyleManager.ManagerStyle = My.Settings.Style
            If My.Settings.Style = 0 Then Me.BackColor = Color.FromArgb(194, 217, 247)
            If My.Settings.Style = 1 Then Me.BackColor = Color.FromArgb(202, 205, 214)
            If My.Settings.Style = 2 Then Me.BackColor = Color.FromArgb(125, 125, 125)
            If My.Settings.Style = 3 Then Me.BackColor = Color.FromArgb(238, 243, 250)
            If My.Settings.Style = 4 Then Me.BackColor = Color.WhiteSmoke
            If My.Settings.Style = 5 Then Me.BackColor = Color.FromArgb(207, 221, 238)
            If My.Settings.Style = 6 Then Me.BackColor = Color.FromArgb(211, 211, 211)
            If My.Settings.Style = 7 Then Me.BackColor = Color.WhiteSmoke
            If My.Settings.Style = 8 Then Me.BackColor = Color.FromArgb(208, 215, 226)
            If My.Settings.Style = 9 Then Me.BackColor = Color.White

            ' When the customer list is shown, the item grid is narrowed by the list's width so
            ' both fit side by side.
            If My.Settings.Show_CustList_Sales = True Then
                DGX_Customer.Visible = True
                DGX.Size = New Drawing.Size(DGX.Width - DGX_Customer.Width, DGX.Height)
            Else
                DGX_Customer.Visible = False
            End If


            If My.Settings.Apotek = True Then
                grpDokter.Visible = True
            Else
                grpDokter.Visible = False
            End If

            With cboHarga
                .Items.Clear()
                .Items.Add("Standard")
                .Items.Add("Grosir")
                .Items.Add("Grosir Special")
                .Items.Add("Grosir DO")
                .Items.Add("Internal")
            End With

            lblUserID.Text = User_ID
            lblUserName.Text = User_Name
            ' Other code can read this flag to tell that the sales form is open, and FormClosed
            ' sets it back to 0.
            Sales_Form_Status = 1



            ' DoEvents lets the form paint before Populate_Combo runs.
            If My.Settings.PopulateCombo = True Then
                Application.DoEvents()
                Populate_Combo()
            End If

            ' In multi-location mode the list binds to dtLokasi and is preselected with the saved
            ' location. Otherwise it holds only the saved location and is disabled.
            If My.Settings.MultiLocation = True Then
                With cboLocation
                    .Enabled = True
                    .DataSource = dtLokasi
                    .DisplayMember = "Kode"
                    .ValueMember = "Kode"
                    .Text = My.Settings.Location
                End With
            Else
                With cboLocation
                    .Items.Clear()
                    .Items.Add(My.Settings.Location)
                    .SelectedIndex = 0
                    .Enabled = False
                    .Text = My.Settings.Location
                End With
            End If

            If My.Settings.Point_Enabled = False Then
                btnPoint.Visible = False
            Else
                btnPoint.Visible = True
            End If

            FIRST_LOAD()

            lblConected.Text = "Disconected"
            lblConected.ForeColor = Color.Red

            RTB.SelectionColor = Color.Red

            grpSetting.Visible = False

            ' The MobilePulsa panel appears only with auto start on and one of the two MobilePulsa
            ' providers selected. A stored expiry before today is refreshed by BW_Expired instead
            ' of being shown. With auto start off, both PPOB panels are hidden.
            If My.Settings.XMPP_Auto_Start = True Then
                If My.Settings.ProviderPPOB = "MobilePulsa" Or My.Settings.ProviderPPOB = "MobilePulsa Development Mode" Then
                    SHOW_PPOB()
                    If My.Settings.Mopul_Expired >= Today.Date Then
                        lblExp.Text = My.Settings.Mopul_Expired
                    Else
                        BW_Expired.RunWorkerAsync()
                    End If
                    txtKodeBarang.Select()
                Else
                    grpMoPul.Visible = False
                End If
            Else
                grpPulsa.Visible = False
                grpMoPul.Visible = False
            End If
            Refresh_Customer_List()
        End If
    End Sub

    ''' <summary>
    ''' Does nothing unless Show_CustList_Sales is on. It loads customers with a positive Saldo,
    ''' leaving out one fixed name, into a new table and binds a DataView sorted by Saldo
    ''' descending. Any error is shown with this method's name, and the grid keeps its previous
    ''' contents.
    ''' </summary>
    Public Sub Refresh_Customer_List()
        Dim dt As New DataTable
        If My.Settings.Show_CustList_Sales = True Then
            Dim tsql As String = "Select Nama,Saldo From Customer_Detail Where Saldo>0 AND Nama<>'SINAR' Order By Saldo Desc"
            Application.DoEvents()
            Try
                ' Both Using blocks dispose the command and the reader even if loading fails.
                Using sqlCommand As New SqlCommand(tsql, CONN.Open)
                    Using reader As SqlDataReader = sqlCommand.ExecuteReader()
                        dt.Clear()
                        dt.Load(reader)
                    End Using
                End Using

                Dim dv As DataView = New DataView(dt, "", "Saldo Desc", DataViewRowState.CurrentRows)

                ' The grid is read-only for users and has no new-row line. Balances are
                ' right-aligned with thousands separators.
                With DGX_Customer
                    .DataSource = dv
                    .EditMode = DataGridViewEditMode.EditProgrammatically
                    .AlternatingRowsDefaultCellStyle.BackColor = MyBase.BackColor
                    .AllowUserToAddRows = False
                    .AlternatingRowsDefaultCellStyle.BackColor = MyBase.BackColor
                    .Columns("Nama").Width = 150
                    With .Columns("Saldo")
                        .Width = 70
                        .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        .DefaultCellStyle.Format = "###,###.##"
                    End With
                End With

            Catch ex As Exception
                MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, 16)
            End Try
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Clicks the Tutup menu item, so the button and the menu share a single close path.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        TutupToolStripMenuItem.PerformClick()
    End Sub

End Class
