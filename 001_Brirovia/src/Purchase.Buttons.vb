' Handles the purchase form's keyboard, link and button events. These cover account selection,
' which can open the BG form prefilled from this purchase, and Enter-key focus hand-offs between
' entry fields. They also cover saving an item's cost (HPP) and its four selling-price tiers to
' the Barang table, and keeping each price box in step with its margin box. The shared field
' Source2 records which box the user is editing; each GotFocus handler sets it, and each
' TextChanged handler checks it. Because of this, a value written by code into the paired box is
' not recalculated back, which prevents endless price↔margin loops. Prices typically flow from HPP
' entry through optional proportional repricing and the price tiers to btnUpdate, which writes
' them and then offers the multi-price editor.
Imports System.Data
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Rendering
Imports DevComponents.Editors.DateTimeAdv
Imports System.Net.Mail

Partial Public Class Purchase
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Reads the flags CF, MT and PM of the chosen account from Akun_Daftar by name. Only when all
    ''' three are True is the BG form opened and prefilled with this purchase's number, today's
    ''' dates and the payment amount. The flags keep the last row read; with no matching row they
    ''' stay False and nothing opens. Whatever the outcome, including an error, the save button is
    ''' enabled and focused afterwards.
    ''' </summary>
    Private Sub cboAkun_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cboAkun.SelectionChangeCommitted
        Dim CF As Boolean
        Dim MT As Boolean
        Dim PM As Boolean

        Dim AkunCMD As New SqlCommand
        With AkunCMD

            .Parameters.AddWithValue("@NamaAkun", cboAkun.Text)
            .CommandText = "Select * From Akun_Daftar WHERE NamaAkun=@NamaAkun"

        End With

        Try
            ' Reader is a shared form-level field; it is closed before the BG form is touched so
            ' the next query can reuse it.
            Reader = ExecuteReaderSafe(AkunCMD)
            Do While Reader.Read
                CF = Reader.Item("CF")
                MT = Reader.Item("MT")
                PM = Reader.Item("PM")

            Loop
            Reader.Close()

            ' All three flags must be True; a single False, or no row at all, skips opening the
            ' form.
            If CF = True And MT = True And PM = True Then

                With BG

                    .MdiParent = MDI_Parent
                    .Show()
                    .Focus()
                    .BringToFront()
                    .BARU()

                    .Tipe.Text = "Keluar"
                    .TipeTrx.Text = "Pembelian"
                    .No_Trx.Text = txtNoFak.Text
                    .Tanggal.Text = Date.Today.Date
                    .TglEfektif.Text = Date.Today.Date

                    ' One calendar month after today. DateAdd clamps to the month's last day, so
                    ' 31 January gives 28 or 29 February.
                    .TglPencairan.Text = DateAdd(DateInterval.Month, 1, Date.Today.Date)
                    ' The amount is copied as displayed text from the payment box, with no
                    ' conversion.
                    .Nominal.Text = txtBayar.Text
                    .Administrasi.Text = 0

                End With

            End If

        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try

        ' Reached on every path, so saving is allowed even if the account lookup failed.
        btnSimpan.Enabled = True
        btnSimpan.Focus()

    End Sub

    ''' <summary>
    ''' Lets the user confirm the account with Enter and go straight to saving, without the flag
    ''' lookup that SelectionChangeCommitted performs.
    ''' </summary>
    Private Sub cboAkun_KeyDown(sender As Object, e As KeyEventArgs) Handles cboAkun.KeyDown

        If e.KeyCode = Keys.Enter Then
            btnSimpan.Enabled = True
            btnSimpan.Focus()
        End If
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click

        With Barang
            ' The Form_Status tag tells the Barang form it was opened from a purchase.
            .Form_Status = "From Purchase"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With

    End Sub

    Private Sub btnCariBarang_Click(sender As Object, e As EventArgs) Handles btnCariBarang.Click

        ' The search form receives the current location and the "Purchase" status so it knows
        ' which stock to list and where to return the pick.
        With Find_Barang

            .Lokasi = cboLocation.Text
            .MdiParent = MDI_Parent
            .Status = "Purchase"
            .Show()
            .Focus()

        End With

    End Sub

    ''' <summary>
    ''' These link labels only forward to existing buttons or menu items via PerformClick, so each
    ''' action's logic lives in a single handler.
    ''' </summary>
    Private Sub lblCari_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblCari.LinkClicked
        btnCariBarang.PerformClick()
    End Sub
    Private Sub lblBayar_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblBayar.LinkClicked
        BayarToolStripMenuItem.PerformClick()
    End Sub
    Private Sub lblClose_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblClose.LinkClicked
        btnClose.PerformClick()
    End Sub

    Private Sub cboLocation_KeyDown(sender As Object, e As KeyEventArgs) Handles cboLocation.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' CEK_Lokasi reports its result through GlobalVariable.StatusLokasi, so that value is
            ' read only after the call. Reading it first would see the previous location's status.
            CEK_Lokasi(cboLocation.Text)
            StatusLokasi = GlobalVariable.StatusLokasi
            If StatusLokasi = True Then
                ' The quantity is prefilled with 1 of the selected unit for the next entry.
                txtQty.Text = 1
                txtQty.Focus()
            Else
                MsgBox("Lokasi Tidak Tersedia", MsgBoxStyle.Critical)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Saves the four selling-price tiers of the current item to Barang. It then asks to open the
    ''' multi-price/wholesale-unit editor if the item already has rows in Barang_Multi_Harga.
    ''' Finally, it calls UPDATE_BarangPoint.
    ''' </summary>
    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click
        Try

            ' Harga, Harga_G and Harga_GS must all be filled before anything is written; the check
            ' returns before any database call.
            If txtHarga.Text = "" Or txtHarga_G.Text = "" Or txtHarga_GS.Text = "" Then
                MsgBox("Harga Jual Tidak Lengkap", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            Dim XCMD As New SqlCommand
            With XCMD

                .Parameters.Clear()
                .Parameters.AddWithValue("@Harga", Convert.ToDecimal(txtHarga.Text))
                .Parameters.AddWithValue("@Harga_G", Convert.ToDecimal(txtHarga_G.Text))
                .Parameters.AddWithValue("@Harga_GS", Convert.ToDecimal(txtHarga_GS.Text))
                .Parameters.AddWithValue("@Harga_DO", Convert.ToDecimal(txtHarga_DO.Text))
                .Parameters.AddWithValue("@Kode", txtKodeBarang.Text)

                .CommandText = "UPDATE Barang SET Harga=@Harga, Harga_G=@Harga_G,Harga_GS=@Harga_GS,Harga_DO=@Harga_DO WHERE Kode=@Kode"
                ExecuteNonQuerySafe(XCMD, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                ' After the update, the changed Barang row is queued through Uploader_INS keyed by
                ' Kode.
                Uploader_INS("Barang", "Kode", txtKodeBarang.Text, "Insert", "", "")

                Dim CMD As New SqlCommand

                With CMD
                    .Parameters.AddWithValue("@Kode", txtKodeBarang.Text)
                    .CommandText = "SELECT * FROM Barang_Multi_Harga WHERE Kode=@Kode"
                    Try
                        Reader = ExecuteReaderSafe(CMD)

                        ' Only the existence of at least one multi-price row matters. The reader
                        ' is closed before the message box so the shared Reader is free again.
                        Dim AdaMulti As Boolean = Reader.Read
                        Reader.Close()
                        If AdaMulti = True Then
                            Msg = MsgBox("Update Harga Jual Sukses. Ubah Multi Harga / Satuan Grosir ?", MsgBoxStyle.YesNo)
                            If Msg = MsgBoxResult.Yes Then
                                btnSatGrosir.PerformClick()
                            Else
                                txtDisc.Select()
                            End If
                        Else
                            Msg = MsgBox("Update Harga Jual Sukses. ", MsgBoxStyle.Information)
                            txtDisc.Select()
                        End If

                    Catch ex As Exception
                        HandleError(ex, "N/A (Handled by Global)", "", True)
                    End Try

                End With
                ' Runs once the multi-price question has been answered, after either branch.
                UPDATE_BarangPoint()
            End With

        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try

    End Sub

    Private Sub cboPPN_KeyDown(sender As Object, e As KeyEventArgs) Handles cboPPN.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtNoFak.Select()
        End If
    End Sub

    Private Sub cboPPN_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPPN.SelectedIndexChanged
        txtNoFak.Select()
    End Sub

    Private Sub DiscAkhirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DiscAkhirToolStripMenuItem.Click
        txtDiscAkhir.Select()
    End Sub

    Private Sub txtDiscAkhir_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDiscAkhir.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' An empty discount becomes 0 so CDec does not fail. The value is then reformatted
            ' with two decimals, e.g. 1500 → "1,500.00" under a culture using comma grouping.
            If txtDiscAkhir.Text = "" Then txtDiscAkhir.Text = 0
            ' Assigning Text fires txtDiscAkhir_TextChanged, which also calls HITUNG_PPN when
            ' txtPPN is filled. The explicit call below makes sure the total is recalculated even
            ' when txtPPN is empty.
            txtDiscAkhir.Text = Format(CDec(txtDiscAkhir.Text), "###,##0.#0")
            HITUNG_PPN()
            txtBayar.Select()
        End If
    End Sub

    Private Sub txtNoFak_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNoFak.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNoFak.Text = "" Then Exit Sub
            ' A number typed over the generated StandardNum on a new purchase is treated as a
            ' request to open that existing purchase. The default button is No, so a stray Enter
            ' does not load anything.
            If txtNoFak.Text <> StandardNum And Jenis_Purchase = "New" Then
                Msg = MsgBox("Coba Load dan Edit Pembelian Nomor " & txtNoFak.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2)
                If Msg = DialogResult.Yes Then
                    Call EditMode()
                End If
            End If

            txtKode_S.Select()
        End If
    End Sub

    Private Sub txtDiscAkhir_TextChanged(sender As Object, e As EventArgs) Handles txtDiscAkhir.TextChanged
        ' Skipped until txtPPN has a value, so typing a discount before the PPN total exists does
        ' not trigger a recalculation.
        If txtPPN.Text = "" Then Exit Sub
        HITUNG_PPN()
    End Sub

    ''' <summary>
    ''' Acts on Enter only when txtHPPSatuan is filled. If the new unit cost differs from HPP_Lama,
    ''' a confirmed change updates Barang.HPP and adds a History_HPP row. It then offers to scale
    ''' every price tier by the same percentage. A cancelled change restores the old cost; an
    ''' unchanged cost is only reformatted.
    ''' </summary>
    Private Sub txtHPP_KeyDown(sender As Object, e As KeyEventArgs) Handles txtHPP.KeyDown
        If e.KeyCode = Keys.Enter And txtHPPSatuan.Text <> "" Then
            HPP_Baru = Convert.ToDecimal(txtHPPSatuan.Text)
            If HPP_Lama <> HPP_Baru Then
                Msg = MsgBox("Ubah HPP " & txtNamaBarang.Text & " ??", MsgBoxStyle.OkCancel + MsgBoxStyle.Question)
                If Msg = MsgBoxResult.Ok Then
                    Dim CMD As New SqlCommand
                    With CMD
                        ' With PPN enabled and costs entered "PPN Included", the stored HPP has
                        ' PPN_Val divided out. For example, with PPN_Val = 1.1, an entry of 11,000
                        ' is stored as 10,000.
                        If My.Settings.PPN = True And cboPPN.Text = "PPN Included" Then
                            .Parameters.AddWithValue("@HPP", Convert.ToDecimal(txtHPPSatuan.Text) / PPN_Val)
                        Else
                            .Parameters.AddWithValue("@HPP", Convert.ToDecimal(txtHPPSatuan.Text))
                        End If
                        .Parameters.AddWithValue("@Kode", txtKodeBarang.Text)
                        .CommandText = "UPDATE Barang SET HPP=@HPP WHERE Kode=@Kode"
                        ExecuteNonQuerySafe(CMD, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                        ' The same command object is reused, so its parameters are cleared first.
                        ' The history row keeps the cost as entered, without the PPN division.
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Tanggal", dtTanggal.Value.Date)
                        .Parameters.AddWithValue("@Supplier", txtKode_S.Text & "-" & txtNama_S.Text)
                        .Parameters.AddWithValue("@Kode", txtKodeBarang.Text)
                        .Parameters.AddWithValue("@NamaBarang", txtNamaBarang.Text)
                        .Parameters.AddWithValue("@HPP", Convert.ToDecimal(txtHPPSatuan.Text))
                        .CommandText = "INSERT INTO History_HPP VALUES(@Tanggal,@Supplier,@Kode,@NamaBarang,@HPP)"
                        ExecuteNonQuerySafe(CMD, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                        txtHPPSatuan.Text = Format(CDec(txtHPPSatuan.Text), "###,##0.#0")

                        If HPP_Lama <> 0 Then
                            ' This is the relative cost change; for example, an old cost of 10,000
                            ' and a new cost of 11,000 give 0.1, shown as "10.00%".
                            Margin_Change = (HPP_Baru - HPP_Lama) / HPP_Lama
                            Msg = MsgBox("Ubah Harga Jual sebanyak " & Format(CDec(Margin_Change * 100), "###,##0.#0") & "%?", MsgBoxStyle.YesNo)
                            If Msg = MsgBoxResult.Yes Then
                                Dim CHarga As Double = txtHarga.Text
                                Dim CHarga_G As Double = txtHarga_G.Text
                                Dim CHarga_GS As Double = txtHarga_GS.Text
                                Dim CHarga_DO As Double = txtHarga_DO.Text

                                ' Source2 is set to each tier's name before writing its box, so
                                ' that tier's TextChanged handler recalculates its margin. Each
                                ' price is scaled by 1 + change and rounded up to a multiple of
                                ' Pembulatan. For example, 15,000 × 1.1 = 16,500 with Pembulatan
                                ' 1,000 gives 17,000.
                                Source2 = "Harga"
                                txtHarga.Text = Format(CDec(Math.Ceiling((CHarga + (CHarga * Margin_Change)) / GlobalVariable.Pembulatan) * GlobalVariable.Pembulatan), "###,##0")

                                Source2 = "Harga_G"
                                txtHarga_G.Text = Format(CDec(Math.Ceiling((CHarga_G + (CHarga_G * Margin_Change)) / GlobalVariable.Pembulatan) * GlobalVariable.Pembulatan), "###,##0")

                                Source2 = "Harga_GS"
                                txtHarga_GS.Text = Format(CDec(Math.Ceiling((CHarga_GS + (CHarga_GS * Margin_Change)) / GlobalVariable.Pembulatan) * GlobalVariable.Pembulatan), "###,##0")

                                Source2 = "Harga_DO"
                                txtHarga_DO.Text = Format(CDec(Math.Ceiling((CHarga_DO + (CHarga_DO * Margin_Change)) / GlobalVariable.Pembulatan) * GlobalVariable.Pembulatan), "###,##0")
                                txtHarga.Select()
                            Else
                                txtDisc.Select()
                            End If
                        Else
                            ' With no previous cost, no percentage can be computed, so repricing
                            ' is skipped and the user goes straight to the price box.
                            Margin_Change = 0
                            txtHarga.Select()
                        End If
                        ' The line discount is reset after every confirmed cost change.
                        txtDisc.Text = 0
                    End With

                Else
                    ' On Cancel, the old cost is put back and selected so the user can simply
                    ' retype.
                    txtHPPSatuan.Text = Format(CDec(HPP_Lama), "###,##0.#0")
                    txtHPPSatuan.SelectAll()
                End If

            Else
                txtHPPSatuan.Text = Format(CDec(txtHPPSatuan.Text), "###,##0.#0")
                txtDisc.Text = 0
                txtDisc.Select()
            End If
        Else

        End If


    End Sub

    Private Sub txtHPP_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtHPP.KeyPress
        ' Lets only digits, the decimal point and Backspace (code 8) through; any other key
        ' becomes Chr(0), which the text box ignores.
        If InStr("0123456789.", e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then e.KeyChar = Chr(0)
    End Sub
    ''' <summary>
    ''' With a single price (MultiHarga False), Enter saves immediately, since txtHarga_TextChanged
    ''' has already mirrored the price to the other tiers. With multiple prices, Enter walks through
    ''' Harga_G, Harga_GS and Harga_DO, and Enter on Harga_DO saves. Right arrow jumps to the
    ''' matching margin box.
    ''' </summary>
    Private Sub txtHarga_KeyDown(sender As Object, e As KeyEventArgs) Handles txtHarga.KeyDown
        If e.KeyCode = Keys.Enter And txtHarga.Text <> "" Then
            If Not MultiHarga Then
                btnUpdate.PerformClick()
            Else
                txtHarga_G.Select()
                Exit Sub
            End If

        ElseIf e.KeyCode = Keys.Right Then
            txtMarginH.Select()
        End If
    End Sub

    Private Sub txtHarga_G_KeyDown(sender As Object, e As KeyEventArgs) Handles txtHarga_G.KeyDown
        If e.KeyCode = Keys.Enter And txtHarga_G.Text <> "" Then
            txtHarga_GS.Select()
            Exit Sub
        ElseIf e.KeyCode = Keys.Right Then
            txtMarginHG.Select()
        End If
    End Sub

    Private Sub txtHarga_GS_KeyDown(sender As Object, e As KeyEventArgs) Handles txtHarga_GS.KeyDown
        If e.KeyCode = Keys.Enter And txtHarga_GS.Text <> "" Then
            txtHarga_DO.Select()
        ElseIf e.KeyCode = Keys.Right Then
            txtMarginHGS.Select()
        End If
    End Sub
    Private Sub txtHarga_DO_KeyDown(sender As Object, e As KeyEventArgs) Handles txtHarga_DO.KeyDown
        If e.KeyCode = Keys.Enter And txtHarga_DO.Text <> "" Then
            btnUpdate.PerformClick()
        ElseIf e.KeyCode = Keys.Right Then
            txtMarginHDO.Select()
        End If
    End Sub

    Private Sub txtHarga_GotFocus(sender As Object, e As EventArgs) Handles txtHarga.GotFocus
        Source2 = "Harga"
    End Sub

    ''' <summary>
    ''' Recalculates the margin from the price only while the user is editing this box ("Harga") or
    ''' during a "Cek" pass. If the cost is zero or less, the margin is shown as 0 instead of
    ''' dividing by zero.
    ''' </summary>
    Private Sub txtHarga_TextChanged(sender As Object, e As EventArgs) Handles txtHarga.TextChanged
        If Source2 = "Harga" Or Source2 = "Cek" Then
            If CDbl(txtHPPSatuan.Text) <= 0 Then
                txtMarginH.Text = 0
                Exit Sub
            End If
            If txtHarga.Text = "" Then Exit Sub

            Dim CHPP, CHarga As Double

            ' With "PPN Excluded", cost is grossed up by the PPN percentage before comparing it
            ' with the selling price. For example, with a cost of 10,000 and a percentage of 11,
            ' CHPP is 11,100. A price of 12,000 then gives (12,000 − 11,100) / 11,100 × 100 ≈
            ' 8.11%.
            If cboPPN.Text = "PPN Excluded" Then
                CHPP = Convert.ToDecimal(txtHPPSatuan.Text) + (Convert.ToDecimal(txtHPPSatuan.Text) * My.Settings.PPN_Val / 100)
            Else
                CHPP = Convert.ToDecimal(txtHPPSatuan.Text)
            End If

            CHarga = txtHarga.Text
            txtMarginH.Text = (CHarga - CHPP) / CHPP * 100
            txtMarginH.Text = Format(CDec(txtMarginH.Text), "###,##0.#0")

            ' With a single price, the other three tiers and their margins copy this tier, so
            ' saving writes the same value to every tier.
            If MultiHarga = False Then
                txtHarga_G.Text = txtHarga.Text
                txtHarga_GS.Text = txtHarga.Text
                txtHarga_DO.Text = txtHarga.Text

                txtMarginHG.Text = txtMarginH.Text
                txtMarginHGS.Text = txtMarginH.Text
                txtMarginHDO.Text = txtMarginH.Text
            End If
        End If
    End Sub

    Private Sub txtMarginH_GotFocus(sender As Object, e As EventArgs) Handles txtMarginH.GotFocus
        Source2 = "MarginH"
    End Sub

    Private Sub txtMarginH_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMarginH.KeyDown
        If e.KeyCode = Keys.Enter And txtMarginH.Text <> "" Then
            txtMarginHG.Select()
            Exit Sub
        ElseIf e.KeyCode = Keys.Left Then
            txtHarga.Select()
        End If
    End Sub

    Private Sub txtMarginH_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMarginH.KeyPress
        If InStr("0123456789.", e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' This is the reverse of txtHarga_TextChanged: price = CHPP × (1 + margin/100), rounded to
    ''' whole units. For example, CHPP 11,100 at 20% gives 13,320. The resulting write to txtHarga
    ''' fires its TextChanged, which exits because Source2 is "MarginH". As a result, there is no
    ''' loop, and the other tiers are not mirrored from this path.
    ''' </summary>
    Private Sub txtMarginH_TextChanged(sender As Object, e As EventArgs) Handles txtMarginH.TextChanged
        If Source2 <> "MarginH" Then Exit Sub
        If CDbl(txtHPPSatuan.Text) <= 0 Then Exit Sub
        ' Clearing the margin sets the price to 0 rather than leaving a stale value.
        If txtMarginH.Text = "" Then
            txtHarga.Text = 0
            Exit Sub
        End If

        Dim CHPP, CMargin As Double

        If cboPPN.Text = "PPN Excluded" Then
            CHPP = Convert.ToDecimal(txtHPPSatuan.Text) + (Convert.ToDecimal(txtHPPSatuan.Text) * My.Settings.PPN_Val / 100)
        Else
            CHPP = Convert.ToDecimal(txtHPPSatuan.Text)
        End If

        CMargin = txtMarginH.Text

        txtHarga.Text = CHPP + ((CMargin / 100) * CHPP)
        txtHarga.Text = Format(CDec(txtHarga.Text), "###,##0")

    End Sub

    Private Sub txtHarga_G_GotFocus(sender As Object, e As EventArgs) Handles txtHarga_G.GotFocus
        Source2 = "Harga_G"
    End Sub

    ''' <summary>
    ''' This is the same price→margin calculation as the retail tier, for Harga_G, without mirroring
    ''' to other tiers.
    ''' </summary>
    Private Sub txtHarga_G_TextChanged(sender As Object, e As EventArgs) Handles txtHarga_G.TextChanged
        If Source2 = "Harga_G" Or Source2 = "Cek" Then
            If CDbl(txtHPPSatuan.Text) <= 0 Then
                txtMarginHG.Text = 0
                Exit Sub
            End If
            If txtHarga_G.Text = "" Then Exit Sub

            Dim CHPP, CHarga As Double

            If cboPPN.Text = "PPN Excluded" Then
                CHPP = Convert.ToDecimal(txtHPPSatuan.Text) + (Convert.ToDecimal(txtHPPSatuan.Text) * My.Settings.PPN_Val / 100)
            Else
                CHPP = Convert.ToDecimal(txtHPPSatuan.Text)
            End If

            CHarga = txtHarga_G.Text
            txtMarginHG.Text = (CHarga - CHPP) / CHPP * 100
            txtMarginHG.Text = Format(CDec(txtMarginHG.Text), "###,##0.#0")
        End If
    End Sub
    Private Sub txtMarginHG_GotFocus(sender As Object, e As EventArgs) Handles txtMarginHG.GotFocus
        Source2 = "MarginHG"
    End Sub

    Private Sub txtMarginHG_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMarginHG.KeyDown
        If e.KeyCode = Keys.Enter And txtMarginHG.Text <> "" Then
            txtMarginHGS.Select()
            Exit Sub
        ElseIf e.KeyCode = Keys.Left Then
            txtHarga_G.Select()
        End If
    End Sub

    Private Sub txtMarginHG_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMarginHG.KeyPress
        If InStr("0123456789.", e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' This is the margin→price calculation for Harga_G. Source2 must be "MarginHG", so code-driven
    ''' writes to this box are ignored.
    ''' </summary>
    Private Sub txtMarginHG_TextChanged(sender As Object, e As EventArgs) Handles txtMarginHG.TextChanged
        If Source2 <> "MarginHG" Then Exit Sub
        If CDbl(txtHPPSatuan.Text) <= 0 Then Exit Sub
        If txtMarginHG.Text = "" Then
            txtHarga_G.Text = 0
            Exit Sub
        End If

        Dim CHPP, CMargin As Double

        If cboPPN.Text = "PPN Excluded" Then
            CHPP = Convert.ToDecimal(txtHPPSatuan.Text) + (Convert.ToDecimal(txtHPPSatuan.Text) * My.Settings.PPN_Val / 100)
        Else
            CHPP = Convert.ToDecimal(txtHPPSatuan.Text)
        End If

        CMargin = txtMarginHG.Text

        txtHarga_G.Text = CHPP + ((CMargin / 100) * CHPP)
        txtHarga_G.Text = Format(CDec(txtHarga_G.Text), "###,##0")

    End Sub
    Private Sub txtHarga_GS_GotFocus(sender As Object, e As EventArgs) Handles txtHarga_GS.GotFocus
        Source2 = "Harga_GS"
    End Sub

    ''' <summary>
    ''' This is the price→margin calculation for the Harga_GS tier, gated on Source2 being
    ''' "Harga_GS" or "Cek".
    ''' </summary>
    Private Sub txtHarga_GS_TextChanged(sender As Object, e As EventArgs) Handles txtHarga_GS.TextChanged
        If Source2 = "Harga_GS" Or Source2 = "Cek" Then
            If CDbl(txtHPPSatuan.Text) <= 0 Then
                txtMarginHGS.Text = 0
                Exit Sub
            End If
            If txtHarga_GS.Text = "" Then Exit Sub

            Dim CHPP, CHarga As Double

            If cboPPN.Text = "PPN Excluded" Then
                CHPP = Convert.ToDecimal(txtHPPSatuan.Text) + (Convert.ToDecimal(txtHPPSatuan.Text) * My.Settings.PPN_Val / 100)
            Else
                CHPP = Convert.ToDecimal(txtHPPSatuan.Text)
            End If

            CHarga = txtHarga_GS.Text
            txtMarginHGS.Text = (CHarga - CHPP) / CHPP * 100
            txtMarginHGS.Text = Format(CDec(txtMarginHGS.Text), "###,##0.#0")
        End If
    End Sub

    Private Sub txtMarginHGS_GotFocus(sender As Object, e As EventArgs) Handles txtMarginHGS.GotFocus
        Source2 = "MarginHGS"
    End Sub

    Private Sub txtMarginHGS_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMarginHGS.KeyDown
        If e.KeyCode = Keys.Enter And txtMarginHGS.Text <> "" Then
            ' An empty discount is defaulted to 0 here, so it holds a number before the flow
            ' reaches saving.
            If txtDisc.Text = "" Then txtDisc.Text = 0
            txtHarga_DO.Select()
            Exit Sub
        ElseIf e.KeyCode = Keys.Left Then
            txtHarga_GS.Select()
        End If
    End Sub

    Private Sub txtMarginHGS_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMarginHGS.KeyPress
        If InStr("0123456789.", e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then e.KeyChar = Chr(0)
    End Sub


End Class
