' Handles keyboard, menu and link actions for a multi-location sales form. These cover removing
' grid lines, changing quantities, leaving for the sales or pending lists, point redemption,
' customer and item lookup, repricing after a member change, the cash drawer and an XMPP message
' exchange. Many buttons, link labels and status-strip items only call PerformClick on a menu
' item, so the logic for each action lives in that one handler. Form-level flags such as Editing,
' EditMode, Pending, Authorizhed, Jenis_Sales and Status_Trx decide which path runs. Deleting a
' line calls helpers in a fixed order, and the grid reload and totals (INS_DGX, SUM_*) come last.
Imports System.Data.SqlClient
Imports System.IO.Ports
Imports System.Reflection
Imports System.Drawing.Drawing2D
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports MessagingToolkit.QRCode.Codec
Imports agsXMPP
Imports agsXMPP.Collections
Imports Newtonsoft.Json
Imports adr = tik4net
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls

Partial Public Class Sales_Multi
	Inherits DevComponents.DotNetBar.Office2007Form

	''' <summary>
	''' Enter remembers the current row's quantity and code and returns focus to item entry. Add
	''' opens the quantity change. Up on the first row leaves the grid. Delete follows one of
	''' several paths, depending on Editing, the OtorizeOnCancel setting, Pending, EditMode and
	''' Authorizhed.
	''' </summary>
	Private Sub DGX_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DGX.KeyDown
		' With an empty grid every key is ignored, so the branches below can read DGX.CurrentRow.
		If DGX.RowCount <= 0 Then
			Exit Sub
		End If
		If e.KeyCode.Equals(Keys.Delete) Then
			' When cancel authorization is on and the user is not yet authorized, the Verification
			' dialog is shown instead. Once Authorizhed is True, Delete cancels the whole
			' transaction, not one line.
			If Editing = False And My.Settings.OtorizeOnCancel = True Then
				If Authorizhed = False And DGX.RowCount > 0 Then
					Req_One()
					Verification.Source = "Sales"
					Verification.ShowDialog()
				Else
					CANCEL_ALL()
				End If
			ElseIf Editing = False And My.Settings.OtorizeOnCancel = False Then
				' Without the authorization setting, only a pending transaction needs
				' verification. A non-pending transaction in EditMode refuses deletion, and any
				' other transaction removes the line through Authorized_Cancel.
				If Pending = True Then
					If Authorizhed = False And DGX.RowCount > 0 Then
						Req_One()
						Verification.Source = "Sales"
						Verification.ShowDialog()
					Else
						Authorized_Cancel()
					End If
				Else
					If EditMode Then
						MsgBox("Tidak diizinkan", MsgBoxStyle.Critical)
						Exit Sub
					Else
						Authorized_Cancel()
					End If
				End If
			Else
				' Editing is True here, so the user only confirms the removal of the current item
				' by name.
				Msg = MsgBox("Hapus " & DGX.Item("NamaBrg", DGX.CurrentRow.Index).Value & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
				If Msg = vbYes Then
					' Only the current line is removed while at least two rows exist. With one row
					' left, the whole transaction is cancelled instead. An exception anywhere in
					' the chain also falls back to CANCEL_ALL.
					If DGX.RowCount > 1 Then
						Try
							' DGX_DEL is set before the helper chain runs. The grid reload and
							' re-summing come after the deletion helpers, so totals reflect the
							' removed line.
							DGX_DEL = "Del_One"
							DEL_Perpanjang_One()
							INS_ONE_History()
							Update_One()
							CEK_Deleted_Promo()
							DEL_JualDetailTemp()
							SUM_DB()
							INS_DGX()
							SUM_NonBKP()
							If My.Settings.Point_Enabled Then SUM_Non_Pointed()
							' Focus goes back to the item code box. In multi-location mode it goes
							' to the location list instead, opened so a location is picked before
							' the next item.
							If My.Settings.MultiLocation = False Then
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
		ElseIf e.KeyCode.Equals(Keys.Enter) Then
			Try
				' Stock_Changed and Qty_Lama both receive the current quantity. Read errors are
				' swallowed, so focus still moves on.
				Stock_Changed = DGX.Item("Qty", DGX.CurrentRow.Index).Value
				Qty_Lama = DGX.Item("Qty", DGX.CurrentRow.Index).Value
				EditedKode = DGX.Item("KodeBrg", DGX.CurrentRow.Index).Value
			Catch ex As Exception
			End Try
			txtKodeBarang.Select()
			' SuppressKeyPress stops the grid from advancing to the next row on Enter.
			e.SuppressKeyPress = True
		ElseIf e.KeyCode.Equals(Keys.Add) Then
			' In EditMode without Editing, quantity changes are refused. Otherwise the same
			' handler as the menu item runs.
			If Editing = False And EditMode = True Then
				MsgBox("Tidak Diizinkan", MsgBoxStyle.Critical)
				Exit Sub
			Else
				UbahQtyToolStripMenuItem.PerformClick()
			End If
		ElseIf e.KeyCode.Equals(Keys.Up) Then
			If DGX.CurrentRow.Index = 0 Then
				txtKodeBarang.Select()
			End If
		End If
	End Sub

	''' <summary>
	''' Public single-line removal after confirmation. It runs the same chain as the Delete path,
	''' minus DEL_Perpanjang_One and CEK_Deleted_Promo, with no Try block. Unlike that path, it
	''' removes even the last remaining row singly instead of cancelling everything.
	''' </summary>
	Public Sub Authorized_Cancel()
		Msg = MsgBox("Hapus " & DGX.Item("NamaBrg", DGX.CurrentRow.Index).Value & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Konfirmasi")
		If Msg = vbYes Then
			If DGX.RowCount > 0 Then
				DGX_DEL = "Del_One"
				INS_ONE_History()
				Update_One()
				DEL_JualDetailTemp()
				SUM_DB()
				INS_DGX()
				SUM_NonBKP()
				If My.Settings.Point_Enabled Then SUM_Non_Pointed()
				If My.Settings.MultiLocation = False Then
					txtKodeBarang.Select()
				Else
					cboLocation.Select()
					cboLocation.DroppedDown = True
				End If
			End If
		End If
	End Sub

	Private Sub TutupToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TutupToolStripMenuItem.Click
		Me.Close()
	End Sub

	Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
		BatalToolStripMenuItem.PerformClick()
	End Sub

	''' <summary>
	''' If the grid has rows, this delegates to the cancel menu item and does not open the list.
	''' Otherwise it resets the form and the temporary tables. It then opens Sales_List modally with
	''' state "From Sales".
	''' </summary>
	Private Sub StripSalesList_Click(sender As System.Object, e As System.EventArgs) Handles StripSalesList.Click
		Sales_List.Sales_List_User = GlobalVariable.Level
		If DGX.RowCount > 0 Then
			BatalToolStripMenuItem.PerformClick()
		Else
			' DoEvents lets pending UI messages run before the form is cleared.
			Application.DoEvents()
			CLEAR_ALL_TEXT()
			' For a new sale, the head record is deleted as well and the grid reloads before
			' FIRST_LOAD. For other sales, FIRST_LOAD runs before the grid reload.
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
			' Status_Trx, read after CEK_DETAIL, chooses between clearing all temporary details
			' ("OK") or deleting the head record.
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

	''' <summary>
	''' Enter looks up the typed customer code. F5 opens the customer search only when the
	''' Customer_Search setting allows it.
	''' </summary>
	Private Sub txtKode_C_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtKode_C.KeyDown
		Dim myfrm As Find_Customer
		If e.KeyCode.Equals(Keys.Enter) Then
			CEK_Customer()
		End If
		If e.KeyCode.Equals(Keys.F5) Then
			If My.Settings.Customer_Search = False Then Exit Sub
			myfrm = Find_Customer
			myfrm.Status = "Sales"
			myfrm.Show()
			myfrm.Focus()
			' Only the local reference is cleared; the search form stays open as the default
			' instance.
			myfrm = Nothing

		End If
	End Sub

	Private Sub Timer_Tick(sender As System.Object, e As System.EventArgs) Handles Timer.Tick
		lblTime.Text = Format(Now, "HH:mm:ss")
	End Sub

	''' <summary>
	''' Redemption needs a nonzero point balance, no outstanding Saldo_Piutang and at least one
	''' Barang_Point row priced within the points. For example, with 150 points and the cheapest
	''' reward at 200, the "no gift" message is shown. Reading the first row is enough to decide.
	''' </summary>
	Private Sub btnPoint_Click(sender As System.Object, e As System.EventArgs) Handles btnPoint.Click
		If txtPoint.Text = 0 Then
			MsgBox("Tidak Ada Point", MsgBoxStyle.Information)
		Else
			If Saldo_Piutang > 0 Then
				MsgBox("Member Masih Memiliki Hutang. Penukaran Point Tidak Bisa Diproses", MsgBoxStyle.Information)
			Else
				Try
					Dim jumP As Double = txtPoint.Text
					Dim cmd As New SqlCommand
					With cmd
						.Connection = CONN.Open
						' The point total goes in as a parameter, not as concatenated SQL.
						.CommandText = "SELECT * FROM Barang_Point WHERE Harga_Point<=@jumP"
						.Parameters.AddWithValue("@jumP", jumP)
					End With
					Reader = cmd.ExecuteReader
					If Reader.Read Then
						' The dialog receives the customer code, name and point balance, and is
						' opened for a new redemption.
						With Point_Use
							.txtKode.Text = txtKode_C.Text
							.txtNama_C.Text = txtNama_C.Text
							.Point = txtPoint.Text
							.Jenis_Penggunaan_BB = "New"
							.ShowDialog()
							.Focus()
						End With
					Else
						MsgBox("Tidak Ada Hadiah Tersedia Dengan Jumlah Point Kurang Dari " & txtPoint.Text & "", MsgBoxStyle.Information)
						Exit Sub
					End If
				Catch ex As Exception
					' Errors are shown with the method name to locate where they came from.
					MsgBox(MethodInfo.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
				End Try
			End If
		End If
	End Sub

	Private Sub btnCariBarang_Click(sender As System.Object, e As System.EventArgs) Handles btnCariBarang.Click
	End Sub

	Private Sub lblCari_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
		btnCariBarang.PerformClick()
	End Sub

	Private Sub lblCardPayment_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
		mnuTukarPoint.PerformClick()
	End Sub

	Private Sub lblBayar_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
		BayarToolStripMenuItem.PerformClick()
	End Sub

	Private Sub lblClose_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
		btnClose.PerformClick()
	End Sub

	''' <summary>
	''' Saves the open transaction as pending. Earlier pending rows are deleted first, detail before
	''' head, and new ones inserted head before detail. The form is then cleared for the next sale.
	''' </summary>
	Private Sub PendingTransaksiToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PendingTransaksiToolStripMenuItem.Click
		DEL_PendingDetail()
		DEL_PendingHead()
		INS_PendingHead()
		INS_PendingDetail()
		' Only a new sale also gets a head record written through INS_HEAD_OnPending.
		If Jenis_Sales = "New" Then
			INS_HEAD_OnPending()
		End If
		DEL_JualDetailTemp()
		INS_DGX()
		CLEAR_ALL_TEXT()
		FIRST_LOAD()
	End Sub

	Private Sub btnPending_Click(sender As System.Object, e As System.EventArgs) Handles btnPending.Click
		CariPendingToolStripMenuItem.PerformClick()
	End Sub

	Private Sub lblPending_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
		PendingTransaksiToolStripMenuItem.PerformClick()
	End Sub

	Private Sub LinkLabel1_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
		btnCancel.PerformClick()
	End Sub

	''' <summary>
	''' Uses the same reset sequence as the sales list. When rows exist, the user must first agree
	''' to abandon the transaction, and answering No changes nothing. The pending list opens
	''' non-modally.
	''' </summary>
	Private Sub CariPendingToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CariPendingToolStripMenuItem.Click
		If DGX.RowCount > 0 Then
			Msg = MsgBox("Transaksi No " & txtNoFak.Text & " belum Tersimpan. Batalkan Transaksi?", MsgBoxStyle.YesNo)
			If Msg = vbYes Then
				Application.DoEvents()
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
					Sales_List_Pending.Sales_List_State = "From Sales"
					Sales_List_Pending.Show()
				Else
					DELETE_JualHead()
					Sales_List_Pending.Sales_List_State = "From Sales"
					Sales_List_Pending.Show()
				End If
				' Refresh is clicked after Show so the list displays current pending rows.
				Sales_List_Pending.btnRefresh.PerformClick()
			End If
		Else
			Application.DoEvents()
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
				Sales_List_Pending.Sales_List_State = "From Sales"
				Sales_List_Pending.Show()
			Else
				DELETE_JualHead()
				Sales_List_Pending.Sales_List_State = "From Sales"
				Sales_List_Pending.Show()
			End If
			Sales_List_Pending.btnRefresh.PerformClick()
		End If
	End Sub

	Private Sub GoToGridToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles GoToGridToolStripMenuItem.Click
		btnFindDokter.PerformClick()
	End Sub

	Private Sub CariMemberToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CariMemberToolStripMenuItem.Click
		' The current price type is kept so AFTER_SHOW_MEMBER can tell whether the member choice
		' changed it.
		OldTipeHarga = cboHarga.Text
		With Customer_Member
			.ShowDialog()
		End With
	End Sub

	''' <summary>
	''' Runs only when rows exist and the price type differs from OldTipeHarga. After confirmation,
	''' temporary detail rows are repriced with the helper matching the new type, and any unlisted
	''' type uses JualDetailTemp_Q. The grid and totals are then rebuilt, and focus returns to item
	''' entry in every case.
	''' </summary>
	Public Sub AFTER_SHOW_MEMBER()
		If DGX.RowCount > 0 And cboHarga.Text <> OldTipeHarga Then
			Msg = MsgBox("Status Harga berubah. Ubah data yang sudah terinput?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
			If Msg = vbYes Then
				If cboHarga.Text = "Grosir" Then
					JualDetailTemp_QG()
				ElseIf cboHarga.Text = "Grosir Special" Then
					JualDetailTemp_QGS()
				ElseIf cboHarga.Text = "Grosir DO" Then
					JualDetailTemp_QDO()
				ElseIf cboHarga.Text = "Internal" Then
					JualDetailTemp_QI()
				Else
					JualDetailTemp_Q()
				End If
				INS_DGX()
				SUM_DB()
				' Separate goods and service totals are computed only when Usaha_Jasa is set.
				If My.Settings.Usaha_Jasa = True Then
					SUM_BRG()
					SUM_JASA()
				End If
				If My.Settings.Point_Enabled Then SUM_Non_Pointed()
			End If
		End If
		txtKodeBarang.Focus()
	End Sub

	Private Sub AutoQtyOffToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AutoQtyOffToolStripMenuItem.Click
		chkQty.Checked = False
	End Sub

	''' <summary>
	''' Shows the markup of the entered price over HPP. For example, HPP 8,000 and price 10,000 give
	''' (10000-8000)/8000*100 = 25, shown as "25.00 %". Empty text, "Infinity" and a zero HPP exit
	''' early, avoiding division by zero.
	''' </summary>
	Private Sub txtHarga_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtHarga.TextChanged
		If txtHarga.Text = "" Then Exit Sub
		If txtHarga.Text = "Infinity" Then Exit Sub
		If txtHPP.Text = "" Then Exit Sub
		If txtHarga.Text = "" Then Exit Sub
		If Val(txtHPP.Text) = 0 Then Exit Sub
		Dim persenan As Double
		' The price is rounded to whole units for the label, and the percentage is computed from
		' that rounded label value. So 10,000.6 is treated as 10,001.
		lblHarga.Text = Format(CDec(txtHarga.Text), "###,##0")
		Dim lblHPP As Double = CDbl(txtHPP.Text)
		Dim lblHarga0 As Double = CDbl(lblHarga.Text)


		persenan = (lblHarga0 - lblHPP) / lblHPP * 100
		lblPersen.Text = Format(CDec(persenan), "###,##0.#0") & " %"
	End Sub

	Private Sub ReprintToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ReprintToolStripMenuItem.Click
		StripSalesList.PerformClick()
	End Sub

	Private Sub StripBarang_Click(sender As System.Object, e As System.EventArgs) Handles StripBarang.Click
		CariBarangToolStripMenuItem.PerformClick()
	End Sub

	Private Sub StripCariPending_Click(sender As System.Object, e As System.EventArgs) Handles StripCariPending.Click
		CariPendingToolStripMenuItem.PerformClick()
	End Sub

	Private Sub StripPending_Click(sender As System.Object, e As System.EventArgs) Handles StripPending.Click
		PendingTransaksiToolStripMenuItem.PerformClick()
	End Sub

	Private Sub StripCard_Click(sender As System.Object, e As System.EventArgs)
		mnuTukarPoint.PerformClick()
	End Sub

	Private Sub StripCash_Click(sender As System.Object, e As System.EventArgs) Handles StripCash.Click
		BayarToolStripMenuItem.PerformClick()
	End Sub

	Private Sub StripClose_Click(sender As System.Object, e As System.EventArgs) Handles StripClose.Click
		TutupToolStripMenuItem.PerformClick()
	End Sub

	Private Sub StripMember_Click(sender As System.Object, e As System.EventArgs) Handles StripMember.Click
		CariMemberToolStripMenuItem.PerformClick()
	End Sub

	Private Sub StripBatal_Click(sender As System.Object, e As System.EventArgs) Handles StripBatal.Click
		BatalToolStripMenuItem.PerformClick()
	End Sub

	Private Sub CariBarangToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CariBarangToolStripMenuItem.Click
		With Find_Barang
			.Lokasi = cboLocation.Text
			.Status = "Sales"
			.Show()
			.Focus()
		End With
	End Sub

	Private Sub StripGrid_Click(sender As System.Object, e As System.EventArgs)
		GoToGridToolStripMenuItem.PerformClick()
	End Sub

	Private Sub LargeStatusStrip_ItemClicked(sender As System.Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs)
		GoToGridToolStripMenuItem.PerformClick()
	End Sub

	''' <summary>
	''' Minimizing brings the MDI parent back. Maximizing hides it only in cashier mode.
	''' </summary>
	Private Sub Sales_Resize(sender As Object, e As EventArgs) Handles Me.Resize
		Select Case Me.WindowState
			Case FormWindowState.Minimized
				MDI_Parent.Show()
			Case FormWindowState.Maximized
				If My.Settings.Mode_Kasir Then MDI_Parent.Hide()
		End Select
	End Sub

	Private Sub cboLocation_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles cboLocation.KeyDown
		If e.KeyCode.Equals(Keys.Enter) Then
			txtKodeBarang.Select()
		End If
	End Sub

	Private Sub cboLocation_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboLocation.SelectedIndexChanged
		txtKodeBarang.Select()
	End Sub

	Private Sub StripChangeQty_Click(sender As System.Object, e As System.EventArgs) Handles StripChangeQty.Click
		UbahQtyToolStripMenuItem.PerformClick()
	End Sub

	''' <summary>
	''' Fills and shows the quantity change form for a grid row. The row index is offset by
	''' PromoIdx. The quantity shown is the stored quantity divided by the Konversi ratio, so Qty 24
	''' with Konversi 12 shows 2.
	''' </summary>
	Private Sub UbahQtyToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles UbahQtyToolStripMenuItem.Click
		If DGX.RowCount <= 0 Then Exit Sub

		Dim rasio As Double = 1.0

		DGX.Focus()
		Qty_Source = "F3"
		Try
			Stock_Changed = DGX.Item("Qty", DGX.CurrentRow.Index + PromoIdx).Value
			Qty_Lama = DGX.Item("Qty", DGX.CurrentRow.Index + PromoIdx).Value
			rasio = DGX.Item("Konversi", DGX.CurrentRow.Index + PromoIdx).Value
			EditedKode = DGX.Item("KodeBrg", DGX.CurrentRow.Index + PromoIdx).Value
			' Stock for the row's item and location is checked only when the empty-stock setting
			' blocks or warns.
			If My.Settings.Sale_Empty_Stock = "Jangan Izinkan" Or My.Settings.Sale_Empty_Stock = "Peringati" Then
				CEK_Stock(EditedKode, DGX.Item("Lokasi", DGX.CurrentRow.Index + PromoIdx).Value)
			End If
		Catch ex As Exception
		End Try
		With Sales_Change_Qty
			' Rows are cleared on every call. The columns are added only once, because later
			' additions throw on the duplicate names and are caught.
			dtMultiHarga.Rows.Clear()
			Try
				dtMultiHarga.Columns.Add("Text", GetType(String))
				dtMultiHarga.Columns.Add("Value", GetType(Double))
			Catch ex As Exception

			End Try

			' The list holds a single entry: the row's unit with factor 1.
			dtMultiHarga.Rows.Add(DGX.Item("Satuan", DGX.CurrentRow.Index + PromoIdx).Value, 1)
			.KodeBrg = DGX.Item("KodeBrg", DGX.CurrentRow.Index + PromoIdx).Value
			.lblNamaBrg.Text = DGX.Item("NamaBrg", DGX.CurrentRow.Index + PromoIdx).Value
			.txtNewQty.Text = Qty_Lama / rasio
			If rasio = 1 Then
				.SelectedVal = 1
			Else
				.SelectedVal = rasio
			End If
			' The old price, old unit and HPP are passed so the dialog can compare against the
			' current line.
			.HargaLama = DGX.Item("Harga2", DGX.CurrentRow.Index + PromoIdx).Value
			.SatuanLama = DGX.Item("Satuan2", DGX.CurrentRow.Index + PromoIdx).Value
			.HPP = DGX.Item("HPP", DGX.CurrentRow.Index + PromoIdx).Value
			.Show()
			.txtNewQty.Select()
			.txtNewQty.SelectAll()
		End With

	End Sub

	Private Sub stripOpen_Click(sender As System.Object, e As System.EventArgs) Handles stripOpen.Click
		OpenDrawerToolStripMenuItem.PerformClick()
	End Sub

	Private Sub OpenDrawerToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles OpenDrawerToolStripMenuItem.Click
		' The drawer opens outside a sale only when Open_Drawer_NonSales is set.
		If My.Settings.Open_Drawer_NonSales = True Then
			DP_Small.OpenDrawer()
		Else
			MsgBox("Tidak Diizinkan", MsgBoxStyle.Information)
		End If
	End Sub

	Private Sub mnuTukarPoint_Click(sender As System.Object, e As System.EventArgs) Handles mnuTukarPoint.Click
		btnPoint.PerformClick()
	End Sub

	Private Sub PulsaToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PulsaToolStripMenuItem.Click
		' Once the PPOB group is visible, repeated presses toggle focus between item code and
		' number. The first press shows the group.
		If grpMoPul.Visible = True Then
			If txtKodeBarang.Focused = True Then
				txtNumber.Select()
			ElseIf txtNumber.Focused = True Then
				txtKodeBarang.Select()
			End If
		Else
			SHOW_PPOB()
			txtNumber.Select()
		End If
	End Sub

	''' <summary>
	''' Appends each presence update as user@server plus its presence type to RTB.
	''' </summary>
	Private Sub xmpp_OnPresence(ByVal sender As Object, ByVal pres As agsXMPP.protocol.client.Presence)
		RTB.AppendText("Available Contacts: ")
		RTB.AppendText(pres.From.User & "@" & pres.From.Server & "  " & pres.Type.ToString())
	End Sub

	''' <summary>
	''' Keeps only the latest message body, prefixed with a timestamp. Messages without a body leave
	''' Incoming unchanged.
	''' </summary>
	Private Sub MessageCallBack(ByVal sender As Object, ByVal msg As agsXMPP.protocol.client.Message, ByVal data As Object)
		If msg.Body IsNot Nothing Then
			Incoming = Format(System.DateTime.Now, "yyyy-MM-dd HH:mm:ss") & "-->" + msg.Body
		End If
	End Sub

	''' <summary>
	''' Sends outMessage as a chat to the configured receiver unless it is "q!". Either way,
	''' MessageCallBack is registered for replies matched by bare JID.
	''' </summary>
	Public Sub SEND_Message()
		Dim sendTo As String = My.Settings.JID_Reciever
		Dim bool As Boolean = False
		If outMessage = "q!" Then
			bool = True
		Else
			xmpp.Send(New agsXMPP.protocol.client.Message(New Jid(sendTo), agsXMPP.protocol.client.MessageType.chat, outMessage))
		End If
		xmpp.MesagageGrabber.Add(New Jid(sendTo), New BareJidComparer, New MessageCB(AddressOf MessageCallBack), Nothing)

	End Sub

End Class
