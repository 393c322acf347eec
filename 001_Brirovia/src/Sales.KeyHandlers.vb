' Handles keyboard and menu events on a sales form: entering items by code or name, quantity,
' price and discount fields, editing and deleting grid rows, saving a transaction and cancelling
' one. Key handlers pass work to shared routines such as CEK_BarcodeOnMultiHarga, Qty_Entered,
' Harga_Entered and Disc_Entered. Form-level state links the handlers. DGX_DEL decides whether
' DEL_JualDetailTemp removes one row or the whole invoice, and EditMode, Editing, Pending and
' Authorizhed choose the delete or cancel path. Each cancel runs INS_MANY_History and Update_Many
' before the temporary rows and head are deleted, and only then reloads the grid and clears the
' fields.
Imports ExcelLibrary
Imports ExcelLibrary.SpreadSheet
Imports ExcelLibrary.CompoundDocumentFormat
Imports System.Data
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar2
Imports System.Drawing
Imports System.Drawing.Color
Imports System.Drawing.Printing
Imports System.Drawing.Text

Partial Public Class Sales
    Inherits DevComponents.DotNetBar.Office2007Form

#Region "Function"
    ''' <summary>
    ''' Deletes rows for the current invoice from JualDetailTemp and Sales_Ongkos_Kerja_Temp. When
    ''' DGX_DEL is "Del_One", both deletes are narrowed to the Idx of DGX's current row; otherwise
    ''' every row of the invoice goes. DGX_DEL is reset to "Del_All" at the end, so a caller wanting
    ''' a single-row delete must set "Del_One" right before each call.
    ''' </summary>
    Sub DEL_JualDetailTemp()

        cmdJualDetailTemp = New SqlCommand


        With cmdJualDetailTemp
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)

            If DGX_DEL = "Del_One" Then

                ' The Idx comes from the current grid row, so this path needs a current row. One
                ' @Idx parameter serves both deletes, which keeps the two tables in step.
                .Parameters.AddWithValue("@Idx", DGX.Item("Idx", DGX.CurrentRow.Index).Value)

                .CommandText = "DELETE FROM JualDetailTemp WHERE NoFak=@NoFak AND Idx=@Idx"
                ExecuteNonQuerySafe(cmdJualDetailTemp, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)

                ' Only CommandText changes here. The parameters added above stay on the same
                ' command, so this table is filtered by the same invoice number (its column is
                ' NoTrx) and the same Idx.
                .CommandText = "DELETE FROM Sales_Ongkos_Kerja_Temp WHERE NoTrx=@NoFak AND Idx=@Idx"
                ExecuteNonQuerySafe(cmdJualDetailTemp, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)

            Else
                .CommandText = "DELETE FROM JualDetailTemp WHERE NoFak=@NoFak"
                ExecuteNonQuerySafe(cmdJualDetailTemp, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)

                .CommandText = "DELETE FROM Sales_Ongkos_Kerja_Temp WHERE NoTrx=@NoFak"
                ExecuteNonQuerySafe(cmdJualDetailTemp, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)

            End If

            DGX_DEL = "Del_All"

        End With

    End Sub
    ''' <summary>
    ''' Runs the same sequence as the cancel path for new or pending sales but does not reset the
    ''' form. History and Update_Many run while the temporary rows still exist, and the deletes come
    ''' after them.
    ''' </summary>
    Sub Delete_On_Close()
        INS_MANY_History()
        Update_Many()
        DEL_JualDetailTemp()
        DELETE_JualHead()
    End Sub

    ''' <summary>
    ''' Resets PromoIdx, calls DEL_Perpanjang and forces a full detail delete. New sales and pending
    ''' sales also lose their JualHead row. Other sales keep the head and drop only the temporary
    ''' detail. Every branch then reloads the grid, clears the fields and calls FIRST_LOAD. After
    ''' that the greeting is written to SP and EditMode is cleared.
    ''' </summary>
    Sub CANCEL_ALL()
        PromoIdx = 0
        ' Lets pending window messages be processed before the database work starts.
        Application.DoEvents()
        DEL_Perpanjang()
        ' Set before the deletes so DEL_JualDetailTemp removes every row of the invoice, not the
        ' current row only.
        DGX_DEL = "Del_All"

        If Jenis_Sales = "New" Then

            INS_MANY_History()
            Update_Many()
            DEL_JualDetailTemp()
            DELETE_JualHead()

            INS_DGX()
            CLEAR_ALL_TEXT()
            FIRST_LOAD()
        Else
            ' A pending sale is treated like a new one, so its head row is deleted too.
            If Pending = True Then

                INS_MANY_History()
                Update_Many()
                DEL_JualDetailTemp()
                DELETE_JualHead()

                INS_DGX()
                CLEAR_ALL_TEXT()
                FIRST_LOAD()
            Else

                ' No DELETE_JualHead on this path, so the head row of the sale is kept.
                INS_MANY_History()
                Update_Many()
                DEL_JualDetailTemp()

                INS_DGX()
                CLEAR_ALL_TEXT()
                FIRST_LOAD()
            End If
        End If

        'CANCEL POLING
        Try

            ' Naper is centred in a 20-character line.
            Dim SpaceToAdd1, SpaceToAdd2 As Integer
            Dim Len_Nama_SL As Integer = Naper.Length
            If Naper.Length < 20 Then
                ' An odd gap puts the extra space on the right, so the line is always 20
                ' characters. A name of 5 characters gives 7 spaces before it and 8 after.
                SpaceToAdd1 = (20 - Naper.Length) \ 2
                SpaceToAdd2 = 20 - Naper.Length - SpaceToAdd1
            Else
                ' A value of 20 or more characters gets no padding and is written in full, so that
                ' line can be longer than 20.
                SpaceToAdd1 = 0
                SpaceToAdd2 = 0
            End If

            ' PortName is read from My.Settings.Port_Name before each write. SP is opened only if
            ' it is closed and is closed again afterwards. The Catch also closes it, so a write
            ' failure does not stop the cancel.
            With SP
                .PortName = My.Settings.Port_Name
                If .IsOpen = False Then
                    .Open()
                End If

                .Write(ChrW(12))
                ' 3 spaces, the 14-character greeting and 3 more spaces make 20 characters, the
                ' same width as the centred name line.
                .WriteLine(Space(3) & "SELAMAT DATANG" & Space(3) & Chr(13))
                .WriteLine(Space(SpaceToAdd1) & Naper & Space(SpaceToAdd2))

                If .IsOpen = True Then
                    .Close()
                End If

            End With

        Catch ex As Exception
            If SP.IsOpen Then SP.Close()
        End Try

        ' Reached even when the SP write fails, because the Catch handles every exception.
        EditMode = False

    End Sub
#End Region


    ''' <summary>
    ''' Details are written only if UPSERT_HEAD returns True. Uploader_INS is then called for
    ''' JualHead, JualDetail and CardDetail, each keyed by the invoice number. On failure only an
    ''' error message appears, and nothing more is written.
    ''' </summary>
    Private Sub SimpanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpanToolStripMenuItem.Click

        If UPSERT_HEAD() Then

            INS_DETAIL()

            Uploader_INS("JualHead", "NoFaktur", txtNoFak.Text, "Insert", "", "")
            Uploader_INS("JualDetail", "NoFak", txtNoFak.Text, "Insert", "", "")
            Uploader_INS("CardDetail", "NoFaktur", txtNoFak.Text, "Insert", "", "")

            If My.Settings.Apotek = True Then
                UPSERT_JualHeadDokter()
            End If

            EditMode = False

            ' Both settings must be on. One text is built for the whole transaction and sent to
            ' each row of dtTelegram_Registered, with the row's first column passed as
            ' SEND_Telegram's first argument.
            If My.Settings.Telegram_Report = True Then
                If My.Settings.TelegramReportPerTransaksi = True Then
                    Dim x As String = ""

                    x = "" & Chr(13) & Chr(10) & "LAPORAN TRANSAKSI" & Chr(13) & Chr(10) & "Tanggal : " & lblDate.Text & " " & FormatDateTime(Now, DateFormat.LongTime) & " " & Chr(13) & Chr(10) & "No Trx  : " & txtNoFak.Text & "" & Chr(13) & Chr(10)

                    For Each row In dtJualDetailTemp.Rows
                        Try
                            ' The value at column index 5 is shown on the Item line and cut to its
                            ' first 22 characters. A 30-character value loses its last 8.
                            Dim NamaBrg As String = row(5)
                            If Len(NamaBrg) > 22 Then
                                NamaBrg = NamaBrg.Remove(22, Len(NamaBrg) - 22)
                            End If

                            ' Price and quantity are both multiplied by Konversi, while Subtotal
                            ' is printed as stored. For example, Konversi 12, Harga 1,000 and Qty
                            ' 2 print as Harga 12,000 and Qty 24 with the Satuan2 unit.
                            Dim Konversi, Harga, Qty As Decimal
                            Konversi = row("Konversi")
                            Harga = row("Harga") * Konversi
                            Qty = row("Qty") * Konversi

                            x &= "" & Chr(13) & Chr(10) & " Item  : " & NamaBrg & "" & Chr(13) & Chr(10) & " Harga   : " & Format(Harga, "###,##0") & "" & Chr(13) & Chr(10) & " Qty     : " & Format(Qty, "###,##0.##") & " " & row("Satuan2") & "" & Chr(13) & Chr(10) & " Subtotal: " & Format(row("Subtotal"), "###,##0") & "" & Chr(13) & Chr(10) & "" & Chr(13) & Chr(10) & ""
                        Catch ex As Exception
                            HandleError(ex, "N/A (Handled by Global)", "", True)
                        End Try
                    Next

                    x &= "" & Chr(13) & Chr(10) & "TOTAL : " & txtGrandTotal.Text & "" & Chr(13) & Chr(10) & "Kasir    : " & User_Name & "" & Chr(13) & Chr(10) & ""

                    For Each row In dtTelegram_Registered.Rows
                        SEND_Telegram(row(0), x, "Default", "", "")
                    Next
                End If
            End If

        Else
            MsgBox("Gagal menyimpan transaksi No. " & txtNoFak.Text & vbNewLine & "Silakan coba lagi atau hubungi administrator.", MsgBoxStyle.Critical, "Error Simpan")
        End If
    End Sub

    ''' <summary>
    ''' Enter with a code looks up the item. Enter on a blank field clicks BayarToolStripMenuItem
    ''' instead, so pressing Enter again after the last item goes straight to that action. F5 opens
    ''' Find_Barang for the chosen location. Down moves focus into the grid only when PopulateCombo
    ''' is off and rows exist. If the grid already has focus, Down calls LANJUT.
    ''' </summary>
    Private Sub txtKodeBarang_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKodeBarang.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Not txtKodeBarang.Text.Trim = "" Then
                CEK_BarcodeOnMultiHarga()
            Else
                BayarToolStripMenuItem.PerformClick()
            End If
        ElseIf e.KeyCode = Keys.F5 Then
            With Find_Barang
                .Lokasi = cboLocation.Text
                .Status = "Sales"
                .Show()
                .Focus()
            End With
        ElseIf e.KeyCode = Keys.Down Then
            If Not My.Settings.PopulateCombo And DGX.RowCount > 0 Then
                If Not DGX.Focused Then
                    DGX.Focus()
                Else
                    LANJUT()
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' The Ctrl+Add test comes first because Add alone would also match it. Each branch clears the
    ''' code field before clicking the menu item, so the typed plus or slash character does not stay
    ''' behind as a code.
    ''' </summary>
    Private Sub txtKodeBarang_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKodeBarang.KeyUp

        If e.Control = True And e.KeyCode = Keys.Add Then
            txtKodeBarang.Text = ""
            OngkosKerjaToolStripMenuItem.PerformClick()

        ElseIf e.KeyCode = Keys.Add Then
            txtKodeBarang.Text = ""
            UbahQtyToolStripMenuItem.PerformClick()

        ElseIf e.KeyCode = Keys.Divide Then
            txtKodeBarang.Text = ""
            AutoQtyOffToolStripMenuItem.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Separate If blocks, so each key is tested on its own. Left returns focus to the code field.
    ''' </summary>
    Private Sub txtNamaBarang_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNamaBarang.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Not txtNamaBarang.Text.Trim = "" Then
                CEK_BarcodeOnMultiHarga()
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

    Private Sub txtQty_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQty.KeyDown
        ' The text is compared with 0 through VB's implicit conversion. A value of zero clears the
        ' field instead of being applied.
        If e.KeyCode = Keys.Enter And txtQty.Text <> "" Then
            If txtQty.Text > 0 Then
                ' Qty_Lost_Focus is False only while Qty_Entered runs and is set back to True
                ' afterwards.
                Qty_Lost_Focus = False
                Qty_Entered()
                Qty_Lost_Focus = True
            Else
                txtQty.Text = ""
            End If

        ElseIf e.KeyCode = Keys.Left Then
            ' With MultiLocation on, Left goes to the location combo and opens its list. Without
            ' it, Left goes to the code field.
            If Not My.Settings.MultiLocation Then
                txtKodeBarang.Select()
            Else
                cboLocation.Select()
                cboLocation.DroppedDown = True
            End If


        ElseIf e.KeyCode = Keys.Add Then

            ' Opens Sales_Change_Qty filled in with the current code, name, quantity, unit, price
            ' and HPPStandard, and with the new-quantity box selected for typing.
            With Sales_Change_Qty
                .SatuanToAdd = txtSatuanStandard.Text
                .Source = "Qty"
                .KodeBrg = txtKodeBarang.Text
                .lblNamaBrg.Text = txtNamaBarang.Text
                .txtNewQty.Text = txtQty.Text
                .SelectedVal = cboSatuan.SelectedValue
                .HargaLama = txtHarga.Text
                .SatuanLama = cboSatuan.Text
                .HPP = HPPStandard
                .Show()
                .txtNewQty.Select()
                .txtNewQty.SelectAll()
            End With
        End If
    End Sub

    Private Sub txtQty_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQty.KeyPress
        ' Only digits, the decimal point and backspace (code 8) are let through. Any other
        ' character is replaced with Chr(0).
        If InStr(1, "0123456789.", e.KeyChar) = 0 And Not Asc(e.KeyChar) = 8 Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub txtHarga_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHarga.KeyDown
        If e.KeyCode = Keys.Enter Then

            If txtHarga.Text = "" Then Exit Sub

            ' When selling below HPP is not allowed, a price under txtHPP is raised to it after a
            ' message. A price of 9,000 with HPP 10,000 becomes 10,000. Harga_Entered then runs
            ' with the corrected value.
            If My.Settings.Sales_Under_HPP = False Then

                Dim HargaJUAL As Double = txtHarga.Text
                Dim Margin_HPP As Double = txtHPP.Text
                If HargaJUAL < Margin_HPP Then
                    MsgBox("Harga Jual Minimum yang diizinkan adalah " & txtHPP.Text & "", MsgBoxStyle.Critical)
                    txtHarga.Text = txtHPP.Text
                End If

            End If

            Harga_Entered()

        ElseIf e.KeyCode = Keys.Left Then
            If Not My.Settings.MultiLocation Then
                txtKodeBarang.Select()
            Else
                cboLocation.Select()
                cboLocation.DroppedDown = True
            End If


        End If
    End Sub


    Private Sub txtHarga_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHarga.KeyPress
        ' Digits and backspace only. The price field takes no decimal point.
        If InStr(1, "0123456789", e.KeyChar) = 0 And Not Asc(e.KeyChar) = 8 Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub txtDisc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDisc.KeyDown


        If e.KeyCode = Keys.Enter And txtDisc.Text <> "" Then

            ' In percent mode the limit is MaxDisc itself. A value over it is replaced by MaxDisc
            ' and not applied, so the user must press Enter again to apply it.
            If rdoPercent.Checked = True Then

                Dim MaxDisc As Double
                Dim Disc1 As Double = txtDisc.Text
                MaxDisc = My.Settings.MaxDisc

                If Disc1 > MaxDisc Then
                    MsgBox("Discount Maximum yang diizinkan adalah " & MaxDisc & "%", MsgBoxStyle.OkOnly)
                    txtDisc.Text = MaxDisc
                Else
                    Disc_Entered()
                End If

            ElseIf rdoRP.Checked = True Then

                Dim Harga As Double = txtHarga.Text

                Dim Disc_Nominal As Double = txtDisc.Text

                ' In nominal mode the limit is MaxDisc percent of the price. With MaxDisc 10 and
                ' price 50,000 the limit is 5,000, so entering 6,000 puts 5000 in the field.
                Dim DiskonMaksimal As Double = (My.Settings.MaxDisc / 100) * Harga

                If Disc_Nominal > DiskonMaksimal Then
                    MsgBox("Discount Maximum yang diizinkan adalah " & Format(CDec(DiskonMaksimal), "###,##0") & "", MsgBoxStyle.OkOnly)
                    txtDisc.Text = DiskonMaksimal
                Else
                    Disc_Entered()
                    ' Accepting a nominal first discount sets the second discount to 0 and
                    ' reapplies it. Percent mode leaves txtDisc2 untouched.
                    txtDisc2.Text = 0
                    Disc_Entered_2()
                End If
            End If

        ElseIf e.KeyCode = Keys.Left Then
            If Not My.Settings.MultiLocation Then
                txtKodeBarang.Select()
            Else
                cboLocation.Select()
                cboLocation.DroppedDown = True
            End If


        End If

    End Sub

    Private Sub txtDisc2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDisc2.KeyDown


        If e.KeyCode = Keys.Enter And txtDisc2.Text <> "" Then

            ' Checked against the same limits as the first discount. The nominal limit uses
            ' txtHarga as typed, without taking off the first discount.
            If rdoPercent.Checked = True Then

                Dim Disc1 As Double = txtDisc2.Text
                Dim MaxDisc As Double = My.Settings.MaxDisc

                If Disc1 > MaxDisc Then
                    MsgBox("Discount Maximum yang diizinkan adalah " & MaxDisc & "%", MsgBoxStyle.OkOnly)
                    txtDisc2.Text = MaxDisc
                Else
                    Disc_Entered_2()
                End If

            ElseIf rdoRP.Checked = True Then

                Dim Harga As Double = txtHarga.Text

                Dim Disc_Nominal As Double = txtDisc2.Text

                Dim DiskonMaksimal As Double = (My.Settings.MaxDisc / 100) * Harga

                If Disc_Nominal > DiskonMaksimal Then
                    MsgBox("Discount Maximum yang diizinkan adalah " & Format(CDec(DiskonMaksimal), "###,##0") & "", MsgBoxStyle.OkOnly)
                    txtDisc2.Text = DiskonMaksimal
                Else
                    Disc_Entered_2()
                End If

            End If

        ElseIf e.KeyCode = Keys.Left Then
            If Not My.Settings.MultiLocation Then
                txtKodeBarang.Select()
            Else
                cboLocation.Select()
                cboLocation.DroppedDown = True
            End If


        End If

    End Sub
    Private Sub txtDisc_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDisc.KeyPress

        If InStr(1, "0123456789.", e.KeyChar) = 0 And Not Asc(e.KeyChar) = 8 Then
            e.KeyChar = Chr(0)
        End If

    End Sub

    Private Sub txtDisc2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDisc2.KeyPress

        If InStr(1, "0123456789.", e.KeyChar) = 0 And Not Asc(e.KeyChar) = 8 Then
            e.KeyChar = Chr(0)
        End If

    End Sub

    ''' <summary>
    ''' Editing is refused unless Editing or EditMode is True. Cancelling does not return, so the
    ''' lookups below run either way. The current row's code, standard price and quantity are
    ''' recorded. Qty_Lama is captured only when the edit started from a grid click. A stock check
    ''' runs for the two Sale_Empty_Stock settings that limit sales. Any exception in these steps is
    ''' swallowed.
    ''' </summary>
    Private Sub DGX_CellBeginEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DGX.CellBeginEdit

        If DGX.RowCount > 0 Then

            If Editing = False And EditMode = False Then
                MsgBox("Tidak Diizinkan", MsgBoxStyle.Critical)
                e.Cancel = True
            End If

            Try
                EditedKode = DGX.Item("KodeBrg", DGX.CurrentRow.Index).Value
                CEK_Harga_Standard(EditedKode)

                Stock_Changed = DGX.Item("Qty", DGX.CurrentRow.Index).Value

                If Qty_Source = "DGX" Then
                    Qty_Lama = DGX.Item("Qty", DGX.CurrentRow.Index).Value
                End If

                If My.Settings.Sale_Empty_Stock = "Jangan Izinkan" Or My.Settings.Sale_Empty_Stock = "Peringati" Then
                    CEK_Stock(EditedKode, DGX.Item("Lokasi", DGX.CurrentRow.Index).Value, 1)
                End If

            Catch ex As Exception

            End Try

        End If

    End Sub

    Private Sub DGX_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGX.CellClick
        ' CellBeginEdit reads this flag to decide whether to capture Qty_Lama.
        Qty_Source = "DGX"
    End Sub

    Private Sub DGX_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGX.KeyDown

        If DGX.RowCount > 0 Then

            If e.Control = True And e.KeyCode = Keys.Add Then
                OngkosKerjaToolStripMenuItem.PerformClick()

            ElseIf e.KeyCode = Keys.Delete Then

                ' When Editing is False, Delete cancels the whole sale. With OtorizeOnCancel on,
                ' an unauthorised user first gets Req_One and the Verification dialog; once
                ' authorised, CANCEL_ALL runs. With it off, pending sales need the same
                ' authorisation before Authorized_Cancel, and other sales are refused while in
                ' EditMode.
                If Editing = False And My.Settings.OtorizeOnCancel = True Then
                    If Authorizhed = False And DGX.RowCount > 0 Then
                        Req_One()
                        With Verification
                            .Source = "Sales"
                            .ShowDialog()
                        End With

                    Else
                        CANCEL_ALL()

                    End If
                ElseIf Editing = False And My.Settings.OtorizeOnCancel = False Then
                    If Pending = True Then
                        If Authorizhed = False And DGX.RowCount > 0 Then
                            Req_One()
                            With Verification
                                .Source = "Sales"
                                .ShowDialog()
                            End With
                        Else
                            Authorized_Cancel()
                        End If
                    Else
                        If EditMode = True Then
                            MsgBox("Tidak diizinkan", MsgBoxStyle.Critical)
                        Else
                            Authorized_Cancel()
                        End If
                    End If


                Else
                    ' When Editing is True, Delete removes only the current row, after the user
                    ' confirms.
                    Msg = MsgBox("Hapus " & DGX.Item("NamaBrg", DGX.CurrentRow.Index).Value & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
                    ' 6 is the Yes result of MsgBox.
                    If Msg = 6 Then
                        ' Deleting the last remaining row cancels the whole sale instead.
                        If DGX.RowCount > 1 Then
                            Try

                                ' Set just before the call chain, so DEL_JualDetailTemp removes
                                ' one row. DEL_Perpanjang_One, the history insert, Update_One and
                                ' the promo check all run while that row is still in the temp
                                ' table. Totals and the grid are rebuilt after it is gone. An
                                ' exception anywhere here cancels the whole sale.
                                DGX_DEL = "Del_One"
                                DEL_Perpanjang_One()
                                INS_ONE_History()
                                Update_One()
                                CEK_Deleted_Promo()
                                DEL_JualDetailTemp()
                                SUM_DB()
                                INS_DGX()
                                SUM_NonBKP()
                                If My.Settings.Point_Enabled = True Then
                                    SUM_Non_Pointed()
                                End If

                                If Not My.Settings.MultiLocation Then
                                    txtKodeBarang.Select()
                                Else

                                    cboLocation.Select()
                                    cboLocation.DroppedDown = True
                                End If

                            Catch ex As Exception
                                CANCEL_ALL()
                            End Try
                        Else
                            CANCEL_ALL()

                        End If
                    End If
                End If

            ElseIf e.Control = Keys.Add Then
                UbahQtyToolStripMenuItem.PerformClick()

            ElseIf e.KeyCode = Keys.Add Then
                UbahQtyToolStripMenuItem.PerformClick()

            ElseIf e.KeyCode = Keys.Up Then
                ' Up on the first row moves focus back to the code field.
                If DGX.CurrentRow.Index = 0 Then
                    txtKodeBarang.Select()
                End If
            End If
        End If

    End Sub

    Private Sub TutupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TutupToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        BatalToolStripMenuItem.PerformClick()
    End Sub

    Private Sub StripSalesList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StripSalesList.Click

        Sales_List.Sales_List_User = Level

        ' With rows in the grid, the Batal menu action runs and the list is not opened.
        If DGX.RowCount > 0 Then

            BatalToolStripMenuItem.PerformClick()
        Else
            Application.DoEvents()
            ' An empty grid is cleared and reloaded, with the head also deleted for new sales.
            ' CEK_DETAIL then sets Status_Trx. "OK" calls DELL_ALL_JualDetailTemp, and any other
            ' status deletes the head. Both paths open Sales_List modally with state "From Sales".
            CLEAR_ALL_TEXT()

            If Jenis_Sales = "New" Then
                DEL_JualDetailTemp()
                DELETE_JualHead()
                INS_DGX()
                FIRST_LOAD()
            Else
                DEL_JualDetailTemp()
                FIRST_LOAD()
                INS_DGX()
            End If

            CEK_DETAIL()

            If Status_Trx = "OK" Then
                DELL_ALL_JualDetailTemp()
                Sales_List.Sales_List_State = "From Sales"
                Sales_List.ShowDialog()
            Else
                DELETE_JualHead()
                Sales_List.Sales_List_State = "From Sales"
                Sales_List.ShowDialog()
            End If

        End If

    End Sub

    Private Sub txtKode_C_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKode_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            CEK_Customer()
        End If

        If e.KeyCode = Keys.F5 Then
            ' F5 does nothing unless customer search is enabled in settings.
            If Not My.Settings.Customer_Search Then Exit Sub

            With Find_Customer
                .Status = "Sales"
                .Show()
                .Focus()
            End With

        End If
    End Sub

    Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer.Tick
        ' Refreshes the clock label on every tick in 24-hour format.
        lblTime.Text = Format(Now(), "HH:mm:ss")
    End Sub
End Class
