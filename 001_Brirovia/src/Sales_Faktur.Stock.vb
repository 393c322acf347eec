' Handles the stock, price and history writes for a sales invoice form, and fills the invoice
' report's parameters. Update_Harga writes the edited unit price back to the price column or CSP
' row chosen by StatusHarga. INS_ONE_History, Update_One and Update_Edited work on the grid's
' current row, while INS_MANY_History and Update_Many reload every JualDetailTemp row of the
' invoice and loop over it. The stock methods share the form fields Kode_Stock, Lokasi, Stock,
' Stock_New and Reader: each reads the current stock from Lokasi_Stock, adds or subtracts a
' quantity and passes the new total to Update_Stock. GET_Parameter needs cryRpt to be loaded
' first, because it reads the report's parameter definitions.
Imports Brirovia.Fungsi
Imports Brirovia.Auto_Numbering
Imports Brirovia.Cari
Imports Brirovia.ReadOnlyControls
Imports System.Security.Permissions
Imports System.Data.SqlClient

Partial Public Class Sales_Faktur
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Dividing by cboSatuan.SelectedValue turns the entered price into a price per smallest unit;
    ''' for example 12000 for a unit whose SelectedValue is 12 gives 1000. The user is asked to
    ''' confirm only when this differs from HargaLama, and an empty price box skips everything.
    ''' </summary>
    Public Sub Update_Harga() '' Karena Masing-Masing Satuan Dirubah Ke SatuanTerkecil
        If txtHarga.Text = "" Then Exit Sub
        HargaBaru = txtHarga.Text / cboSatuan.SelectedValue
        If HargaLama <> HargaBaru Then
            Msg = MsgBox("Update Data Harga?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
            If Msg = MsgBoxResult.Yes Then
                Dim SQLcmd As New SqlCommand
                With SQLcmd
                    ' Each price status writes a different column of Barang. CSP prices live in
                    ' their own table, keyed by both item code and customer.
                    If StatusHarga = "Standard" Then
                        .CommandText = "UPDATE Barang SET Harga=@Harga WHERE Kode=@Kode"
                    ElseIf StatusHarga = "Grosir" Then
                        .CommandText = "UPDATE Barang SET Harga_G=@Harga WHERE Kode=@Kode"
                    ElseIf StatusHarga = "Grosir Special" Then
                        .CommandText = "UPDATE Barang SET Harga_GS=@Harga WHERE Kode=@Kode"
                    ElseIf StatusHarga = "Grosir DO" Then
                        .CommandText = "UPDATE Barang SET Harga_DO=@Harga WHERE Kode=@Kode"
                    ElseIf StatusHarga = "CSP" Then
                        .CommandText = "UPDATE CSP SET Harga=@Harga WHERE KodeBrg=@Kode And Customer=@Customer"
                    End If
                    ' All three parameters are added whatever the branch, but only the CSP
                    ' statement refers to @Customer.
                    .Parameters.AddWithValue("@Harga", HargaBaru)
                    .Parameters.AddWithValue("@Kode", txtKodeBarang.Text)
                    .Parameters.AddWithValue("@Customer", txtKode_C.Text)
                    Try
                        ' The method name passed along here resolves to Update_Harga.
                        SQL_Safe.ExecuteNonQuerySafe(SQLcmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                    Catch ex As Exception
                        HandleError(ex, "N/A (Handled by Global)", "", True)
                    End Try
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes one History row for the grid's current line. The last value is a key built inside SQL
    ''' by concatenating invoice number, Idx, date and time as text; for NoFak "F001" and Idx 3 it
    ''' begins "F0013".
    ''' </summary>
    Public Sub INS_ONE_History()
        Dim SQLcmd As New SqlCommand
        With SQLcmd
            ' No column list is given, so the History table's column order must match these twelve
            ' values exactly.
            .CommandText = "Insert INTO History Values(@NoFak,@Idx,@TglFak,@Jam,@Customer,@KodeBrg,@NamaBrg,@Harga,@Discount,@Qty,@UserID,(@NoFak + CAST(@Idx AS nVarchar(12))+ CAST(@TglFak AS nVarChar(20))+ CAST(@Jam AS nVarchar(20))))"
            .Parameters.Clear()
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            ' Grid columns are read by position: 1 is Idx, 4 the item code, 5 the name, 7 the
            ' price and 8 the discount, while Qty is read by name. DGX.CurrentRow must not be
            ' Nothing.
            .Parameters.AddWithValue("@Idx", DGX.Item(1, DGX.CurrentRow.Index).Value)
            .Parameters.AddWithValue("@TglFak", lblDate.Text)
            ' The time is taken at the moment of insert, so inserting the same line again in a
            ' later second yields a different key.
            .Parameters.AddWithValue("@Jam", FormatDateTime(Now, DateFormat.LongTime))
            .Parameters.AddWithValue("@Customer", txtNama_C.Text)
            .Parameters.AddWithValue("@KodeBrg", DGX.Item(4, DGX.CurrentRow.Index).Value)
            .Parameters.AddWithValue("@NamaBrg", DGX.Item(5, DGX.CurrentRow.Index).Value)
            .Parameters.AddWithValue("@Harga", Convert.ToDecimal(DGX.Item(7, DGX.CurrentRow.Index).Value))
            .Parameters.AddWithValue("@Discount", Convert.ToDecimal(DGX.Item(8, DGX.CurrentRow.Index).Value))
            .Parameters.AddWithValue("@Qty", Convert.ToDecimal(DGX.Item("Qty", DGX.CurrentRow.Index).Value))
            .Parameters.AddWithValue("@UserID", lblUserID.Text)
            Try
                SQL_Safe.ExecuteNonQuerySafe(SQLcmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                ' Uploader_INS sits in the same Try, so it runs only if the insert did not throw.
                Uploader_INS("History", "NoFak", txtNoFak.Text, "Insert", "", "")
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Writes a History row for every detail line of the invoice, in Idx order. The DataRow
    ''' positions match the grid's (0 invoice number, 1 Idx, 4 code, 5 name, 7 price, 8 discount, 9
    ''' Qty). The inner Try reports a failed row and moves on to the next; the outer Try covers
    ''' loading the table.
    ''' </summary>
    Public Sub INS_MANY_History()
        Dim DTBar As New DataTable
        Dim oCMD As New SqlCommand
        Dim SQuery As String
        Dim drw As DataRow
        Try
            ' Quotes are doubled so the invoice number stays inside the SQL string literal.
            SQuery = "Select * From JualDetailTemp" & " Where NoFak='" & txtNoFak.Text.Replace("'", "''") & "' Order By Idx"
            DTCreate(SQuery, DTBar)
            For Each drw In DTBar.Rows
                ' Lets the form repaint and handle input between rows, which also means UI events
                ' can run mid-loop.
                Application.DoEvents()
                With oCMD
                    .CommandText = "Insert INTO History Values(@NoFak,@Idx,@TglFak,@Jam,@Customer,@KodeBrg,@NamaBrg,@Harga,@Discount,@Qty,@UserID,(@NoFak + CAST(@Idx AS nVarchar(12))+ CAST(@TglFak AS nVarChar(20))+ CAST(@Jam AS nVarchar(20))))"
                    ' The same command object is reused for every row, so its parameters must be
                    ' cleared first, or the second row would add duplicate parameter names.
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@NoFak", drw.Item(0))
                    .Parameters.AddWithValue("@Idx", drw.Item(1))
                    .Parameters.AddWithValue("@TglFak", lblDate.Text)
                    ' Rows written within the same second share a time value; their keys still
                    ' differ through Idx.
                    .Parameters.AddWithValue("@Jam", FormatDateTime(Now, DateFormat.LongTime))
                    .Parameters.AddWithValue("@Customer", txtNama_C.Text)
                    .Parameters.AddWithValue("@KodeBrg", drw.Item(4))
                    .Parameters.AddWithValue("@NamaBrg", drw.Item(5))
                    .Parameters.AddWithValue("@Harga", Convert.ToDecimal(drw.Item(7)))
                    .Parameters.AddWithValue("@Discount", Convert.ToDecimal(drw.Item(8)))
                    .Parameters.AddWithValue("@Qty", Convert.ToDecimal(drw.Item(9)))
                    .Parameters.AddWithValue("@UserID", lblUserID.Text)
                    Try
                        SQL_Safe.ExecuteNonQuerySafe(oCMD, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                        Uploader_INS("History", "NoFak", drw.Item(0), "Insert", "", "")
                    Catch ex As Exception
                        HandleError(ex, "N/A (Handled by Global)", "", True)
                    End Try
                End With
            Next
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Adds the current grid line's Qty to the stored stock of its item and location. For example,
    ''' a stock of 50 and a Qty of 5 gives 55, which is passed to Update_Stock.
    ''' </summary>
    Public Sub Update_One()
        Kode_Stock = DGX.Item(4, DGX.CurrentRow.Index).Value
        Lokasi = DGX.Item(15, DGX.CurrentRow.Index).Value
        Dim oCMD As New SqlCommand
        With oCMD
            .CommandText = "SELECT Stock FROM Lokasi_Stock WHERE Kode=@Kode AND Lokasi=@Lokasi"
            ' If the field is Nothing, an empty string is sent instead, so the parameter still
            ' carries a value.
            .Parameters.AddWithValue("@Kode", If(Kode_Stock, ""))
            .Parameters.AddWithValue("@Lokasi", If(Lokasi, ""))
            Stock = 0
            Try
                Reader = SQL_Safe.ExecuteReaderSafe(oCMD)
                ' If several rows match, the last one read wins. If none match, Stock stays 0.
                While Reader.Read
                    Stock = Reader.Item("Stock")
                End While
            Catch ex As Exception
                ' A failed read leaves the method without touching the stock and without reporting
                ' the error.
                Exit Sub
            End Try
        End With
        Stock_New = Stock + DGX.Item("Qty", DGX.CurrentRow.Index).Value
        ' The new total is written for the location in cboLocation, while the read above used the
        ' location from grid column 15.
        Update_Stock(Kode_Stock, cboLocation.Text, Stock_New)
    End Sub

    ''' <summary>
    ''' Applies the Update_One calculation to every detail line of the invoice, taking Qty from
    ''' column 9. A new command is built for each row, so no parameter clearing is needed.
    ''' </summary>
    Public Sub Update_Many()
        Dim DTBar As New DataTable
        Dim oCMD As New SqlCommand
        Dim SQuery As String
        Dim drw As DataRow
        Try
            SQuery = "Select * From JualDetailTemp" & " Where NoFak='" & txtNoFak.Text.Replace("'", "''") & "' Order By Idx"
            DTCreate(SQuery, DTBar)
            For Each drw In DTBar.Rows
                Application.DoEvents()
                Kode_Stock = drw.Item(4)
                Lokasi = drw.Item(15)
                Dim cmdStock As New SqlCommand
                With cmdStock
                    .CommandText = "SELECT Stock FROM Lokasi_Stock WHERE Kode=@Kode AND Lokasi=@Lokasi"
                    .Parameters.AddWithValue("@Kode", If(Kode_Stock, ""))
                    .Parameters.AddWithValue("@Lokasi", If(Lokasi, ""))
                    Stock = 0
                    Try
                        Reader = SQL_Safe.ExecuteReaderSafe(cmdStock)
                        While Reader.Read
                            Stock = Reader.Item("Stock")
                        End While
                    Catch ex As Exception
                        ' Leaving here stops the whole loop, so rows after a failed read are not
                        ' updated.
                        Exit Sub
                    End Try
                End With
                Stock_New = Stock + drw.Item(9)
                Update_Stock(Kode_Stock, cboLocation.Text, Stock_New)
            Next
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Applies an edited line's quantity as a difference. Stock_Changed must already hold its value
    ''' before the call. For example, a stock of 40, a Stock_Changed of 10 and a new Qty of 6 give
    ''' 40 + 10 - 6 = 44.
    ''' </summary>
    Public Sub Update_Edited()
        Kode_Stock = DGX.Item(4, DGX.CurrentRow.Index).Value
        Lokasi = DGX.Item(15, DGX.CurrentRow.Index).Value
        Dim oCMD As New SqlCommand
        With oCMD
            .CommandText = "SELECT Stock FROM Lokasi_Stock WHERE Kode=@Kode AND Lokasi=@Lokasi"
            .Parameters.AddWithValue("@Kode", If(Kode_Stock, ""))
            .Parameters.AddWithValue("@Lokasi", If(Lokasi, ""))
            Stock = 0
            Try
                Reader = SQL_Safe.ExecuteReaderSafe(oCMD)
                While Reader.Read
                    Stock = Reader.Item("Stock")
                End While
            Catch ex As Exception
                Exit Sub
            End Try
        End With
        Stock_New = Stock + Stock_Changed - DGX.Item("Qty", DGX.CurrentRow.Index).Value
        Update_Stock(Kode_Stock, cboLocation.Text, Stock_New)
    End Sub

    ''' <summary>
    ''' Each report parameter is set the same way: look it up by name in the report's definitions,
    ''' add one new discrete value to its current values, then apply them. Every name used here must
    ''' exist as a parameter in the loaded report.
    ''' </summary>
    Public Sub GET_Parameter()
        ' Cust and Pay are copied from the text boxes first, so the report gets the values on
        ' screen at print time.
        Cust = txtNama_C.Text.ToString
        Pay = txtBayar.Text

        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
        crParameterFieldLocation = crParameterFieldDefinitions("Naper")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Naper
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Alamat")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Alamat
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Telpon")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Telpon
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Promo")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Promo
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Cust")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Cust
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Disc_Akhir")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        ' Text box values such as this one are passed as strings, not converted to numbers.
        crParameterDiscreteValue.Value = txtDiscAkhir.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Pay")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Pay
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("KEMBALI")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        ' KEMBALI always receives the fixed text "SISA".
        crParameterDiscreteValue.Value = "SISA"
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("NPWP")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = NPWP
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Alamat_C")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Alamat_C
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Region")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Regions
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("JT")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtJT.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Reprint")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        ' Reprint stays blank for a new invoice and reads "Reprint" only when Edited is True.
        If Edited = False Then
            crParameterDiscreteValue.Value = ""
        Else
            crParameterDiscreteValue.Value = "Reprint"
        End If
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("NonBKP")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = NonBKP
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("PPN")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        ' The tax rate comes from the application's settings, not from the invoice.
        crParameterDiscreteValue.Value = My.Settings.PPN
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Charge")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        ' Charge is always sent as zero.
        crParameterDiscreteValue.Value = 0
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        ' Only a service business (Usaha_Jasa) shows separate goods and service totals taken from
        ' the form. Otherwise both parameters are still supplied, as zero, so the report gets a
        ' value for each.
        If My.Settings.Usaha_Jasa = True Then
            crParameterFieldLocation = crParameterFieldDefinitions("Barang")
            crParameterValues = crParameterFieldLocation.CurrentValues
            crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
            crParameterDiscreteValue.Value = txtTotalBrg.Text
            crParameterValues.Add(crParameterDiscreteValue)
            crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

            crParameterFieldLocation = crParameterFieldDefinitions("Jasa")
            crParameterValues = crParameterFieldLocation.CurrentValues
            crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
            crParameterDiscreteValue.Value = txtTotalJasa.Text
            crParameterValues.Add(crParameterDiscreteValue)
            crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        Else
            crParameterFieldLocation = crParameterFieldDefinitions("Barang")
            crParameterValues = crParameterFieldLocation.CurrentValues
            crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
            crParameterDiscreteValue.Value = 0
            crParameterValues.Add(crParameterDiscreteValue)
            crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

            crParameterFieldLocation = crParameterFieldDefinitions("Jasa")
            crParameterValues = crParameterFieldLocation.CurrentValues
            crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
            crParameterDiscreteValue.Value = 0
            crParameterValues.Add(crParameterDiscreteValue)
            crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        End If
    End Sub

End Class
