' Handles the online and PPOB part of the Settings form: switches that enable or lock dependent
' controls, and buttons that start a sync tool or open the online-server form and the PPOB
' activation and deposit dialogs. The semi-online database and the relay server are kept mutually
' exclusive. Auto-upload, and with it the server button, is available only while semi-online is
' on. Before each PPOB dialog opens, the current field values are written to My.Settings and
' saved.
Partial Public Class Settings
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Sub SwitchPPN_ValueChanged(sender As Object, e As EventArgs) Handles SwitchPPN.ValueChanged

        If SwitchPPN.Value = True Then
            txtPPN.Enabled = True
            txtPPN.Text = [My].Settings.PPN_Val
        Else
            txtPPN.Enabled = False
            ' Turning PPN off zeroes the stored value in memory, but this handler does not call
            ' Save.
            txtPPN.Text = 0
            [My].Settings.PPN_Val = 0
        End If

    End Sub

    Private Sub SwitchSemiOnlineDB_ValueChanged(sender As Object, e As EventArgs) Handles SwitchSemiOnlineDB.ValueChanged

        If SwitchSemiOnlineDB.Value = False Then
            ' When auto-upload was on, forcing it off also raises its ValueChanged, which hides
            ' the online-server button.
            SwitchAutoUpload.Value = False
            SwitchAutoUpload.Enabled = False
            SwitchRelayServer.Enabled = True
        Else
            SwitchAutoUpload.Enabled = True
            ' Semi-online and relay server cannot both be on: turning semi-online on clears and
            ' locks relay, and turning it off unlocks relay.
            SwitchRelayServer.Value = False
            SwitchRelayServer.Enabled = False
        End If

    End Sub

    Private Sub SwitchAutoUpload_ValueChanged(sender As Object, e As EventArgs) Handles SwitchAutoUpload.ValueChanged

        If SwitchAutoUpload.Value = False Then
            btnOnlineServer.Visible = False
        Else
            btnOnlineServer.Visible = True
        End If

    End Sub

    Private Sub btnOnlineServer_Click(sender As Object, e As EventArgs) Handles btnOnlineServer.Click

        ' Shows the default ServerOnline instance as an MDI child of MDI_Parent.
        With ServerOnline
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With

    End Sub

    Private Sub btnSync_Click(sender As Object, e As EventArgs) Handles btnSync.Click

        Try
            ' The tool is looked up beside the program executable, and a failure to start it shows
            ' a message.
            Process.Start(Application.StartupPath & "\Sync\Brirovia-Sync.exe", "")
        Catch ex As Exception
            MsgBox("Tidak bisa menjalankan sync: " & ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub

    ' === Panel PPOB: reload form dari settings setelah wizard ===
    Private Sub MuatUlangServerPulsa()
        txtServerPulsaURL.Text = [My].Settings.ServerPulsaURL
        txtServerPulsaKodeAgen.Text = [My].Settings.ServerPulsaKodeAgen
        txtServerPulsaKodeAkses.Text = [My].Settings.ServerPulsaKodeAkses
        cboProviderPPOB.Text = [My].Settings.ProviderPPOB
    End Sub

    Private Sub btnAktifkanPPOB_Click(sender As Object, e As EventArgs) Handles btnAktifkanPPOB.Click
        ' Simpan URL server dulu lalu buka wizard
        [My].Settings.ServerPulsaURL = txtServerPulsaURL.Text.Trim
        [My].Settings.Save()
        Try
            Using frm As New SP_Aktivasi
                frm.ShowDialog(Me)
                ' The fields are reloaded only when the wizard reports changed credentials;
                ' otherwise the typed values stay.
                If frm.KredensialBerubah Then
                    MuatUlangServerPulsa()
                    MsgBox("PPOB aktif. Kode agen: " & [My].Settings.ServerPulsaKodeAgen, MsgBoxStyle.Information)
                End If
            End Using
        Catch ex As Exception
            MsgBox("Tidak bisa membuka wizard aktivasi: " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub btnSetorSaldo_Click(sender As Object, e As EventArgs) Handles btnSetorSaldo.Click
        ' Simpan URL/kode agen/kode akses sekarang supaya kasir tidak isi ulang
        [My].Settings.ServerPulsaURL = txtServerPulsaURL.Text.Trim
        [My].Settings.ServerPulsaKodeAgen = txtServerPulsaKodeAgen.Text.Trim
        ' The access code is stored exactly as typed, without the trimming applied to the URL and
        ' agent code.
        [My].Settings.ServerPulsaKodeAkses = txtServerPulsaKodeAkses.Text
        [My].Settings.Save()
        Try
            Using frm As New SP_DepositSaldo
                frm.ShowDialog(Me)
            End Using
        Catch ex As Exception
            MsgBox("Tidak bisa membuka setor saldo: " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

End Class
