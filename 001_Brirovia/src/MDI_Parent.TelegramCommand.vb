' Polls the Telegram_Inbox table on each timer tick for 'REKAP' rows and, when any exist, drives
' the R_Sales_User form hidden and minimized through refresh, user check and send, then clears
' those rows. A menu button opens R_Sales_Pekerja inside this MDI parent.
Partial Public Class MDI_Parent
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Sub TimerTelegramCommand_Tick(sender As Object, e As EventArgs) Handles TimerTelegramCommand.Tick
        Try
            Dim DT As New DataTable
            DTCreate("SELECT * FROM Telegram_Inbox WHERE Tipe='REKAP'", DT)
            If DT.Rows.Count > 0 Then
                With R_Sales_User
                    .Hidden = True
                    .MdiParent = Me
                    .Show()
                    .WindowState = FormWindowState.Minimized
                    .btnRefresh.PerformClick()
                    .txtKodeUser.Text = User_ID
                    .CEK_USER()
                    .btnSend.PerformClick()
                    ' The "HH" string is implicitly converted to Integer, so "09" becomes 9.
                    Dim jam As Integer = DateTime.Now.ToString("HH")
                    ' With JamTutup at 17, the send-all runs only on ticks from 17:00 onward.
                    If My.Settings.JamTutup <= jam Then
                        .btnSendAll.PerformClick() 'Send to Telegram
                    End If
                End With
                ' Clearing the REKAP rows after processing stops the next tick from repeating the
                ' same report.
                DELETE_Inbox("", "REKAP")
            End If
        Catch ex As Exception
            ' The timer stops before the error is handled, so polling stays off after any failure.
            TimerTelegramCommand.Stop()
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    Private Sub ButtonItemSalesmanReport_Click(sender As Object, e As EventArgs) Handles ButtonItemSalesmanReport.Click
        With R_Sales_Pekerja
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

End Class
