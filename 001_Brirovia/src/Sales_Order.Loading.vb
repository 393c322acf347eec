' Sets up a sales-order form: it reserves a new invoice number by inserting placeholder rows into
' JualHead and JualHeadOrder, looks up the customer typed into txtKode_C, and binds the item and
' salesman combo boxes to tables read from the database. FIRST_LOAD drives startup, and
' txtNoFak.Text is the shared key that the insert and delete routines all read. The
' cmdJualHeadOrder field is rebuilt by each of those routines, and the Reader field is shared by
' CEK_Customer and CEK_Extended. Most failures are passed to HandleError rather than rethrown.
Imports System.Data.SqlClient

Partial Public Class Sales_Order
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Starts a new order. The customer lookup runs first with the code "000", so the form opens
    ''' already filled from that customer's row when it exists.
    ''' </summary>
    Sub FIRST_LOAD()
        txtKode_C.Text = "000"
        Call CEK_Customer()
        btnSimpan.Enabled = False
        txtKode_C.Enabled = True
        ' This number must be in txtNoFak before the next two calls, because both insert whatever
        ' txtNoFak holds as the placeholder NoFaktur.
        txtNoFak.Text = GET_NEW_NUM("NoFaktur", "JualHead", 12, "F", "yy", "", "")
        Call INS_NUM()
        Call INS_NUM_ORDER()
        txtJurnal_ID.Text = "Auto"
        lblDate.Value = Date.Today.Date
        Status_Sales = "Cash Sales"
        ' The save and pay actions start disabled, and nothing in this routine enables them again.
        SimpanToolStripMenuItem.Enabled = False
        BayarToolStripMenuItem.Enabled = False
        lblBayar.Enabled = False

        lblDate.Text = Date.Today
        txtKode_C.Select()
        ' These flags only ever check the boxes. When a flag is False, the box keeps whatever
        ' state it already had.
        If Auto_Qty = True Then chkQty.CheckState = CheckState.Checked
        ' The colon keeps both statements on the If line, so rdoPercent is selected only when
        ' Auto_Disc is True.
        If Auto_Disc = True Then chkDisc.CheckState = CheckState.Checked : rdoPercent.Checked = True
        dtKirim.Value = Date.Today.Date
        txtBerat.Text = ""
    End Sub
    Sub Populate_Combo()
        Try
            Call DTCreate("Select * From Barang", dtcboBarang)
            ' Both combos are bound to the same dtcboBarang table on one form, so they share a
            ' position. Picking a code therefore moves the name combo to the matching row. Setting
            ' Text to "" clears the first row that binding would otherwise show.
            With txtKodeBarang
                .DataSource = dtcboBarang
                .DisplayMember = "Kode"
                .ValueMember = "Kode"
                .Text = ""
            End With
            With txtNamaBarang
                .DataSource = dtcboBarang
                .DisplayMember = "Nama"
                .ValueMember = "Nama"
                .Text = ""
            End With
        Catch ex As Exception
            Call HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    Sub SELECT_JualHeadOrder()
        Try
            DTCreate(strSQLJualHeadOrder, dtJualHeadOrder)
        Catch ex As Exception
            Call HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    Sub DELETE_JualHeadOrder()
        ' The cached header rows are emptied before the database delete. They are cleared even if
        ' the delete then fails.
        dtJualHeadOrder.Clear()
        cmdJualHeadOrder = New SqlClient.SqlCommand
        With cmdJualHeadOrder
            .CommandType = CommandType.Text
            .CommandText = "Delete From JualHeadOrder Where NoFaktur=@NoFaktur"
            .Parameters.AddWithValue("@NoFaktur", txtNoFak.Text)
            Try
                ExecuteNonQuerySafe(cmdJualHeadOrder, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                Call HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub
    Sub DELETE_JualHead()
        ' This routine also clears dtJualHeadOrder and reuses the cmdJualHeadOrder field, even
        ' though the row it deletes is in JualHead.
        dtJualHeadOrder.Clear()
        cmdJualHeadOrder = New SqlClient.SqlCommand
        With cmdJualHeadOrder
            .CommandType = CommandType.Text
            .CommandText = "Delete From JualHead Where NoFaktur=@NoFaktur"
            .Parameters.AddWithValue("@NoFaktur", txtNoFak.Text)
            Try
                ExecuteNonQuerySafe(cmdJualHeadOrder, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                Call HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub
    Sub SELECT_JualDetailTemp()
        Try
            DTCreate(strSQLJualDetailTempO, dtJualDetailTempO)
        Catch ex As Exception
            Call HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    Sub SELECT_JualDetailOrder()
        Try
            DTCreate(strSQLJualDetailOrder, dtJualDetailOrder)
        Catch ex As Exception
            Call HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    Sub SELECT_Salesman()
        Try
            DTCreate("Select * From Salesman", dtSalesman)
        Catch ex As Exception
            Call HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
        ' The binding sits outside the Try, so it still runs after a failed query, using whatever
        ' dtSalesman holds at that point.
        With cboSalesman
            ' A short list is locked to picking only. For example, 8 salesmen gives DropDownList,
            ' while 11 keeps the default editable style.
            If dtSalesman.Rows.Count <= 10 Then .DropDownStyle = ComboBoxStyle.DropDownList
            .DataSource = dtSalesman
            .DisplayMember = "Salesman"
            .ValueMember = "Salesman"
        End With
    End Sub
    Sub INS_NUM_ORDER()
        cmdJualHeadOrder = New SqlClient.SqlCommand
        With cmdJualHeadOrder
            .CommandText = "Insert Into JualHeadOrder(NoFaktur)VALUES(@NoFaktur)"
            .Parameters.Clear()
            .Parameters.AddWithValue("@NoFaktur", txtNoFak.Text)
            Try
                ExecuteNonQuerySafe(cmdJualHeadOrder, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                Call HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub
    Sub INS_NUM()
        cmdJualHeadOrder = New SqlClient.SqlCommand
        With cmdJualHeadOrder
            .CommandText = "Insert Into JualHead(NoFaktur)VALUES(@NoFaktur)"
            .Parameters.Clear()
            .Parameters.AddWithValue("@NoFaktur", txtNoFak.Text)
            Try
                ExecuteNonQuerySafe(cmdJualHeadOrder, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                Call HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try

        End With
    End Sub
    Sub CEK_Customer()
        Dim Limit As Double
        Dim cmd As SqlClient.SqlCommand
        cmd = New SqlClient.SqlCommand
        With cmd
            .CommandText = "Select * From Customer_Detail WHERE Kode=@Kode"
            .Parameters.AddWithValue("@Kode", txtKode_C.Text)
        End With
        Try
            Reader = ExecuteReaderSafe(cmd)
            ' Only the first matching row is read. When no row matches, the customer fields keep
            ' their previous values.
            If Reader.Read = True Then
                txtNama_C.Text = Reader.Item("Nama")
                ' For example, a Saldo of 1234567 is shown as 1,234,567.
                txtHutang.Text = Format(CDec(Reader.Item("Saldo")), "###,##0")
                Alamat_C = Reader.Item("Alamat")
                Regions = Reader.Item("Region")
                Telepon_C = Reader.Item("Telepon")
                cboHarga.Text = Reader.Item("TipeHarga")
                Limit = Reader.Item("Limit")
                DP_SO_Medium.NPWP_C = Reader.Item("NPWP")
                ' A Limit of zero or below means no credit limit. For example, a Limit of 5000000
                ' sets Limited to True.
                If Limit <= 0 Then
                    Limited = False
                Else
                    Limited = True
                End If
                txtSisaLimit.Text = Format(CDec(Reader.Item("Sisa_Limit")), "###,##0")
                ' Lines already entered were priced for the previous customer. On Yes, the
                ' repricing routine is picked by cboHarga.Text: "Grosir", "Grosir Special" and
                ' "Internal" each have their own, and any other value uses JualDetailTemp_Q. The
                ' grid is then reloaded and totalled, and the goods and service subtotals are
                ' recalculated only when Usaha_Jasa is set.
                If DGX.RowCount > 0 Then
                    Msg = MsgBox("Status Harga berubah. Ubah data yang sudah terinput?", vbYesNo)
                    If Msg = vbYes Then
                        If cboHarga.Text = "Grosir" Then
                            Call JualDetailTemp_QG()
                        ElseIf cboHarga.Text = "Grosir Special" Then
                            Call JualDetailTemp_QGS()
                        ElseIf cboHarga.Text = "Internal" Then
                            Call JualDetailTemp_QI()
                        Else
                            Call JualDetailTemp_Q()
                        End If

                        Call INS_DGX()
                        SUM_DB()
                        If My.Settings.Usaha_Jasa = True Then
                            SUM_BRG()
                            SUM_JASA()
                        End If
                    End If
                End If
                ' This overwrites the shared Reader field, so it runs only after every column of
                ' the customer row has been read.
                Call CEK_Extended()
                txtKodeBarang.Focus()
            Else
                Msg = MsgBox("Customer dengan kode " & txtKode_C.Text & " Tidak ditemukan. Masukkan kembali kode Customer atau tekan F5 Untuk Mencari", vbExclamation)
                txtKode_C.SelectAll()
            End If
        Catch ex As Exception
            Call HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Reads the customer's KTP into DP_SO_Medium.KTP_C, or "-" when there is no extended row.
    ''' There is no Try here, so any exception goes to the caller. When called from CEK_Customer,
    ''' that routine's handler catches it.
    ''' </summary>
    Sub CEK_Extended()
        Dim cmd As SqlClient.SqlCommand
        cmd = New SqlClient.SqlCommand
        With cmd
            .CommandText = "SELECT * From Customer_Extended WHERE Kode=@Kode"
            .Parameters.AddWithValue("@Kode", txtKode_C.Text)
            Reader = ExecuteReaderSafe(cmd)
            If Reader.Read = True Then
                DP_SO_Medium.KTP_C = Reader.Item("KTP")
            Else
                DP_SO_Medium.KTP_C = "-"
            End If
        End With
    End Sub
End Class
