' Edits one account's opening balance. The save button writes the amount from the text boxes to
' Akun_Daftar and passes the account code to Uploader_INS. It then calls Get_Aktiva, Get_Passiva
' and Get_Balance on the Saldo_Awal form, and closes. Each save replaces the shared
' GlobalVariable.cmdAkun command. On load the form caps its height to the MDI parent's free area
' and takes its colours and background from the saved style and theme.
Imports System.Data.SqlClient
Public Class Saldo_Update

    Public Sub UPDATE_Akun()
        GlobalVariable.cmdAkun = New SqlClient.SqlCommand
        With GlobalVariable.cmdAkun
            ' KodeAkun is assigned its own value, so only Saldo_Awal changes, on the row whose
            ' code matches txtKodeAkun.
            .CommandText = "UPDATE Akun_Daftar SET KodeAkun=@KodeAkun,Saldo_Awal=@Saldo_Awal WHERE KodeAkun=@KodeAkun"
            .Parameters.Clear()
            .Parameters.AddWithValue("@KodeAkun", txtKodeAkun.Text)
            ' Convert.ToDecimal parses under the current culture, so text from the Enter handler
            ' such as "1,234.50" reads back as 1234.5. Empty or non-numeric text throws here,
            ' before the command runs.
            .Parameters.AddWithValue("@Saldo_Awal", Convert.ToDecimal(txtAwal.Text))
            ExecuteNonQuerySafe(GlobalVariable.cmdAkun, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)

        End With

        'BACKUP 
        Uploader_INS("Akun_Daftar", "KodeAkun", txtKodeAkun.Text, "Insert", "", "")
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        UPDATE_Akun()

        ' These calls come after UPDATE_Akun has executed its command, so the refresh follows the
        ' write.
        With Saldo_Awal
            .Get_Aktiva()
            .Get_Passiva()
            .Get_Balance()
        End With

        Me.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub txtAwal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAwal.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' For example, typing 1234.5 and pressing Enter shows "1,234.50". The trailing 0
            ' placeholder keeps two decimals. Non-numeric text makes CDec throw.
            txtAwal.Text = Format(CDec(txtAwal.Text), "###,##0.#0")
            btnSave.Focus()
        End If
    End Sub

    Private Sub Saldo_Update_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Keeps the form within the parent's height less the ribbon, the status bar and 30 pixels.
        ' With a parent of 800, a ribbon of 150 and a status bar of 22, the height is capped at
        ' 598.
        If Me.Size.Height > (MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30) Then
            Me.Size = New System.Drawing.Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If

        StyleManager.ManagerStyle = CType(My.Settings.Style, DevComponents.DotNetBar.eStyle)

        ' Style values 0 to 9 each pick a back colour. Any other value keeps the designer colour.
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

        ' A theme name matching none of these branches leaves the current background image
        ' unchanged.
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
    End Sub
End Class
