' Shows a cashier journal for a chosen date range in a grid, with a running total, row deletion
' and CSV export. Refreshing fills the shared table dtTemp through SELECT_Jurnal_Kasir, binds it
' to DG and sizes the columns in FORMAT_DG. SUM_DG then queries the total for the same dtDari and
' dtSampai range. Deleting a row removes it by the No_Trx in the first column and reloads. Export
' writes dtTemp, so it reflects the last load.
Imports System.Data.SqlClient
Imports Brirovia.SQL_Safe
Imports System.IO
Imports CrystalDecisions.Shared

Public Class Jurnal_Kasir
    ''' <summary>
    ''' Sums Nominal over the selected range. The end date gets 86399 seconds added, so an end of
    ''' midnight becomes 23:59:59 that day and includes the whole last day.
    ''' </summary>
    Sub SUM_DG()
        cmdSumJurnal = New SqlCommand
        With cmdSumJurnal
            .CommandText = "SELECT SUM(Nominal) FROM Jurnal_Kasir WHERE Tgl_Trx BETWEEN @Dari AND @Sampai"
            .Parameters.AddWithValue("@Dari", Me.dtDari.Value.Date)
            .Parameters.AddWithValue("@Sampai", Me.dtSampai.Value.Date.AddSeconds(86399))
        End With
        Reader = ExecuteReaderSafe(cmdSumJurnal)
        txtTotal.Clear()
        ' SUM returns NULL when no rows match, CDec of DBNull throws, and the Catch then shows 0
        ' instead of a blank.
        Try
            While Reader.Read
                txtTotal.Text = Format(CDec(Reader.GetValue(0)), "###,##0.#0")
            End While
        Catch
            txtTotal.Text = 0
        End Try
    End Sub

    Sub SELECT_Jurnal_Kasir()
        ' Loads the range into dtTemp, ordered by No_Trx. The upper bound carries the time
        ' 23:59:59 so the last day is included, the same as in SUM_DG.
        DTCreate("Select * From Jurnal_Kasir WHERE Tgl_Trx BETWEEN '" & Me.dtDari.Value.Date.ToString("yyyyMMdd", Globalization.CultureInfo.InvariantCulture) & "' AND '" & Me.dtSampai.Value.Date.ToString("yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture) & "T23:59:59' Order By No_Trx ASC", dtTemp)
    End Sub

    ''' <summary>
    ''' Fills dtTemp itself before binding, so callers get fresh data without querying first.
    ''' </summary>
    Sub DG_Jurnal()
        SELECT_Jurnal_Kasir()

        With DG
            .DataSource = dtTemp
        End With

        FORMAT_DG()
    End Sub

    ''' <summary>
    ''' Expects at least eight columns in the order of the Jurnal_Kasir table. Column 5 is treated
    ''' as the amount: right-aligned with two decimals and thousands separators, for example 1234.5
    ''' shows as 1,234.50.
    ''' </summary>
    Sub FORMAT_DG()
        With DG
            .Columns(0).Width = 80
            .Columns(1).Width = 70
            .Columns(2).Width = 80
            .Columns(3).Width = 150
            .Columns(4).Width = 200
            With .Columns(5)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
                .Width = 120
            End With
            .Columns(6).Width = 60
            .Columns(7).Width = 70
        End With
    End Sub

    ''' <summary>
    ''' Uses the grid's current row, so a row must be selected or DG.CurrentRow is Nothing.
    ''' </summary>
    Sub DEL_Jurnal()
        cmdTemp = New SqlCommand
        With cmdTemp
            .CommandText = "DELETE FROM Jurnal_Kasir WHERE No_Trx=@No_Trx"

            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", DG.Item(0, DG.CurrentRow.Index).Value)

            Try
                ' Uploader_INS runs only if the delete did not throw, because both calls share one
                ' Try.
                ExecuteNonQuerySafe(cmdTemp, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                Uploader_INS("Jurnal_Kasir", "No_Trx", DG.Item(0, DG.CurrentRow.Index).Value, "Delete", "", "")
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Resets the range to the first day of the current month through today.
    ''' </summary>
    Sub FIRST_LOAD()
        Me.dtDari.Value = GetFirstDayOfMonth(Date.Today.Date)
        Me.dtSampai.Value = Date.Today.Date
    End Sub

    ''' <summary>
    ''' Writes to the path held in CSVPath, which replaces the strFilePath argument, and overwrites
    ''' any existing file. The first line holds the column names; each row follows, separated by
    ''' commas.
    ''' </summary>
    Public Sub CreateCSVFile(ByVal dt As DataTable, ByVal strFilePath As String)
        strFilePath = CSVPath
        Dim sw As New System.IO.StreamWriter(strFilePath, False)
        Try

        Dim iColCount As Integer = dt.Columns.Count
        For i As Integer = 0 To iColCount - 1
            sw.Write(dt.Columns(i))
            If i < iColCount - 1 Then
                sw.Write(",")
            End If
        Next
        sw.Write(sw.NewLine)

        For Each dr As DataRow In dt.Rows
            For i As Integer = 0 To iColCount - 1
                ' A DBNull value leaves an empty field between commas, so every row keeps the same
                ' column count.
                If Not Convert.IsDBNull(dr(i)) Then
                    sw.Write(CsvField(dr(i).ToString()))
                End If
                If i < iColCount - 1 Then
                    sw.Write(",")
                End If
            Next
            sw.Write(sw.NewLine)
        Next
        Finally
            sw.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Quotes a field only if it contains a comma, a quote, CR or LF, and doubles any inner quotes.
    ''' For example, a"b,c becomes "a""b,c".
    ''' </summary>
    Private Function CsvField(ByVal s As String) As String
        If s.IndexOfAny(New Char() {","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then
            Return """" & s.Replace("""", """""") & """"
        End If
        Return s
    End Function

    Public Sub Export()
        Dim resultDlg As DialogResult
        resultDlg = ExportFolder.ShowDialog()

        If resultDlg = DialogResult.OK Then
            Try
                ' CSVPath is set here before CreateCSVFile runs, and that method reads it. The
                ' file is always named Kas Keluar.csv in the chosen folder.
                CSVPath = ExportFolder.SelectedPath & "\Kas Keluar.csv"
                CreateCSVFile(dtTemp, System.IO.Path.GetDirectoryName(CSVPath) & System.IO.Path.GetFileName(CSVPath))
                MsgBox("Export Data Sukses", MsgBoxStyle.Information)

            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End If
    End Sub

    Private CSVPath As String
    ''' <summary>
    ''' Needs cryRpt loaded first. It fills the Naper, Alamat and Telpon report parameters in turn,
    ''' each with a fresh discrete value applied to that field's current values.
    ''' </summary>
    Sub GET_PARAMETER()
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
        crParameterFieldLocation = crParameterFieldDefinitions.Item("Naper")
        crParameterValues = crParameterFieldLocation.CurrentValues
        'CR Jika tdk rewrite, maka terjadi pendobelan Data
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = Naper
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        '------------Alamat-----------------
        crParameterFieldLocation = crParameterFieldDefinitions.Item("Alamat")
        crParameterValues = crParameterFieldLocation.CurrentValues
        'CR Jika tdk rewrite, maka terjadi pendobelan Data
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = Alamat
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        '------------Telpon-----------------
        crParameterFieldLocation = crParameterFieldDefinitions.Item("Telpon")
        crParameterValues = crParameterFieldLocation.CurrentValues
        'CR Jika tdk rewrite, maka terjadi pendobelan Data
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = Telpon
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
    End Sub


    Private Sub Kas_Keluar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Caps the form height to the MDI parent's height minus its ribbon, status strip and a
        ' 30-pixel margin, so the form fits inside the parent.
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            Me.Size = New System.Drawing.Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If
        ' Style values 0 to 9 each pick a background color; any other value keeps the designer
        ' color.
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

        'Set Back Color sesuai My.Setting.Theme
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

        FIRST_LOAD()
    End Sub

    Private Sub DGJurnal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DG.KeyDown
        If e.KeyCode = Keys.Delete Then
            Msg = MsgBox("Yakin Akan Dihapus.?", MsgBoxStyle.YesNo)

            ' After deleting, the range is reset to the current month before reloading, so a
            ' custom range the user picked is lost.
            If Msg = vbYes Then
                DEL_Jurnal()
                FIRST_LOAD()
                SELECT_Jurnal_Kasir()
                DG_Jurnal()
                FORMAT_DG()
                SUM_DG()
            End If
        End If
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' The grid is reloaded before the total, and both use the current date range, so the total
        ' matches the rows shown.
        SELECT_Jurnal_Kasir()
        DG_Jurnal()
        FORMAT_DG()
        SUM_DG()
    End Sub

    ''' <summary>
    ''' The Print button exports to CSV rather than printing a report.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Export()
    End Sub
End Class
