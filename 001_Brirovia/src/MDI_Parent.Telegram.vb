' When the Telegram report setting is on, registered chats are loaded, a repeating timer is
' started and the bot executable is launched. On each tick the registered list is reloaded, and
' sending stops there if it is empty. Otherwise the bot is launched again, a summary is built, and
' the summary is sent to every registered row.
Imports System.Data.OleDb
Imports DevComponents.DotNetBar
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System.Net.WebRequestMethods
Imports System.Threading
Imports ExcelLibrary.SpreadSheet
Imports ExcelLibrary.BinaryFileFormat
Imports System.Security.Cryptography
Imports Newtonsoft.Json
Imports System.Data.Sql
Imports System.Math
Imports System.Threading.Thread
Imports System.ComponentModel
Imports System.Data.Common
Imports System.Drawing.Printing
Imports tik4net

Partial Public Class MDI_Parent
    Inherits DevComponents.DotNetBar.Office2007Form

    Public Sub Start_Telegram()

        ' When the setting is off, the timer is never started, so no summaries go out.
        If My.Settings.Telegram_Report = True Then
            With TimerTelegramSender
                Try
                    'dtCreate

                    Fungsi.DTCreate("Select * From Telegram_Registered", dtTelegram_Registered)

                Catch ex As Exception

                End Try

                ' The interval is in milliseconds, so a setting of 5 gives 60000 × 5 = 300000 ms.
                .Interval = 60000 * My.Settings.Telegram_Interval
                .Start()

                Try
                    ' A failed launch is swallowed, so the timer keeps running.
                    Process.Start(Application.StartupPath & "\Telegram\BriroviaBOT.exe", "")
                Catch ex As Exception

                End Try

            End With
        End If

    End Sub
    Private Sub TimerTelegramSender_Tick(sender As Object, e As EventArgs) Handles TimerTelegramSender.Tick
        SEND_Sumaries()
    End Sub
    Public Sub SEND_Sumaries()
        ' Chats registered through the bot since Start_Telegram loaded the table count too.
        Fungsi.DTCreate("Select * From Telegram_Registered", dtTelegram_Registered)
        ' With no registered chats, the bot is neither launched nor summarised.
        If dtTelegram_Registered.Rows.Count <= 0 Then
            Exit Sub
        End If

        Try
            Process.Start(Application.StartupPath & "\Telegram\BriroviaBOT.exe", "")
        Catch ex As Exception

        End Try

        ' This is called once before the loop, so every chat is sent the same Sumaries value.
        GET_Summaries()

        For Each r As DataRow In dtTelegram_Registered.Rows

            ' The first column of each row is passed as the send target.
            Fungsi.SEND_Telegram(r.Item(0), Sumaries, "Default", "", "")

        Next
    End Sub
End Class
