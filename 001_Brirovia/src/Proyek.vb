' Maintains the Project table through a form: a grid lists projects, and text fields edit one
' record keyed by Kode. FIRST_LOAD (re)builds everything by running strSQLProyek through
' Refresh_DG and filling the division list. Entering or double-clicking a code runs CEK_Proyek,
' which loads the record and relabels btnSimpan. The button's label then decides between insert
' and update. After each save or delete, the form clears and calls FIRST_LOAD again. The shared
' variables strSQLProyek, dsProyek and CONN carry state between these steps.
Imports System.Data.SqlClient

Public Class Proyek

    Sub FIRST_LOAD()
        strSQLProyek = "Select * From Project Order By Kode"
        Call Refresh_DG()

        btnSimpan.Enabled = False
        btnHapus.Enabled = False

        Dim dt As New DataTable
        ' FIRST_LOAD runs again after every save and delete, so the list is cleared before
        ' refilling; otherwise each division code would appear once more per reload.
        Call DTCreate("SELECT Kode From Divisi Order By Kode ASC", dt)
        txtDiv.Items.Clear()
        For Each row As DataRow In dt.Rows
            txtDiv.Items.Add(row.Item(0))
        Next

        txtKode.Select()
    End Sub

    ''' <summary>
    ''' Runs whatever query strSQLProyek holds, so callers set that variable first, as FIRST_LOAD
    ''' and the search box do.
    ''' </summary>
    Sub SELECT_Proyek()
        Try
            cmdProyek = New SqlClient.SqlCommand
            cmdProyek.Connection = CONN.Open
            cmdProyek.CommandType = CommandType.Text
            cmdProyek.CommandText = strSQLProyek

            daProyek = New SqlClient.SqlDataAdapter(cmdProyek)

            ' Fill appends to an existing table, so without this Clear each refresh would add the
            ' rows again beneath the old ones.
            dsProyek.Clear()
            daProyek.Fill(dsProyek, "MDT_Proyek")

            CONN.Close()
            dtProyek = dsProyek.Tables("MDT_Proyek")

        Catch ex As Exception
            MsgBox("Program Error" & ex.Message)
            CONN.Close()
        End Try
    End Sub

    Sub DG_Proyek()
        With DG
            ' The DataMember must match the table name that SELECT_Proyek passes to Fill, or the
            ' grid shows nothing.
            .DataSource = dsProyek.DefaultViewManager
            .DataMember = "MDT_Proyek"
        End With
    End Sub

    ''' <summary>
    ''' Indexes columns by position, so the query must return at least five columns; these are the
    ''' same positions CEK_Proyek reads as division, name, value and finished flag.
    ''' </summary>
    Sub Format_DG()
        With DG
            .Columns(0).Width = 40
            .Columns(1).Width = 40
            .Columns(2).Width = 300
            With .Columns(3)
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' Groups thousands with no decimals; for example, a value of 1234567 is displayed
                ' as 1,234,567 under a comma-grouping culture.
                .DefaultCellStyle.Format = "###,##0"
            End With
            .Columns(4).Width = 40
        End With
    End Sub

    ''' <summary>
    ''' The order matters: Format_DG can only address columns after DG_Proyek has bound the grid and
    ''' the columns exist.
    ''' </summary>
    Sub Refresh_DG()
        Call SELECT_Proyek()
        Call DG_Proyek()
        Call Format_DG()
    End Sub

    ''' <summary>
    ''' Shows the division's second column in txtDivName when the typed or picked code exists;
    ''' otherwise it only warns and leaves txtDivName as it was.
    ''' </summary>
    Sub CEK_Divisi()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .Parameters.AddWithValue("@Kode", txtDiv.Text)
            .CommandText = "Select * From Divisi Where Kode=@Kode"
        End With

        Try
            Reader = SQL_Safe.ExecuteReaderSafe(cmd)
            If Reader.Read Then
                txtDivName.Text = Reader.GetValue(1)
            Else
                MsgBox("Kode Divisi Salah", MsgBoxStyle.Exclamation)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Sub DG_to_text()
        txtKode.Text = DG.Item(0, DG.CurrentRow.Index).Value
        txtDiv.Text = DG.Item(1, DG.CurrentRow.Index).Value
        txtNama.Text = DG.Item(3, DG.CurrentRow.Index).Value
    End Sub

    ''' <summary>
    ''' Fills the editor from the row whose Kode matches the text box and switches btnSimpan to
    ''' "Update". When no row matches, the label goes back to "Simpan", so the next save inserts.
    ''' </summary>
    Sub CEK_Proyek()
        Dim dt As New DataTable
        ' Doubling each quote keeps a typed apostrophe inside the literal; for example, A'1
        ' becomes 'A''1'.
        Call DTCreate("Select * From Project Where Kode='" & Replace(txtKode.Text, "'", "''") & "'", dt)

        If dt.Rows.Count > 0 Then
            For Each row As DataRow In dt.Rows
                txtDiv.Text = row.Item(1)
                txtNama.Text = row.Item(2)
                txtNilai.Text = row.Item(3)
                chkSelesai.Checked = row.Item(4)

                Call CEK_Divisi()
                btnHapus.Enabled = True
                btnSimpan.Enabled = True
                btnSimpan.Text = "Update"
            Next
        Else
            btnSimpan.Text = "Simpan"
        End If
    End Sub

    Sub CLEAR_Text()
        txtDiv.Text = ""
        txtDivName.Text = ""
        txtNama.Text = ""
        btnSimpan.Text = "Simpan"
        txtKode.Select()
    End Sub

    ''' <summary>
    ''' Called only when btnSimpan reads "Simpan"; the new row takes its key from txtKode.
    ''' </summary>
    Sub SAVE_Proyek()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .Parameters.AddWithValue("@Kode", txtKode.Text)
            .Parameters.AddWithValue("@Divisi", txtDiv.Text)
            .Parameters.AddWithValue("@Nama_Proyek", txtNama.Text)
            .Parameters.AddWithValue("@Nilai_Proyek", txtNilai.Text)
            .Parameters.AddWithValue("@Selesai", chkSelesai.CheckState)
            .CommandText = "INSERT Into Project (Kode,Divisi,Nama_Proyek,Nilai_Proyek,Selesai) VALUES (@Kode,@Divisi,@Nama_Proyek,@Nilai_Proyek,@Selesai)"
        End With

        Try
            ' Run directly: ExecuteNonQuerySafe reports a failure itself and never throws.
            cmd.Connection = CONN.Open
            cmd.ExecuteNonQuery()
            ' This is queued only if the insert did not throw.
            Uploader_INS("Project", "Kode", txtKode.Text, "Insert", "", "")
            MsgBox("Data Tersimpan")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        CONN.Close()
    End Sub

    Sub UPDATE_Proyek()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .Parameters.AddWithValue("@Kode", txtKode.Text)
            .Parameters.AddWithValue("@Divisi", txtDiv.Text)
            .Parameters.AddWithValue("@Nama_Proyek", txtNama.Text)
            .Parameters.AddWithValue("@Nilai_Proyek", txtNilai.Text)
            .Parameters.AddWithValue("@Selesai", chkSelesai.CheckState)
            ' Kode is set to the same value it is matched on, so this statement cannot rename a
            ' project's key.
            .CommandText = "UPDATE Project SET Kode=@Kode,Divisi=@Divisi,Nama_Proyek=@Nama_Proyek,Nilai_Proyek=@Nilai_Proyek," & _
            "Selesai=@Selesai WHERE Kode=@Kode"
        End With

        Try
            ' Run directly: ExecuteNonQuerySafe reports a failure itself and never throws.
            cmd.Connection = CONN.Open
            cmd.ExecuteNonQuery()
            ' This is queued only if the update did not throw. Updates are also queued under "Insert".
            Uploader_INS("Project", "Kode", txtKode.Text, "Insert", "", "")
            MsgBox("Data Terupdate")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        CONN.Close()
    End Sub

    Sub DELETE_Proyek()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .Parameters.AddWithValue("@Kode", txtKode.Text)
            .CommandText = "DELETE From Project WHERE Kode=@Kode"
        End With

        Try
            ' The current method's name is passed in along with the command.
            SQL_Safe.ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Call Uploader_INS("Project", "Kode", txtKode.Text, "Delete", "", "")
            MsgBox("Data Terhapus", MsgBoxStyle.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        CONN.Close()
    End Sub

    Private Sub Proyek_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call FIRST_LOAD()
    End Sub

    Private Sub btnTutup_Click(sender As Object, e As EventArgs) Handles btnTutup.Click
        Close()
    End Sub

    Private Sub DG_DoubleClick(sender As Object, e As EventArgs) Handles DG.DoubleClick
        txtKode.Text = DG.Item(0, DG.CurrentRow.Index).Value
        ' Goes through CEK_Proyek rather than copying the grid cells, so the fields come from a
        ' fresh read and the button becomes "Update".
        Call CEK_Proyek()
        txtDiv.Select()
    End Sub

    Private Sub txtKode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKode.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' An empty code is rejected here, before any lookup is tried.
            If txtKode.Text <> "" Then
                CEK_Proyek()
                txtDiv.Select()
            Else
                MsgBox("Masukan Kode Proyek!", MsgBoxStyle.Critical)
                Exit Sub
            End If
        End If
    End Sub

    Private Sub btnBatal_Click(sender As Object, e As EventArgs) Handles btnBatal.Click
        txtKode.Text = ""
        Call CLEAR_Text()
        ' Both buttons are disabled again; btnSimpan is re-enabled only after a value is entered
        ' or an existing project is loaded.
        btnSimpan.Enabled = False
        btnHapus.Enabled = False
    End Sub

    Private Sub txtCariNama_TextChanged(sender As Object, e As EventArgs) Handles txtCariNama.TextChanged
        ' Each keystroke requeries; for example, typing O'B runs Like '%O''B%', matching names
        ' that contain O'B.
        strSQLProyek = "Select * From Project Where Nama_Proyek Like '%" & Replace(txtCariNama.Text, "'", "''") & "%' Order By Kode"
        Call Refresh_DG()
    End Sub

    Private Sub txtDiv_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDiv.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtDiv.Text = "" Then
                MsgBox("Masukkan Kode Divisi!", MsgBoxStyle.Exclamation)
                Exit Sub
            Else
                Call CEK_Divisi()
                txtNama.Select()
            End If
        End If
    End Sub

    Private Sub txtNama_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNama.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNama.Text = "" Then
                MsgBox("Masukan Nama Proyek!", MsgBoxStyle.Exclamation)
                Exit Sub
            Else
                txtNilai.Select()
            End If
        End If
    End Sub

    Private Sub btnSimpan_Click(sender As Object, e As EventArgs) Handles btnSimpan.Click
        ' The label set by CEK_Proyek or CLEAR_Text picks the operation: "Simpan" inserts, and any
        ' other text updates the row with this Kode.
        If btnSimpan.Text = "Simpan" Then
            Call SAVE_Proyek()
        Else
            Call UPDATE_Proyek()
        End If
        txtKode.Text = ""
        Call CLEAR_Text()
        ' Reloading resets strSQLProyek to the full list, so any name filter typed earlier no
        ' longer applies to the grid.
        Call FIRST_LOAD()
    End Sub

    Private Sub btnHapus_Click(sender As Object, e As EventArgs) Handles btnHapus.Click
        Msg = MsgBox("Apakah Anda yakin Akan Menghapus Proyek " & txtNama.Text & " Divisi " & txtDivName.Text & "?", MsgBoxStyle.YesNo)
        ' Only an explicit Yes deletes; any other answer leaves the record and the form unchanged.
        If Msg = vbYes Then
            Call DELETE_Proyek()
            txtKode.Text = ""
            Call CLEAR_Text()
            Call FIRST_LOAD()
        End If
    End Sub

    Private Sub txtNilai_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNilai.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNilai.Text = "" Then
                MsgBox("Masukan Nilai Proyek!", MsgBoxStyle.Exclamation)
                Exit Sub
            Else
                ' A non-empty value is the last required field, so only here does a new record's
                ' save button become usable.
                btnSimpan.Enabled = True
                btnSimpan.Focus()
            End If
        End If
    End Sub

    Private Sub txtDiv_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtDiv.SelectedIndexChanged
        ' Choosing a code from the list validates it at once, the same way pressing Enter does in
        ' the box.
        Call CEK_Divisi()
        txtNama.Select()
    End Sub

End Class
