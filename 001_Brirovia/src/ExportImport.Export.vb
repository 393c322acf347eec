' Styles the form from the saved style setting on load and, on Export, writes dsExported as a
' multi-sheet spreadsheet to a file the user picks.
Partial Public Class ExportImport
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Sub ExportImport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' One stored index sets both the style manager and the matching background below; values
        ' outside 0–9 leave BackColor as it was.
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

        TabControl.SelectedTab = tabExport
    End Sub

    Public Sub Export()

        ' Cancelling the dialog skips loading and writing entirely.
        If ExportFileDialog.ShowDialog(Me) = DialogResult.OK Then

            ' LoadData runs outside the Try, so its exceptions are not caught here.
            LoadData()

            Try
                ExcelPath = ExportFileDialog.FileName
                Fungsi.WriteXLSMultiSheet(ExcelPath, dsExported)

                MsgBox("Proses Export Data Selesai", MsgBoxStyle.Information)
            Catch ex As Exception
                ' A failed write reaches HandleError and skips the completion message.
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try

        End If

    End Sub


End Class
