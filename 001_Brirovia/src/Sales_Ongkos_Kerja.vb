Imports System.Data.SqlClient

''' <summary>
''' Dialog for one sales line, keyed by NoTrx and Idx. The caller sets KodeBrg, NoTrx, Idx, Qty,
''' HargaJual and TotalOngkosKerjaValue before showing it. The per-unit cost is kept in
''' OngkosKerjaValue, and every total shown or saved is derived from it.
''' </summary>
Public Class Sales_Ongkos_Kerja
	Inherits DevComponents.DotNetBar.Office2007Form

	Public KodeBrg As String
	Public TotalOngkosKerjaValue As Decimal = 0 ' Total ongkos untuk semua pekerja
	''' <summary>
	''' Changed only by LoadData and txtOngkosKerja_Leave. While it is 0, btnAdd refuses to add
	''' workers.
	''' </summary>
	Private OngkosKerjaValue As Decimal = 0 ' Ongkos kerja per satuan barang unit
	Public NoTrx As String
	''' <summary>
	''' Together with NoTrx, this identifies the single Sales_Ongkos_Kerja_Temp row that this dialog
	''' reads and writes.
	''' </summary>
	Public Idx As Integer
	Public Qty As Decimal ' Qty untuk menghitung OngkosKerja total
	Public HargaJual As Decimal ' Untuk validasi input Ongkos Kerja terhadap Harga Jual

	Private Sub Me_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		' Caps the height to the MDI parent minus the ribbon, the status strip and a 30 px margin.
		' For example, a parent height of 700 with a 150 ribbon and a 22 strip allows at most 498.
		If Me.Size.Height > MDI_Parent.Height - (MDI_Parent.ribbonControl.Height + MDI_Parent.StatusStrip.Height + 30) Then
			Me.Size = New Size(Me.Width, (MDI_Parent.Height - (MDI_Parent.ribbonControl.Height + MDI_Parent.StatusStrip.Height + 30)))
		End If

		StyleManager.ManagerStyle = My.Settings.Style
		' Style values outside 0 to 9 keep the designer BackColor.
		Select Case My.Settings.Style
			Case 0
				Me.BackColor = Color.FromArgb(194, 217, 247)
			Case 1
				Me.BackColor = Color.FromArgb(202, 205, 214)
			Case 2
				Me.BackColor = Color.FromArgb(125, 125, 125)
			Case 3
				Me.BackColor = Color.FromArgb(238, 243, 250)
			Case 4
				Me.BackColor = Color.WhiteSmoke
			Case 5
				Me.BackColor = Color.FromArgb(207, 221, 238)
			Case 6
				Me.BackColor = Color.FromArgb(211, 211, 211)
			Case 7
				Me.BackColor = Color.WhiteSmoke
			Case 8
				Me.BackColor = Color.FromArgb(208, 215, 226)
			Case 9
				Me.BackColor = Color.White
		End Select
		' Order matters. SELECT_Salesman focuses the combo, and the check below moves focus to
		' txtOngkosKerja only when no per-unit cost was loaded.
		SELECT_Salesman()
		LoadData()

		' Focus cursor on txtOngkosKerja if OngkosKerjaValue is 0
		Try
			If txtOngkosKerja IsNot Nothing AndAlso txtTotalOngkosKerja IsNot Nothing Then
				' Always display Total Ongkos
				txtTotalOngkosKerja.Text = Format(TotalOngkosKerjaValue, "###,##0")
				' Display Ongkos per unit (Ongkos Total / Qty)
				txtOngkosKerja.Text = Format(GetOngkos(), "###,##0")

				' OngkosKerjaValue is non-zero here only if LoadData found a temp row and Qty was
				' positive.
				If OngkosKerjaValue = 0 Then
					txtOngkosKerja.Select()
				End If
			End If
		Catch ex As Exception
		End Try
	End Sub

	Private Sub txtOngkosKerja_KeyDown(sender As Object, e As KeyEventArgs) Handles txtOngkosKerja.KeyDown
		Try
			If e.KeyCode = Keys.Enter Then
				e.SuppressKeyPress = True
				' Runs the Leave logic immediately. Leave fires again when focus moves to the
				' combo, and that second run takes the unchanged branch once the text matches
				' OngkosKerjaValue.
				txtOngkosKerja_Leave(txtOngkosKerja, EventArgs.Empty)
				' The cursor moves on only when a positive per-unit cost is in effect.
				If OngkosKerjaValue > 0 AndAlso cboSalesman IsNot Nothing Then
					cboSalesman.Select()
				End If
			End If
		Catch ex As Exception
			Call HandleError(ex, "N/A (Handled by Global)", "", True)
		End Try
	End Sub

	Dim dtSalesman As DataTable
	Sub SELECT_Salesman()
		With cboSalesman
			.Items.Clear()
			' A leading empty item lets the user clear the selection.
			.Items.Add("")
		End With
		dtSalesman = New DataTable
		DTCreate("Select * From Salesman", dtSalesman)
		If Not dtSalesman Is Nothing Then
			For Each dr As DataRow In dtSalesman.Rows
				Try
					If Not IsDBNull(dr!Salesman) Then
						Dim Value As String = dr!Salesman.ToString.Trim
						If Value <> "" Then
							' Title-casing changes only the in-memory table and is not written
							' back. Later name comparisons in btnAdd_Click run against these
							' title-cased names.
							Value = Globalization.CultureInfo.CurrentCulture.TextInfo.ToTitleCase(Value.ToLower)
						End If
						dr!Salesman = Value
					End If
				Catch ex As Exception
				End Try
			Next
			For Each dr As DataRow In dtSalesman.Rows
				cboSalesman.Items.Add(dr!Salesman)
			Next
		End If

		cboSalesman.Select()
	End Sub

	Private Sub InitGrid()
		' Clearing the columns makes repeated loads rebuild the grid. The column names Pekerja and
		' OngkosPerPekerja are looked up by name throughout this class.
		DGX.Columns.Clear()
		DGX.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
		' Kolom Pekerja (read-only)
		DGX.Columns.Add("Pekerja", "Pekerja")
		' Kolom Ongkos Kerja Per Pekerja (read-only)
		Dim colOngkos = New DataGridViewTextBoxColumn()
		colOngkos.Name = "OngkosPerPekerja"
		colOngkos.HeaderText = "OngkosPerPekerja"
		colOngkos.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
		colOngkos.DefaultCellStyle.Format = "N0"
		' A Decimal value type lets the N0 format apply to the cells.
		colOngkos.ValueType = GetType(Decimal)
		DGX.Columns.Add(colOngkos)
	End Sub

	''' <summary>
	''' Menghitung total ongkos kerja berdasarkan OngkosKerjaValue per satuan * Qty.
	''' </summary>
	Private Function GetTotalOngkos() As Decimal
		Try
			' Rounds to whole units with banker's rounding, so a midpoint goes to the even
			' neighbour. For example, 2,500 x 1.5 gives 3,750, and 12,500.5 rounds to 12,500.
			Return Decimal.Round(OngkosKerjaValue * Qty, 0)
		Catch
			Return 0D
		End Try
	End Function

	Private Function GetOngkos() As Decimal
		Try
			' Derives the per-unit cost from the total. For example, a total of 10,000 with Qty 3
			' gives 3,333.
			If Qty > 0 Then
				Return Decimal.Round(TotalOngkosKerjaValue / Qty, 0)
			Else
				Try
					' Checking m_Sales tests whether the default Sales instance exists without
					' creating one. The Qty taken from it is kept, so later calls skip this
					' fallback.
					If My.Forms.m_Sales IsNot Nothing AndAlso Sales.Qty > 0 Then
						Qty = CDec(Sales.Qty)
						Return Decimal.Round(TotalOngkosKerjaValue / Qty, 0)
					End If
				Catch
				End Try
				Return 0D
			End If
		Catch
			Return 0D
		End Try
	End Function

	Private Sub LoadData()
		InitGrid()
		' Without NoTrx the grid stays empty and nothing is read.
		If String.IsNullOrEmpty(NoTrx) Then Exit Sub

		Try
			' At most one row per NoTrx and Idx is expected, and btnSave_Click keeps it that way
			' by updating an existing row instead of inserting.
			Dim s As String = "SELECT TOP 1 * FROM Sales_Ongkos_Kerja_Temp WHERE NoTrx=@NoTrx AND Idx=@Idx"
			Using cmd As New SqlCommand(s)
				cmd.Parameters.AddWithValue("@NoTrx", NoTrx)
				cmd.Parameters.AddWithValue("@Idx", Idx)
				Using sdr As SqlDataReader = SQL_Safe.ExecuteReaderSafe(cmd)
					If sdr IsNot Nothing AndAlso sdr.Read Then
						Dim pekerja As String =
							If(IsDBNull(sdr("Pekerja")), "", sdr("Pekerja").ToString())
						Dim ongkosTotal As Decimal =
							If(IsDBNull(sdr("OngkosKerja")), 0D, Convert.ToDecimal(sdr("OngkosKerja")))

						' Total ongkos dari temp tabel untuk mengisi TotalOngkosKerja
						TotalOngkosKerjaValue = ongkosTotal

						' Set Qty dan OngkosKerjaValue per unit
						If Qty <= 0 Then
							Try
								If My.Forms.m_Sales IsNot Nothing Then Qty = CDec(Sales.Qty)
							Catch
							End Try
						End If
						If Qty > 0 Then
							' A stored total that does not divide evenly loses the remainder. For
							' example, 10,000 / 3 gives 3,333, so GetTotalOngkos then returns
							' 9,999.
							OngkosKerjaValue = Decimal.Round(TotalOngkosKerjaValue / Qty, 0)
						Else
							OngkosKerjaValue = 0D
						End If

						' Split Pekerja per item to grid
						If pekerja <> "" Then
							' Workers are stored as one ';'-joined string, and empty entries are
							' dropped.
							Dim arr = pekerja.Split(New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries)
							Dim count = arr.Length
							Dim est As Decimal = 0
							If count > 0 Then
								' Each share is recomputed from the current per-unit cost and Qty,
								' not read from OngkosPerPekerja. For example, 15,000 / 2 gives
								' 7,500.
								est = Decimal.Round(GetTotalOngkos() / count, 0) ' estimasi dari Qty aktif
							End If
							For Each p In arr
								Dim rowIdx = DGX.Rows.Add()
								DGX.Rows(rowIdx).Cells("Pekerja").Value = p
								DGX.Rows(rowIdx).Cells("OngkosPerPekerja").Value = est
							Next
						End If
					End If
				End Using
			End Using
		Catch ex As Exception
			Call HandleError(ex, "N/A (Handled by Global)", "", True)
		Finally
		End Try

		' Always display values after loading data
		Try
			If txtOngkosKerja IsNot Nothing Then
				txtTotalOngkosKerja.Text = Format(TotalOngkosKerjaValue, "###,##0")
				txtOngkosKerja.Text = Format(GetOngkos(), "###,##0")
			End If
		Catch ex As Exception
		End Try

	End Sub

	Private Sub cboSalesman_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles cboSalesman.KeyDown
		If e.KeyCode = Keys.Enter Then
			' Enter adds the typed name. Pressing Enter again on an empty combo saves through
			' btnAdd_Click.
			btnAdd.PerformClick()
		ElseIf e.KeyCode = Keys.Escape Then
			Me.Close()
		End If
	End Sub

	''' <summary>
	''' Simpan semua baris grid (Pekerja dipisah dengan ';') ke tabel Sales_Ongkos_Kerja_Temp
	''' </summary>
	Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
		If String.IsNullOrEmpty(NoTrx) Then
			MessageBox.Show("NoTrx belum ditentukan.")
			Exit Sub
		End If
		Try
			' Kumpul daftar pekerja dari grid
			Dim sb As New Text.StringBuilder()
			For Each row As DataGridViewRow In DGX.Rows
				If row.IsNewRow Then Continue For
				' Names that are blank after trimming are left out of the stored string.
				Dim val As String = If(row.Cells("Pekerja").Value Is Nothing, "", row.Cells("Pekerja").Value.ToString()).Trim()
				If val <> "" Then
					If sb.Length > 0 Then sb.Append(";")
					sb.Append(val)
				End If
			Next
			Dim pekerjaStr As String = sb.ToString()

			' Hitung ongkos per pekerja = total ongkos saat ini dibagi jumlah pekerja di grid
			Dim count As Integer = If(String.IsNullOrEmpty(pekerjaStr), 0, pekerjaStr.Split(New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries).Length)
			Dim perPekerja As Decimal = 0
			If count > 0 Then
				perPekerja = Decimal.Round(GetTotalOngkos() / count, 0)
			End If

			' Cek apakah sudah ada baris di temp
			Dim sCount As String = "SELECT COUNT(1) FROM Sales_Ongkos_Kerja_Temp WHERE NoTrx=@NoTrx AND Idx=@Idx"
			Using cmd As New SqlCommand(sCount)
				cmd.Parameters.AddWithValue("@NoTrx", NoTrx)
				cmd.Parameters.AddWithValue("@Idx", Idx)
				Dim objCnt = SQL_Safe.ExecuteScalarSafe(cmd)
				Dim cnt As Integer = 0
				If objCnt IsNot Nothing Then Integer.TryParse(objCnt.ToString(), cnt)
				' Updates an existing row and inserts only when none exists, which keeps one row
				' per NoTrx and Idx.
				If cnt > 0 Then
					' Update
					' Jika Qty belum terset, ambil dari m_Sales sebelum menghitung OngkosKerja
					If Qty <= 0 Then
						Try
							If My.Forms.m_Sales IsNot Nothing Then Qty = CDec(Sales.Qty)
						Catch
						End Try
					End If
					' The saved total is always per-unit cost x Qty, replacing any total the
					' caller passed in.
					TotalOngkosKerjaValue = Decimal.Round(OngkosKerjaValue * Qty, 0)
					Dim sUpdate As String = "UPDATE Sales_Ongkos_Kerja_Temp SET Pekerja=@Pekerja, OngkosPerPekerja=@OngkosPerPekerja, OngkosKerja=@OngkosKerja WHERE NoTrx=@NoTrx AND Idx=@Idx"
					Using cmdU As New SqlCommand(sUpdate)
						cmdU.Parameters.AddWithValue("@Pekerja", pekerjaStr)
						cmdU.Parameters.AddWithValue("@OngkosPerPekerja", perPekerja)
						cmdU.Parameters.AddWithValue("@OngkosKerja", TotalOngkosKerjaValue)
						cmdU.Parameters.AddWithValue("@NoTrx", NoTrx)
						cmdU.Parameters.AddWithValue("@Idx", Idx)
						SQL_Safe.ExecuteNonQuerySafe(cmdU, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
					End Using
				Else
					' Insert
					' Pastikan Qty sudah terset di sini juga sebelum menghitung OngkosKerja
					Dim sInsert As String = "INSERT INTO Sales_Ongkos_Kerja_Temp (NoTrx, Idx, KodeBrg, OngkosKerja, Pekerja, OngkosPerPekerja) VALUES (@NoTrx, @Idx, @KodeBrg, @OngkosKerja, @Pekerja, @OngkosPerPekerja)"
					Using cmdI As New SqlCommand(sInsert)
						cmdI.Parameters.AddWithValue("@NoTrx", NoTrx)
						cmdI.Parameters.AddWithValue("@Idx", Idx)
						cmdI.Parameters.AddWithValue("@KodeBrg", KodeBrg)
						If Qty <= 0 Then
							Try
								If My.Forms.m_Sales IsNot Nothing Then Qty = CDec(Sales.Qty)
							Catch
							End Try
						End If
						TotalOngkosKerjaValue = Decimal.Round(OngkosKerjaValue * Qty, 0)
						cmdI.Parameters.AddWithValue("@OngkosKerja", TotalOngkosKerjaValue)
						cmdI.Parameters.AddWithValue("@Pekerja", pekerjaStr)
						cmdI.Parameters.AddWithValue("@OngkosPerPekerja", perPekerja)
						SQL_Safe.ExecuteNonQuerySafe(cmdI, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
					End Using
				End If
			End Using
			' Focus goes back to the item code box on the Sales form before this dialog closes.
			Sales.txtKodeBarang.Select()
			Me.Close()
		Catch ex As Exception
			Call HandleError(ex, "N/A (Handled by Global)", "", True)
		Finally
		End Try
	End Sub

	''' <summary>
	''' Tambahkan satu nama pekerja ke grid dan dukung jumlah pekerja secara dinamis.
	''' </summary>
	Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
		Dim pekerja As String = If(cboSalesman.Text Is Nothing, "", cboSalesman.Text.ToString()).Trim()
		' In Visual Basic, comparing a string to Nothing is true for an empty string, so a blank
		' name lands here. With rows in the grid it saves instead of adding.
		If pekerja = Nothing Then
			If DGX.Rows.Count > 0 Then
				btnSave.PerformClick()
			Else
				MessageBox.Show("Nama pekerja kosong.")
			End If
		Else
			Dim nama As String = Globalization.CultureInfo.CurrentCulture.TextInfo.ToTitleCase(pekerja.ToLower)
			' Cegah input jika OngkosKerjaValue belum diset atau 0
			If OngkosKerjaValue = 0 Then
				MessageBox.Show("Ongkos kerja belum diset atau bernilai 0. Silakan set ongkos kerja terlebih dahulu.")
				cboSalesman.Select()
			Else
				' Cek apakah nama sudah ada di daftar salesman (case-insensitive)
				Dim bExists As Boolean = False
				If Not dtSalesman Is Nothing Then
					For Each dr As DataRow In dtSalesman.Rows
						Dim s As String = If(dr("Salesman") Is Nothing, "", dr("Salesman").ToString()).Trim()
						' Names are compared without regard to case.
						If String.Compare(s, nama, True) = 0 Then
							bExists = True
							Exit For
						End If
					Next
				End If

				If Not bExists Then
					' An unknown name may be added to Salesman with Target 0. Answering No adds
					' nothing to the grid.
					Dim r As MsgBoxResult = MsgBox("Nama '" & nama & "' tidak ditemukan di daftar Salesman. Tambah sebagai pekerja baru?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Konfirmasi Tambah")
					If r = MsgBoxResult.Yes Then
						' Simpan ke tabel Salesman
						Try
							Dim sql As String = "INSERT INTO Salesman (Salesman, Target) VALUES(@Salesman, @Target)"
							Using cmd As New SqlCommand(sql)
								cmd.Parameters.AddWithValue("@Salesman", nama)
								cmd.Parameters.AddWithValue("@Target", 0)
								SQL_Safe.ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
							End Using

							' Update local dtSalesman dan comboBox sehingga autocomplete tersedia langsung
							If dtSalesman Is Nothing Then
								dtSalesman = New DataTable
							End If
							' Keeps the local list and the combo in step, so the next add finds
							' the name without reloading.
							Dim drNew As DataRow = dtSalesman.NewRow()
							drNew("Salesman") = nama
							If dtSalesman.Columns.Contains("Target") Then drNew("Target") = 0
							dtSalesman.Rows.Add(drNew)

							If Not cboSalesman.Items.Contains(nama) Then
								cboSalesman.Items.Add(nama)
							End If
						Catch ex As Exception
							Call HandleError(ex, "N/A (Handled by Global)", "", True)
							Exit Sub
						End Try
					Else
						' User memilih "No" -> jangan tambah ke keranjang (grid), cukup batalkan operasi
						Exit Sub
					End If
				End If

				' Cek apakah pekerja sudah ada di grid
				For Each row As DataGridViewRow In DGX.Rows
					If row.IsNewRow Then Continue For
					Dim val As String = If(row.Cells("Pekerja").Value Is Nothing, "", row.Cells("Pekerja").Value.ToString()).Trim()
					' Duplicate names are rejected without regard to case.
					If String.Compare(val, nama, True) = 0 Then
						MessageBox.Show("Pekerja sudah ada.")
						Exit Sub
					End If
				Next

				' Tambah baris baru ke grid
				Dim newRowIdx As Integer = DGX.Rows.Add()
				DGX.Rows(newRowIdx).Cells("Pekerja").Value = nama

				' Hitung kembali ongkos per pekerja berdasarkan jumlah total baris saat ini
				Dim count As Integer = 0
				For Each row As DataGridViewRow In DGX.Rows
					If row.IsNewRow Then Continue For
					count += 1
				Next
				Dim perPekerja As Decimal = 0
				If count > 0 Then
					' Every row gets the same share. For example, a total of 15,000 with 4 workers
					' gives 3,750 each, and 10,000 with 3 workers gives 3,333 each, so the shares
					' sum to 9,999.
					perPekerja = Decimal.Round(GetTotalOngkos() / count, 0)
				End If

				' Update OngkosPerPekerja di semua baris
				For Each row As DataGridViewRow In DGX.Rows
					If row.IsNewRow Then Continue For
					row.Cells("OngkosPerPekerja").Value = perPekerja
				Next

				cboSalesman.Text = ""
				cboSalesman.Select()
			End If
		End If
	End Sub

	''' <summary>
	''' Hapus baris yang dipilih (satu atau banyak). Sebelum hapus, konfirmasi dulu.
	''' Juga recalc ongkos per pekerja untuk sisa baris.
	''' Jika ada perubahan, update data di Sales_Ongkos_Kerja_Temp untuk Idx ini.
	''' </summary>
	Private Sub DGX_KeyDown(sender As Object, e As KeyEventArgs) Handles DGX.KeyDown
		Try
			If e.KeyCode <> Keys.Delete Then Exit Sub

			' Kumpulkan baris yang akan dihapus
			Dim selectedRows As New List(Of DataGridViewRow)
			' Rows are collected first, because removing rows while iterating SelectedRows would
			' change that collection.
			For Each row As DataGridViewRow In DGX.SelectedRows
				If row IsNot Nothing AndAlso Not row.IsNewRow Then
					selectedRows.Add(row)
				End If
			Next

			If selectedRows.Count = 0 Then Exit Sub

			Dim msg As String = If(selectedRows.Count = 1, "Hapus pekerja yang dipilih?", "Hapus " & selectedRows.Count & " pekerja yang dipilih?")
			Dim r As MsgBoxResult = MsgBox(msg, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Konfirmasi")
			If r <> MsgBoxResult.Yes Then Exit Sub

			' Hapus baris dari grid
			For Each row As DataGridViewRow In selectedRows
				If DGX.Rows.Contains(row) Then
					DGX.Rows.Remove(row)
				End If
			Next

			' Rebuild list pekerja string dari grid
			Dim sb As New Text.StringBuilder()
			Dim count As Integer = 0
			For Each row As DataGridViewRow In DGX.Rows
				If row.IsNewRow Then Continue For
				Dim val As String = If(row.Cells("Pekerja").Value Is Nothing, "", row.Cells("Pekerja").Value.ToString()).Trim()
				If val <> "" Then
					If sb.Length > 0 Then sb.Append(";")
					sb.Append(val)
					count += 1
				End If
			Next
			Dim pekerjaStr As String = sb.ToString()

			' Recalc ongkos per pekerja berdasarkan jumlah baris sekarang
			Dim perPekerja As Decimal = 0
			If count > 0 Then perPekerja = Decimal.Round(GetTotalOngkos() / count, 0)

			' Update semua baris grid dengan OngkosPerPekerja baru
			For Each row As DataGridViewRow In DGX.Rows
				If row.IsNewRow Then Continue For
				row.Cells("OngkosPerPekerja").Value = perPekerja
			Next

			' Update / hapus di database sesuai kondisi
			If String.IsNullOrEmpty(KodeBrg) Then
				MessageBox.Show("Kode barang tidak ditentukan. Perubahan hanya di grid, tidak disimpan ke database.")
				Exit Sub
			End If

			Try
				' Jika tidak ada pekerja lagi di grid, hapus baris di temp (untuk cart lama)
				If String.IsNullOrEmpty(pekerjaStr) Then
					' Deletes the row for the current Idx of this NoTrx, together with rows whose Idx
					' is 0 or NULL and whose KodeBrg is empty.
					Dim sDel As String = "DELETE FROM Sales_Ongkos_Kerja_Temp WHERE NoTrx=@NoTrx AND (Idx=@Idx OR ((Idx=0 OR Idx IS NULL) AND (KodeBrg='' OR KodeBrg IS NULL)))"
					Using cmd As New SqlCommand(sDel)
						cmd.Parameters.AddWithValue("@NoTrx", NoTrx)
						cmd.Parameters.AddWithValue("@Idx", Idx)
						SQL_Safe.ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
					End Using
				Else
					' Update baris Idx ini
					' Jika Qty belum terset, ambil dari m_Sales sebelum menghitung OngkosKerja
					If Qty <= 0 Then
						Try
							If My.Forms.m_Sales IsNot Nothing Then Qty = CDec(Sales.Qty)
						Catch
						End Try
					End If
					' Recomputed from the per-unit cost, so the stored total matches the shares
					' written alongside it.
					TotalOngkosKerjaValue = Decimal.Round(OngkosKerjaValue * Qty, 0)
					Dim sUpd As String = "UPDATE Sales_Ongkos_Kerja_Temp SET Pekerja=@Pekerja, OngkosPerPekerja=@OngkosPerPekerja, OngkosKerja=@OngkosKerja WHERE NoTrx=@NoTrx AND Idx=@Idx"
					Using cmdU As New SqlCommand(sUpd)
						cmdU.Parameters.AddWithValue("@Pekerja", pekerjaStr)
						cmdU.Parameters.AddWithValue("@OngkosPerPekerja", perPekerja)
						cmdU.Parameters.AddWithValue("@OngkosKerja", TotalOngkosKerjaValue)
						cmdU.Parameters.AddWithValue("@NoTrx", NoTrx)
						cmdU.Parameters.AddWithValue("@Idx", Idx)
						SQL_Safe.ExecuteNonQuerySafe(cmdU, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
					End Using
				End If
			Catch ex As Exception
				Call HandleError(ex, "N/A (Handled by Global)", "", True)
			End Try

		Catch ex As Exception
			Call HandleError(ex, "N/A (Handled by Global)", "", True)
		End Try
	End Sub

	''' <summary>
	''' Berubahnya nilai Ongkos Kerja per unit.
	''' Jika kosong atau bernilai 0: hapus data pekerja di grid & DB untuk Idx ini.
	''' Jika tidak berubah dari OngkosKerjaValue: abaikan perubahan.
	''' Jika berbeda: cek dan bandingkan dengan data lama di database.
	''' </summary>
	Private Sub txtOngkosKerja_Leave(sender As Object, e As EventArgs) Handles txtOngkosKerja.Leave
		Try
			' newVal = nilai yang diharapkan sebagai ongkos per unit
			If txtOngkosKerja Is Nothing OrElse txtTotalOngkosKerja Is Nothing Then Exit Sub

			Dim newVal As Decimal = 0D
			' Parsed in the current culture with group separators allowed, so text produced by the
			' ###,##0 format reads back.
			Dim parsed As Boolean = Decimal.TryParse(txtOngkosKerja.Text, Globalization.NumberStyles.Number, Globalization.CultureInfo.CurrentCulture, newVal)
			If Not parsed Then
				' Restore value jika input tidak valid
				txtOngkosKerja.Text = Format(OngkosKerjaValue, "###,##0")
				txtTotalOngkosKerja.Text = Format(GetTotalOngkos(), "###,##0")
				Exit Sub
			End If

			' Tidak berubah
			If newVal = OngkosKerjaValue Then
				' Pastikan tampilan tetap
				txtOngkosKerja.Text = Format(OngkosKerjaValue, "###,##0")
				' No change, so the display is reformatted and nothing is written.
				txtTotalOngkosKerja.Text = Format(GetTotalOngkos(), "###,##0")
				Exit Sub
			End If

			' Validasi: tidak boleh lebih besar dari Harga Jual
			If HargaJual > 0 AndAlso newVal > HargaJual Then
				' A HargaJual of 0 disables this cap.
				MessageBox.Show("Ongkos kerja tidak boleh melebihi Harga Jual (" & Format(HargaJual, "###,##0") & ").")
				txtOngkosKerja.Text = Format(OngkosKerjaValue, "###,##0")
				txtTotalOngkosKerja.Text = Format(GetTotalOngkos(), "###,##0")
				Exit Sub
			End If

			' Jika kosong/0
			If newVal = 0 Then
				' Jika ada pekerja di grid, hapus data
				Dim pekerjaCount As Integer = 0
				' A value of 0 with no workers in the grid falls through to the database
				' comparison below.
				For Each row As DataGridViewRow In DGX.Rows
					If row.IsNewRow Then Continue For
					pekerjaCount += 1
				Next
				If pekerjaCount > 0 Then
					Dim q As String = "Ongkos Kerja diset menjadi 0 sementara ada data pekerja. Hapus data Sales_Ongkos_Kerja_Temp untuk transaksi ini karena data tidak valid?"
					Dim r As MsgBoxResult = MsgBox(q, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Konfirmasi")
					If r = MsgBoxResult.Yes Then
						' Hapus DB row
						If String.IsNullOrEmpty(KodeBrg) Then
							MessageBox.Show("Kode barang tidak ditentukan. Tidak dapat menghapus data.")
						Else
							Try
								' Deletes only this line's row. KodeBrg is checked first even
								' though this statement does not use it.
								Dim sDel As String = "DELETE FROM Sales_Ongkos_Kerja_Temp WHERE NoTrx=@NoTrx AND Idx=@Idx"
								Using cmd As New SqlCommand(sDel)
									cmd.Parameters.AddWithValue("@NoTrx", NoTrx)
									cmd.Parameters.AddWithValue("@Idx", Idx)
									SQL_Safe.ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
								End Using
							Catch ex As Exception
								Call HandleError(ex, "N/A (Handled by Global)", "", True)
							End Try
						End If
						' Clear grid
						For i As Integer = DGX.Rows.Count - 1 To 0 Step -1
							' Removes from the end, so RemoveAt does not shift indices not yet
							' visited.
							If Not DGX.Rows(i).IsNewRow Then
								DGX.Rows.RemoveAt(i)
							End If
						Next
						OngkosKerjaValue = 0D
						txtOngkosKerja.Text = Format(OngkosKerjaValue, "###,##0")
						txtTotalOngkosKerja.Text = Format(GetTotalOngkos(), "###,##0")
						MessageBox.Show("Data Sales_Ongkos_Kerja_Temp dihapus.")
						Exit Sub
					Else
						txtOngkosKerja.Text = Format(OngkosKerjaValue, "###,##0")
						txtTotalOngkosKerja.Text = Format(GetTotalOngkos(), "###,##0")
						Exit Sub
					End If
				End If
			End If

			' Cek ongkos lama di database
			Dim oldVal As Decimal = -1D
			' oldVal stays -1 when there is no KodeBrg, no row, a NULL value or a failed lookup.
			' In those cases the match below cannot hold and the user is asked instead.
			If Not String.IsNullOrEmpty(KodeBrg) Then
				Try
					Dim sSel As String = "SELECT Ongkos_Kerja FROM Barang_Berat_Satuan WHERE KodeBrg=@KodeBrg"
					Using cmdSel As New SqlCommand(sSel)
						cmdSel.Parameters.AddWithValue("@KodeBrg", KodeBrg)
						Dim obj = SQL_Safe.ExecuteScalarSafe(cmdSel)
						If obj IsNot Nothing AndAlso Not IsDBNull(obj) Then
							Decimal.TryParse(obj.ToString(), oldVal)
						End If
					End Using
				Catch
				End Try
			End If

			' Jika nilai lama dan nilai baru sama (atau memang tidak berubah), abaikan
			If oldVal >= 0 AndAlso oldVal = newVal Then
				' Pastikan OngkosKerjaValue up to date
				OngkosKerjaValue = newVal

				' Update Qty dari m_Sales
				If Qty <= 0 Then
					Try
						If My.Forms.m_Sales IsNot Nothing Then Qty = CDec(Sales.Qty)
					Catch
					End Try
				End If
				' For example, a per-unit cost of 5,000 with Qty 3 gives 15,000.
				TotalOngkosKerjaValue = Decimal.Round(OngkosKerjaValue * Qty, 0)

				' Recalc ongkos per pekerja (tampilan saja)
				Dim count2 As Integer = 0
				For Each row As DataGridViewRow In DGX.Rows
					If row.IsNewRow Then Continue For
					count2 += 1
				Next
				Dim perPekerja2 As Decimal = 0
				If count2 > 0 Then perPekerja2 = Decimal.Round(GetTotalOngkos() / count2, 0)
				For Each row As DataGridViewRow In DGX.Rows
					If row.IsNewRow Then Continue For
					row.Cells("OngkosPerPekerja").Value = perPekerja2
				Next

				' Update tampilan kembali
				txtOngkosKerja.Text = Format(OngkosKerjaValue, "###,##0")
				txtTotalOngkosKerja.Text = Format(GetTotalOngkos(), "###,##0")
				Exit Sub
			End If

			' Jika nilai lama berbeda atau tidak ada di DB, tanya apakah ingin ubah perubahan (update DB)
			Dim q2 As String = "Ubah Ongkos Kerja per satuan menjadi " & Format(newVal, "###,##0") & " untuk barang " & KodeBrg & " ?"
			' Yes changes the item's default per-unit cost in Barang_Berat_Satuan. The temp
			' assignment row is written only by btnSave_Click or the Delete key.
			Dim r2 As MsgBoxResult = MsgBox(q2, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Konfirmasi")
			If r2 = MsgBoxResult.Yes Then
				' Update atau insert ke database pada tabel Barang_Berat_Satuan
				If String.IsNullOrEmpty(KodeBrg) Then
					MessageBox.Show("Kode barang tidak ditentukan. Tidak dapat menyimpan Ongkos Kerja.")
					txtOngkosKerja.Text = Format(OngkosKerjaValue, "###,##0")
					txtTotalOngkosKerja.Text = Format(GetTotalOngkos(), "###,##0")
					Exit Sub
				End If

				Try
					' Update atau insert ongkos kerja per satuan ke Barang_Berat_Satuan
					Dim sCnt As String = "SELECT COUNT(1) FROM Barang_Berat_Satuan WHERE KodeBrg=@KodeBrg"
					' Counts first, then updates the existing item row or inserts a new one.
					Using cmdC As New SqlCommand(sCnt)
						cmdC.Parameters.AddWithValue("@KodeBrg", KodeBrg)
						Dim objC = SQL_Safe.ExecuteScalarSafe(cmdC)
						Dim cnt As Integer = 0
						If objC IsNot Nothing Then Integer.TryParse(objC.ToString(), cnt)
						If cnt > 0 Then
							Dim sUpdB As String = "UPDATE Barang_Berat_Satuan SET Ongkos_Kerja=@OngkosKerja WHERE KodeBrg=@KodeBrg"
							Using cmdUB As New SqlCommand(sUpdB)
								cmdUB.Parameters.AddWithValue("@OngkosKerja", newVal)
								cmdUB.Parameters.AddWithValue("@KodeBrg", KodeBrg)
								SQL_Safe.ExecuteNonQuerySafe(cmdUB, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
							End Using
						Else
							' A new item row starts with Berat 0.
							Dim sInsB As String = "INSERT INTO Barang_Berat_Satuan (KodeBrg,Berat,Ongkos_Kerja) VALUES(@KodeBrg,@Berat,@OngkosKerja)"
							Using cmdIB As New SqlCommand(sInsB)
								cmdIB.Parameters.AddWithValue("@KodeBrg", KodeBrg)
								cmdIB.Parameters.AddWithValue("@Berat", 0)
								cmdIB.Parameters.AddWithValue("@OngkosKerja", newVal)
								SQL_Safe.ExecuteNonQuerySafe(cmdIB, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
							End Using
						End If
					End Using

					' Update OngkosKerjaValue dan TotalOngkosKerja (pastikan Qty terisi dulu)
					OngkosKerjaValue = newVal
					If Qty <= 0 Then
						Try
							If My.Forms.m_Sales IsNot Nothing Then Qty = CDec(Sales.Qty)
						Catch
						End Try
					End If
					' After a successful save the totals and the grid shares follow the new
					' per-unit cost.
					TotalOngkosKerjaValue = Decimal.Round(OngkosKerjaValue * Qty, 0)

					' Recalc per pekerja display
					Dim count3 As Integer = 0
					For Each row As DataGridViewRow In DGX.Rows
						If row.IsNewRow Then Continue For
						count3 += 1
					Next
					Dim perPekerja3 As Decimal = 0
					If count3 > 0 Then perPekerja3 = Decimal.Round(GetTotalOngkos() / count3, 0)
					For Each row As DataGridViewRow In DGX.Rows
						If row.IsNewRow Then Continue For
						row.Cells("OngkosPerPekerja").Value = perPekerja3
					Next

					txtOngkosKerja.Text = Format(OngkosKerjaValue, "###,##0")
					txtTotalOngkosKerja.Text = Format(GetTotalOngkos(), "###,##0")
				Catch ex As Exception
					Call HandleError(ex, "N/A (Handled by Global)", "", True)
					txtOngkosKerja.Text = Format(OngkosKerjaValue, "###,##0")
					txtTotalOngkosKerja.Text = Format(GetTotalOngkos(), "###,##0")
				End Try
			Else
				' user tidak ingin ubah; kembalikan tampilan
				txtOngkosKerja.Text = Format(OngkosKerjaValue, "###,##0")
				txtTotalOngkosKerja.Text = Format(GetTotalOngkos(), "###,##0")
			End If

		Catch ex As Exception
			' On any failure the display goes back to the last accepted per-unit cost.
			Call HandleError(ex, "N/A (Handled by Global)", "", True)
			Try
				txtOngkosKerja.Text = Format(OngkosKerjaValue, "###,##0")
				txtTotalOngkosKerja.Text = Format(GetTotalOngkos(), "###,##0")
			Catch
			End Try
		End Try
	End Sub
End Class
