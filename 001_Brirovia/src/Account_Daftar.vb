' Edits one row of Akun_Daftar: the caller sets Status, ID, GID and HID (and KodeAkun when
' editing) before the form loads. On load, "Add New" generates the next account code through
' GET_ID, and "Edit" fills the fields from the database through Bind_Text and renames the save
' button to "Update". The caption of btnSave then decides whether INS_Daftar runs an INSERT or an
' UPDATE. INS_Daftar and DELETE_Daftar leave their outcome in Berhasil, and the button handlers
' refresh Account, clear and close only when it is True.
Imports System.Data.SqlClient
Public Class Account_Daftar
    Public Status As String
    Private cmdDaftar As SqlCommand
    ''' <summary>
    ''' Success flag from the last save or delete, which the click handlers read after calling those
    ''' methods.
    ''' </summary>
    Private Berhasil As Boolean
    Public ID As Integer, GID As Integer, HID As Integer, KodeAkun As String

    Public Sub GET_ID()
        'Untuk Menampilkan Kode Otomatis
        Dim Urutan As Integer
        ' Takes the highest existing code within this HID group, so the next code continues that
        ' group's sequence.
        Dim hitung As New SqlCommand("SELECT MAX([KodeAkun]) AS MaxID FROM Akun_Daftar Where HID=@HID", CONN.Open())
        hitung.Parameters.AddWithValue("@HID", HID)
        Dim result As Object = hitung.ExecuteScalar()
        Dim hasil As String

        ' An empty group has no MAX, so the sequence starts at 1001, e.g. HID 12 gives code
        ' "121001".
        If result Is DBNull.Value Then
            Urutan = 1001
        Else
            hasil = CStr(result)
            ' Drops the first six characters of the highest code and parses the rest as the
            ' sequence number, e.g. "1234561004" gives 1004, then 1005, then "1234561005" with HID
            ' 123456.
            Urutan = CInt(hasil.Remove(0, 6))

            Urutan = Urutan + 1
        End If
        ' The code is the HID digits followed by the sequence number.
        hasil = HID & Urutan.ToString
        txtKodeAkun.Text = hasil
    End Sub

    Public Sub INS_Daftar()
        cmdDaftar = New SqlCommand
        With cmdDaftar
            .Parameters.Clear()
            .Parameters.AddWithValue("@ID", txtID.Text)
            .Parameters.AddWithValue("@GID", txtGID.Text)
            .Parameters.AddWithValue("@HID", txtHID.Text)
            .Parameters.AddWithValue("@KodeAkun", txtKodeAkun.Text)
            .Parameters.AddWithValue("@Name", txtNamaAkun.Text)
            .Parameters.AddWithValue("@Post", cboPosisi.Text)
            ' Converts the opening balance text to Decimal, so the field has to hold a number.
            .Parameters.AddWithValue("@Awal", Convert.ToDecimal(txtAwal.Text))
            ' The check states go in as parameters for the CF, MT, NR, LR and PM columns.
            .Parameters.AddWithValue("@CF", CF.CheckState)
            .Parameters.AddWithValue("@MT", MT.CheckState)
            .Parameters.AddWithValue("@NR", NR.CheckState)
            .Parameters.AddWithValue("@LR", LR.CheckState)
            .Parameters.AddWithValue("@PM", PM.CheckState)

            ' Load sets the caption to "Update" in Edit mode, so any other caption means a new
            ' row.
            If btnSave.Text = "Save" Then
                .CommandText = ("Insert Into Akun_Daftar " &
                            "(CID,GID,HID,KodeAkun,NamaAkun,Normal_Post,Saldo_Awal,CF,MT,NR,LR,PM)VALUES" &
                            "(@ID,@GID,@HID,@KodeAkun,@Name,@Post,@Awal,@CF,@MT,@NR,@LR,@PM)")
            Else
                ' KodeAkun is both set and matched by the same parameter, so the row is found by
                ' the code shown on the form.
                .CommandText = ("UPDATE Akun_Daftar SET " &
                            "CID=@ID,GID=@GID,HID=@HID,KodeAkun=@KodeAkun,NamaAkun=@Name,Normal_Post=@Post,Saldo_Awal=@Awal," &
                            "CF=@CF,MT=@MT,NR=@NR,LR=@LR,PM=@PM Where KodeAkun=@KodeAkun")
            End If

            ' Reset before the attempt so a caught exception leaves Berhasil False for the caller.
            Berhasil = False
            Try
                .Connection = CONN.Open
                .ExecuteNonQuery()
                Berhasil = True
                ' Runs only after ExecuteNonQuery succeeds and passes the table, key column, code
                ' and the action "Insert" to Fungsi.Uploader_INS.
                Fungsi.Uploader_INS("Akun_Daftar", "KodeAkun", txtKodeAkun.Text, "Insert", "", "")
            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
        If Berhasil Then MsgBox("Data Tersimpan.", vbInformation)
    End Sub

    Public Sub CLEAR_TEXT()
        txtID.Text = ""
        txtGID.Text = ""
        txtHID.Text = ""
        txtKodeAkun.Text = ""
        txtNamaAkun.Text = ""
        cboPosisi.Text = ""
        txtAwal.Text = ""
        CF.CheckState = CheckState.Unchecked
        MT.CheckState = CheckState.Unchecked
        NR.CheckState = CheckState.Unchecked
        LR.CheckState = CheckState.Unchecked
        PM.CheckState = CheckState.Unchecked
    End Sub

    Public Sub CLEAR_Binding()
        ' Removes any data bindings so that the values Bind_Text writes are not replaced from a
        ' bound source.
        txtID.DataBindings.Clear()
        txtGID.DataBindings.Clear()
        txtHID.DataBindings.Clear()
        txtKodeAkun.DataBindings.Clear()
        txtNamaAkun.DataBindings.Clear()
        cboPosisi.DataBindings.Clear()
        txtAwal.DataBindings.Clear()
        CF.DataBindings.Clear()
        MT.DataBindings.Clear()
        NR.DataBindings.Clear()
        LR.DataBindings.Clear()
        PM.DataBindings.Clear()
    End Sub

    Public Sub Bind_Text()
        cmdDaftar = New SqlCommand
        With cmdDaftar
            ' Reads the row that matches the KodeAkun field set by the caller.
            .CommandText = ("Select (CID),(GID),(HID),(KodeAkun),(NamaAkun),(Normal_Post),(Saldo_Awal),(CF),(MT),(NR),(LR),(PM) From Akun_Daftar Where KodeAkun=@KodeAkun")
            .Parameters.AddWithValue("@KodeAkun", KodeAkun)
            Reader = SQL_Safe.ExecuteReaderSafe(cmdDaftar)
            Try
                ' If more than one row matched, the fields end up holding the last one.
                While Reader.Read
                    txtID.Text = Reader.GetValue(0).ToString
                    txtGID.Text = Reader.GetValue(1).ToString
                    txtHID.Text = Reader.GetValue(2).ToString
                    txtKodeAkun.Text = Reader.GetValue(3).ToString
                    txtNamaAkun.Text = Reader.GetValue(4).ToString
                    cboPosisi.Text = Reader.GetValue(5).ToString
                    txtAwal.Text = Reader.GetValue(6).ToString

                    ' The column value becomes text such as "True" and VB converts it back to
                    ' Boolean for Checked.
                    CF.Checked = Reader.GetValue(7).ToString
                    MT.Checked = Reader.GetValue(8).ToString
                    NR.Checked = Reader.GetValue(9).ToString
                    LR.Checked = Reader.GetValue(10).ToString
                    PM.Checked = Reader.GetValue(11).ToString
                End While
            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub

    Public Sub DELETE_Daftar()
        cmdDaftar = New SqlCommand
        With cmdDaftar
            ' Deletes by the code shown on the form, so the row that Bind_Text loaded is removed.
            .CommandText = ("Delete FROM Akun_Daftar" & " " & "Where KodeAkun=@KodeAkun")
            .Parameters.AddWithValue("@KodeAkun", txtKodeAkun.Text)
        End With
        Berhasil = False
        Try
            cmdDaftar.Connection = CONN.Open
            cmdDaftar.ExecuteNonQuery()
            Berhasil = True
            Fungsi.Uploader_INS("Akun_Daftar", "KodeAkun", txtKodeAkun.Text, "Delete", "", "")
        Catch ex As Exception
            Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
        ' The confirmation appears only when the delete did not throw.
        If Berhasil Then MsgBox("Data Terhapus.", vbInformation)
    End Sub

    Private Sub Account_Daftar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
        ' The group identifiers come from the public fields the caller set before showing the
        ' form.
        txtID.Text = ID.ToString
        txtGID.Text = GID.ToString
        txtHID.Text = HID.ToString
        ' A new account starts with an opening balance of 0.
        txtAwal.Text = 0

        txtNamaAkun.Select()

        With cboPosisi
            .Items.Clear()
            .Items.Add("Debet")
            .Items.Add("Kredit")
        End With

        If Status = "Add New" Then
            GET_ID()
            txtNamaAkun.Select()
            ' Codes longer than ten characters stop the add and close the form.
            If txtKodeAkun.TextLength > 10 Then
                MsgBox("Tidak Bisa Dilanjutkan. Maximum Lenght Reached.", vbInformation)
                Me.Close()
            End If
            ' Save stays off until a name is typed, when the TextChanged handler enables it, and
            ' Delete stays off because a new row has nothing to delete.
            btnSave.Enabled = False
            btnDelete.Enabled = False
        End If

        If Status = "Edit" Then
            ' Bindings are cleared before the fields are filled by hand from the reader.
            CLEAR_Binding()
            Bind_Text()
            ' This caption sends INS_Daftar down the UPDATE path.
            btnSave.Text = "Update"
            btnSave.Enabled = True
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        INS_Daftar()
        ' On failure the form stays open with its data so the user can try again.
        If Not Berhasil Then Exit Sub
        ' Refreshes the Account form so the change shows there before this form closes.
        Account.EXPAND_Selection()
        CLEAR_TEXT()
        Me.Close()
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        ' Asks for confirmation using the HID and account name shown on the form.
        Msg = MsgBox("Yakin Akan Menghapus Daftar " & txtHID.Text & "  " & txtNamaAkun.Text & "?", MsgBoxStyle.YesNo)
        If Msg = MsgBoxResult.Yes Then
            DELETE_Daftar()
            If Not Berhasil Then Exit Sub
            Account.EXPAND_Selection()
            Me.CLEAR_TEXT()
            Me.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        CLEAR_TEXT()
        Me.Close()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub txtDaftarName_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNamaAkun.KeyDown
        ' Enter jumps to Save only when a name has been typed.
        If e.KeyCode = Keys.Enter And txtNamaAkun.Text <> "" Then btnSave.Focus()
    End Sub

    Private Sub txtDaftarName_TextChanged(sender As Object, e As EventArgs) Handles txtNamaAkun.TextChanged
        ' An empty name disables Save, in both add and edit modes.
        If txtNamaAkun.Text = "" Then
            btnSave.Enabled = False
        Else
            btnSave.Enabled = True
        End If
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs)

    End Sub

End Class
