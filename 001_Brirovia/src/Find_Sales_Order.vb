' Lists sales-order headers that match typed search text, and lets the user either delete the
' selected order with its related rows, or hand it to Sales_Faktur for editing. Each text change
' rebuilds strSQLJualHeadOrder, then SELECT_JualHeadOrder fills dtJualHeadOrder, DGX_JualHeadOrder
' binds it and FORMAT_DGX styles the grid by column position. Every command reads the selected
' grid row by index: column 0 supplies the invoice number and column 9 the journal transaction
' number. KIRIM runs a fixed sequence: clear and refill the temporary detail table, copy the
' header into Sales_Faktur, then show that form and recompute its totals.
Imports System.Windows.Forms
Imports System.Windows
Imports System.Drawing
Imports System.Data
Imports System.Data.SqlClient

Public Class Find_Sales_Order
    Public Status_Form As String
    ''' <summary>
    ''' Runs whatever query strSQLJualHeadOrder currently holds, so that string must be set first,
    ''' as txtCari_TextChanged does. Errors go to HandleError instead of propagating to the caller.
    ''' </summary>
    Sub SELECT_JualHeadOrder()
        Try
            DTCreate(strSQLJualHeadOrder, dtJualHeadOrder)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Callers always follow this with FORMAT_DGX, which addresses columns by position and so
    ''' depends on the column order of the query result.
    ''' </summary>
    Sub DGX_JualHeadOrder()
        With DGX
            .DataSource = dtJualHeadOrder
        End With
    End Sub
    ''' <summary>
    ''' Deletes the header whose NoFaktur equals column 0 of the current row. The parameter is read
    ''' outside the Try, so a grid without a current row raises an exception to the caller.
    ''' </summary>
    Sub DEL_JualHeadOrder()
        Dim cmdJualHeadOrder As New SqlClient.SqlCommand
        With cmdJualHeadOrder
            .CommandText = "DELETE FROM JualHeadOrder WHERE NoFaktur=@NoFaktur"
            .Parameters.Clear()
            .Parameters.AddWithValue("@NoFaktur", DGX.Item(0, DGX.CurrentRow.Index).Value)
        End With
        Try
            ExecuteNonQuerySafe(cmdJualHeadOrder, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Same key and pattern as DEL_JualHeadOrder, applied to the JualHead table.
    ''' </summary>
    Sub DEL_JualHead()
        Dim cmdJualHead As New SqlClient.SqlCommand
        With cmdJualHead
            .CommandText = "DELETE FROM JualHead WHERE NoFaktur=@NoFaktur"
            .Parameters.Clear()
            .Parameters.AddWithValue("@NoFaktur", DGX.Item(0, DGX.CurrentRow.Index).Value)
        End With
        Try
            ExecuteNonQuerySafe(cmdJualHead, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Detail rows are keyed by NoFak rather than NoFaktur, but take the same column-0 value.
    ''' </summary>
    Sub DEL_JualDetailOrder()
        Dim cmdJualDetailOrder As New SqlClient.SqlCommand
        With cmdJualDetailOrder
            .CommandText = "DELETE FROM JualDetailOrder WHERE NoFak=@NoFak"
            .Parameters.Clear()
            .Parameters.AddWithValue("@NoFak", DGX.Item(0, DGX.CurrentRow.Index).Value)
        End With
        Try
            ExecuteNonQuerySafe(cmdJualDetailOrder, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Copies the selected row into Sales_Faktur: column 0 is the invoice, 3 the customer code, 5
    ''' to 8 the amounts and 9 the journal id. Due date is reset to today and the term and final
    ''' discount to 0. CDec requires cells 5 to 8 to hold numbers; with the format mask, 1234567.5
    ''' is shown as "1,234,567.50".
    ''' </summary>
    Sub DGX_to_TEXT_Sales()
        With Sales_Faktur
            .Jenis_Sales = "Edit"
            .txtNoFak.Text = DGX.Item(0, DGX.CurrentRow.Index).Value
            .lblDate.Text = Date.Today.Date
            .txtJT.Text = Date.Today.Date
            .txtJW.Text = 0
            .txtKode_C.Text = DGX.Item(3, DGX.CurrentRow.Index).Value
            .txtTotal.Text = Format(CDec(DGX.Item(5, DGX.CurrentRow.Index).Value), "###,##0.#0")
            .txtTotalDisc.Text = Format(CDec(DGX.Item(6, DGX.CurrentRow.Index).Value), "###,##0.#0")
            .txtDiscAkhir.Text = 0
            .txtBayar.Text = Format(CDec(DGX.Item(7, DGX.CurrentRow.Index).Value), "###,##0.#0")
            .txtSisa.Text = Format(CDec(DGX.Item(8, DGX.CurrentRow.Index).Value), "###,##0.#0")
            .txtJurnal_ID.Text = DGX.Item(9, DGX.CurrentRow.Index).Value
        End With
    End Sub
    ''' <summary>
    ''' Any exception here is discarded without calling HandleError, so KIRIM continues even when
    ''' this delete fails.
    ''' </summary>
    Sub DEL_JualDetailTemp()
        cmdJualDetailTemp = New SqlClient.SqlCommand
        With cmdJualDetailTemp
            .CommandText = "DELETE FROM JualDetailTemp WHERE NoFak=@NoFak"
            .Parameters.AddWithValue("@NoFak", DGX.Item(0, DGX.CurrentRow.Index).Value)
            Try
                ExecuteNonQuerySafe(cmdJualDetailTemp, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Copies the order lines from Jual_DetailOrder into JualDetailTemp, mapping Nama to NamaBrg.
    ''' DISTINCT drops rows that are exact duplicates. KIRIM runs DEL_JualDetailTemp first so the
    ''' lines are not added twice.
    ''' </summary>
    Sub Detail_to_DetailTemp()
        cmdJualDetailTemp = New SqlClient.SqlCommand
        With cmdJualDetailTemp
            .CommandText = "INSERT INTO JualDetailTemp(NoFak,Idx,TglFak,Jenis,KodeBrg,NamaBrg,HPP,Harga,Discount,Qty,Satuan,SubHPP,SubTotal,SubDiscount,UserID,Lokasi) SELECT DISTINCT NoFak,Idx,TglFak,Jenis,KodeBrg,Nama,HPP,Harga,Discount,Qty,Satuan,SubHPP,SubTotal,SubDiscount,UserID,Lokasi FROM Jual_DetailOrder WHERE NoFak=@NoFak"
            .Parameters.AddWithValue("@NoFak", DGX.Item(0, DGX.CurrentRow.Index).Value)
            Try
                ExecuteNonQuerySafe(cmdJualDetailTemp, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Needs at least 13 columns. Columns 3, 10 and 11 are hidden, 5 to 8 are right-aligned
    ''' amounts, and EditProgrammatically stops the user from editing cells.
    ''' </summary>
    Sub FORMAT_DGX()
        With DGX
            .EditMode = DataGridViewEditMode.EditProgrammatically
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
            .Columns(0).Width = 85
            .Columns(1).Width = 70
            .Columns(2).Width = 70
            .Columns(3).Visible = False
            .Columns(4).Width = 150
            .Columns(4).HeaderText = "Nama Customer"
            With .Columns(5)
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
            With .Columns(6)
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
            With .Columns(7)
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
            With .Columns(8)
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
            .Columns(9).Width = 70
            .Columns(10).Visible = False
            .Columns(11).Visible = False
            .Columns(12).Width = 50
        End With
    End Sub
    ''' <summary>
    ''' Journal entries are matched on column 9, which DGX_to_TEXT_Sales also copies into
    ''' txtJurnal_ID.
    ''' </summary>
    Sub DELETE_HEAD_JURNAL()
        cmdJurnal_Head = New SqlClient.SqlCommand
        With cmdJurnal_Head
            .CommandText = "Delete From Jurnal_Head Where No_Trx=@No_Trx"
            .Parameters.AddWithValue("@No_Trx", DGX.Item(9, DGX.CurrentRow.Index).Value)
            Try
                ExecuteNonQuerySafe(cmdJurnal_Head, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub
    ''' <summary>
    ''' The Delete key handler runs this before DELETE_HEAD_JURNAL, so detail rows go before their
    ''' header.
    ''' </summary>
    Sub DELETE_DETAIL_JURNAL()
        cmdJurnal_Detail = New SqlClient.SqlCommand
        With cmdJurnal_Detail
            .CommandText = "Delete From Jurnal_Detail Where No_Trx=@No_Trx"
            .Parameters.AddWithValue("@No_Trx", DGX.Item(9, DGX.CurrentRow.Index).Value)
            Try
                ExecuteNonQuerySafe(cmdJurnal_Detail, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Order matters: the temporary detail rows are deleted and refilled before Sales_Faktur is
    ''' shown, because INS_DGX and the SUM methods run on that form afterwards.
    ''' </summary>
    Sub KIRIM()
        With Sales_Faktur
            .DELETE_JualHead()
        End With
        DEL_JualDetailTemp()
        DGX_to_TEXT_Sales()
        Detail_to_DetailTemp()
        With Sales_Faktur
            .Jenis_Sales = "Edit"
            .MdiParent = MDI_Parent
            .Show()
            .CEK_Customer()
            .INS_DGX()
            .SUM_DB()
            ' In a single-line If, both SUM_BRG and SUM_JASA run only when Usaha_Jasa is set.
            If My.Settings.Usaha_Jasa Then .SUM_BRG() : .SUM_JASA()
            .BayarToolStripMenuItem.Enabled = True
            ' Status_Sales is set last, after the totals have been computed.
            .Status_Sales = "SO"
        End With
        ' This list closes once the order is handed over; Sales_Faktur stays open on its own.
        Me.Close()
    End Sub
    ''' <summary>
    ''' Uses the grid's current row, not e.RowIndex, to pick the order.
    ''' </summary>
    Private Sub DGX_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGX.CellDoubleClick
        If DGX.RowCount > 0 Then
            KIRIM()
        End If
    End Sub
    ''' <summary>
    ''' Delete asks for confirmation, removes detail and header rows, then the journal detail and
    ''' header, and finally requeries and rebinds so the row disappears. Enter opens the order, just
    ''' as a double-click does.
    ''' </summary>
    Private Sub DGX_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGX.KeyDown
        If DGX.RowCount > 0 Then
            If e.KeyCode = Keys.Delete Then
                Msg = MsgBox("Apakah Anda Yakin Akan Menghapus Transaksi JualHeadOrder Nomor " & DGX.Item(0, DGX.CurrentRow.Index).Value & "?", vbYesNo, "Confirm")
                If Msg = vbYes Then
                    Me.DEL_JualDetailOrder()
                    Me.DEL_JualHeadOrder()
                    Me.DEL_JualHead()
                    Me.DELETE_DETAIL_JURNAL()
                    Me.DELETE_HEAD_JURNAL()
                    Me.SELECT_JualHeadOrder()
                    Me.DGX_JualHeadOrder()
                    Me.FORMAT_DGX()
                End If
            ElseIf e.KeyCode = Keys.Enter Then
                KIRIM()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Caps the height to the MDI parent's height, less the ribbon, the status strip and a 30-pixel
    ''' margin. Style values 0 to 9 pick a back colour, which FORMAT_DGX reuses for alternating
    ''' rows. A theme name not listed keeps the designer's background image.
    ''' </summary>
    Private Sub Sales_List_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            Me.Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If
        Me.StyleManager.ManagerStyle = My.Settings.Style
        If My.Settings.Style = 0 Then
            Me.BackColor = Color.FromArgb(194, 217, 247)
        End If
        If My.Settings.Style = 1 Then
            Me.BackColor = Color.FromArgb(202, 205, 214)
        End If
        If My.Settings.Style = 2 Then
            Me.BackColor = Color.FromArgb(125, 125, 125)
        End If
        If My.Settings.Style = 3 Then
            Me.BackColor = Color.FromArgb(238, 243, 250)
        End If
        If My.Settings.Style = 4 Then
            Me.BackColor = Color.WhiteSmoke
        End If
        If My.Settings.Style = 5 Then
            Me.BackColor = Color.FromArgb(207, 221, 238)
        End If
        If My.Settings.Style = 6 Then
            Me.BackColor = Color.FromArgb(211, 211, 211)
        End If
        If My.Settings.Style = 7 Then
            Me.BackColor = Color.WhiteSmoke
        End If
        If My.Settings.Style = 8 Then
            Me.BackColor = Color.FromArgb(208, 215, 226)
        End If
        If My.Settings.Style = 9 Then
            Me.BackColor = Color.White
        End If
        If My.Settings.Theme = "Silver" Then
            Me.BackgroundImage = My.Resources.Silver
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Light Blue" Then
            Me.BackgroundImage = My.Resources.Light_Blue
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Green Doted" Then
            Me.BackgroundImage = My.Resources.Green_Doted
            Me.BackgroundImageLayout = ImageLayout.Tile
        ElseIf My.Settings.Theme = "Pink" Then
            Me.BackgroundImage = My.Resources.Pink
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Yellow" Then
            Me.BackgroundImage = My.Resources.Yellow
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Violet" Then
            Me.BackgroundImage = My.Resources.Violet
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "None" Then
            Me.BackgroundImage = Nothing
        End If
        ' These items are joined unchanged into the WHERE clause as column names, so they must
        ' match columns of Jual_HeadOrder.
        With Me.cboCari
            .Items.Add("Nama")
            .Items.Add("NoFaktur")
            .Text = "Nama"
        End With
        Me.txtCari.Select()
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Moves focus to the grid only when it has rows, so a second Enter there opens the selected
    ''' order.
    ''' </summary>
    Private Sub txtCariFaktur_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCari.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Me.DGX.RowCount > 0 Then
                Me.DGX.Focus()
            End If
        End If
    End Sub
    Private Sub txtCari_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtCari.KeyPress
        ' Blocks typing a single quote. Text that arrives by paste skips KeyPress, so TextChanged
        ' still doubles quotes.
        e.Handled = "'".Contains(e.KeyChar.ToString)
    End Sub
    ''' <summary>
    ''' Rebuilds the query on every change. When chkTerkirim is unchecked, only orders with
    ''' Terkirim=0 are listed. For example, field "Nama" and text "ab" produce "...Where Nama Like
    ''' '%ab%' AND SalesType='Faktur' And Terkirim=0 Order By NoFaktur". Empty text gives LIKE '%%',
    ''' which matches every non-null value.
    ''' </summary>
    Private Sub txtCari_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCari.TextChanged
        If chkTerkirim.Checked Then
            strSQLJualHeadOrder = "Select * From Jual_HeadOrder Where " & Me.cboCari.Text & " Like '%" & Me.txtCari.Text.Replace("'", "''") & "%' AND SalesType='Faktur' Order By NoFaktur"
        Else
            strSQLJualHeadOrder = "Select * From Jual_HeadOrder Where " & Me.cboCari.Text & " Like '%" & Me.txtCari.Text.Replace("'", "''") & "%' AND SalesType='Faktur' And Terkirim=0 Order By NoFaktur"
        End If
        ' Processes pending window messages before the query runs on the UI thread.
        Application.DoEvents()
        Me.SELECT_JualHeadOrder()
        Me.DGX_JualHeadOrder()
        Me.FORMAT_DGX()
    End Sub
    ''' <summary>
    ''' Only returns focus to the search box; the new field takes effect at the next text change,
    ''' because the query is not rerun here.
    ''' </summary>
    Private Sub cboCari_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCari.SelectedIndexChanged
        Me.txtCari.Select()
    End Sub
End Class
