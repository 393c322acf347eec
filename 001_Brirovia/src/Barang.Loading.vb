' Prepares the item (Barang) form: it works out the next item code for a category, resets the
' controls for a new item and fills them from an existing Barang row. Item codes are the category
' code, a dot and a number padded to at least three digits. GET_BARCODE writes into txtKodeBrg,
' GET_NEW_BARCODE into txtKodeBaru for a code change, and CEK_Kode_Baru then reports through
' Duplikat_Baru whether that new code is taken. CEK_Barang chooses between edit mode and new-item
' defaults and records Kode_Awal, HPP_Lama and MultiHarga for later steps. Every CEK_ lookup reads
' through the shared Reader returned by ExecuteReaderSafe.
Imports System.Data.SqlClient
Partial Public Class Barang
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' REPLACE strips the "category." prefix and CONVERT turns the rest into int, so MAX compares
    ''' numerically; for category AB with codes AB.007 and AB.012 the query returns 12 and the new
    ''' code becomes AB.013. There is no Try here, so a query or conversion error reaches the
    ''' caller.
    ''' </summary>
    Public Sub GET_BARCODE()
        '--------------------kode
        Dim NewID As Integer
        Dim NewKode As String
        Dim count As Integer
        Dim Parse_Digit As String
        ' Category length plus one for the dot, so LEFT() matches exactly "category."; with
        ' categories A and AB, LEFT(Kode,2)='A.' keeps AB.001 out of category A.
        Dim HitungPJG As Integer = cboJenis.SelectedValue.ToString.Length + 1

        ' Only the length is concatenated into the SQL text; the prefix itself is passed as the
        ' @Jenis parameter.
        Dim cmdmaxkode As New SqlCommand("SELECT  MAX(CONVERT(int,(REPLACE(Kode, @Jenis ,'')))) AS MaxID FROM Barang WHERE LEFT(Kode," & HitungPJG & ")=@Jenis", CONN.Open)
        cmdmaxkode.Parameters.AddWithValue("@Jenis", cboJenis.SelectedValue.ToString & ".")

        Dim hasil As Object = cmdmaxkode.ExecuteScalar

        ' MAX returns DBNull when the category has no codes yet, so numbering starts at 1.
        If hasil Is DBNull.Value Then
            'Nomor 1
            NewID = 1
            NewKode = CStr(1)
        Else
            'Increment 1
            NewID = hasil 'dihapus semua titik-titik
            NewID += 1
            NewKode = NewID.ToString
        End If
        ' Padding depends on digit count: 5 becomes 005, 42 becomes 042, and three or more digits
        ' get no prefix, so 1000 stays 1000.
        count = NewKode.Length
        'Jika 1 digit depannya 00
        If count = 1 Then
            Parse_Digit = "00"
            'Jika 2 Digit depannya 0
        ElseIf count = 2 Then
            Parse_Digit = "0"
            'Jika 3 Digit tanpa awalan
        ElseIf count = 3 Then
            Parse_Digit = ""
        Else
            'Jika 4 Digit Mungkin terjadi 
            Parse_Digit = ""
        End If
        ' Built from NewID rather than NewKode, so the padding is applied to the bare number.
        NewKode = "" & cboJenis.SelectedValue & "." & Parse_Digit & NewID.ToString & ""
        txtKodeBrg.Text = NewKode
        '------------------------------

    End Sub
    ''' <summary>
    ''' Same numbering as GET_BARCODE, but the highest code is read as text and the prefix is cut
    ''' off in code; e.g. highest AB.099 gives 099, then 99, then 100, so txtKodeBaru becomes
    ''' AB.100.
    ''' </summary>
    Public Sub GET_NEW_BARCODE()
        Try
            '--------------------Kode Baru
            Dim NewID As Integer
            Dim NewKode As String
            Dim count As Integer
            Dim Parse_Digit As String
            Dim PjgKodeJenis As Integer = cboJenis.SelectedValue.ToString.Length + 1

            ' Here MAX compares codes as text, but only among the longest codes of the category.
            ' Text order matches numeric order while every suffix compared has the same length,
            ' so codes from 1000 on are still taken above the three-digit ones.
            Dim cmdmaxkode As New SqlCommand("SELECT MAX([Kode]) AS MaxID FROM Barang WHERE LEFT(Kode," & PjgKodeJenis & ")=@Jenis AND LEN(Kode)=(SELECT MAX(LEN(Kode)) FROM Barang WHERE LEFT(Kode," & PjgKodeJenis & ")=@Jenis)", CONN.Open)
            cmdmaxkode.Parameters.AddWithValue("@Jenis", cboJenis.SelectedValue.ToString & ".")

            Dim hasil As Object = cmdmaxkode.ExecuteScalar

            If hasil Is DBNull.Value Then
                'Nomor 1
                NewID = 1
                NewKode = CStr(1)
            Else
                'Increment 1
                NewID = hasil.Remove(0, PjgKodeJenis) 'dihapus semua titik-titik
                NewID += 1
                NewKode = NewID.ToString
            End If
            count = NewKode.Length
            'Jika 1 digit depannya 00
            If count = 1 Then
                Parse_Digit = "00"
                'Jika 2 Digit depannya 0
            ElseIf count = 2 Then
                Parse_Digit = "0"
                'Jika 3 Digit tanpa awalan
            ElseIf count = 3 Then
                Parse_Digit = ""
            Else
                'Jika 4 Digit Mungkin terjadi 
                Parse_Digit = ""
            End If
            NewKode = "" & cboJenis.SelectedValue & "." & Parse_Digit & NewID.ToString & ""
            txtKodeBaru.Text = NewKode
            '----------------------------

        Catch ex As Exception
            Call HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Resets the form to the new-item state: the code field is editable, the code-change controls
    ''' are hidden, save and delete are disabled, the flags are ticked and the default picture is
    ''' shown.
    ''' </summary>
    Public Sub FIRST_LOAD()
        Try
            Application.DoEvents() 'Agar berubah-rubah, DOEvents() digunakan agar FirstLOad idkirim
            txtKodeBrg.Enabled = True
            btnChange_Code.Visible = False
            lblKodeBaru.Visible = False
            txtKodeBaru.Visible = False
            btnSimpan.Text = "Simpan"

            Disable_btn()
            chkStatus.Checked = True
            chkStocked.Checked = True
            chkBKP.Checked = True
            chkPointEnabled.Checked = True
            btnHPP.Enabled = False
            txtHPP.Enabled = True
            txtHPPIncl.Enabled = True

            ' Set after Disable_btn, so these two buttons end up disabled whatever that call left
            ' them as.
            btnSimpan.Enabled = False
            btnHapus.Enabled = False
            LblLokasiGambar.Text = Application.StartupPath & "\Gambar\Gambar.png"
            PicGambar.ImageLocation = LblLokasiGambar.Text 'Gambar Default

            'Apakah menggunakan data awal

            If My.Settings.Data_Awal = "Locked" Then
                txtStock_A.Enabled = False
                btnUpdateStock.Enabled = False
            Else
                txtStock_A.Enabled = True
                btnUpdateStock.Enabled = True
            End If

            'Determine Disc Standard
            If My.Settings.Standard_Disc = "Rupiah" Then
                lblDisc.Text = "IDR"
            Else
                lblDisc.Text = "%"
            End If
        Catch ex As Exception
            Call HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Looks up the code in txtKodeBrg. Each column falls back to a default when NULL, and numeric
    ''' columns go through Decimal.TryParse, so text that cannot be parsed shows as 0.
    ''' </summary>
    Public Sub CEK_Barang()
        Source2 = "Cek"
        Dim cmd As New SqlCommand
        With cmd
            .Parameters.AddWithValue("@Kode", txtKodeBrg.Text)
            .CommandText = "SELECT * FROM Barang WHERE Kode=@Kode"
            Try
                Reader = ExecuteReaderSafe(cmd)
                If Reader.Read Then
                    chkBKP.Checked = IIf(IsDBNull(Reader.Item("BKP")), False, Reader.Item("BKP"))
                    txtNama.Text = IIf(IsDBNull(Reader.Item("Nama")), "", Reader.Item("Nama").ToString)
                    ' Selects the category by value; a NULL Jenis sets an empty value.
                    cboJenis.SelectedValue = IIf(IsDBNull(Reader.Item("Jenis")), "", Reader.Item("Jenis"))

                    txtSatuan.Text = IIf(IsDBNull(Reader.Item("Satuan")), "", Reader.Item("Satuan").ToString)

                    Dim Satuan_G As Decimal = 0
                    If Not IsDBNull(Reader.Item("Satuan_G")) Then
                        Decimal.TryParse(Reader.Item("Satuan_G").ToString, Satuan_G)
                    End If
                    txtSatuan_G.Text = Format(Satuan_G, "##0")


                    Dim HPP As Decimal = 0
                    If Not IsDBNull(Reader.Item("HPP")) Then
                        Decimal.TryParse(Reader.Item("HPP").ToString, HPP)
                    End If
                    ' Cost keeps two decimals, e.g. 1234.5 shows as 1,234.50, while the prices
                    ' below are shown without decimals. HPP_Lama holds the cost as loaded.
                    txtHPP.Text = Format(HPP, "###,##0.#0")
                    HPP_Lama = HPP

                    Dim Harga_G As Decimal = 0
                    If Not IsDBNull(Reader.Item("Harga_G")) Then
                        Decimal.TryParse(Reader.Item("Harga_G").ToString, Harga_G)
                    End If
                    txtHarga_G.Text = Format(Harga_G, "###,##0")

                    Dim Harga_GS As Decimal = 0
                    If Not IsDBNull(Reader.Item("Harga_GS")) Then
                        Decimal.TryParse(Reader.Item("Harga_GS").ToString, Harga_GS)
                    End If
                    txtHarga_GS.Text = Format(Harga_GS, "###,##0")

                    Dim Harga As Decimal = 0
                    If Not IsDBNull(Reader.Item("Harga")) Then
                        Decimal.TryParse(Reader.Item("Harga").ToString, Harga)
                    End If
                    txtHarga.Text = Format(Harga, "###,##0")

                    Dim HargaDO As Decimal = 0
                    If Not IsDBNull(Reader.Item("Harga_DO")) Then
                        Decimal.TryParse(Reader.Item("Harga_DO").ToString, HargaDO)
                    End If
                    txtHarga_DO.Text = Format(HargaDO, "###,##0")


                    Dim DISC As Decimal = 0
                    If Not IsDBNull(Reader.Item("Disc")) Then
                        Decimal.TryParse(Reader.Item("Disc").ToString, DISC)
                    End If
                    txtDisc.Text = Format(DISC, "##0")

                    chkStatus.Checked = IIf(IsDBNull(Reader.Item("Status")), False, Reader.Item("Status"))
                    chkStocked.Checked = IIf(IsDBNull(Reader.Item("Stocked")), False, Reader.Item("Stocked"))

                    Dim Minimum As Decimal = 0
                    If Not IsDBNull(Reader.Item("Stock_Minimum")) Then
                        Decimal.TryParse(Reader.Item("Stock_Minimum").ToString, Minimum)
                    End If
                    txtMinimum.Text = Format(Minimum, "##0")

                    txtConsignor.Text = IIf(IsDBNull(Reader.Item("Consignor")), "", Reader.Item("Consignor").ToString)

                    ' A NULL Gambar gives the default picture; the existence check below also
                    ' falls back to it when the stored path points to no file.
                    LblLokasiGambar.Text = IIf(IsDBNull(Reader.Item("Gambar")), Application.StartupPath & "\Gambar\Gambar.png", Reader.Item("Gambar").ToString)

                    PicGambar.ImageLocation = LblLokasiGambar.Text 'Gambar Disesuaikan

                    'Jika Gambar Tidak Ditemukan, Gambar Menjadi default
                    Dim CekFileGambar As Boolean
                    CekFileGambar = My.Computer.FileSystem.FileExists(LblLokasiGambar.Text)
                    If CekFileGambar = False Then
                        LblLokasiGambar.Text = Application.StartupPath & "\Gambar\Gambar.png"
                        PicGambar.ImageLocation = LblLokasiGambar.Text
                    End If

                    chkPointEnabled.Checked = IIf(IsDBNull(Reader.Item("Point_Enabled")), False, Reader.Item("Point_Enabled"))
                    ' Kode_Awal keeps the code as loaded; from here the code field is locked and a
                    ' different code can only be entered through btnChange_Code.
                    Kode_Awal = txtKodeBrg.Text
                    btnSimpan.Text = "Update"
                    btnSimpan.Enabled = True
                    txtKodeBrg.Enabled = False
                    btnChange_Code.Visible = True


                    ' Extra remarks are loaded only when the Apotek setting is on.
                    If My.Settings.Apotek = True Then
                        CEK_Keterangan()
                    End If


                    CEK_Relation() 'Cek Racikan
                    txtNama.Focus()
                    btnHapus.Enabled = True
                    Source2 = "Cek"
                    ' Compares the formatted texts of the four prices: if all read 15,000
                    ' MultiHarga is False, and any difference sets it True, which then ticks
                    ' chkShowMemberPrice.
                    If txtHarga.Text = txtHarga_G.Text And txtHarga.Text = txtHarga_GS.Text And txtHarga.Text = txtHarga_DO.Text Then
                        MultiHarga = False
                    Else
                        MultiHarga = True
                    End If

                Else

                    ' No row with this code: the form keeps the typed code and gets new-item
                    ' defaults, with Pcs as the unit.
                    chkStatus.Checked = True
                    chkStocked.Checked = True
                    txtSatuan.Text = "Pcs"
                    txtNama.Focus()
                    MultiHarga = False
                End If
                chkShowMemberPrice.Checked = MultiHarga 'Jika Ada Multi Harga

            Catch ex As Exception
                Call HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With

    End Sub

    ''' <summary>
    ''' Sets Duplikat_Baru to True when the code in txtKodeBaru already exists in Barang; if the
    ''' query fails, Duplikat_Baru keeps its previous value.
    ''' </summary>
    Public Sub CEK_Kode_Baru()
        Dim cmd As New SqlCommand
        With cmd
            .Parameters.AddWithValue("@Kode", txtKodeBaru.Text)
            .CommandText = "SELECT * FROM Barang WHERE Kode=@Kode"
        End With
        Try
            Reader = ExecuteReaderSafe(cmd)
            If Reader.Read Then
                Duplikat_Baru = True
            Else
                Duplikat_Baru = False
            End If
        Catch ex As Exception
            Call HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Confirms the selected category and replaces the combo text with its name (second column).
    ''' The category named by the Jasa setting is treated as not stocked. There is no Try, so errors
    ''' reach the caller.
    ''' </summary>
    Public Sub CEK_Jenis()
        cmdJenis = New SqlCommand
        With cmdJenis
            .Parameters.AddWithValue("@KodeJenis", cboJenis.SelectedValue)
            .CommandText = "SELECT KodeJenis,NamaJenis FROM Jenis WHERE KodeJenis=@KodeJenis"
        End With
        Reader = ExecuteReaderSafe(cmdJenis)
        If Reader.Read Then
            cboJenis.Text = Reader.GetValue(1)
            If cboJenis.SelectedValue = My.Settings.Jasa Then
                chkStocked.Checked = False
            Else
                chkStocked.Checked = True
            End If
            txtSatuan.Select()
        Else
            MsgBox("Jenis barang tidak ditemukan. Tekan F5 Untuk Mencari", MsgBoxStyle.Information)

        End If

    End Sub

    ''' <summary>
    ''' Totals stock over all Stock rows of the item. btnHPP is enabled only for a non-zero total.
    ''' Errors are swallowed and txtStock keeps its previous text.
    ''' </summary>
    Public Sub CEK_Stock()
        cmdStock = New SqlCommand
        With cmdStock
            .Parameters.AddWithValue("@KodeBrg", txtKodeBrg.Text)
            .CommandText = "SELECT SUM(Stock) FROM Stock WHERE Kode=@KodeBrg"
        End With
        Try
            Reader = ExecuteReaderSafe(cmdStock)
            While Reader.Read
                ' SUM gives NULL when the item has no Stock rows; that shows as zero stock.
                txtStock.Text = SafeDecimal(Reader.GetValue(0))
                If SafeDecimal(Reader.GetValue(0)) <> 0 Then
                    btnHPP.Enabled = True 'Hitung HPP MOVE AVERAGE
                Else
                    btnHPP.Enabled = False
                End If

            End While

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Opening stock is read per item and per location from cboLocation; a missing row or a failed
    ''' query both leave the field empty.
    ''' </summary>
    Public Sub CEK_Stock_Awal()
        cmdStock = New SqlCommand
        With cmdStock
            .Parameters.AddWithValue("@KodeBrg", txtKodeBrg.Text)
            .Parameters.AddWithValue("@Lokasi", cboLocation.Text)
            .CommandText = "SELECT * FROM Stock_Awal WHERE KodeBrg=@KodeBrg And Lokasi=@Lokasi"
        End With
        Try
            Reader = ExecuteReaderSafe(cmdStock)
            If Reader.Read Then
                txtStock_A.Text = Reader("Stock_A")
            Else
                txtStock_A.Text = ""
            End If
        Catch ex As Exception
            txtStock_A.Text = ""
        End Try
    End Sub
    ''' <summary>
    ''' Checks the consignor code against Supplier and shows the second column as its name. A hit
    ''' enables saving and moves focus to opening stock when that field is editable, otherwise to
    ''' the save button.
    ''' </summary>
    Public Sub CEK_Consignor()
        Dim cmdConsignor As New SqlCommand
        With cmdConsignor
            .Parameters.AddWithValue("@Kode", txtConsignor.Text)
            .CommandText = "Select * From Supplier Where Kode=@Kode"
        End With
        Reader = ExecuteReaderSafe(cmdConsignor)
        If Reader.Read Then
            txtConsignorName.Text = Reader.GetValue(1)
            btnSimpan.Enabled = True
            If txtStock_A.Enabled = True Then
                txtStock_A.Select()
            Else
                btnSimpan.Select()
            End If

        Else
            MsgBox("Consignor/Supplier barang tidak ditemukan. Masukkan kembali Kode Supplier atau tekan F5 Untuk Mencari", MsgBoxStyle.Information)
        End If
    End Sub

End Class
