' Prepares the sales invoice form and moves its data between the database and shared tables.
' FIRST_LOAD resets the form for a new cash invoice, LANJUT decides where input focus goes next,
' and Populate_Combo and SELECT_Salesman bind combo boxes to freshly loaded tables. The SELECT_
' methods refill shared DataTables from SQL strings held elsewhere on the form. DELETE_JualHead
' removes the header row whose number is in txtNoFak.
Imports System.Data.SqlClient

Partial Public Class Sales_Faktur
    Inherits DevComponents.DotNetBar.Office2007Form

    Private WithEvents CR As CrystalDecisions.Windows.Forms.CrystalReportViewer

    Sub FIRST_LOAD()
        txtKode_C.Text = "000"
        ' Save and pay controls start disabled for the empty new invoice; the menu items and
        ' btnBayar below follow the same rule.
        btnSimpan.Enabled = False
        txtKode_C.Enabled = True
        ' The next number comes from the NoFaktur column of JualHead, with length 12, prefix F and
        ' a two-digit year part.
        txtNoFak.Text = GET_NEW_NUM("NoFaktur", "JualHead", 12, "F", "yy", "", "") 'Yearly
        txtJurnal_ID.Text = "Auto"
        lblDate.Text = Format(Date.Today.Date, "dd MMMM yyyy")
        Status_Sales = "Cash Sales"
        SimpanToolStripMenuItem.Enabled = False
        BayarToolStripMenuItem.Enabled = False
        btnBayar.Enabled = False
        lblDate.Text = Date.Today
        txtDiscAkhir.Text = 0
        txtKode_C.Select()

        'Setting Default
        If Auto_Qty = True Then
            chkQty.CheckState = CheckState.Checked
        End If
        If Auto_Disc = True Then
            chkDisc.CheckState = CheckState.Checked
            rdoPercent.Checked = True
        End If

        EditDG = False
        txtKodeBarang.Enabled = True

        '---- PPN ----
        If (My.Settings.PPN = True) Then
            ' With PPN on in settings the user chooses between the two tax modes, defaulting to
            ' included; otherwise the combo is hidden but its Text still carries PPN Included.
            With cboPPN
                .Items.Clear()
                .Items.Add("PPN Included")
                .Items.Add("Non PPN")
                .Text = "PPN Included"
            End With
            cboPPN.Select()
        Else
            cboPPN.Text = "PPN Included"
            cboPPN.Visible = False
            txtKode_C.Select()
        End If

        '-----KHUSUS NON BKP / BKP--------
        NonBKP = 0
        '-----KHUSUS NON BKP / BKP--------

        '-----PERKALIAN
        Qty_Multi = 1
    End Sub

    Sub LANJUT()
        ' Customer-based mode returns focus to the customer code; otherwise entry starts at the
        ' item code, or at the location combo when MultiLocation is on.
        If (Customer_Based) Then
            txtKode_C.Select()
        Else
            If My.Settings.MultiLocation = False Then
                If My.Settings.MultiLocation = False Then
                    txtKodeBarang.Select()
                Else
                    cboLocation.Select()
                End If
            Else
                cboLocation.Select()
            End If
        End If
    End Sub

    Sub Populate_Combo()
        Try
            '-------------------------------------------------------------CBOREF-----------------------------------------------------------------------
            DTCreate("Select * From Barang", dtcboBarang)
            With txtKodeBarang
                ' Both item combos share dtcboBarang and so one row position: picking a code moves
                ' the name box to the matching row, and the reverse.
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
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

#Region "SELECT - DELETE"
    Sub SELECT_JualHead()
        Try
            DTCreate(strSQLJualHead, dtJualHead)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    Sub DELETE_JualHead()
        ' The in-memory header table is emptied first so it no longer shows the removed row.
        dtJualHead.Clear() : cmdJualHead = New SqlCommand
        With cmdJualHead
            .CommandType = CommandType.Text
            .CommandText = "Delete From JualHead Where NoFaktur=@NoFaktur"
            .Parameters.AddWithValue("@NoFaktur", txtNoFak.Text)

            Try
                SQL_Safe.ExecuteNonQuerySafe(cmdJualHead, Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                ' Reached only when the delete did not throw, so a failed delete records no upload
                ' entry.
                Fungsi.Uploader_INS("JualHead", "NoFaktur", txtNoFak.Text, "Delete", "", "")
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub

    Sub SELECT_JualDetailTemp()
        Try
            DTCreate(strSQLJualDetailTempF, dtJualDetailTempF)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    Sub SELECT_JualDetail()
        Try
            DTCreate(strSQLJualDetail, dtJualDetail)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    Sub SELECT_Salesman()
        Try
            DTCreate("Select * From Salesman", dtSalesman)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
        With cboSalesman
            .DataSource = dtSalesman ' Populate Combobox via Datatable dt
            .DisplayMember = "Salesman"
            .ValueMember = "Salesman"
            .Text = ""
        End With
    End Sub
#End Region
End Class
