' A form that exports the PPN_Keluaran_Exported table to an Excel file for a chosen date range. On
' load it applies the saved colour style and background theme, then fills the two filter combos
' with "Semua" preselected. Clicking export asks for a folder, calls SELECT_Exported to rebuild
' the query from the current filters and load the rows into GlobalVariable.dtExported, then wraps
' that table in a DataSet and hands it to Fungsi.WriteXLSFile.
Imports ExcelLibrary
Imports System.Globalization
Public Class R_PPN_Keluaran_Exported

    Private Sub Stock_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        StyleManager.ManagerStyle = My.Settings.Style
        ' Only style values 0 through 9 are matched, so any other value leaves BackColor at its
        ' designer default.
        If My.Settings.Style = 0 Then BackColor = Color.FromArgb(194, 217, 247)
        If My.Settings.Style = 1 Then BackColor = Color.FromArgb(202, 205, 214)
        If My.Settings.Style = 2 Then BackColor = Color.FromArgb(125, 125, 125)
        If My.Settings.Style = 3 Then BackColor = Color.FromArgb(238, 243, 250)
        If My.Settings.Style = 4 Then BackColor = Color.WhiteSmoke
        If My.Settings.Style = 5 Then BackColor = Color.FromArgb(207, 221, 238)
        If My.Settings.Style = 6 Then BackColor = Color.FromArgb(211, 211, 211)
        If My.Settings.Style = 7 Then BackColor = Color.WhiteSmoke
        If My.Settings.Style = 8 Then BackColor = Color.FromArgb(208, 215, 226)
        If My.Settings.Style = 9 Then BackColor = Color.White

        ' A theme name matching none of these branches leaves the background image as it was;
        ' "Green Doted" is tiled while the other images are stretched.
        If My.Settings.Theme = "Silver" Then
            BackgroundImage = My.Resources.Silver
            BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Light Blue" Then
            BackgroundImage = My.Resources.Light_Blue
            BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Green Doted" Then
            BackgroundImage = My.Resources.Green_Doted
            BackgroundImageLayout = ImageLayout.Tile
        ElseIf My.Settings.Theme = "Pink" Then
            BackgroundImage = My.Resources.Pink
            BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Yellow" Then
            BackgroundImage = My.Resources.Yellow
            BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Violet" Then
            BackgroundImage = My.Resources.Violet
            BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "None" Then
            BackgroundImage = Nothing
        End If
        
        ' Items are cleared before adding, so the lists never hold duplicates; the "Semua" entry
        ' acts as the no-filter choice for each combo.
        With cboType
            .Items.Clear()
            .Items.Add("POS")
            .Items.Add("Faktur")
            .Items.Add("Semua")
            .Text = "Semua"
        End With
        With cboBKP
            .Items.Clear()
            .Items.Add("True")
            .Items.Add("False")
            .Items.Add("Semua")
            .Text = "Semua"
        End With
    End Sub
    ''' <summary>
    ''' Rebuilds the query from the current filter state each time it is called, so the exported
    ''' rows always match what the combos and date pickers show at export time.
    ''' </summary>
    Sub SELECT_Exported()

        Dim Pencet As String = ""
        ' The four branches cover every combination of "Semua" and a specific value in the two
        ' combos, so Pencet is always assigned before DTCreate runs.
        If cboType.Text = "Semua" And cboBKP.Text = "Semua" Then
            ' The upper bound appends T23:59:59 to the end date, so rows from any time on the last
            ' selected day still fall inside BETWEEN.
            Pencet = "SELECT * FROM PPN_Keluaran_Exported " & _
                    "WHERE TGL BETWEEN '" & dtDari.Value.Date.ToString("yyyyMMdd", CultureInfo.InvariantCulture) & "' AND '" & dtSampai.Value.Date.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture) & "T23:59:59' " & _
                    "Order By TGL ASC,[NO.FAKTUR] ASC"

        ElseIf cboType.Text = "Semua" And cboBKP.Text <> "Semua" Then
            ' Doubling each apostrophe keeps typed combo text inside the quoted SQL literal.
            Pencet = "SELECT * FROM PPN_Keluaran_Exported " & _
                    "WHERE BKP='" & cboBKP.Text.Replace("'", "''") & "' AND TGL BETWEEN '" & dtDari.Value.Date.ToString("yyyyMMdd", CultureInfo.InvariantCulture) & "' AND '" & dtSampai.Value.Date.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture) & "T23:59:59' " & _
                    "Order By TGL ASC,[NO.FAKTUR] ASC"

        ElseIf cboType.Text <> "Semua" And cboBKP.Text = "Semua" Then
            Pencet = "SELECT * FROM PPN_Keluaran_Exported " & _
                   "WHERE SalesType='" & cboType.Text.Replace("'", "''") & "' AND TGL BETWEEN '" & dtDari.Value.Date.ToString("yyyyMMdd", CultureInfo.InvariantCulture) & "' AND '" & dtSampai.Value.Date.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture) & "T23:59:59' " & _
                   "Order By TGL ASC,[NO.FAKTUR] ASC"
        ElseIf cboType.Text <> "Semua" And cboBKP.Text <> "Semua" Then
            Pencet = "SELECT * FROM PPN_Keluaran_Exported " & _
                   "WHERE BKP='" & cboBKP.Text.Replace("'", "''") & "' AND SalesType='" & cboType.Text.Replace("'", "''") & "' AND TGL BETWEEN '" & dtDari.Value.Date.ToString("yyyyMMdd", CultureInfo.InvariantCulture) & "' AND '" & dtSampai.Value.Date.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture) & "T23:59:59' " & _
                   "Order By TGL ASC,[NO.FAKTUR] ASC"
        End If

        ' The loaded rows go into the shared GlobalVariable.dtExported, which btnExport_Click
        ' reads next.
        Fungsi.DTCreate(Pencet, GlobalVariable.dtExported)

    End Sub
    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        Dim wait As DialogResult = Me.ExportFolder.ShowDialog
        ' Cancelling the folder dialog skips both the query and the file write.
        If wait = DialogResult.OK Then
            SELECT_Exported()
            Dim pth As String
            Dim myDS As New DataSet
            myDS.Tables.Add(GlobalVariable.dtExported)
            ' The file name is fixed, so every export from the same folder targets "PPN
            ' Keluaran.xls".
            pth = ExportFolder.SelectedPath & "\" & "PPN Keluaran" & ".xls"
            Fungsi.WriteXLSFile(pth, myDS, "PPN Keluaran")
        End If
    End Sub
End Class
