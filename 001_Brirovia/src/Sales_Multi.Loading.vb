' Loads product lists, sales header and detail tables, customer, doctor and point data for the
' multi-sale form, and creates invoice numbers. Populate_Combo filters the cached product table
' into one view that feeds both product combos. GET_NUM derives the next invoice number from the
' highest NoFaktur already in JualHead, and INS_NUM then stores it as a header row. CEK_Customer
' fills customer fields, calls CEK_Point and CEK_Extended, and can reprice rows already entered
' when the price type changes. Several lookups share the form-level Reader field, so each reader
' must be closed before the next one is assigned.
Imports System.Data.SqlClient

Partial Public Class Sales_Multi
    Inherits DevComponents.DotNetBar.Office2007Form

    Public Sub Populate_Combo()
        Dim Where_BRG As String
        ' Multi-location mode leaves out the Lokasi condition; otherwise only rows for
        ' My.Settings.Location pass, plus rows with null Lokasi in the service-business branch.
        If My.Settings.MultiLocation = True Then
            ' The unrestricted branch runs only when Batasi_Pencarian is off and Batas_Pencarian
            ' is empty; in every other case Batas_Pencarian is placed inside IN (...), so it must
            ' hold a comma-separated list of Jenis values in DataView expression syntax.
            If My.Settings.Batasi_Pencarian = False And My.Settings.Batas_Pencarian = "" Then
                ' When the business is not a service business, rows whose Jenis equals the Jasa
                ' setting are excluded.
                If My.Settings.Usaha_Jasa = False Then
                    Where_BRG = "(Jenis<>" & My.Settings.Jasa & " AND Status=1)"
                Else
                    Where_BRG = "(Status=1)"
                End If
            Else
                Where_BRG = "(Status=1 AND Jenis IN (" & My.Settings.Batas_Pencarian & ")) "
            End If
        Else
            If My.Settings.Batasi_Pencarian = False And My.Settings.Batas_Pencarian = "" Then
                If My.Settings.Usaha_Jasa = False Then
                    Where_BRG = "(Lokasi='" & My.Settings.Location & "' AND Status=1 AND Jenis<>" & My.Settings.Jasa & ")"
                Else
                    Where_BRG = "((Lokasi='" & My.Settings.Location & "' OR Lokasi IS NULL) AND Status=1) "
                End If
            Else
                Where_BRG = "(Status=1 AND Jenis IN (" & My.Settings.Batas_Pencarian & ") AND Lokasi='" & My.Settings.Location & "') "
            End If
        End If
        ' The view is sorted by Nama, and both combos bind to this same view, so they share one
        ' binding position.
        dvcboBarang = New DataView(dtFBarang, Where_BRG, "Nama Asc", DataViewRowState.CurrentRows)
        Try
            With txtKodeBarang
                .DataSource = dvcboBarang
                .DisplayMember = "Kode"
                .ValueMember = "Kode"
                ' Setting Text to empty clears the first item that binding selects automatically.
                .Text = ""
            End With
            With txtNamaBarang
                .DataSource = dvcboBarang
                .DisplayMember = "Nama"
                .ValueMember = "Nama"
                .Text = ""
            End With
        Catch ex As Exception
            MsgBox(System.Reflection.MethodInfo.GetCurrentMethod.Name() & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Public Sub SELECT_JualHead()
        Try
            Using Cmd As New SqlCommand(strSQLJualHead, CONN.Open), Reader As SqlDataReader = Cmd.ExecuteReader
                ' Clearing before Load replaces the table's contents instead of merging into
                ' existing rows.
                dtJualHead.Clear()
                dtJualHead.Load(Reader)
            End Using
        Catch ex As Exception
            MsgBox(System.Reflection.MethodInfo.GetCurrentMethod.Name() & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Public Sub DELETE_JualHead()
        ' The local header table is cleared before the delete runs; this method has no Try, so a
        ' failed delete reaches the caller.
        dtJualHead.Clear()
        cmdJualHead = New SqlCommand
        With cmdJualHead
            .Connection = CONN.Open
            .CommandType = CommandType.Text
            .CommandText = "Delete From JualHead Where NoFaktur=@NoFaktur"
            .Parameters.AddWithValue("@NoFaktur", txtNoFak.Text)
            .ExecuteNonQuery()
        End With
    End Sub

    Public Sub SELECT_JualDetailTemp()
        Try
            Using Cmd As New SqlCommand(strSQLJualDetailTemp, CONN.Open), Reader As SqlDataReader = Cmd.ExecuteReader
                dtJualDetailTemp.Clear()
                dtJualDetailTemp.Load(Reader)
            End Using
        Catch ex As Exception
            MsgBox(System.Reflection.MethodInfo.GetCurrentMethod.Name() & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Public Sub SELECT_JualDetail()
        Try
            Using Cmd As New SqlCommand(strSQLJualDetail, CONN.Open), Reader As SqlDataReader = Cmd.ExecuteReader
                dtJualDetail.Clear()
                dtJualDetail.Load(Reader)
            End Using
        Catch ex As Exception
            MsgBox(System.Reflection.MethodInfo.GetCurrentMethod.Name() & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Public Sub GET_NUM()
        Dim UrutanInt, Urutan As Integer
        Dim NomorFaktur As String
        Dim Nol As String
        Dim cmd As SqlCommand
        Dim scalar As Object
        ' Any Reset_Faktur value other than "Bulanan" uses a daily prefix: Terminal_ID plus
        ' yyMMdd, matched against the first 8 characters, which assumes a 2-character Terminal_ID.
        If My.Settings.Reset_Faktur <> "Bulanan" Then
            cmd = New SqlCommand("SELECT MAX([NoFaktur]) AS MaxID FROM JualHead WHERE Left(NoFaktur,8)=@Prefix", CONN.Open)
            cmd.Parameters.AddWithValue("@Prefix", My.Settings.Terminal_ID & "" & Format(Today, "yyMMdd"))
            scalar = cmd.ExecuteScalar
            ' MAX over no rows returns NULL, so the first invoice for the prefix gets sequence 1.
            If scalar Is DBNull.Value Then
                UrutanInt = 1
                NomorFaktur = "1"
            Else
                ' The prefix is stripped and the rest is parsed; for a stored maximum of prefix &
                ' "0041", Remove(0, 8) gives "0041", so the next number is 42, padded with "00" to
                ' prefix & "0042".
                Urutan = CInt(scalar.Remove(0, 8))
                UrutanInt = Urutan + 1
                NomorFaktur = UrutanInt.ToString
            End If
            Dim Leng As Integer = NomorFaktur.Length
            If Leng = 1 Then
                Nol = "000"
            ElseIf Leng = 2 Then
                Nol = "00"
            ElseIf Leng = 3 Then
                Nol = "0"
            ElseIf Leng = 4 Then
                Nol = ""
            End If
            NomorFaktur = "" & My.Settings.Terminal_ID & "" & Format(Date.Today, "yyMMdd") & "" & Nol & UrutanInt.ToString
            txtNoFak.Text = NomorFaktur
        Else
            ' Monthly mode uses Terminal_ID plus yyMM as a 6-character prefix with a 6-digit
            ' sequence; for example, a stored maximum ending in "000123" gives 124, padded with
            ' "000".
            cmd = New SqlCommand("SELECT MAX([NoFaktur]) AS MaxID FROM JualHead WHERE Left(NoFaktur,6)=@Prefix", CONN.Open)
            cmd.Parameters.AddWithValue("@Prefix", My.Settings.Terminal_ID & "" & Format(Today, "yyMM"))
            scalar = cmd.ExecuteScalar
            If scalar Is DBNull.Value Then
                UrutanInt = 1
                NomorFaktur = "1"
            Else
                Urutan = CInt(scalar.Remove(0, 6))
                UrutanInt = Urutan + 1
                NomorFaktur = UrutanInt.ToString
            End If
            Dim Leng As Integer = NomorFaktur.Length
            If Leng = 1 Then
                Nol = "00000"
            ElseIf Leng = 2 Then
                Nol = "0000"
            ElseIf Leng = 3 Then
                Nol = "000"
            ElseIf Leng = 4 Then
                Nol = "00"
            ElseIf Leng = 5 Then
                Nol = "0"
            ElseIf Leng = 6 Then
                Nol = ""
            End If
            NomorFaktur = "" & My.Settings.Terminal_ID & "" & Format(Date.Today, "yyMM") & "" & Nol & UrutanInt.ToString
            txtNoFak.Text = NomorFaktur
        End If
    End Sub

    Public Sub INS_NUM()

        ' Storing the header row with only NoFaktur makes the number count in the next GET_NUM's
        ' MAX query, so GET_NUM is meant to be followed by this call.
        cmdJualHead = New SqlCommand
        With cmdJualHead
            .Connection = CONN.Open
            .CommandText = "Insert Into JualHead(NoFaktur)VALUES(@NoFaktur)"

            .Parameters.Clear()
            .Parameters.AddWithValue("@NoFaktur", txtNoFak.Text)
            Try

                ' A failed insert shows a message and is not rethrown, so the caller continues
                ' with the number still in txtNoFak.
                .ExecuteNonQuery()
            Catch ex As Exception
                MsgBox("INS_NUM " & ex.Message, MsgBoxStyle.OkOnly)
            End Try
        End With
    End Sub

    Public Sub CEK_Dokter()
        Dim CMD As New SqlCommand
        Dim created As Boolean
        With CMD
            .Connection = CONN.Open
            .CommandText = "Select (Kode),(Nama),(Alamat) From Dokter WHERE Kode=@Kode"
            .Parameters.AddWithValue("@Kode", Me.txtKodeDokter.Text)
        End With
        Try
            Reader = CMD.ExecuteReader
            created = Reader.Read
            If created = True Then

                ' Values are read by ordinal, so the select list must keep Nama at position 1 and
                ' Alamat at position 2.
                txtNamaDokter.Text = Reader.GetValue(1)
                txtAlamatDokter.Text = Reader.GetValue(2)
                ' A found doctor locks the code box and moves focus to product entry; a miss
                ' selects the typed code so it can be overwritten.
                txtKodeDokter.Enabled = False
                txtKodeBarang.Focus()
            Else
                Msg = MsgBox("Dokter dengan kode " & txtKodeDokter.Text & " Tidak ditemukan. Masukkan kembali kode Dokter atau tekan F5 Untuk Mencari", MsgBoxStyle.Exclamation)
                txtKodeDokter.SelectAll()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            If Reader IsNot Nothing Then Reader.Close()
        End Try
    End Sub

    Public Sub CEK_Customer()
        Dim CMD As SqlCommand
        Dim created As Boolean
        Try
            ' The old price type is saved before lookup so a change can be detected after the
            ' customer's TipeHarga is applied.
            OldTipeHarga = cboHarga.Text
            ' Code "000" is the non-member customer: it skips the database and fills default name,
            ' price type, zero points and placeholder identity numbers.
            If txtKode_C.Text <> "000" Then
                CMD = New SqlCommand
                With CMD
                    .Connection = CONN.Open
                    .CommandText = "Select * From Customer_Detail WHERE Kode=@Kode"
                    .Parameters.AddWithValue("@Kode", txtKode_C.Text)
                End With
                Reader = CMD.ExecuteReader
                created = Reader.Read
                If created = True Then
                    txtNama_C.Text = Reader.Item("Nama")
                    txtAlamat.Text = Reader.Item("Alamat")
                    Alamat_C = Reader.Item("Alamat")
                    Regions = Reader.Item("Telepon")
                    cboHarga.Text = Reader.Item("TipeHarga")
                    My.Forms.DP_Medium.NPWP_C = Reader.Item("NPWP")
                    Saldo_Piutang = Reader.Item("Saldo")
                    ' The reader is closed before CEK_Point and CEK_Extended run, because they
                    ' assign their own readers to the same shared Reader field.
                    Reader.Close()

                    If My.Settings.Point_Enabled = True Then
                        CEK_Point()
                    End If
                    CEK_Extended()
                    If My.Settings.MultiLocation = False Then
                        txtKodeBarang.Select()
                    Else
                        cboLocation.Select()
                        cboLocation.DroppedDown = True
                    End If
                Else
                    Msg = MsgBox("Customer dengan kode " & txtKode_C.Text & " Tidak ditemukan. Masukkan kembali kode Customer atau tekan F5 Untuk Mencari", MsgBoxStyle.Exclamation)
                    txtKode_C.SelectAll()
                End If
            Else
                Saldo_Piutang = 0
                txtNama_C.Text = NamaNonMember
                Alamat_C = ""
                Regions = ""
                cboHarga.Text = TypeHargaNonMember
                txtPoint.Text = 0
                Pointed_Member = False
                My.Forms.DP_Medium.KTP_C = "-"
                My.Forms.DP_Medium.NPWP_C = "00.000.000.0-000.000"
            End If

            ' Repricing is offered only when the grid already has rows and the price type actually
            ' changed.
            If DGX.RowCount > 0 And cboHarga.Text <> OldTipeHarga Then
                Msg = MsgBox("Status Harga berubah. Ubah data yang sudah terinput?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
                If Msg = vbYes Then
                    ' The query routine is chosen by exact price-type text; any unmatched text
                    ' falls through to JualDetailTemp_Q, and then INS_DGX and SUM_DB run, plus the
                    ' service and point sums when those settings are on.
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
                    If My.Settings.Usaha_Jasa = True Then
                        SUM_BRG()
                        SUM_JASA()
                    End If
                    If My.Settings.Point_Enabled = True Then
                        SUM_Non_Pointed()
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(System.Reflection.MethodInfo.GetCurrentMethod.Name() & " " & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' This also closes whatever reader CEK_Extended left in the shared field.
            If Reader IsNot Nothing Then Reader.Close()
        End Try

    End Sub

    Public Sub CEK_Point()
        Me.Cursor = Cursors.WaitCursor
        Dim CMD As New SqlCommand
        ' With no Catch, errors reach the caller, while Finally still closes the reader and
        ' restores the cursor.
        Try
        With CMD
            .Connection = CONN.Open
            .CommandText = "SELECT * From Point WHERE Kode=@Kode"
            .Parameters.AddWithValue("@Kode", txtKode_C.Text)
            Reader = .ExecuteReader
            If Reader.Read = True Then
                Pointed_Member = True
                txtPoint.Text = Format(Reader.Item("Point"), "###,##0")
                Point_Conversion_Individual = Reader.Item("Conversion")
            Else
                ' A customer without a Point row is treated as not collecting points, with zero
                ' points and zero conversion.
                Pointed_Member = False
                txtPoint.Text = 0
                Point_Conversion_Individual = 0
            End If
        End With
        Finally
            If Reader IsNot Nothing Then Reader.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Public Sub CEK_Extended()
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .CommandText = "SELECT * From Customer_Extended WHERE Kode=@Kode"
            .Parameters.AddWithValue("@Kode", txtKode_C.Text)
            Reader = .ExecuteReader
            ' A missing Customer_Extended row gives "-" as the KTP value.
            If Reader.Read = True Then
                My.Forms.DP_Medium.KTP_C = Reader.Item("KTP")
            Else
                My.Forms.DP_Medium.KTP_C = "-"
            End If
        End With
    End Sub

    Public Sub CEK_Multi_Harga()
        ' Both values are reset so a previous lookup cannot carry over when no multi-price row
        ' matches.
        Qty_Multi = 1
        Satuan2 = Nothing
        Try
            If Qty_Multi = 0 Then
                Qty_Multi = 1
            End If
            Dim Where_Kode_BRG As String
            ' The typed text is looked up as a Barcode in the cached multi-price table.
            Where_Kode_BRG = "Barcode='" & txtKodeBarang.Text & "'"
            dvFMultiHarga = New DataView(dtFMultiHarga, Where_Kode_BRG, "Barcode Asc", DataViewRowState.CurrentRows)
            If dvFMultiHarga.Count > 0 Then
                ' On a match, the barcode is replaced by the product Kode and the first row's
                ' minimum quantity and unit description are taken.
                txtKodeBarang.Text = dvFMultiHarga.Item(0).Item("Kode").ToString
                Qty_Multi = dvFMultiHarga.Item(0).Item("Qty_Min").ToString
                Satuan2 = dvFMultiHarga.Item(0).Item("Keterangan").ToString
            End If
        Catch ex As Exception

        End Try
        ' CEK_BARANG runs whether or not the lookup matched or failed, using either the translated
        ' Kode or the original text.
        CEK_BARANG()
    End Sub


End Class
