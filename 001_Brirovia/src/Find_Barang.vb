' Item lookup form: it filters a shared item table by what the user types, shows the matches in
' the DGX grid and hands the chosen code back to whichever form the Status string names. Each
' keystroke starts TimerKeyType, and its tick runs SEARCH to build Filter, then SHOW_DATA to
' rebind and restyle the grid. Each selection change shows the tiered prices of KodeMulti in
' DGX_MultiHarga, with a computed stock per tier. Status and Lokasi must be set before the form
' loads, because Find_Load and every filter read them. Only in "Barang" mode can the user edit
' Status, Satuan and BKP in place, set an item inactive, or delete it after its transactions are
' checked.
Imports System.Data.SqlClient
Public Class Find_Barang
    ''' <summary>
    ''' Chooses the mode. "Barang" is item maintenance, where inactive items are shown and can be
    ''' edited. Any other value is a caller name that GET_KODE matches to the form that receives the
    ''' chosen code. The sales and barcode names also hide cost columns in Normal and Under1360.
    ''' </summary>
    Public Status As String
    ''' <summary>
    ''' Each flag is set by one CEK_ check on the selected code. True means the table has at least
    ''' one row for it, or the check failed. DeleteToolStripMenuItem_Click deletes only when all six
    ''' are False.
    ''' </summary>
    Private RelationJual, RelationBeli, RelationReturJual, RelationReturBeli, RelationPenyesuaianStok, RelationPerubahanHPP As Boolean
    ''' <summary>
    ''' Filter is the row filter built by SEARCH and read by DGX_FBarang. Filter_Multi narrows the
    ''' tiered price table to one code in SHOW_Multi_Harga.
    ''' </summary>
    Dim Filter, Filter_Multi As String
    ''' <summary>
    ''' The code of the selected main-grid row, refreshed on each click or selection change before
    ''' the tiered prices are shown.
    ''' </summary>
    Dim KodeMulti As String
    ''' <summary>
    ''' Compared with the Lokasi column in every filter SEARCH builds, so the caller must set it to
    ''' the stock location it works with.
    ''' </summary>
    Public Lokasi As String

    ''' <summary>
    ''' Rebuilds the view over the shared item table and sorts it by Status descending, so active
    ''' rows (1) come before inactive ones (0), each group by name. Before SEARCH has run, Filter is
    ''' Nothing and the view shows every row.
    ''' </summary>
    Public Sub DGX_FBarang()
        dvFBarang = New DataView(dtFBarang, Filter, "Status DESC,Nama Asc", DataViewRowState.CurrentRows)
        ' Rebinding regenerates the grid columns, so FORMAT_DGX has to run after this, which
        ' SHOW_DATA does.
        DGX.DataSource = dvFBarang
    End Sub

    ''' <summary>
    ''' Styles the freshly bound grid: it hides internal columns, applies the Normal layout, then
    ''' sets the name and price fonts. Any missing column name throws inside the Try, and the
    ''' formatting after that point is skipped.
    ''' </summary>
    Public Sub FORMAT_DGX()

        Try
            With DGX
                .AllowUserToAddRows = False
                .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None

                ' These columns stay hidden in every mode. HideColumn indexes by name, so each of
                ' these must exist in the bound table.
                Dim ColNames() As String = {"Jenis", "Satuan_G", "Stock_A", "Disc", "Stock_Minimum", "Stocked", "BKP", "Gambar", "Point_Enabled", "Ongkos_Kerja", "Promo_X", "QP"}
                HideColumn(ColNames)

                ' Normal runs before the font and member-price steps. It still sets widths on
                ' Harga_G, Harga_GS and Harga_DO, which are then hidden when member prices are
                ' off.
                Normal()
                Dim CellFontSizeRelative As Single = DGX.DefaultCellStyle.Font.Size
                Dim NamaColumn As DataGridViewColumn = DGX.Columns("Nama")
                Dim Price As DataGridViewColumn = DGX.Columns("Harga")
                ' Bold is the default, and the NoBold accessibility setting turns it off. The size
                ' is the grid's own cell font size, so only the weight changes.
                Dim FontStyleBase As FontStyle = If(My.Settings.Accessibility_NoBold, FontStyle.Regular, FontStyle.Bold)
                ' One Font instance is shared by the Nama and Harga column styles.
                Dim BaseFont As New Font(DGX.DefaultCellStyle.Font.FontFamily, CellFontSizeRelative, FontStyleBase)
                NamaColumn.DefaultCellStyle.Font = BaseFont
                Price.DefaultCellStyle.Font = BaseFont
                If My.Settings.ShowMemberPrice = False Then
                    Dim ColNamez() As String = {"Harga_G", "Harga_GS", "Harga_DO"}
                    HideColumn(ColNamez)
                End If

            End With
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' An alternative layout with narrower fixed widths (Kode 100, prices 70, Stock 50). Unlike
    ''' Normal, it also switches the grid between Fill and None autosizing, depending on whether
    ''' Keterangan is shown.
    ''' </summary>
    Private Sub Under1360()
        With DGX
            ' With a single location every row has the same Lokasi, so the column is hidden.
            ' Otherwise it is shrunk to a 40-pixel "L" column.
            If My.Settings.MultiLocation = False Then
                .Columns("Lokasi").Visible = False
            Else
                .Columns("Lokasi").HeaderText = "L"
                .Columns("Lokasi").Width = 40
            End If

            With .Columns("Kode")
                .Width = 100
                .ReadOnly = True
            End With

            ' In "Barang" mode Nama gets 250 instead of 280, which leaves room for the extra HPP,
            ' Supplier and BKP columns that mode shows.
            If Status <> "Barang" Then
                With .Columns("Nama")
                    .Width = 280
                    .ReadOnly = True
                End With
            Else
                With .Columns("Nama")
                    .Width = 250
                    .ReadOnly = True
                End With
            End If

            ' Sales, transfer and barcode callers never see HPP or Consignor. In these modes the
            ' wholesale, special and DO prices are shown beside the retail price.
            If Status = "Sales" Or Status = "Sales_Faktur" Or Status = "Sales_Order" Or Status = "Transfer Stock" Or Status = "Sales_Return" Or Status = "Barcode" Or Status = "Barcode Xprinter" Or Status = "Barcode Tag" Then

                With .Columns("HPP")
                    .Visible = False
                End With

                With .Columns("Harga")
                    .Width = 70
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    ' With the all-# custom format, 1234567.5 shows as "1,234,567.5", and a zero
                    ' value shows as an empty cell.
                    .DefaultCellStyle.Format = "###,###.##"
                    .ReadOnly = True
                End With

                With .Columns("Harga_G")
                    .HeaderText = "Grosir"
                    .Width = 70
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .DefaultCellStyle.Format = "###,###.##"
                    .ReadOnly = True
                End With

                With .Columns("Harga_GS")
                    .HeaderText = "Special"
                    .Width = 70
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .DefaultCellStyle.Format = "###,###.##"
                    .ReadOnly = True
                End With

                With .Columns("Harga_DO")
                    .HeaderText = "DO"
                    .Width = 70
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .DefaultCellStyle.Format = "###,###.##"
                    .ReadOnly = True
                End With

                With .Columns("Stock")
                    .Width = 50
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .DefaultCellStyle.Format = "###,###.##"
                    .ReadOnly = True
                End With

                With .Columns("Satuan")
                    .Width = 70
                End With


                With .Columns("Consignor")
                    .Visible = False
                End With

            Else

                With .Columns("HPP")
                    .Width = 70
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .DefaultCellStyle.Format = "###,###.##"
                    .ReadOnly = True
                End With

                With .Columns("Consignor")
                    .HeaderText = "Supplier"
                    .Width = 70
                End With

                ' BKP is left editable here so that DGX_CellEndEdit can write the changed flag
                ' back to the Barang table.
                With .Columns("BKP")
                    .Visible = True
                    .Width = 50
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .ReadOnly = False
                End With

            End If

            ' Outside item maintenance, inactive items (Status 0) are hidden row by row. In
            ' "Barang" mode they stay visible and are painted red so they can be reactivated.
            If Status <> "Barang" Then
                .Columns("Status").Visible = False
                For i = 0 To DGX.RowCount - 1 Step 1
                    If DGX.Rows(i).Cells("Status").Value = 0 Then
                        DGX.Rows(i).Visible = False
                    End If
                Next
            Else
                .Columns("Status").Width = 40
                .Columns("Status").HeaderText = "ON"
                For k = 0 To DGX.RowCount - 1 Step 1
                    If DGX.Rows(k).Cells("Status").Value = 0 Then
                        DGX.Rows(k).DefaultCellStyle.BackColor = Color.Red
                    End If
                Next
            End If

            ' Keterangan is only shown when the Apotek setting is on. With it hidden, Fill
            ' stretches the remaining columns across the grid.
            With .Columns("Keterangan")
                If My.Settings.Apotek = False Then
                    .Visible = False
                    DGX.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
                Else
                    .Visible = True
                    .Width = 100
                    DGX.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None

                End If

            End With
        End With


    End Sub

    ''' <summary>
    ''' The layout FORMAT_DGX uses. Nama takes 330 pixels when ScreenWidth is at least 1360 and 220
    ''' otherwise. Which cost and supplier columns appear depends on whether Status is a selling or
    ''' printing mode.
    ''' </summary>
    Private Sub Normal()
        With DGX
            If My.Settings.MultiLocation = False Then
                .Columns("Lokasi").Visible = False
            Else
                .Columns("Lokasi").HeaderText = "L"
                .Columns("Lokasi").Width = 40
            End If


            With .Columns("Kode")
                .Width = 120
                .ReadOnly = True
            End With

            If ScreenWidth >= 1360 Then
                .Columns("Nama").Width = 330
            Else
                .Columns("Nama").Width = 220
            End If

            ' The same group of Status values as in Under1360. For these callers the cost price
            ' (HPP), supplier and BKP flag are hidden entirely.
            If Status = "Sales" Or Status = "Sales_Faktur" Or Status = "Sales_Order" Or Status = "Transfer Stock" Or Status = "Sales_Return" Or Status = "Barcode" Or Status = "Barcode Xprinter" Or Status = "Barcode Tag" Then

                With .Columns("HPP")
                    .Visible = False
                End With

                With .Columns("Consignor")
                    .Visible = False
                End With

                With .Columns("BKP")
                    .Visible = False
                End With
            Else

                ' Any mode outside that group, "Barang" and the purchase-side callers among them,
                ' sees HPP read-only and can toggle BKP.
                With .Columns("HPP")
                    .Width = 80
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .DefaultCellStyle.Format = "###,###.##"
                    .ReadOnly = True
                End With


                With .Columns("Consignor")
                    .HeaderText = "Supplier"
                    .Width = 70
                End With

                With .Columns("BKP")
                    .Visible = True
                    .Width = 50
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .ReadOnly = False
                End With
            End If

            ' All price columns are 80 pixels wide and read-only in every mode, so DGX_CellEndEdit
            ' never receives a price edit from this grid.
            With .Columns("Harga")
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,###.##"
                .ReadOnly = True
            End With

            With .Columns("Harga_G")
                .HeaderText = "Grosir"
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,###.##"
                .ReadOnly = True
            End With

            With .Columns("Harga_GS")
                .HeaderText = "Special"
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,###.##"
                .ReadOnly = True
            End With

            With .Columns("Harga_DO")
                .HeaderText = "DO"
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,###.##"
                .ReadOnly = True
            End With

            With .Columns("Stock")
                .Width = 60
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,###.##"
                .ReadOnly = True
            End With

            With .Columns("Satuan")
                .Width = 60
            End With

            ' SEARCH already requires Status=1 for non-"Barang" modes. This loop also hides any
            ' inactive row still in the view, and it runs each time the grid is formatted.
            If Status <> "Barang" Then
                .Columns("Status").Visible = False
                For i = 0 To DGX.RowCount - 1 Step 1
                    If DGX.Rows(i).Cells("Status").Value = 0 Then
                        DGX.Rows(i).Visible = False
                    End If
                Next
            Else
                .Columns("Status").Width = 40
                .Columns("Status").HeaderText = "ON"
                For k = 0 To DGX.RowCount - 1 Step 1
                    If DGX.Rows(k).Cells("Status").Value = 0 Then
                        DGX.Rows(k).DefaultCellStyle.BackColor = Color.Red
                    End If
                Next
            End If

            ' Unlike Under1360, this layout leaves AutoSizeColumnsMode at the None set in
            ' FORMAT_DGX whether or not Keterangan is shown.
            With .Columns("Keterangan")
                If My.Settings.Apotek = False Then
                    .Visible = False
                Else
                    .Visible = True
                    .Width = 100

                End If

            End With
        End With
    End Sub

    ''' <summary>
    ''' Hides each named column. A name that is not in DGX.Columns makes the indexer throw, which
    ''' ends the loop early.
    ''' </summary>
    Private Sub HideColumn(ByVal ColNames As String())
        For Each ColName As String In ColNames
            DGX.Columns(ColName).Visible = False
        Next
    End Sub


    ''' <summary>
    ''' Sends the code of the current row to the caller form that Status names, then closes this
    ''' form and runs that form's own lookup. An empty grid returns at once. An unmatched Status
    ''' does nothing and leaves the form open.
    ''' </summary>
    Public Sub GET_KODE()
        If DGX.RowCount = 0 Then
            Exit Sub
        End If
        If Status = "Sales" Then
            ' Selling the code held in Perpanjang_Member through this lookup is refused, and the
            ' form stays open so another item can be picked. Most of the transaction modes below
            ' repeat this check.
            If DGX.Item("Kode", DGX.CurrentRow.Index).Value = Perpanjang_Member Then
                MsgBox("Tidak Diizinkan Perpanjang Sebelum Expired", vbInformation)
                Exit Sub
            End If
            Sales.txtKodeBarang.Text = DGX.Item("Kode", DGX.CurrentRow.Index).Value
            Me.Close()
            With Sales
                ' The sales form's multi-unit state is reset to one unit with no second unit
                ' before CEK_BARANG reads the new code.
                .Qty_Multi = 1
                .Satuan2 = Nothing
                .CEK_BARANG(False)
            End With
        ElseIf Status = "Sales_Faktur" Then
            If DGX.Item("Kode", DGX.CurrentRow.Index).Value = Perpanjang_Member Then
                MsgBox("Tidak Diizinkan Perpanjang Sebelum Expired", vbInformation)
                Exit Sub
            End If
            Sales_Faktur.txtKodeBarang.Text = DGX.Item("Kode", DGX.CurrentRow.Index).Value
            Me.Close()
            Sales_Faktur.CEK_BARANG(1)
        ElseIf Status = "Sales_Order" Then
            If DGX.Item("Kode", DGX.CurrentRow.Index).Value = Perpanjang_Member Then
                MsgBox("Tidak Diizinkan Perpanjang Sebelum Expired", vbInformation)
                Exit Sub
            End If
            Sales_Order.txtKodeBarang.Text = DGX.Item("Kode", DGX.CurrentRow.Index).Value
            Me.Close()
            Sales_Order.CEK_BARANG()
        ElseIf Status = "Sales Itemized" Then
            Sales_Itemized.txtKodeBarang.Text = DGX.Item("Kode", DGX.CurrentRow.Index).Value
            Me.Close()
            Sales_Itemized.CEK_BARANG()
        ElseIf Status = "Sales Customer" Then
            With R_Sales_Customer
                .txtKodeBarang.Text = Convert.ToString(DGX.Item("Kode", DGX.CurrentRow.Index).Value)
                .txtNamaBarang.Text = Convert.ToString(DGX.Item("Nama", DGX.CurrentRow.Index).Value)
            End With
            Me.Close()
        ElseIf Status = "Purchase" Then
            If DGX.Item("Kode", DGX.CurrentRow.Index).Value = Perpanjang_Member Then
                MsgBox("Tidak Diizinkan", vbInformation)
                Exit Sub
            End If
            Purchase.txtKodeBarang.Text = DGX.Item("Kode", DGX.CurrentRow.Index).Value
            Me.Close()
            Purchase.CEK_Barang()
        ElseIf Status = "PO" Then
            If DGX.Item("Kode", DGX.CurrentRow.Index).Value = Perpanjang_Member Then
                MsgBox("Tidak Diizinkan", vbInformation)
                Exit Sub
            End If
            PO.txtKodeBarang.Text = DGX.Item("Kode", DGX.CurrentRow.Index).Value
            Me.Close()
            PO.CEK_Barang()
        ElseIf Status = "Sales_Return" Then
            If DGX.Item("Kode", DGX.CurrentRow.Index).Value = Perpanjang_Member Then
                MsgBox("Tidak Diizinkan", vbInformation)
                Exit Sub
            End If
            Sales_Return.txtKodeBarang.Text = DGX.Item("Kode", DGX.CurrentRow.Index).Value
            Me.Close()
            Sales_Return.CEK_Barang()
        ElseIf Status = "Purchase_Return" Then
            If DGX.Item("Kode", DGX.CurrentRow.Index).Value = Perpanjang_Member Then
                MsgBox("Tidak Diizinkan", vbInformation)
                Exit Sub
            End If
            Purchase_Return.txtKodeBrg.Text = DGX.Item("Kode", DGX.CurrentRow.Index).Value
            Me.Close()
            Purchase_Return.CEK_Barang()
        ElseIf Status = "Stock_Atur" Then
            If DGX.Item("Kode", DGX.CurrentRow.Index).Value = Perpanjang_Member Then
                MsgBox("Tidak Diizinkan", vbInformation)
                Exit Sub
            End If
            Stock_Opname.txtKodeBarang.Text = DGX.Item("Kode", DGX.CurrentRow.Index).Value
            Me.Close()
            Stock_Opname.CEK_Barang()
        ElseIf Status = "Penggunaan Stock" Then
            If DGX.Item("Kode", DGX.CurrentRow.Index).Value = Perpanjang_Member Then
                MsgBox("Tidak Diizinkan", vbInformation)
                Exit Sub
            End If
            Penggunaan_Stock.txtKodeBrg.Text = DGX.Item("Kode", DGX.CurrentRow.Index).Value
            Me.Close()
            Penggunaan_Stock.CEK_Barang()
        ElseIf Status = "Purchase Itemized" Then
            If DGX.Item("Kode", DGX.CurrentRow.Index).Value = Perpanjang_Member Then
                MsgBox("Tidak Diizinkan", vbInformation)
                Exit Sub
            End If
            ' Here, and for "Pecah Stock", the caller's lookup runs before this form closes, the
            ' reverse of most other modes.
            With Purchase_Itemized
                .txtKodeBarang.Text = DGX.Item("Kode", DGX.CurrentRow.Index).Value
                .CEK_BARANG()
            End With
            Me.Close()
        ElseIf Status = "Pecah Stock" Then
            If DGX.Item("Kode", DGX.CurrentRow.Index).Value = Perpanjang_Member Then
                MsgBox("Tidak Diizinkan", vbInformation)
                Exit Sub
            End If
            Pecah_Stock.txtKodeBrg.Text = DGX.Item("Kode", DGX.CurrentRow.Index).Value
            Pecah_Stock.CEK_Barang()
            Me.Close()
        ElseIf Status = "Pecah Stock2" Then
            If DGX.Item("Kode", DGX.CurrentRow.Index).Value = Perpanjang_Member Then
                MsgBox("Tidak Diizinkan", vbInformation)
                Exit Sub
            End If
            With Pecah_Stock
                If .txtKodeBrg.Text = DGX.Item("Kode", DGX.CurrentRow.Index).Value Then
                    MsgBox("Kode Barang Yang Dipecah Tidak Boleh Sama", vbCritical)
                Else
                    .txtKodeBrg2.Text = DGX.Item("Kode", DGX.CurrentRow.Index).Value
                    .CEK_Barang2()
                    Me.Close()
                End If
            End With

        ElseIf Status = "Barang" Then
            Barang.txtKodeBrg.Text = DGX.Item("Kode", DGX.CurrentRow.Index).Value
            Me.Close()
            Barang.CEK_Barang()
        ElseIf Status = "Transfer Stock" Then
            If DGX.Item("Kode", DGX.CurrentRow.Index).Value = Perpanjang_Member Then
                MsgBox("Tidak Diizinkan", vbInformation)
                Exit Sub
            End If
            Stock_Transfer.txtKodeBrg.Text = DGX.Item("Kode", DGX.CurrentRow.Index).Value
            Me.Close()
            Stock_Transfer.CEK_Barang()
        ElseIf Status = "Sales Return Per Item" Then
            If DGX.Item("Kode", DGX.CurrentRow.Index).Value = Perpanjang_Member Then
                MsgBox("Tidak Diizinkan", vbInformation)
                Exit Sub
            End If
            Sales_Return_Itemized.txtKodeBarang.Text = DGX.Item("Kode", DGX.CurrentRow.Index).Value
            Me.Close()
            Sales_Return_Itemized.CEK_BARANG()
        ElseIf Status = "Purchase Return Per Item" Then
            If DGX.Item("Kode", DGX.CurrentRow.Index).Value = Perpanjang_Member Then
                MsgBox("Tidak Diizinkan", vbInformation)
                Exit Sub
            End If
            Purchase_Return_Itemized.txtKodeBarang.Text = DGX.Item("Kode", DGX.CurrentRow.Index).Value
            Me.Close()
            Purchase_Return_Itemized.CEK_BARANG()
        ElseIf Status = "Stock Atur Per Item" Then
            If DGX.Item("Kode", DGX.CurrentRow.Index).Value = Perpanjang_Member Then
                MsgBox("Tidak Diizinkan", vbInformation)
                Exit Sub
            End If
            Stock_Atur_Itemized.txtKodeBarang.Text = DGX.Item("Kode", DGX.CurrentRow.Index).Value
            Me.Close()
            Stock_Atur_Itemized.CEK_BARANG()
        ElseIf Status = "Kartu Stock" Then
            If DGX.Item("Kode", DGX.CurrentRow.Index).Value = Perpanjang_Member Then
                MsgBox("Tidak Diizinkan", vbInformation)
                Exit Sub
            End If
            R_Stock_Kartu.txtKodeBrg.Text = DGX.Item("Kode", DGX.CurrentRow.Index).Value
            Me.Close()
        ElseIf Status = "Barcode" Then
            If DGX.Item("Kode", DGX.CurrentRow.Index).Value = Perpanjang_Member Then
                MsgBox("Tidak Diizinkan", vbInformation)
                Exit Sub
            End If
            Barcode.txtKodeBrg.Text = DGX.Item("Kode", DGX.CurrentRow.Index).Value
            Me.Close()
            Barcode.CEK_Barang()
        ElseIf Status = "Barcode Tag" Then
            If DGX.Item("Kode", DGX.CurrentRow.Index).Value = Perpanjang_Member Then
                MsgBox("Tidak Diizinkan", vbInformation)
                Exit Sub
            End If
            Barcode_Tag.txtKodeBrg.Text = DGX.Item("Kode", DGX.CurrentRow.Index).Value
            Me.Close()
            Barcode_Tag.CEK_Barang()
        ElseIf Status = "Barcode Xprinter" Then
            If DGX.Item("Kode", DGX.CurrentRow.Index).Value = Perpanjang_Member Then
                MsgBox("Tidak Diizinkan", vbInformation)
                Exit Sub
            End If
            Barcode_Xprinter.txtKodeBrg.Text = DGX.Item("Kode", DGX.CurrentRow.Index).Value
            Me.Close()
            Barcode_Xprinter.CEK_Barang()
        ElseIf Status = "Setting Perpanjang" Then
            Settings.txtKodePerpanjang.Text = DGX.Item("Kode", DGX.CurrentRow.Index).Value
            Me.Close()
        ElseIf Status = "Promo Head" Then
            Promo_X.txtKodeBrg.Text = DGX.Item("Kode", DGX.CurrentRow.Index).Value
            Me.Close()
            Promo_X.CEK_Barang_Head()
        ElseIf Status = "Promo Free" Then
            Promo_X.txtKodeBrg2.Text = DGX.Item("Kode", DGX.CurrentRow.Index).Value
            Me.Close()
            Promo_X.CEK_Barang_Free()
        End If
    End Sub

    ''' <summary>
    ''' Builds Filter from the search box. Typed words must all occur in Nama, in any order, or the
    ''' whole text must occur in Kode or, in the unrestricted branch, Keterangan. Only the chosen
    ''' Lokasi matches. Non-"Barang" modes also require Status=1. SHOW_DATA must run afterwards to
    ''' apply the filter.
    ''' </summary>
    Public Sub SEARCH()

        ' Unrestricted search applies while limiting is off and no Jenis list is set. Otherwise
        ' the else branch keeps only items whose Jenis is in the Batas_Pencarian list.
        If My.Settings.Batasi_Pencarian = False And My.Settings.Batas_Pencarian = "" Then

            ' Callers other than item maintenance get only active items at exactly this Lokasi.
            If Status <> "Barang" Then
                ' When Usaha_Jasa is off, the Jenis value held in My.Settings.Jasa is excluded, so
                ' service items never match. When it is on they do, and a row with no Lokasi also
                ' matches.
                If My.Settings.Usaha_Jasa = False Then
                    ' Each space in the escaped text becomes a new Nama condition. If EscapeLike
                    ' leaves "red shirt" as typed, this gives Nama like '%red%' AND Nama LIKE
                    ' '%shirt%', so "shirt red" also matches.
                    Filter = "(Nama like '%" & Replace(EscapeLike(txtCariNama.Text), " ", "%' AND Nama LIKE '%") & "%' AND Lokasi='" & Lokasi & "' AND Status=1 AND Jenis<>" & My.Settings.Jasa & ") Or (Kode Like '%" & EscapeLike(txtCariNama.Text) & "%' AND Lokasi='" & Lokasi & "' AND Status=1 AND Jenis<>" & My.Settings.Jasa & ") Or (Keterangan Like '%" & EscapeLike(txtCariNama.Text) & "%' AND Lokasi='" & Lokasi & "' AND Status=1 AND Jenis<>" & My.Settings.Jasa & ") "
                Else
                    Filter = "(Nama like '%" & Replace(EscapeLike(txtCariNama.Text), " ", "%' AND Nama LIKE '%") & "%' AND (Lokasi='" & Lokasi & "' OR Lokasi IS NULL) AND Status=1) Or (Kode Like '%" & EscapeLike(txtCariNama.Text) & "%' AND (Lokasi='" & Lokasi & "' OR Lokasi IS NULL) AND Status=1) Or (Keterangan Like '%" & EscapeLike(txtCariNama.Text) & "%' AND (Lokasi='" & Lokasi & "' OR Lokasi IS NULL) AND Status=1) "
                End If
            Else
                ' Item maintenance omits Status=1, so inactive items are listed too. DGX_FBarang
                ' sorts them after the active ones, and Normal paints them red.
                If My.Settings.Usaha_Jasa = False Then
                    Filter = "(Nama like '%" & Replace(EscapeLike(txtCariNama.Text), " ", "%' AND Nama LIKE '%") & "%' AND Jenis<>" & My.Settings.Jasa & " AND (Lokasi='" & Lokasi & "' OR Lokasi IS NULL)) Or (Kode Like '%" & EscapeLike(txtCariNama.Text) & "%' AND Jenis<>" & My.Settings.Jasa & " AND (Lokasi='" & Lokasi & "' OR Lokasi IS NULL)) Or (Keterangan Like '%" & EscapeLike(txtCariNama.Text) & "%' AND Jenis<>" & My.Settings.Jasa & " AND (Lokasi='" & Lokasi & "' OR Lokasi IS NULL)) "
                    Filter = "(Nama like '%" & Replace(EscapeLike(txtCariNama.Text), " ", "%' AND Nama LIKE '%") & "%' AND Jenis<>" & My.Settings.Jasa & " AND (Lokasi='" & Lokasi & "' OR Lokasi IS NULL)) Or (Kode Like '%" & EscapeLike(txtCariNama.Text) & "%' AND Jenis<>" & My.Settings.Jasa & " AND (Lokasi='" & Lokasi & "' OR Lokasi IS NULL)) Or (Keterangan Like '%" & EscapeLike(txtCariNama.Text) & "%' AND Jenis<>" & My.Settings.Jasa & " AND (Lokasi='" & Lokasi & "' OR Lokasi IS NULL)) "
                Else
                    Filter = "(Nama like '%" & Replace(EscapeLike(txtCariNama.Text), " ", "%' AND Nama LIKE '%") & "%' AND (Lokasi='" & Lokasi & "' OR Lokasi IS NULL)) Or (Kode Like '%" & EscapeLike(txtCariNama.Text) & "%' AND (Lokasi='" & Lokasi & "' OR Lokasi IS NULL)) Or (Keterangan Like '%" & EscapeLike(txtCariNama.Text) & "%' AND (Lokasi='" & Lokasi & "' OR Lokasi IS NULL)) "
                End If
            End If
        Else
            ' The restricted filter matches on Nama and Kode only. Keterangan is not searched in
            ' this branch.
            If Status <> "Barang" Then
                Filter = "(Nama like '%" & Replace(EscapeLike(txtCariNama.Text), " ", "%' AND Nama LIKE '%") & "%' AND Status=1 AND Jenis IN (" & My.Settings.Batas_Pencarian & ") AND Lokasi='" & Lokasi & "') Or (Kode Like '%" & EscapeLike(txtCariNama.Text) & "%' AND Status=1 AND Jenis IN (" & My.Settings.Batas_Pencarian & ") AND Lokasi='" & Lokasi & "') "
            Else
                Filter = "(Nama like '%" & Replace(EscapeLike(txtCariNama.Text), " ", "%' AND Nama LIKE '%") & "%' AND Jenis IN (" & My.Settings.Batas_Pencarian & ") AND Lokasi='" & Lokasi & "') OR (Kode Like '%" & EscapeLike(txtCariNama.Text) & "%' AND Jenis IN (" & My.Settings.Batas_Pencarian & ") AND Lokasi='" & Lokasi & "') "
            End If

        End If
    End Sub

    ''' <summary>
    ''' Rebinds and then restyles. The order matters, because binding regenerates the columns that
    ''' FORMAT_DGX formats.
    ''' </summary>
    Public Sub SHOW_DATA()
        DGX_FBarang()
        FORMAT_DGX()
    End Sub

    Private Sub Find_Barang_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Focus returns to the search box each time the form is activated, so the user can type
        ' straight away.
        txtCariNama.Select()
    End Sub

    Private Sub Find_Barang_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The grid is disposed when the form closes, and this instance is not reused after that.
        DGX.Dispose()
    End Sub

    ''' <summary>
    ''' Applies accessibility settings, the style colour and the theme background image. It then
    ''' sizes the form by screen width, ShowMemberPrice and Status, lets a saved size override that,
    ''' and centres the form.
    ''' </summary>
    Private Sub Find_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AccessibilityHelper.ApplyAccessibility(Me)
        ' Each style number from 0 to 9 gets its own form background colour. An unlisted number
        ' keeps the designer colour. FORMAT_DGX later uses the same colour for alternating grid
        ' rows.
        StyleManager.ManagerStyle = My.Settings.Style
        'Style
        If My.Settings.Style = 0 Then
            Me.BackColor = Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        End If
        If My.Settings.Style = 1 Then
            Me.BackColor = Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(214, Byte), Integer))
        End If
        If My.Settings.Style = 2 Then
            Me.BackColor = Color.FromArgb(125, 125, 125)
        End If
        If My.Settings.Style = 3 Then
            Me.BackColor = Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(250, Byte), Integer))
        End If
        If My.Settings.Style = 4 Then
            Me.BackColor = Color.WhiteSmoke
        End If
        If My.Settings.Style = 5 Then
            Me.BackColor = Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(238, Byte), Integer))
        End If
        If My.Settings.Style = 6 Then
            Me.BackColor = Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        End If
        If My.Settings.Style = 7 Then
            Me.BackColor = Color.WhiteSmoke
        End If
        If My.Settings.Style = 8 Then
            Me.BackColor = Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(226, Byte), Integer))
        End If
        If My.Settings.Style = 9 Then
            Me.BackColor = Color.White
        End If

        ' The theme name chooses a background image from resources. "Green Doted" is tiled and the
        ' rest are stretched. An unknown theme name keeps the designer image.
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

        ' On screens at least 1360 wide the width follows the columns shown: 725 for a lookup
        ' without member prices, 965 when either member prices or the "Barang" columns are added,
        ' and 1205 with both. Narrower screens keep the designer width.
        If ScreenWidth >= 1360 And My.Settings.ShowMemberPrice = False And Status <> "Barang" Then
            Me.Width = 725
        End If

        If ScreenWidth >= 1360 And My.Settings.ShowMemberPrice = False And Status = "Barang" Then
            Me.Width = 965
        End If

        If ScreenWidth >= 1360 And My.Settings.ShowMemberPrice = True And Status = "Barang" Then
            Me.Width = 1205
        End If

        If ScreenWidth >= 1360 And My.Settings.ShowMemberPrice = True And Status <> "Barang" Then
            Me.Width = 965
        End If

        ' A size saved by Find_Barang_ResizeEnd replaces the height and width chosen above, so a
        ' user's own resize wins over the screen-width rule.
        If My.Settings.FindBarangHeight <> Nothing Then
            Me.Height = My.Settings.FindBarangHeight
        End If

        If My.Settings.FindBarangWidth <> Nothing Then
            Me.Width = My.Settings.FindBarangWidth
        End If


        ' Without an MDI parent the form centres on the screen, otherwise on its parent. The
        ' Resize handlers repeat this so the form stays centred.
        If Me.MdiParent Is Nothing Then
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.CenterToScreen()
        Else
            Me.StartPosition = FormStartPosition.CenterParent
            Me.CenterToParent()
        End If
        txtCariNama.Select()
    End Sub

    ''' <summary>
    ''' Shows the tiered prices of the clicked row. It repeats DGX_SelectionChanged, so a click on
    ''' the current row still refreshes the lower grid.
    ''' </summary>
    Private Sub DGX_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGX.CellClick
        If DGX.RowCount > 0 Then

            KodeMulti = DGX.Item("Kode", DGX.CurrentRow.Index).Value
            Dim Stok As Double = 0
            ' A NULL stock is treated as 0, because assigning DBNull to a Double would throw.
            If DGX.Item("Stock", DGX.CurrentRow.Index).Value Is DBNull.Value Then
            Else
                Stok = DGX.Item("Stock", DGX.CurrentRow.Index).Value
            End If
            SHOW_Multi_Harga(Stok)
        End If
    End Sub

    ''' <summary>
    ''' Binds the tiered-price rows of KodeMulti to DGX_MultiHarga, ordered by Qty_Min. It adds a
    ''' computed Stock column giving how many of each tier the given stock fills. Any error is
    ''' swallowed and the lower grid is left as it was.
    ''' </summary>
    Private Sub SHOW_Multi_Harga(Optional ByVal Stok As Double = 0)
        Filter_Multi = "Kode='" & KodeMulti & "'"

        ' The column is rebuilt on every call because its expression contains the current item's
        ' stock, and adding a second column named Stock would throw.
        If dtFMultiHarga.Columns("Stock") IsNot Nothing Then
            dtFMultiHarga.Columns.Remove("Stock")
        End If

        Try
            ' The expression is the stock literal divided by Qty_Min. For stock 120, a tier with
            ' Qty_Min 12 shows 10 and one with Qty_Min 1 shows 120. Invariant culture keeps the
            ' decimal point as "." as DataColumn expressions require.
            dtFMultiHarga.Columns.Add("Stock", GetType(Decimal), Convert.ToDecimal(Stok).ToString(System.Globalization.CultureInfo.InvariantCulture) & " / Qty_Min")

            dvFMultiHarga = New DataView(dtFMultiHarga, Filter_Multi, "Qty_Min Asc", DataViewRowState.CurrentRows)

            ' An item with no tiers clears the lower grid, so prices from the previous item never
            ' stay on screen.
            If dvFMultiHarga.Count < 1 Then
                DGX_MultiHarga.DataSource = Nothing
                DGX_MultiHarga.Refresh()
                Exit Sub
            End If
            DGX_MultiHarga.DataSource = dvFMultiHarga

            With DGX_MultiHarga
                .Columns("Harga_Gab").DefaultCellStyle.Font = New Font(DGX_MultiHarga.DefaultCellStyle.Font.FontFamily, 12, FontStyle.Bold)
                .Columns("Keterangan").DefaultCellStyle.Font = New Font(DGX_MultiHarga.DefaultCellStyle.Font.FontFamily, 12, FontStyle.Bold)
                ' Outside "Barang" mode the tier grid can only be changed by code. In "Barang"
                ' mode edits reach DGX_MultiHarga_CellValidated and DGX_MultiHarga_CellEndEdit.
                If Status <> "Barang" Then
                    .EditMode = DataGridViewEditMode.EditProgrammatically
                End If
                .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
                With .Columns("Kode")
                    .Visible = False
                End With

                ' Qty_Min is read-only because, together with Kode, it is the key in the WHERE
                ' clause of DGX_MultiHarga_CellEndEdit.
                With .Columns("Qty_Min")
                    .HeaderText = "QTY"
                    .ReadOnly = True
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Width = 60
                    .DefaultCellStyle.Format = "###,##0.#####"
                End With

                .Columns("HPP").Visible = False

                With .Columns("Harga")
                    .HeaderText = "H.Satuan"
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Width = 100
                    .DefaultCellStyle.Format = "###,##0.##"
                End With

                With .Columns("Harga_Gab")
                    .HeaderText = "Harga"
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Width = 100
                    .DefaultCellStyle.Format = "###,##0.##"
                End With

                With .Columns("Margin")
                    .Visible = False
                    .HeaderText = "%"
                    .ReadOnly = True
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Width = 40
                    .DefaultCellStyle.Format = "###,##0.##"
                End With

                With .Columns("Keterangan")
                    .Width = 100
                    .HeaderText = "Satuan"
                    .DisplayIndex = 0
                End With

                With .Columns("Barcode")
                    .Visible = False
                End With

                ' Note and Stock each have their own Try, so a table without one of them skips
                ' only that column's formatting and keeps the rest.
                Try
                    With .Columns("Note")
                        .HeaderText = ""
                        .DisplayIndex = 3
                        .ReadOnly = True
                        .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        .Width = 40
                        .DefaultCellStyle.Format = "###,##0.##"
                    End With
                Catch ex As Exception
                End Try

                Try
                    With .Columns("Stock")
                        .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        .Width = 100
                        .DefaultCellStyle.Format = "###,##0.##"
                    End With
                Catch ex As Exception
                End Try
            End With
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A double-click returns the row's code through the same GET_KODE path as the Enter key and
    ''' the Edit menu.
    ''' </summary>
    Public Sub DGX_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGX.CellDoubleClick
        GET_KODE()
    End Sub

    ''' <summary>
    ''' Enter starts the search timer and moves focus to the grid when it has rows. The search
    ''' itself runs later on the timer tick. Down moves into the grid only when it has rows. Escape
    ''' and End both close the form.
    ''' </summary>
    Private Sub txtCariNama_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCariNama.KeyDown
        If e.KeyCode = Keys.Enter Then
            TimerKeyType.Start()
            If DGX.RowCount > 0 Then 'Menghindari Error Rowcount 0
                DGX.Focus()
            End If
        End If

        If e.KeyCode = Keys.Down Then
            If DGX.RowCount > 0 Then 'Menghindari Error Rowcount 0
                DGX.Focus()
            Else
                Exit Sub
            End If
        End If

        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If

        If e.KeyCode = Keys.End Then
            Me.Close()
        End If
    End Sub

    Private Sub txtCariNama_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCariNama.KeyPress
        ' Blocks the apostrophe typed by the user. SEARCH puts this text inside single-quoted
        ' filter literals.
        e.Handled = "'".Contains(e.KeyChar.ToString)
    End Sub

    ''' <summary>
    ''' Strips % and ' from the search text, including pasted text, then starts TimerKeyType.
    ''' Clearing the box starts no search, so the grid keeps its last result.
    ''' </summary>
    Private Sub txtCariNama_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCariNama.TextChanged
        Dim Cleaned As String = txtCariNama.Text.Replace("%", "").Replace("'", "")
        If Cleaned <> txtCariNama.Text Then
            ' Assigning the cleaned text raises TextChanged again, and that nested call starts the
            ' timer. The Exit Sub prevents a second start here, and the caret is moved to the end
            ' of the text.
            txtCariNama.Text = Cleaned
            txtCariNama.SelectionStart = Cleaned.Length
            Exit Sub
        End If
        If txtCariNama.Text = "" Then
            Exit Sub
        Else
            TimerKeyType.Start()
        End If
    End Sub

    ''' <summary>
    ''' Writes the current row's Status, Satuan and BKP back to Barang by Kode after any cell edit.
    ''' In "Barang" mode the other columns are read-only, so these are the values the user can
    ''' change.
    ''' </summary>
    Private Sub DGX_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGX.CellEndEdit
        Dim CMD As New SqlCommand
        With CMD
            .CommandText = "UPDATE Barang SET Status=@Status, Satuan=@Satuan, " & _
            "BKP=@BKP " & _
            "WHERE Kode=@Kode"
            ' The checkbox values become 1 or 0 through Convert.ToSingle. A True Status gives 1,
            ' which SEARCH then treats as active.
            .Parameters.AddWithValue("@Status", Convert.ToSingle(DGX.Item("Status", DGX.CurrentRow.Index).Value))
            .Parameters.AddWithValue("@Satuan", Convert.ToString(DGX.Item("Satuan", DGX.CurrentRow.Index).Value))
            .Parameters.AddWithValue("@BKP", Convert.ToSingle(DGX.Item("BKP", DGX.CurrentRow.Index).Value))
            .Parameters.AddWithValue("@Kode", Convert.ToString(DGX.Item("Kode", DGX.CurrentRow.Index).Value))
            Try
                SQL_Safe.ExecuteNonQuerySafe(CMD, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Enter picks the row through GET_KODE. Suppressing the key stops the grid from also moving to
    ''' the next row.
    ''' </summary>
    Private Sub DGX_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGX.KeyDown
        If e.KeyCode = Keys.Enter Then
            GET_KODE()
            e.SuppressKeyPress = True
        End If
        If Status = "Barang" Then
            ' In "Barang" mode only, Ctrl+Delete sets the item inactive and Delete alone deletes
            ' it, both through their menu items so they get the same confirmations.
            If e.KeyCode = Keys.Delete And e.Modifiers = Keys.Control Then
                SetNonAktifToolStripMenuItem.PerformClick()
            ElseIf e.KeyCode = Keys.Delete Then
                DeleteToolStripMenuItem.PerformClick()
            End If

        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The context menu with edit, deactivate, delete and refresh is shown only in item
    ''' maintenance, at the right-click point.
    ''' </summary>
    Private Sub DGX_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGX.MouseClick
        If Status = "Barang" Then
            If e.Button = MouseButtons.Right Then
                ContextMenu.Show(DGX, e.Location)
            End If
        End If
    End Sub

    Private Sub EditDataToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditDataToolStripMenuItem1.Click
        GET_KODE()
    End Sub

    ''' <summary>
    ''' After a yes to the shared Msg prompt, sets Status to 0 for the current code. The grid row
    ''' keeps its old value until the next search rebinds the view.
    ''' </summary>
    Private Sub SetNonAktifToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetNonAktifToolStripMenuItem.Click
        Msg = MsgBox("Anda Yakin?", vbQuestion + vbYesNo)
        If Msg = vbYes Then
            Dim CMD As New SqlCommand
            With CMD
                .CommandText = "UPDATE Barang SET Status=0 WHERE Kode=@Kode"
                .Parameters.AddWithValue("@Kode", Convert.ToString(DGX.Item("Kode", DGX.CurrentRow.Index).Value))
                Try
                    SQL_Safe.ExecuteNonQuerySafe(CMD, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                Catch ex As Exception
                    HandleError(ex, "N/A (Handled by Global)", "", True)
                End Try
            End With
        End If
    End Sub

    ''' <summary>
    ''' Deletes an item only when all six transaction checks find no rows for its code.
    ''' DELETE_Barang asks for confirmation and deletes the Barang row. The dependent tables are
    ''' cleared only when the shared Msg still holds Yes after that call. Finally the selected grid
    ''' rows are removed, and any error from that is ignored.
    ''' </summary>
    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        CEK_Jual()
        Cek_Beli()
        CEK_Retur_Jual()
        CEK_Retur_Beli()
        CEK_Penyesuaian_Stock()
        CEK_Perubahan_HPP()
        ' The Boolean flags compare equal to 0 only when False, so a single related table, or a
        ' failed check, blocks the delete.
        If RelationJual = 0 And RelationBeli = 0 And RelationPenyesuaianStok = 0 And RelationPerubahanHPP = 0 And RelationReturBeli = 0 And RelationReturJual = 0 Then
            DELETE_Barang()
            ' Msg holds No both when the user declines and when the Barang delete failed, so the
            ' dependent rows survive in either case.
            If Msg <> vbYes Then
                Exit Sub
            End If
            DELETE_Stock_Awal()
            DELETE_CSP()
            DELETE_Stock_Max()
            DELETE_Lokasi_Stock_Periodic_Table()
            DELETE_Lokasi_Stock_Periodic_Unempty_Table()
            DELETE_Barang_Point()
            DELETE_Berat_Satuan()
            DELETE_Barang_Multi_Harga()
            DELETE_Barang_Keterangan()
            Try
                For Each Row As DataGridViewRow In DGX.SelectedRows
                    DGX.Rows.Remove(Row)
                Next
            Catch ex As Exception
            End Try
        Else
            ' The message names the code and the cell at column index 1, and points the user to
            ' Set Non Aktif instead.
            MsgBox("Data Tidak Dapat Dihapus. Barang dengan Kode " & DGX.Item("Kode", DGX.CurrentRow.Index).Value & " " & DGX.Item(1, DGX.CurrentRow.Index).Value & ". Masih terkait Dengan Transaksi Lain. Untuk menonaktifkan Barang ini, Mohon Gunakan Fitur Set Non Aktif", vbCritical)
        End If
    End Sub

    ''' <summary>
    ''' Reads at most one row of JualDetail for the current code. Any row found, or any error, sets
    ''' RelationJual to True. The other CEK_ methods follow the same pattern on their own tables.
    ''' </summary>
    Public Sub CEK_Jual()
        Dim CMD As New SqlCommand
        With CMD
            .CommandText = "Select * From JualDetail Where KodeBrg=@Kode"
            .Parameters.AddWithValue("@Kode", Convert.ToString(DGX.Item("Kode", DGX.CurrentRow.Index).Value))
        End With
        Try

            ' The reader goes into the shared Reader variable, and only its first Read is used as
            ' an existence test.
            Reader = SQL_Safe.ExecuteReaderSafe(CMD)
            If Reader.Read Then
                RelationJual = True
            Else
                RelationJual = False
            End If

        Catch ex As Exception
            ' A failed query counts as a relation, so an item is never deleted because a check
            ' could not run.
            RelationJual = True
        End Try

    End Sub

    Public Sub Cek_Beli()
        Dim CMD As New SqlCommand
        With CMD
            .CommandText = "Select * From BeliDetail Where KodeBrg=@Kode"
            .Parameters.AddWithValue("@Kode", Convert.ToString(DGX.Item("Kode", DGX.CurrentRow.Index).Value))
        End With
        Try

            Reader = SQL_Safe.ExecuteReaderSafe(CMD)
            If Reader.Read Then
                RelationBeli = True
            Else
                RelationBeli = False
            End If

        Catch ex As Exception
            RelationBeli = True
        End Try
    End Sub

    Public Sub CEK_Retur_Jual()
        Dim CMD As New SqlCommand
        With CMD
            .CommandText = "Select * From ReturJual Where KodeBrg=@Kode"
            .Parameters.AddWithValue("@Kode", Convert.ToString(DGX.Item("Kode", DGX.CurrentRow.Index).Value))
        End With
        Try

            Reader = SQL_Safe.ExecuteReaderSafe(CMD)
            If Reader.Read Then
                RelationReturJual = True
            Else
                RelationReturJual = False
            End If

        Catch ex As Exception
            RelationReturJual = True

        End Try

    End Sub

    Public Sub CEK_Retur_Beli()
        Dim CMD As New SqlCommand
        With CMD
            .CommandText = "Select * From ReturBeli Where KodeBrg=@Kode"
            .Parameters.AddWithValue("@Kode", Convert.ToString(DGX.Item("Kode", DGX.CurrentRow.Index).Value))
        End With
        Try

            Reader = SQL_Safe.ExecuteReaderSafe(CMD)
            If Reader.Read Then
                RelationReturBeli = True
            Else
                RelationReturBeli = False
            End If

        Catch ex As Exception
            RelationReturBeli = True

        End Try


    End Sub

    Public Sub CEK_Penyesuaian_Stock()
        Dim CMD As New SqlCommand
        With CMD
            .CommandText = "Select * From AturStock Where KodeBrg=@Kode"
            .Parameters.AddWithValue("@Kode", Convert.ToString(DGX.Item("Kode", DGX.CurrentRow.Index).Value))
        End With
        Try

            Reader = SQL_Safe.ExecuteReaderSafe(CMD)
            If Reader.Read Then
                RelationPenyesuaianStok = True
            Else
                RelationPenyesuaianStok = False
            End If

        Catch ex As Exception
            RelationPenyesuaianStok = True

        End Try
    End Sub

    Public Sub CEK_Perubahan_HPP()
        Dim CMD As New SqlCommand
        With CMD
            .CommandText = "Select * From LR_By_HPP Where KodeBrg=@Kode"
            .Parameters.AddWithValue("@Kode", Convert.ToString(DGX.Item("Kode", DGX.CurrentRow.Index).Value))
        End With
        Try

            Reader = SQL_Safe.ExecuteReaderSafe(CMD)
            If Reader.Read Then
                RelationPerubahanHPP = True
            Else
                RelationPerubahanHPP = False
            End If

        Catch ex As Exception
            RelationPerubahanHPP = True

        End Try
    End Sub

    ''' <summary>
    ''' Asks for confirmation, showing the code and the column-1 value, and deletes the Barang row
    ''' by Kode. The answer stays in the shared Msg, which DeleteToolStripMenuItem_Click reads
    ''' afterwards.
    ''' </summary>
    Public Sub DELETE_Barang()
        Msg = MsgBox("Yakin Akan Menghapus " & DGX.Item("Kode", DGX.CurrentRow.Index).Value & " " & DGX.Item(1, DGX.CurrentRow.Index).Value & "?", vbYesNo)
        If Msg = vbYes Then
            Dim CMD As New SqlCommand
            With CMD
                .CommandText = "DELETE FROM Barang WHERE Kode=@Kode"
                .Parameters.Clear()
                .Parameters.AddWithValue("@Kode", Convert.ToString(DGX.Item("Kode", DGX.CurrentRow.Index).Value))
            End With
            Try
                ' Run directly, not through ExecuteNonQuerySafe (which only reports an error), so a
                ' failed delete reaches the Catch and the caller leaves the dependent tables alone.
                CMD.Connection = CONN.Open
                CMD.ExecuteNonQuery()
                CONN.Close()
                ' The deletion is recorded through Uploader_INS only after ExecuteNonQuery has
                ' returned, with the table name, key column and code.
                Uploader_INS("Barang", "Kode", DGX.Item("Kode", DGX.CurrentRow.Index).Value, "Delete", "", "")
                MsgBox("Data Terhapus", vbInformation)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
                ' HandleError leaves its own question's answer in Msg, so the No for the caller
                ' is set after it.
                Msg = vbNo
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Each DELETE_ method below removes the rows of one dependent table for the current code and
    ''' then records it with Uploader_INS. The key column differs by table: KodeBrg here, in CSP,
    ''' Barang_Stock_Max and Barang_Berat_Satuan, and Kode elsewhere.
    ''' </summary>
    Public Sub DELETE_Stock_Awal()
        Dim CMD As New SqlCommand
        With CMD
            .CommandText = "DELETE FROM Stock_Awal WHERE KodeBrg=@Kode"
            .Parameters.AddWithValue("@Kode", Convert.ToString(DGX.Item("Kode", DGX.CurrentRow.Index).Value))
        End With
        Try
            SQL_Safe.ExecuteNonQuerySafe(CMD, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Uploader_INS("Stock_Awal", "KodeBrg", DGX.Item("Kode", DGX.CurrentRow.Index).Value, "Delete", "", "")
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True) : End Try
    End Sub

    Public Sub DELETE_CSP()
        Dim CMD As New SqlCommand
        With CMD
            .CommandText = "DELETE FROM CSP WHERE KodeBrg=@Kode"
            .Parameters.AddWithValue("@Kode", Convert.ToString(DGX.Item("Kode", DGX.CurrentRow.Index).Value))
        End With
        Try
            SQL_Safe.ExecuteNonQuerySafe(CMD, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Uploader_INS("CSP", "KodeBrg", DGX.Item("Kode", DGX.CurrentRow.Index).Value, "Delete", "", "")
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True) : End Try
    End Sub

    Public Sub DELETE_Stock_Max()
        Dim CMD As New SqlCommand
        With CMD
            .CommandText = "DELETE FROM Barang_Stock_Max WHERE KodeBrg=@Kode"
            .Parameters.AddWithValue("@Kode", Convert.ToString(DGX.Item("Kode", DGX.CurrentRow.Index).Value))
        End With
        Try
            SQL_Safe.ExecuteNonQuerySafe(CMD, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Uploader_INS("Barang_Stock_Max", "KodeBrg", DGX.Item("Kode", DGX.CurrentRow.Index).Value, "Delete", "", "")
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True) : End Try
    End Sub

    Public Sub DELETE_Lokasi_Stock_Periodic_Table()
        Dim CMD As New SqlCommand
        With CMD
            .CommandText = "DELETE FROM Lokasi_Stock_Periodic WHERE Kode=@Kode"
            .Parameters.AddWithValue("@Kode", Convert.ToString(DGX.Item("Kode", DGX.CurrentRow.Index).Value))
        End With
        Try
            SQL_Safe.ExecuteNonQuerySafe(CMD, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Uploader_INS("Lokasi_Stock_Periodic", "Kode", DGX.Item("Kode", DGX.CurrentRow.Index).Value, "Delete", "", "")
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True) : End Try
    End Sub

    Public Sub DELETE_Lokasi_Stock_Periodic_Unempty_Table()
        Dim CMD As New SqlCommand
        With CMD
            .CommandText = "DELETE FROM Lokasi_Stock_Periodic_Unempty WHERE Kode=@Kode"
            .Parameters.AddWithValue("@Kode", Convert.ToString(DGX.Item("Kode", DGX.CurrentRow.Index).Value))
        End With
        Try
            SQL_Safe.ExecuteNonQuerySafe(CMD, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Uploader_INS("Lokasi_Stock_Periodic_Unempty", "Kode", DGX.Item("Kode", DGX.CurrentRow.Index).Value, "Delete", "", "")
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True) : End Try
    End Sub
    Public Sub DELETE_Barang_Point()
        Dim CMD As New SqlCommand
        With CMD
            .CommandText = "DELETE FROM Barang_Point WHERE Kode=@Kode"
            .Parameters.Clear()
            .Parameters.AddWithValue("@Kode", Convert.ToString(DGX.Item("Kode", DGX.CurrentRow.Index).Value))
        End With
        Try
            SQL_Safe.ExecuteNonQuerySafe(CMD, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Uploader_INS("Barang_Point", "Kode", DGX.Item("Kode", DGX.CurrentRow.Index).Value, "Delete", "", "")
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True) : End Try
    End Sub

    Public Sub DELETE_Berat_Satuan()
        Dim CMD As New SqlCommand
        With CMD
            .CommandText = "DELETE FROM Barang_Berat_Satuan WHERE KodeBrg=@Kode"
            .Parameters.AddWithValue("@Kode", Convert.ToString(DGX.Item("Kode", DGX.CurrentRow.Index).Value))
        End With
        Try
            SQL_Safe.ExecuteNonQuerySafe(CMD, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Uploader_INS("Barang_Berat_Satuan", "KodeBrg", DGX.Item("Kode", DGX.CurrentRow.Index).Value, "Delete", "", "")
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True) : End Try
    End Sub

    Public Sub DELETE_Barang_Multi_Harga()
        Dim CMD As New SqlCommand
        With CMD
            .CommandText = "DELETE FROM Barang_Multi_Harga WHERE Kode=@Kode"
            .Parameters.AddWithValue("@Kode", Convert.ToString(DGX.Item("Kode", DGX.CurrentRow.Index).Value))
        End With
        Try
            SQL_Safe.ExecuteNonQuerySafe(CMD, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Uploader_INS("Barang_Multi_Harga", "Kode", DGX.Item("Kode", DGX.CurrentRow.Index).Value, "Delete", "", "")
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True) : End Try
    End Sub

    Public Sub DELETE_Barang_Keterangan()
        Dim CMD As New SqlCommand
        With CMD
            .CommandText = "DELETE FROM Barang_Keterangan WHERE Kode=@Kode"
            .Parameters.AddWithValue("@Kode", Convert.ToString(DGX.Item("Kode", DGX.CurrentRow.Index).Value))
        End With
        Try
            SQL_Safe.ExecuteNonQuerySafe(CMD, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Uploader_INS("Barang_Keterangan", "Kode", DGX.Item("Kode", DGX.CurrentRow.Index).Value, "Delete", "", "")
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True) : End Try
    End Sub

    ''' <summary>
    ''' Shows a wait cursor while Refresh_Barang runs. The toolbar button delegates here, so both
    ''' share one refresh path.
    ''' </summary>
    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        Refresh_Barang()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        RefreshToolStripMenuItem.PerformClick()
    End Sub

    ''' <summary>
    ''' Stops the timer first so each start gives exactly one search, then rebuilds the filter and
    ''' rebinds and formats the grid.
    ''' </summary>
    Private Sub TimerType_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerKeyType.Tick
        TimerKeyType.Stop()
        SEARCH()
        SHOW_DATA()
    End Sub

    ''' <summary>
    ''' Keeps the tier grid in step with keyboard navigation as well as clicks. The row-count guard
    ''' avoids reading CurrentRow on an empty grid.
    ''' </summary>
    Private Sub DGX_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGX.SelectionChanged
        If DGX.RowCount > 0 Then

            KodeMulti = DGX.Item("Kode", DGX.CurrentRow.Index).Value
            Dim Stok As Double = 0
            If DGX.Item("Stock", DGX.CurrentRow.Index).Value Is DBNull.Value Then
            Else
                Stok = DGX.Item("Stock", DGX.CurrentRow.Index).Value
            End If
            SHOW_Multi_Harga(Stok)
        End If
    End Sub

    ''' <summary>
    ''' Saves the edited tier row when the Editing flag is set. It updates the row that matches Kode
    ''' and Qty_Min and records an Insert with Qty_Min as the second key through Uploader_INS.
    ''' Without the flag it only warns, and the edited value stays in the grid.
    ''' </summary>
    Private Sub DGX_MultiHarga_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGX_MultiHarga.CellEndEdit
        If Editing = True Then
            Try
                Dim CMD As New SqlCommand
                With CMD
                    .CommandText = "UPDATE Barang_Multi_Harga SET Qty_Min=@Qty_Min, " & _
                    "Harga=@Harga, " & _
                    "Harga_Gab=@Harga_Gab, " & _
                    "Margin=@Margin, " & _
                    "Keterangan=@Keterangan, " & _
                    "Barcode=@Barcode " & _
                    "WHERE Kode=@Kode " & _
                    "AND Qty_Min=@Qty_Min"
                    .Parameters.AddWithValue("@Qty_Min", DGX_MultiHarga.Item("Qty_Min", DGX_MultiHarga.CurrentRow.Index).Value)
                    .Parameters.AddWithValue("@Harga", DGX_MultiHarga.Item("Harga", DGX_MultiHarga.CurrentRow.Index).Value)
                    .Parameters.AddWithValue("@Harga_Gab", DGX_MultiHarga.Item("Harga_Gab", DGX_MultiHarga.CurrentRow.Index).Value)
                    .Parameters.AddWithValue("@Margin", DGX_MultiHarga.Item("Margin", DGX_MultiHarga.CurrentRow.Index).Value)
                    .Parameters.AddWithValue("@Keterangan", Convert.ToString(DGX_MultiHarga.Item("Keterangan", DGX_MultiHarga.CurrentRow.Index).Value))
                    .Parameters.AddWithValue("@Barcode", Convert.ToString(DGX_MultiHarga.Item("Barcode", DGX_MultiHarga.CurrentRow.Index).Value))
                    .Parameters.AddWithValue("@Kode", Convert.ToString(DGX_MultiHarga.Item("Kode", DGX_MultiHarga.CurrentRow.Index).Value))
                End With
                SQL_Safe.ExecuteNonQuerySafe(CMD, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                Uploader_INS("Barang_Multi_Harga", "Kode", DGX_MultiHarga.Item("Kode", DGX_MultiHarga.CurrentRow.Index).Value, "Insert", "Qty_Min", DGX_MultiHarga.Item("Qty_Min", DGX_MultiHarga.CurrentRow.Index).Value) 'Multi Harga - 20151016
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True) : End Try
        Else
            MsgBox("Hak Akses Tidak Cukup", vbExclamation)
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' Recalculates the linked tier columns after an edit. Column index 1 is read as Qty_Min, and
    ''' index 3, 4 or 5 as the bundle price, unit price or margin percent. The other two are derived
    ''' from it against the row's HPP.
    ''' </summary>
    Private Sub DGX_MultiHarga_CellValidated(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGX_MultiHarga.CellValidated
        Try
            Dim HPP, HargaBaru, HargaGab, PersenMargin, Harga_Setelah_Margin As Double
            If e.ColumnIndex = 3 Then
                HPP = DGX_MultiHarga.Rows(e.RowIndex).Cells("HPP").Value
                HargaGab = DGX_MultiHarga.Rows(e.RowIndex).Cells(3).Value
                Dim Qty_Min As Double = DGX_MultiHarga.Rows(e.RowIndex).Cells(1).Value
                ' Bundle to unit price, rounded up. Bundle 25000 with Qty_Min 12 gives 2083.33, so
                ' 2084. With HPP 1800 the margin is (2084 - 1800) / 1800 * 100, about 15.78.
                HargaBaru = Math.Ceiling(HargaGab / Qty_Min)
                Harga_Setelah_Margin = HargaBaru
                PersenMargin = (Harga_Setelah_Margin - HPP) / HPP * 100
                DGX_MultiHarga.Item("Harga", DGX_MultiHarga.CurrentRow.Index).Value = HargaBaru

                ' Double division by zero does not throw, so this branch is what writes a margin
                ' of 0 when HPP is 0.
                If HPP = 0 Then
                    DGX_MultiHarga.Item("Margin", DGX_MultiHarga.CurrentRow.Index).Value = 0
                Else
                    DGX_MultiHarga.Item("Margin", DGX_MultiHarga.CurrentRow.Index).Value = PersenMargin
                End If

            ElseIf e.ColumnIndex = 4 Then
                HPP = DGX_MultiHarga.Rows(e.RowIndex).Cells("HPP").Value
                HargaBaru = DGX_MultiHarga.Rows(e.RowIndex).Cells(4).Value
                Dim Qty_Min As Double = DGX_MultiHarga.Rows(e.RowIndex).Cells(1).Value
                ' Unit price to bundle price. Unit 2000 with Qty_Min 12 gives 24000, and with HPP
                ' 1600 the margin is 25.
                HargaGab = HargaBaru * Qty_Min
                PersenMargin = (HargaBaru - HPP) / HPP * 100
                DGX_MultiHarga.Item("Harga_Gab", DGX_MultiHarga.CurrentRow.Index).Value = HargaGab

                If HPP = 0 Then
                    DGX_MultiHarga.Item("Margin", DGX_MultiHarga.CurrentRow.Index).Value = 0
                Else
                    DGX_MultiHarga.Item("Margin", DGX_MultiHarga.CurrentRow.Index).Value = PersenMargin
                End If
            ElseIf e.ColumnIndex = 5 Then
                HPP = DGX_MultiHarga.Rows(e.RowIndex).Cells("HPP").Value

                PersenMargin = DGX_MultiHarga.Rows(e.RowIndex).Cells(5).Value
                Dim Qty_Min As Double = DGX_MultiHarga.Rows(e.RowIndex).Cells(1).Value
                If PersenMargin = 0 Then
                Else
                    ' Margin to prices. HPP 1600 with 25 percent gives unit price 2000, and with
                    ' Qty_Min 12 a bundle of 24000.
                    HargaBaru = HPP + (HPP * (PersenMargin / 100))
                    HargaGab = HargaBaru * Qty_Min
                End If
                DGX_MultiHarga.Item("Harga_Gab", DGX_MultiHarga.CurrentRow.Index).Value = HargaGab
                DGX_MultiHarga.Item("Harga", DGX_MultiHarga.CurrentRow.Index).Value = HargaBaru

            End If

        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True) : End Try
    End Sub

    ''' <summary>
    ''' Re-centres on every size change, on the screen or on the MDI parent, as Find_Load does.
    ''' </summary>
    Private Sub Find_Barang_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        If Me.MdiParent Is Nothing Then
            Me.CenterToScreen()
        Else
            Me.CenterToParent()
        End If
    End Sub

    Private Sub Find_Barang_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        If Me.MdiParent Is Nothing Then
            Me.CenterToScreen()
        Else
            Me.CenterToParent()
        End If
        ' Stores the final size in the settings, and Find_Load applies it the next time the form
        ' opens.
        My.Settings.FindBarangHeight = Me.Height
        My.Settings.FindBarangWidth = Me.Width
    End Sub


End Class
