' A settings form that lets the user choose an account ID for each of the program's posting
' settings and stores them as one row in the Settings table. On load it caps its height, applies
' the saved style and theme, then Read_Setting fills the text boxes from that table. Each pick
' button stores a key in Account_ID, sets the shared StatusAkun, and opens Find_Account inside
' MDI_Parent. Saving must run in a fixed order: delete every Settings row, insert one row built
' from the boxes, write two values to My.Settings, then have MDI_Parent reload its settings.
Imports System.Data.SqlClient

Public Class Conected_Account
    ''' <summary>
    ''' Key naming the setting the next account pick is for, such as "Kas" or "Laba Ditahan". Each
    ''' pick button overwrites it before Find_Account is shown. It is Public, so code outside this
    ''' form can read it.
    ''' </summary>
    Public Account_ID As String

    Dim cmdAccount As New SqlClient.SqlCommand
    Dim daAccount As SqlClient.SqlDataAdapter
    ''' <summary>
    ''' SELECT_Account passes this table to DTCreate together with a query on Conected_Account.
    ''' </summary>
    Dim dtAccount As DataTable

    ''' <summary>
    ''' Fills the boxes from whatever rows Settings returns. If there are several rows, each
    ''' overwrites the boxes, so the last row read wins. If there are none, the boxes keep their
    ''' designer values.
    ''' </summary>
    Sub Read_Setting()
        ' This check box comes from My.Settings, not the table, and INS_Setting writes it back to
        ' the same place.
        chkPisahkanJasa.Checked = My.Settings.PisahkanJasa

        Dim cmdSettings As New SqlClient.SqlCommand
        With cmdSettings
            .CommandText = "Select * From Settings"
        End With
        Try
            ' Reader is declared outside this class, so it is state shared with other code. The
            ' helper receives only the command, so it supplies the connection.
            Reader = SQL_Safe.ExecuteReaderSafe(cmdSettings)
            Do While Reader.Read
                ' Columns 0 to 19 are read by position. The table's column order must therefore
                ' match the insert list in INS_Setting, where Kas is column 0 and Auto_Jurnal is
                ' column 19. A NULL in any of these columns cannot convert to a String and sends
                ' control to the Catch.
                txtKas_ID.Text = Reader.GetValue(0)
                txtPersediaan_ID.Text = Reader.GetValue(1)
                txtPiutang_ID.Text = Reader.GetValue(2)
                txtHutang_ID.Text = Reader.GetValue(3)
                txtPenjualan_ID.Text = Reader.GetValue(4)
                txtHPP_ID.Text = Reader.GetValue(5)
                txtByDiscount_ID.Text = Reader.GetValue(6)
                txtPndDisc_ID.Text = Reader.GetValue(7)
                txtByRetur_ID.Text = Reader.GetValue(8)
                txtPndHPP_ID.Text = Reader.GetValue(9)
                txtByHPP_ID.Text = Reader.GetValue(10)
                txtPndStok_ID.Text = Reader.GetValue(11)
                txtByStok_ID.Text = Reader.GetValue(12)
                txtLabaDitahan_ID.Text = Reader.GetValue(13)
                txtSP.Text = Reader.GetValue(14)
                txtSW.Text = Reader.GetValue(15)
                txtSS.Text = Reader.GetValue(16)
                txtJasa_ID.Text = Reader.GetValue(17)
                txtPenggunaan_ID.Text = Reader.GetValue(18)
                SwitchAutoJurnal.Value = Reader.GetValue(19)
                ' From here on, columns are looked up by name, so their position does not matter.
                ' A missing column throws, and the boxes after it stay unfilled.
                txtHPPJasa_ID.Text = Reader("HPP_Jasa")
                txtPersediaanJasa_ID.Text = Reader("Persediaan_Jasa")
                txtBGIn.Text = Reader("BGIn")
                txtBGOut.Text = Reader("BGOut")
                txtBGAdm.Text = Reader("BGAdm")
                txtKomisi_ID.Text = Reader("Komisi")
            Loop
        Catch ex As Exception
            ' The error is handled here, so the form still opens showing whatever boxes were
            ' filled before the failure.
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
        cmdSettings = Nothing
    End Sub

    ''' <summary>
    ''' Removes every row with no filter. ButtonSave_Click calls it right before INS_Setting, so the
    ''' table ends up holding just the row inserted next.
    ''' </summary>
    Sub Delete_Setting()
        Dim cmdSettings As New SqlClient.SqlCommand
        With cmdSettings
            .CommandText = "Delete  From Settings"
        End With
        SQL_Safe.ExecuteNonQuerySafe(cmdSettings, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
        cmdSettings = Nothing
    End Sub

    ''' <summary>
    ''' Builds the single Settings row from 26 parameters. AddWithValue sends each Text value as a
    ''' string, so an empty box stores an empty string rather than NULL.
    ''' </summary>
    Sub INS_Setting()
        Dim cmdSettings As New SqlClient.SqlCommand
        With cmdSettings
            .Parameters.AddWithValue("@Kas", txtKas_ID.Text)
            .Parameters.AddWithValue("@Persediaan", txtPersediaan_ID.Text)
            .Parameters.AddWithValue("@Piutang", txtPiutang_ID.Text)
            .Parameters.AddWithValue("@Hutang", txtHutang_ID.Text)
            .Parameters.AddWithValue("@Penjualan", txtPenjualan_ID.Text)
            .Parameters.AddWithValue("@HPP", txtHPP_ID.Text)
            .Parameters.AddWithValue("@ByDisc", txtByDiscount_ID.Text)
            .Parameters.AddWithValue("@PndDisc", txtPndDisc_ID.Text)
            .Parameters.AddWithValue("@ByRetur", txtByRetur_ID.Text)
            .Parameters.AddWithValue("@PndHPP", txtPndHPP_ID.Text)
            .Parameters.AddWithValue("@ByHPP", txtByHPP_ID.Text)
            .Parameters.AddWithValue("@PndStok", txtPndStok_ID.Text)
            .Parameters.AddWithValue("@ByStok", txtByStok_ID.Text)
            .Parameters.AddWithValue("@LabaDitahan", txtLabaDitahan_ID.Text)
            .Parameters.AddWithValue("@SP", txtSP.Text)
            .Parameters.AddWithValue("@SW", txtSW.Text)
            .Parameters.AddWithValue("@SS", txtSS.Text)
            .Parameters.AddWithValue("@Penjualan_Jasa", txtJasa_ID.Text)
            .Parameters.AddWithValue("@Penggunaan_Stock", txtPenggunaan_ID.Text)
            .Parameters.AddWithValue("@Auto_Jurnal", SwitchAutoJurnal.Value)
            .Parameters.AddWithValue("@HPP_Jasa", txtHPPJasa_ID.Text)
            .Parameters.AddWithValue("@Persediaan_Jasa", txtPersediaanJasa_ID.Text)
            .Parameters.AddWithValue("@BGIn", txtBGIn.Text)
            .Parameters.AddWithValue("@BGOut", txtBGOut.Text)
            .Parameters.AddWithValue("@BGAdm", txtBGAdm.Text)
            .Parameters.AddWithValue("@Komisi", txtKomisi_ID.Text)
            ' Keep this column order in step with the positional reads in Read_Setting. Moving a
            ' column here or in the table would shift every value after it.
            .CommandText = "Insert Into Settings (Kas,Persediaan,Piutang,Hutang,Penjualan,HPP,By_Disc,Pnd_Disc,By_Retur,Pnd_HPP,By_HPP,Pnd_Stok,By_Stok,Laba_Ditahan,SP,SW,SS,Penjualan_Jasa,Penggunaan_Stock,Auto_Jurnal,HPP_Jasa,Persediaan_Jasa,BGIn,BGOut,BGAdm,Komisi)VALUES(@Kas,@Persediaan,@Piutang,@Hutang,@Penjualan,@HPP,@ByDisc,@PndDisc,@ByRetur,@PndHPP,@ByHPP,@PndStok,@ByStok,@LabaDitahan,@SP,@SW,@SS,@Penjualan_Jasa,@Penggunaan_Stock,@Auto_Jurnal,@HPP_Jasa,@Persediaan_Jasa,@BGIn,@BGOut,@BGAdm,@Komisi)"
        End With
        Try
            SQL_Safe.ExecuteNonQuerySafe(cmdSettings, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            ' The message comes after the call, so it is skipped when the call throws.
            MsgBox("Pengaturan Tersimpan", vbInformation)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
        ' These writes sit after the Try block, so they run even when the insert failed. In that
        ' case the local settings can differ from the table.
        My.Settings.Auto_Journal = SwitchAutoJurnal.Value
        ' The check state saved here is the value Read_Setting loads back into
        ' chkPisahkanJasa.Checked.
        My.Settings.PisahkanJasa = chkPisahkanJasa.CheckState
        My.Settings.Save()
        cmdSettings = Nothing
    End Sub

    Sub SELECT_Account()
        ' Loads the whole Conected_Account table through the shared DTCreate helper, with
        ' dtAccount as the target.
        DTCreate("Select * FROM Conected_Account", dtAccount)
    End Sub

    ''' <summary>
    ''' The form height is capped to the space the parent has left. For example, a parent 900 high
    ''' with a 150-high ribbon and a 25-high status strip gives 900 − 150 − 25 − 30 = 695. A form
    ''' 750 high shrinks to 695 and keeps its width.
    ''' </summary>
    Private Sub Conected_Account_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'resize form
        If Me.Size.Height > (MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30) Then
            Me.Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If
            'set style
            Me.StyleManager.ManagerStyle = My.Settings.Style

            ' The Ifs are separate, but each tests a different value, so at most one matches. Any
            ' style outside 0 to 9 keeps the designer's BackColor.
            If My.Settings.Style = 0 Then
                Me.BackColor = Color.FromArgb(194, 217, 247)
            End If
            If My.Settings.Style = 1 Then
                Me.BackColor = Color.FromArgb(202, 205, 214)
            End If
            If My.Settings.Style = 2 Then
                Me.BackColor = Color.FromArgb(125, 125, 125)
            End If
            If My.Settings.Style = 3 Then
                Me.BackColor = Color.FromArgb(238, 243, 250)
            End If
            If My.Settings.Style = 4 Then
                Me.BackColor = Color.WhiteSmoke
            End If
            If My.Settings.Style = 5 Then
                Me.BackColor = Color.FromArgb(207, 221, 238)
            End If
            If My.Settings.Style = 6 Then
                Me.BackColor = Color.FromArgb(211, 211, 211)
            End If
            If My.Settings.Style = 7 Then
                Me.BackColor = Color.WhiteSmoke
            End If
            If My.Settings.Style = 8 Then
                Me.BackColor = Color.FromArgb(208, 215, 226)
            End If
            If My.Settings.Style = 9 Then
                Me.BackColor = Color.White
            End If
            ' Theme names must match exactly. "Green Doted" tiles its image while the others
            ' stretch theirs. Any other name leaves the current background image alone.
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

            ' Settings are read after styling, so the boxes are filled before the form first
            ' appears.
            Read_Setting()

        ' The Koperasi group stays usable only when JenisUsaha equals "KOPERASI". For any other
        ' value it is disabled, but its boxes are still loaded and saved.
        If My.Settings.JenisUsaha <> "KOPERASI" Then
            GroupKoperasi.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' Every pick handler follows this pattern. The key and StatusAkun are set before Show, so they
    ''' are already in place whether Find_Account opens fresh or was already open. Focus then moves
    ''' input to it.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Account_ID = "Kas"

        StatusAkun = "Conected Account"
        With Find_Account
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Account_ID = "Persediaan"

        StatusAkun = "Conected Account"
        With Find_Account
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Handler names and Handles clauses differ from here on. The Handles clause decides which
    ''' button sets which key; Button3_Click, for instance, runs for Button4.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Account_ID = "Piutang"

        StatusAkun = "Conected Account"
        With Find_Account
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Account_ID = "Hutang"

        StatusAkun = "Conected Account"
        With Find_Account
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Account_ID = "Penjualan"

        StatusAkun = "Conected Account"
        With Find_Account
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Account_ID = "HPP"

        StatusAkun = "Conected Account"
        With Find_Account
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Account_ID = "ByDisc"

        StatusAkun = "Conected Account"
        With Find_Account
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button11.Click
        Account_ID = "PndDisc"

        StatusAkun = "Conected Account"
        With Find_Account
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button12.Click
        Account_ID = "ByRetur"

        StatusAkun = "Conected Account"
        With Find_Account
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button13.Click
        Account_ID = "PndHPP"

        StatusAkun = "Conected Account"
        With Find_Account
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button14.Click
        Account_ID = "ByHPP"

        StatusAkun = "Conected Account"
        With Find_Account
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button15.Click
        Account_ID = "PndStok"

        StatusAkun = "Conected Account"
        With Find_Account
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button16.Click
        Account_ID = "ByStok"

        StatusAkun = "Conected Account"
        With Find_Account
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Button17 sets "ByPenggunaanStok", a key that does not follow the name of any text box.
    ''' </summary>
    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button17.Click
        Account_ID = "ByPenggunaanStok"

        StatusAkun = "Conected Account"
        With Find_Account
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button18.Click
        ' This key contains a space, unlike the @LabaDitahan parameter.
        Account_ID = "Laba Ditahan"

        StatusAkun = "Conected Account"
        With Find_Account
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' The delete runs first and is not undone here if the insert then fails. Both MDI_Parent
    ''' reloads run afterwards, whatever the outcome, so the parent picks up the table as it stands.
    ''' </summary>
    Private Sub ButtonSave_Click(sender As Object, e As EventArgs) Handles ButtonSave.Click
        Delete_Setting()
        INS_Setting()
        MDI_Parent.Read_Setting()
        MDI_Parent.GET_Settings()
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Button22, Button23 and Button24 set the SP, SW and SS keys. Those settings are saved in
    ''' columns of the same names.
    ''' </summary>
    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button22.Click
        Account_ID = "SP"

        StatusAkun = "Conected Account"
        With Find_Account
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button23.Click
        Account_ID = "SW"

        StatusAkun = "Conected Account"
        With Find_Account
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button24.Click
        Account_ID = "SS"

        StatusAkun = "Conected Account"
        With Find_Account
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Button7 sets "Jasa". The matching box, txtJasa_ID, is saved in the Penjualan_Jasa column.
    ''' </summary>
    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Account_ID = "Jasa"

        StatusAkun = "Conected Account"
        With Find_Account
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Account_ID = "HPP_Jasa"

        StatusAkun = "Conected Account"
        With Find_Account
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Button3 sets "PersediaanJasa", which pairs with txtPersediaanJasa_ID and the Persediaan_Jasa
    ''' column.
    ''' </summary>
    Private Sub Button21_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Account_ID = "PersediaanJasa"

        StatusAkun = "Conected Account"
        With Find_Account
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Button19, Button20 and Button21 set the BGIn, BGOut and BGAdm keys, which match the names of
    ''' the columns they are saved in.
    ''' </summary>
    Private Sub Button24_Click(sender As Object, e As EventArgs) Handles Button19.Click
        Account_ID = "BGIn"

        StatusAkun = "Conected Account"
        With Find_Account
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub Button23_Click(sender As Object, e As EventArgs) Handles Button20.Click
        Account_ID = "BGOut"

        StatusAkun = "Conected Account"
        With Find_Account
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub Button22_Click(sender As Object, e As EventArgs) Handles Button21.Click
        Account_ID = "BGAdm"

        StatusAkun = "Conected Account"
        With Find_Account
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Button25 sets "Komisi Penjualan". The matching box, txtKomisi_ID, is saved in the Komisi
    ''' column.
    ''' </summary>
    Private Sub Button25_Click(sender As Object, e As EventArgs) Handles Button25.Click
        Account_ID = "Komisi Penjualan"

        StatusAkun = "Conected Account"
        With Find_Account
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub
End Class
