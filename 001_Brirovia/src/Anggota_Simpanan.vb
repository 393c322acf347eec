' Records a member savings deposit. The form looks up a member, shows the previous balance for the
' chosen savings type, and adds the typed amount to give the new balance. Saving first inserts a
' placeholder row keyed by the transaction number and then fills that row with an update. When
' automatic journaling is on, saving also writes a journal header and a two-line cash/savings
' entry under a separate journal number. Both numbers are generated on load and again after each
' save, and the Status field decides whether the placeholder inserts run; combo values 1, 2 and 3
' select the SP, SW and SS columns everywhere.
Imports System.Data.SqlClient

Public Class Anggota_Simpanan

    ''' <summary>
    ''' "New" makes Load generate numbers and bind the type combo, and makes Save insert placeholder
    ''' rows first; Save sets it back to "New" after every save.
    ''' </summary>
    Public Status As String
    ''' <summary>
    ''' Working values for the balance sum; they hold the last figures computed by HITUNG_Saldo.
    ''' </summary>
    Public SaldoLalu, Nominal, Saldo As Double
    Dim cmdJenis As SqlCommand
    Dim daJenis As SqlDataAdapter
    ''' <summary>
    ''' Filled once by SELECT_Jenis on load and bound to cboJenis, whose Kode values 1, 2 and 3
    ''' drive every branch on the savings type.
    ''' </summary>
    Dim dtJenis As New DataTable

    ''' <summary>
    ''' Inserts a row that holds only the transaction number, so UPDATE_Simpanan can later fill it
    ''' through its WHERE NoTrx clause; without this insert that update matches no row.
    ''' </summary>
    Sub INS_NUM()

        ' The shared command field is replaced by a new command on each call, so parameters from
        ' an earlier call never carry over.
        cmdPiutang = New SqlCommand

        Dim str As SqlCommand
        str = cmdPiutang

        With str
            .CommandText = "Insert Into Anggota_Simpanan (NoTrx) VALUES(@NoTrx)"
            .Parameters.Clear()
            .Parameters.AddWithValue("@NoTrx", txtNo_Trx.Text)
            Try
                ExecuteNonQuerySafe(str, Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Looks up the member in Anggota_Daftar_Q, shows the name, moves focus to the type combo and
    ''' then fills the previous balance for the current type.
    ''' </summary>
    Sub CEK_Anggota()

        Dim cmd As New SqlCommand
        Dim str As SqlCommand
        str = cmd
        With str
            .CommandText = "Select * From Anggota_Daftar_Q Where NoAnggota=@NoAnggota"
            .Parameters.AddWithValue("@NoAnggota", txtNoAnggota.Text)
            Try
                Reader = ExecuteReaderSafe(cmd)
                If Reader.Read Then
                    ' Column 2 of the view is taken as the member name; the ordinal depends on the
                    ' view's column order.
                    txtNama.Text = Reader.GetValue(2)
                    cboJenis.Focus()


                    ' Runs the same query again so the previous balance follows the type already
                    ' selected in the combo.
                    CEK_Simpanan()
                Else
                    MsgBox("Anggota tidak ditemukan. Masukkan kembali Nomor Anggota, atau tekan F5 untuk mencari.", vbExclamation)
                    Exit Sub
                End If
            Catch ex As Exception
                MsgBox("Program Error" & ex.Message)
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Shows the member's current balance for the selected savings type: type 1 reads view column
    ''' 4, type 2 column 5 and type 3 column 6.
    ''' </summary>
    Sub CEK_Simpanan()

        ' Binding the combo on load raises SelectedIndexChanged before any member is entered; this
        ' guard stops a lookup with an empty number.
        If txtNoAnggota.Text = "" Then Exit Sub

        Dim cmd As New SqlCommand
        Dim str As SqlCommand
        str = cmd
        With str
            .CommandText = "Select * From Anggota_Daftar_Q Where NoAnggota=@NoAnggota"
            .Parameters.AddWithValue("@NoAnggota", txtNoAnggota.Text)
            Try
                Reader = ExecuteReaderSafe(cmd)
                If Reader.Read Then
                    If cboJenis.SelectedValue = 1 Then
                        txtSaldo_Lalu.Text = Reader.GetValue(4)
                    ElseIf cboJenis.SelectedValue = 2 Then
                        txtSaldo_Lalu.Text = Reader.GetValue(5)
                    ElseIf cboJenis.SelectedValue = 3 Then
                        txtSaldo_Lalu.Text = Reader.GetValue(6)
                    End If
                    ' Rewrites the balance with thousands grouping and two decimals, e.g. 1234.5
                    ' becomes "1,234.50".
                    txtSaldo_Lalu.Text = Format(CDec(txtSaldo_Lalu.Text), "###,##0.#0")
                    txtNominal.Select()
                Else
                    MsgBox("Anggota tidak ditemukan. Masukkan kembali Nomor Anggota, atau tekan F5 untuk mencari.", vbExclamation)
                    Exit Sub
                End If
            Catch ex As Exception
                MsgBox("Program Error" & ex.Message)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Loads every savings type into dtJenis for the combo.
    ''' </summary>
    Sub SELECT_Jenis()

        Try
            DTCreate("Select * From Anggota_Simpanan_Jenis", dtJenis)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try

    End Sub

    ''' <summary>
    ''' Adds the deposit to the previous balance and shows the result in txtSaldo; it runs on every
    ''' keystroke and again when Enter is pressed.
    ''' </summary>
    Sub HITUNG_Saldo()
        ' If either box is empty or not yet a number there is nothing to add, so the new balance is left as it is.
        If Not IsNumeric(txtNominal.Text) Or Not IsNumeric(txtSaldo_Lalu.Text) Then Exit Sub

        SaldoLalu = txtSaldo_Lalu.Text
        Nominal = txtNominal.Text
        ' Example: a previous balance of 1,000.00 and a nominal of 250 give 1,250.00 in txtSaldo.
        Saldo = SaldoLalu + Nominal

        txtSaldo.Text = Format(CDec(Saldo), "###,##0.#0")
    End Sub

    ''' <summary>
    ''' Fills the placeholder row made by INS_NUM with the date, member, amount and journal number.
    ''' </summary>
    Sub UPDATE_Simpanan()

        cmdPiutang = New SqlCommand

        Dim str As SqlCommand
        str = cmdPiutang

        With str
            .CommandText = "Update Anggota_Simpanan Set TglTrx=@TglTrx, NoAnggota=@NoAnggota, SP=@SP,SW=@SW,SS=@SS,Jurnal_ID=@Jurnal_ID WHERE NoTrx=@NoTrx"
            .Parameters.Clear()
            .Parameters.AddWithValue("@TglTrx", dtTanggal.Value.Date)
            .Parameters.AddWithValue("@NoAnggota", txtNoAnggota.Text)
            ' Only the column matching the selected type gets the amount and the other two get
            ' zero, e.g. type 2 with 250 stores SP=0, SW=250, SS=0.
            If cboJenis.SelectedValue = 1 Then
                .Parameters.AddWithValue("@SP", Convert.ToDecimal(txtNominal.Text))
                .Parameters.AddWithValue("@SW", 0)
                .Parameters.AddWithValue("@SS", 0)
            ElseIf cboJenis.SelectedValue = 2 Then
                .Parameters.AddWithValue("@SP", 0)
                .Parameters.AddWithValue("@SW", Convert.ToDecimal(txtNominal.Text))
                .Parameters.AddWithValue("@SS", 0)
            ElseIf cboJenis.SelectedValue = 3 Then
                .Parameters.AddWithValue("@SP", 0)
                .Parameters.AddWithValue("@SW", 0)
                .Parameters.AddWithValue("@SS", Convert.ToDecimal(txtNominal.Text))
            End If
            ' The journal number is stored even when automatic journaling is off.
            .Parameters.AddWithValue("@Jurnal_ID", txtJurnal_ID.Text)
            .Parameters.AddWithValue("@NoTrx", txtNo_Trx.Text)


            Try
                ExecuteNonQuerySafe(str, Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With

    End Sub

    ''' <summary>
    ''' Blanks the entry fields and resets the date to today; the transaction and journal numbers
    ''' are cleared as well, so Save generates them again afterwards.
    ''' </summary>
    Sub CLEAR_Text()

        txtJurnal_ID.Text = ""
        txtNo_Trx.Text = ""
        dtTanggal.Value = Today
        txtNoAnggota.Text = ""
        txtNama.Text = ""
        txtSaldo_Lalu.Text = ""
        txtNominal.Text = ""
        txtSaldo.Text = ""

    End Sub

    ''' <summary>
    ''' Inserts a journal header holding only its number, so UPDATE_HEAD_JURNAL has a row to update.
    ''' </summary>
    Sub INS_NUM_JURNAL()

        cmdJurnal_Head = New SqlCommand

        Dim str As SqlCommand
        str = cmdJurnal_Head

        With str
            .CommandText = "Insert Into Jurnal_Head (No_Trx) VALUES(@No_Trx)"
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", txtJurnal_ID.Text)
            Try
                ExecuteNonQuerySafe(str, Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Fills the journal header with the date, the type "Auto" and the deposit amount; it matches
    ''' the row on the same number it sets.
    ''' </summary>
    Sub UPDATE_HEAD_JURNAL()

        cmdJurnal_Head = New SqlCommand
        Dim str As SqlCommand
        str = cmdJurnal_Head

        With str
            .CommandText = "UPDATE Jurnal_Head SET No_Trx=@No_Trx,Tanggal=@Tanggal,Jenis_Trx=@Jenis_Trx,Nominal=@Nominal WHERE No_Trx=@No_Trx"
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", txtJurnal_ID.Text)
            .Parameters.AddWithValue("@Tanggal", dtTanggal.Value.Date)
            .Parameters.AddWithValue("@Jenis_Trx", "Auto")
            ' The header amount equals the deposit, which matches the debit and credit totals
            ' written by the two detail inserts.
            .Parameters.AddWithValue("@Nominal", Convert.ToDecimal(txtNominal.Text))
            Try
                ExecuteNonQuerySafe(str, Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try

        End With

    End Sub

    ''' <summary>
    ''' Removes the journal header with the current journal number.
    ''' </summary>
    Sub DELETE_HEAD_JURNAL()

        cmdJurnal_Head = New SqlCommand

        Dim str As SqlCommand
        str = cmdJurnal_Head

        With str
            .CommandText = "Delete From Jurnal_Head Where No_Trx=@No_Trx"
            .Parameters.AddWithValue("@No_Trx", txtJurnal_ID.Text)
            Try
                ExecuteNonQuerySafe(str, Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)

            End Try
        End With

    End Sub

    ''' <summary>
    ''' Removes every detail line of the current journal, so the lines inserted next replace rather
    ''' than add to the old ones.
    ''' </summary>
    Sub DELETE_DETAIL_JURNAL()

        cmdJurnal_Detail = New SqlCommand
        Dim str As SqlCommand
        str = cmdJurnal_Detail

        With str
            .CommandText = "Delete From Jurnal_Detail Where No_Trx=@No_Trx"
            .Parameters.AddWithValue("@No_Trx", txtJurnal_ID.Text)

            Try
                ExecuteNonQuerySafe(str, Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)

            End Try
        End With

    End Sub

    Sub INS_JURNAL_DETAIL_Kas()

        Dim cmd As New SqlCommand
        Dim str As SqlCommand
        str = cmd

        With str
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", txtJurnal_ID.Text)
            .Parameters.AddWithValue("@Tanggal", dtTanggal.Value.Date)
            .Parameters.AddWithValue("@Idx", 1)
            ' The cash account code comes from the main MDI window.
            .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Kas)
            .Parameters.AddWithValue("@NamaAkun", "Kas")
            .Parameters.AddWithValue("@Debet", Convert.ToDecimal(txtNominal.Text))
            .Parameters.AddWithValue("@Kredit", 0)
            .Parameters.AddWithValue("@Keterangan", "Penerimaan Simpanan Anggota No." & txtNoAnggota.Text & "")

            .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)" & _
            "VALUES (@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"

            Try
                ExecuteNonQuerySafe(str, Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub

    Sub INS_JURNAL_DETAIL_Simpanan()

        Dim cmd As New SqlCommand
        Dim str As SqlCommand
        str = cmd

        With str
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", txtJurnal_ID.Text)
            .Parameters.AddWithValue("@Tanggal", dtTanggal.Value.Date)
            .Parameters.AddWithValue("@Idx", 2)
            If cboJenis.SelectedValue = 1 Then
                .Parameters.AddWithValue("@KodeAkun", MDI_Parent.SimpananPokok)
                .Parameters.AddWithValue("@NamaAkun", "Simpanan Pokok")
                .Parameters.AddWithValue("@Debet", 0)
                .Parameters.AddWithValue("@Kredit", Convert.ToDecimal(txtNominal.Text))
                .Parameters.AddWithValue("@Keterangan", "Penerimaan Simpanan Pokok Anggota No." & txtNoAnggota.Text & "")
            ElseIf cboJenis.SelectedValue = 2 Then
                .Parameters.AddWithValue("@KodeAkun", MDI_Parent.SimpananWajib)
                .Parameters.AddWithValue("@NamaAkun", "Simpanan Wajib")
                .Parameters.AddWithValue("@Debet", 0)
                .Parameters.AddWithValue("@Kredit", Convert.ToDecimal(txtNominal.Text))
                .Parameters.AddWithValue("@Keterangan", "Penerimaan Simpanan Wjib Anggota No." & txtNoAnggota.Text & "")
            ElseIf cboJenis.SelectedValue = 3 Then
                .Parameters.AddWithValue("@KodeAkun", MDI_Parent.SimpananSukarela)
                .Parameters.AddWithValue("@NamaAkun", "Simpanan Sukarela")
                .Parameters.AddWithValue("@Debet", 0)
                .Parameters.AddWithValue("@Kredit", Convert.ToDecimal(txtNominal.Text))
                .Parameters.AddWithValue("@Keterangan", "Penerimaan Simpanan Sukarela Anggota No." & txtNoAnggota.Text & "")
            End If

            .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)" & _
            "VALUES (@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
            Try
                ExecuteNonQuerySafe(str, Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub

    Private Sub Anggota_Simpanan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Shrinks the form when it is taller than the MDI parent's height minus the ribbon, the
        ' status strip and a 30-pixel margin; the width is kept.
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            Me.Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If

        ' Each saved style index 0 to 9 maps to a fixed back color, and the theme name picks the
        ' background image; "Green Doted" is tiled and the other images are stretched.
        StyleManager.ManagerStyle = My.Settings.Style
        If My.Settings.Style = 0 Then Me.BackColor = Color.FromArgb(194, 217, 247)
        If My.Settings.Style = 1 Then Me.BackColor = Color.FromArgb(202, 205, 214)
        If My.Settings.Style = 2 Then Me.BackColor = Color.FromArgb(125, 125, 125)
        If My.Settings.Style = 3 Then Me.BackColor = Color.FromArgb(238, 243, 250)
        If My.Settings.Style = 4 Then Me.BackColor = Color.WhiteSmoke
        If My.Settings.Style = 5 Then Me.BackColor = Color.FromArgb(207, 221, 238)
        If My.Settings.Style = 6 Then Me.BackColor = Color.FromArgb(211, 211, 211)
        If My.Settings.Style = 7 Then Me.BackColor = Color.WhiteSmoke
        If My.Settings.Style = 8 Then Me.BackColor = Color.FromArgb(208, 215, 226)
        If My.Settings.Style = 9 Then Me.BackColor = Color.White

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

        ' New entries get a transaction number and a journal number up front; the journal number
        ' also takes the date text from dtTanggal.
        If Status = "New" Then
            txtNo_Trx.Text = GET_NEW_NUM("NoTrx", "Anggota_Simpanan", 12, "", "yy", "", "")
            txtJurnal_ID.Text = GET_NEW_NUM("No_Trx", "Jurnal_Head", 12, "", "yy", dtTanggal.Text, "")
            SELECT_Jenis()
            ' Binding here raises SelectedIndexChanged, which is harmless because CEK_Simpanan
            ' returns early while no member number is entered.
            With cboJenis
                .DataSource = dtJenis
                .DisplayMember = "Jenis"
                .ValueMember = "Kode"
            End With
        End If

    End Sub

    ''' <summary>
    ''' Opens the member list as an MDI child and tells it that the caller is this form.
    ''' </summary>
    Private Sub btnCari_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCari.Click
        With Anggota_List
            .Status_Form = "From Simpanan"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Changing the savings type reloads the previous balance for that type.
    ''' </summary>
    Private Sub cboJenis_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboJenis.SelectedIndexChanged
        CEK_Simpanan()
    End Sub

    Private Sub txtNominal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNominal.KeyDown
        ' Enter with an amount recalculates the balance, formats the amount and enables Save; Save
        ' stays disabled until this happens.
        If e.KeyCode = 13 And txtNominal.Text <> "" Then
            HITUNG_Saldo()
            ' Formatting adds thousands separators, and the later Convert.ToDecimal calls read
            ' that formatted text.
            txtNominal.Text = Format(CDec(txtNominal.Text), "###,##0.#0")
            btnSimpan.Enabled = True
            btnSimpan.Focus()
        End If
    End Sub

    Private Sub txtNominal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNominal.KeyPress
        ' Any key other than a digit, a decimal point or backspace (code 8) has its character
        ' blanked.
        If InStr("0123456789.", e.KeyChar) = 0 And Not (Asc(e.KeyChar) = 8) Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub txtNominal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNominal.TextChanged
        HITUNG_Saldo()

    End Sub

    Private Sub txtNoAnggota_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNoAnggota.KeyDown
        ' Enter (13) looks up the member, and F5 (116) opens the member search through the search
        ' button.
        If e.KeyCode = 13 Then
            CEK_Anggota()
        ElseIf e.KeyCode = 116 Then
            btnCari.PerformClick()
        End If

    End Sub

    ''' <summary>
    ''' Saves the deposit. For a new entry the placeholders are inserted first, and when automatic
    ''' journaling is on the full journal is written.
    ''' </summary>
    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        If Status = "New" Then
            INS_NUM()
            If My.Settings.Auto_Journal Then
                INS_NUM_JURNAL()
                UPDATE_HEAD_JURNAL()
                INS_JURNAL_DETAIL_Kas()
                INS_JURNAL_DETAIL_Simpanan()
            End If
        End If
        ' This block runs for new and existing entries alike. For a new entry it updates the
        ' header again, deletes the two detail lines just written and inserts them again, so the
        ' journal ends with exactly one cash line and one savings line.
        If My.Settings.Auto_Journal Then
            UPDATE_HEAD_JURNAL()
            DELETE_DETAIL_JURNAL()
            INS_JURNAL_DETAIL_Kas()
            INS_JURNAL_DETAIL_Simpanan()

        End If

        ' Runs after the journal steps and before CLEAR_Text, which still needs the form values;
        ' for a new entry it fills the row made by INS_NUM.
        UPDATE_Simpanan()
        CLEAR_Text()
        btnSimpan.Enabled = False
        Status = "New"
        MsgBox("Data Tersimpan", vbInformation)

        ' Refreshes the deposit list form so the saved row shows up.
        Anggota_Simpanan_List.btnRefresh.PerformClick()
        ' CLEAR_Text blanked both numbers, so fresh ones are generated for the next entry, using
        ' the date that was reset to today.
        txtNo_Trx.Text = GET_NEW_NUM("NoTrx", "Anggota_Simpanan", 12, "", "yy", "", "")
        txtJurnal_ID.Text = GET_NEW_NUM("No_Trx", "Jurnal_Head", 12, "", "yy", dtTanggal.Text, "")

        txtNoAnggota.Select()
    End Sub

End Class
