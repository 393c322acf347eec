' Loading and lookup routines for the purchase-order form: they prepare a new or existing order,
' fill DataTables from SQL held in shared string fields, bind the item and supplier lookups, and
' pass four header values into a Crystal report. Each SELECT_ wrapper runs whatever query its
' matching strSQL field holds, so callers such as CEK_Supplier must set that field first.
' FIRST_LOAD switches the form between new-entry and edit mode, while INS_NUM and DELETE_POHead
' add or remove the header row keyed by the number in txtNoFak.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient

Partial Public Class PO
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Pushes the values Naper, Alamat, Telpon and NPWP into report parameters of the same names,
    ''' so cryRpt must already have a report that defines all four. Each block reads the field's
    ''' current values, appends one discrete value and hands the collection back with
    ''' ApplyCurrentValues.
    ''' </summary>
    Sub GET_Parameter()
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
        crParameterFieldLocation = crParameterFieldDefinitions("Naper")
        crParameterValues = crParameterFieldLocation.CurrentValues
        'ulangan agar bisa membaca nilai bw sebelumnya
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = Naper
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        '--------------------------------------------------------------------
        crParameterFieldLocation = crParameterFieldDefinitions("Alamat")
        crParameterValues = crParameterFieldLocation.CurrentValues
        'ulangan agar bisa membaca nilai bw sebelumnya
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = Alamat
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        '--------------------------------------------------------------------
        crParameterFieldLocation = crParameterFieldDefinitions("Telpon")
        crParameterValues = crParameterFieldLocation.CurrentValues
        'ulangan agar bisa membaca nilai bw sebelumnya
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = Telpon
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        '--------------------------------------------------------------------
        crParameterFieldLocation = crParameterFieldDefinitions("NPWP")
        crParameterValues = crParameterFieldLocation.CurrentValues
        'ulangan agar bisa membaca nilai bw sebelumnya
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = NPWP
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        '--------------------------------------------------------------------
    End Sub
    Sub FIRST_LOAD()
        Me.MdiParent = MDI_Parent
        ' New mode only displays the next number from GET_NEW_NUM and keeps save and pay disabled,
        ' while edit mode enables them and disables Close.
        If Jenis_PO = "New" Then
            txtNoFak.Text = GET_NEW_NUM("NoFaktur", "POHead", 12, "B", "yy", "", "")
            txtJurnal_ID.Text = "Auto"
            SimpanToolStripMenuItem.Enabled = False
            btnSimpan.Enabled = False
            BayarToolStripMenuItem.Enabled = False
            btnSimpan.Text = "Simpan"
            btnClose.Enabled = True
            dtTanggal.Value = Date.Today
            txtDiscAkhir.Text = 0
        Else
            SimpanToolStripMenuItem.Enabled = True
            BayarToolStripMenuItem.Enabled = True
            btnSimpan.Text = "Update"
            BayarToolStripMenuItem.Enabled = True
            btnClose.Enabled = False
            ' txtSisa must already hold a number here. A remaining balance above zero, such as
            ' 1,500.00, marks the order as not settled, and 0 or less sets Lunas to True.
            If CDbl(txtSisa.Text) > 0 Then
                Lunas = False
            Else
                Lunas = True
            End If
        End If
        txtKode_S.Enabled = True
        txtNoFak.Select()
    End Sub
    ''' <summary>
    ''' Both combos use the same DataTable, so on this form they share one CurrencyManager and
    ''' choosing a code moves the name combo to the matching row, and the reverse. Clearing Text
    ''' leaves both boxes blank instead of showing the first item.
    ''' </summary>
    Sub Populate_Combo()
        Try
            DTCreate("Select * From Barang", dtcboBarang)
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
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    Sub SELECT_Supplier()
        Try
            ' Runs whatever strSQLSupplier holds, which CEK_Supplier sets just before calling; the
            ' other SELECT_ wrappers work the same way with their own strSQL fields.
            DTCreate(strSQLSupplier, dtSupplier)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    Sub SELECT_POHead()
        Try
            DTCreate(strSQLPOHead, dtPOHead)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    Sub DELETE_POHead()
        ' The cached header table is emptied before the delete runs, so it stays empty even when
        ' the delete fails.
        dtPOHead.Clear()
        cmdPOHead = New SqlClient.SqlCommand
        With cmdPOHead
            .CommandType = CommandType.Text
            .CommandText = "Delete From POHead Where NoFaktur=@NoFaktur"
            .Parameters.AddWithValue("@NoFaktur", txtNoFak.Text)
            Try
                ExecuteNonQuerySafe(cmdPOHead, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub
    Sub SELECT_PODetailTemp()
        Try
            DTCreate(strSQLPODetailTemp, dtPODetailTemp)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    Sub SELECT_PODetail()
        Try
            DTCreate(strSQLPODetail, dtPODetail)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    Sub SELECT_Barang()
        Try
            DTCreate(strSQLBarang, dtBarang)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Inserts a header row holding only the order number, which reserves that number in POHead; no
    ''' other column is set here.
    ''' </summary>
    Sub INS_NUM()
        cmdPOHead = New SqlClient.SqlCommand
        With cmdPOHead
            .CommandText = "Insert Into POHead(NoFaktur)VALUES(@NoFaktur)"
            .Parameters.Clear()
            .Parameters.AddWithValue("@NoFaktur", txtNoFak.Text)


            Try
                ExecuteNonQuerySafe(cmdPOHead, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub
    Sub CEK_Supplier()
        ' Single quotes are doubled before the code goes into the SQL literal, so A'B becomes
        ' A''B.
        strSQLSupplier = "Select * From Supplier_Detail WHERE Kode='" & Replace(txtKode_S.Text, "'", "''") & "'"
        SELECT_Supplier()
        If dtSupplier.Rows.Count > 0 Then
            txtNama_S.DataBindings.Clear()
            ' Existing bindings are cleared first, because adding a second Text binding to the
            ' same control throws. If several rows match, the boxes show the first one.
            txtNama_S.DataBindings.Add("Text", dtSupplier, "Nama")
            txtHutang.DataBindings.Clear()
            txtHutang.DataBindings.Add("Text", dtSupplier, "Saldo")
            ' The bound Saldo is shown again with thousands separators and two decimals, so 1234.5
            ' becomes 1,234.50.
            txtHutang.Text = Format(CDec(txtHutang.Text), "###,##0.#0")
            txtKode_S.Enabled = False
            txtKodeBarang.Focus()
        Else
            Msg = MsgBox("Supplier dengan kode " & txtKode_S.Text & " Tidak ditemukan. Masukkan kembali kode Supplier atau tekan F5 Untuk Mencari", MsgBoxStyle.Exclamation)
            txtKode_S.SelectAll()
        End If
    End Sub
    Sub CEK_Barang()
        Dim Command As New SqlClient.SqlCommand
        With Command
            .CommandText = "SELECT * From Barang WHERE Kode=@Kode"
            .Parameters.AddWithValue("@Kode", txtKodeBarang.Text)
            Try
                Reader = ExecuteReaderSafe(Command)
                If Reader.Read() Then
                    txtNamaBarang.Text = Reader("Nama")
                    txtSatuan.Text = Reader("Satuan")
                    ' With PPN included, the stored HPP is multiplied by PPN_Val before display;
                    ' otherwise it is shown as stored.
                    If cboPPN.Text = "PPN Included" Then
                        txtHPP.Text = Format(CDec(Reader("HPP") * PPN_Val), "###,##0.#0")
                    Else
                        txtHPP.Text = Format(CDec(Reader("HPP")), "###,##0.#0")
                    End If


                    ' With multi-location on, the location is picked before the quantity;
                    ' otherwise an empty quantity defaults to 1.
                    If My.Settings.MultiLocation = True Then
                        cboLocation.Select()
                    Else
                        If txtQty.Text = "" Then
                            txtQty.Text = 1
                        End If
                        txtQty.Focus()
                    End If
                    ' HPP_Lama keeps the displayed price as a Double, read back from the formatted
                    ' text.
                    HPP_Lama = Convert.ToDouble(Convert.ToDecimal(txtHPP.Text))
                Else
                    ' For an unknown code, the user may open the Barang form marked From PO with
                    ' the typed code already filled in.
                    Msg = MsgBox("Barang dengan kode " & txtKodeBarang.Text & " Tidak ditemukan. Input Barang Baru?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
                    If Msg = vbYes Then
                        With Barang
                            .Form_Status = "From PO"
                            .MdiParent = MDI_Parent
                            .Show()
                            .Focus()
                            .txtKodeBrg.Text = txtKodeBarang.Text
                        End With
                    Else
                        txtKodeBarang.SelectAll()
                    End If
                End If
            Catch ex As Exception
                ' Any exception during the lookup, not only a missing row, is reported to the user
                ' as an unknown code.
                Msg = MsgBox("Barang dengan kode " & txtKodeBarang.Text & " Tidak ditemukan. Masukkan kembali kode barang atau tekan F5 Untuk Mencari", MsgBoxStyle.Exclamation)
                txtKodeBarang.SelectAll()
            End Try
        End With
    End Sub

End Class
