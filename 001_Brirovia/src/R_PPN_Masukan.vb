' Defines a form for the input VAT (PPN Masukan) report and the e-Faktur CSV exports, driven by
' the dtDari/dtSampai date range. Preview loads the shared Crystal report in
' GlobalVariable.cryRpt, sets its record filter and printer, then GET_PARAMETER fills its
' parameters before it is bound to the viewer. Each export asks for a folder, ensures an e-Faktur
' subfolder, rewrites commas to dots in the source table, loads rows into the shared
' GlobalVariable.dtExported through a SELECT_ method, and writes them with a CSV writer. The CSV
' writers read the target path from the CSVPath field, so each export sets it before writing.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data
Imports System.Data.SqlClient
Imports GenCode128
Imports System.IO

Public Class R_PPN_Masukan

    ''' <summary>
    ''' Full path of the CSV being written; set by Export_Barang or Export_PPN_Masukan just before
    ''' they call a CSV writer, which opens this path.
    ''' </summary>
    Private CSVPath As String
    ''' <summary>
    ''' Fills the report parameters Naper, Alamat, Telpon, Dari and Sampai, so the loaded report
    ''' must define all five names. Each block takes the parameter's current values, adds one
    ''' discrete value and applies it; btnRefresh_Click reloads the report first, so each parameter
    ''' starts from a fresh report.
    ''' </summary>
    Sub GET_PARAMETER()
        GlobalVariable.crParameterFieldDefinitions = GlobalVariable.cryRpt.DataDefinition.ParameterFields
        GlobalVariable.crParameterFieldLocation = GlobalVariable.crParameterFieldDefinitions("Naper")
        GlobalVariable.crParameterValues = GlobalVariable.crParameterFieldLocation.CurrentValues
        GlobalVariable.crParameterDiscreteValue = New ParameterDiscreteValue()
        GlobalVariable.crParameterDiscreteValue.Value = GlobalVariable.Naper
        GlobalVariable.crParameterValues.Add(GlobalVariable.crParameterDiscreteValue)
        GlobalVariable.crParameterFieldLocation.ApplyCurrentValues(GlobalVariable.crParameterValues)

        GlobalVariable.crParameterFieldLocation = GlobalVariable.crParameterFieldDefinitions("Alamat")
        GlobalVariable.crParameterValues = GlobalVariable.crParameterFieldLocation.CurrentValues
        GlobalVariable.crParameterDiscreteValue = New ParameterDiscreteValue()
        GlobalVariable.crParameterDiscreteValue.Value = GlobalVariable.Alamat
        GlobalVariable.crParameterValues.Add(GlobalVariable.crParameterDiscreteValue)
        GlobalVariable.crParameterFieldLocation.ApplyCurrentValues(GlobalVariable.crParameterValues)

        GlobalVariable.crParameterFieldLocation = GlobalVariable.crParameterFieldDefinitions("Telpon")
        GlobalVariable.crParameterValues = GlobalVariable.crParameterFieldLocation.CurrentValues
        GlobalVariable.crParameterDiscreteValue = New ParameterDiscreteValue()
        GlobalVariable.crParameterDiscreteValue.Value = GlobalVariable.Telpon
        GlobalVariable.crParameterValues.Add(GlobalVariable.crParameterDiscreteValue)
        GlobalVariable.crParameterFieldLocation.ApplyCurrentValues(GlobalVariable.crParameterValues)

        GlobalVariable.crParameterFieldLocation = GlobalVariable.crParameterFieldDefinitions("Dari")
        GlobalVariable.crParameterValues = GlobalVariable.crParameterFieldLocation.CurrentValues
        GlobalVariable.crParameterDiscreteValue = New ParameterDiscreteValue()
        GlobalVariable.crParameterDiscreteValue.Value = dtDari.Value.Date
        GlobalVariable.crParameterValues.Add(GlobalVariable.crParameterDiscreteValue)
        GlobalVariable.crParameterFieldLocation.ApplyCurrentValues(GlobalVariable.crParameterValues)

        GlobalVariable.crParameterFieldLocation = GlobalVariable.crParameterFieldDefinitions("Sampai")
        GlobalVariable.crParameterValues = GlobalVariable.crParameterFieldLocation.CurrentValues
        GlobalVariable.crParameterDiscreteValue = New ParameterDiscreteValue()
        ' Sent as text with 23:59:59 appended, so the printed upper bound covers the whole last
        ' day rather than stopping at its midnight.
        GlobalVariable.crParameterDiscreteValue.Value = CStr(dtSampai.Value.Date) & " 23:59:59"
        GlobalVariable.crParameterValues.Add(GlobalVariable.crParameterDiscreteValue)
        GlobalVariable.crParameterFieldLocation.ApplyCurrentValues(GlobalVariable.crParameterValues)
    End Sub

    Sub SELECT_Barang()
        Try
            ' Only items with BKP=1 are exported; the three columns become KODE_OBJEK, NAMA and
            ' HARGA_SATUAN after the OB prefix that CreateCSVBarang adds.
            Dim strQuery As String = "SELECT Kode,Nama,Harga FROM Barang WHERE BKP=1"
            ' The result lands in the shared GlobalVariable.dtExported, which Export_Barang reads
            ' right after this call. A new table keeps no columns or rows of an earlier export.
            GlobalVariable.dtExported = New DataTable
            Fungsi.DTCreate(strQuery, GlobalVariable.dtExported)
        Catch ex As Exception
            Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    Sub SELECT_PPN_Masukan()
        Try
            ' Filters TglFaktur from the start of dtDari through 23:59:59 of dtSampai so faktur
            ' dated on the last day are included; the two bounds are written as text with the
            ' invariant culture.
            Dim strQuery As String = "SELECT [FM]" & _
                                    ",[KD_JENIS_TRANSAKSI]" & _
                                    ",[FG_PENGGANTI]" & _
                                    ",[NOMOR_FAKTUR]" & _
                                    ",[MASA_PAJAK]" & _
                                    ",[TAHUN_PAJAK]" & _
                                    ",[TANGGAL_FAKTUR]" & _
                                    ",[NPWP]" & _
                                    ",[Nama]" & _
                                    ",[ALAMAT_LENGKAP]" & _
                                    ",[JUMLAH_DPP]" & _
                                    ",[JUMLAH_PPN]" & _
                                    ",[JUMLAH_PPNBM]" & _
                                    ",[IS_CREDITABLE] " & _
                                    "FROM PPN_Masukan_CSV " & _
                                    "WHERE TglFaktur Between '" & _
                                    dtDari.Value.Date.ToString("yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture) & _
                                    "' AND '" & _
                                    dtSampai.Value.Date.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "T23:59:59'"
            ' A fresh table is used here for the same reason as in SELECT_Barang, so a failed
            ' query leaves it with no columns.
            GlobalVariable.dtExported = New DataTable
            Fungsi.DTCreate(strQuery, GlobalVariable.dtExported)
        Catch ex As Exception
            Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the fixed e-Faktur item header, then one line per row with OB prepended. For a row
    ''' (A01, Pen, 2500) the line is OB,A01,Pen,2500; a null value leaves an empty field, as in
    ''' OB,A01,,2500. Fields are not quoted, so commas in values would shift columns, which is why
    ''' Export_Barang replaces them first.
    ''' </summary>
    Sub CreateCSVBarang(ByVal dt As DataTable, ByVal strFilePath As String)
        strFilePath = CSVPath
        ' False overwrites any existing file at this path instead of appending to it.
        Using sw As StreamWriter = New StreamWriter(strFilePath, False)
        Dim iColCount As Integer = dt.Columns.Count
        sw.Write("OB,KODE_OBJEK,NAMA,HARGA_SATUAN")
        sw.Write(sw.NewLine)
        For Each dr As DataRow In dt.Rows
            sw.Write("OB,")
            For i As Integer = 0 To iColCount - 1
                If Not Convert.IsDBNull(dr(i)) Then
                    sw.Write(dr(i).ToString())
                End If
                If i < iColCount - 1 Then
                    sw.Write(",")
                End If
            Next
            sw.Write(sw.NewLine)
        Next
        End Using
    End Sub

    ''' <summary>
    ''' Writes a header line built from the column names, then each row with values separated by
    ''' commas and nulls left empty. The column order is the order of the SELECT list in
    ''' SELECT_PPN_Masukan.
    ''' </summary>
    Sub CreateCSVFile(ByVal dt As DataTable, ByVal strFilePath As String)
        strFilePath = CSVPath
        Using sw As StreamWriter = New StreamWriter(strFilePath, False)
        Dim iColCount As Integer = dt.Columns.Count
        For i As Integer = 0 To iColCount - 1
            ' Writing a DataColumn writes its string form, which is the column name for these
            ' query columns.
            sw.Write(dt.Columns(i))
            If i < iColCount - 1 Then
                sw.Write(",")
            End If
        Next
        sw.Write(sw.NewLine)
        For Each dr As DataRow In dt.Rows
            For i As Integer = 0 To iColCount - 1
                If Not Convert.IsDBNull(dr(i)) Then
                    sw.Write(dr(i).ToString())
                End If
                If i < iColCount - 1 Then
                    sw.Write(",")
                End If
            Next
            sw.Write(sw.NewLine)
        Next
        End Using
    End Sub

    ''' <summary>
    ''' Runs only when the folder dialog returns OK. bSukses is cleared when the folder cannot be
    ''' created, the select returns no columns or the CSV write fails, and the success box appears
    ''' only if none of these happened.
    ''' </summary>
    Sub Export_Barang()
        Dim result As DialogResult = ExportFolder.ShowDialog()
        If result = DialogResult.OK Then
            Dim bSukses As Boolean = True
            Try
                If (Not System.IO.Directory.Exists(ExportFolder.SelectedPath + "\e-Faktur")) Then
                    Dim di As DirectoryInfo = Directory.CreateDirectory(ExportFolder.SelectedPath + "\e-Faktur")
                End If
            Catch ex As Exception
                bSukses = False
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
            Dim tb As New DataTable
            Dim Command As New SqlCommand

            With Command
                ' Changes the stored item names permanently, so the unquoted CSV written later
                ' keeps four fields per line. A failure here is reported but does not clear
                ' bSukses.
                .CommandText = ("UPDATE Barang SET Nama=REPLACE(Nama, ',', '.');")
            End With

            Try
                SQL_Safe.ExecuteNonQuerySafe(Command, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try

            ' Must run after the UPDATE so that the exported names already have their commas
            ' replaced.
            SELECT_Barang()
            ' A failed select leaves the new table without columns.
            If GlobalVariable.dtExported.Columns.Count = 0 Then bSukses = False

            Try
                tb = GlobalVariable.dtExported
                ' CSVPath has to be set before CreateCSVBarang, because the writer opens this
                ' field's path.
                CSVPath = ExportFolder.SelectedPath + "\e-Faktur\" + "Barang" + ".csv"

                CreateCSVBarang(tb, Path.GetDirectoryName(CSVPath) + _
                                  Path.GetFileName(CSVPath))
            Catch ex As Exception
                bSukses = False
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
            If bSukses Then MsgBox("Sukses", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Follows the same steps as Export_Barang, but for the PPN_Masukan_CSV query and with the
    ''' column names as the header line.
    ''' </summary>
    Sub Export_PPN_Masukan()
        Dim result As DialogResult = ExportFolder.ShowDialog()
        If result = DialogResult.OK Then
            Dim bSukses As Boolean = True
            Try
                If (Not System.IO.Directory.Exists(ExportFolder.SelectedPath + "\e-Faktur")) Then
                    Dim di As DirectoryInfo = Directory.CreateDirectory(ExportFolder.SelectedPath + "\e-Faktur")
                End If
            Catch ex As Exception
                bSukses = False
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
            Try
                Dim Command As New SqlCommand

                With Command
                    ' Replaces commas in the supplier name and address in the database so that,
                    ' where these columns come from Supplier, they do not add extra fields to the
                    ' unquoted CSV.
                    .CommandText = "UPDATE Supplier SET Nama=REPLACE(Nama, ',', '.'),Alamat=REPLACE(Alamat, ',', '.');"
                End With

                SQL_Safe.ExecuteNonQuerySafe(Command, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
            Dim tb As New DataTable
            SELECT_PPN_Masukan()
            ' No columns means SELECT_PPN_Masukan failed; an empty result that still has columns
            ' counts as success and writes a header-only file.
            If GlobalVariable.dtExported.Columns.Count = 0 Then bSukses = False

            Try
                tb = GlobalVariable.dtExported
                ' Set before CreateCSVFile, which writes to CSVPath.
                CSVPath = ExportFolder.SelectedPath + "\e-Faktur\" + "PPN Masukan" + ".csv"

                CreateCSVFile(tb, Path.GetDirectoryName(CSVPath) + _
                                  Path.GetFileName(CSVPath))
            Catch ex As Exception
                bSukses = False
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
            If bSukses Then MsgBox("Sukses", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Sizes the form to the MDI parent minus ribbon, status strip and a margin; with a parent 1000
    ''' wide the form is 980 wide. Then it applies the saved style colour and theme image and
    ''' defaults the range to the current month.
    ''' </summary>
    Private Sub Stock_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Size = New Size(MDI_Parent.Width - 20, (MDI_Parent.Height - MDI_Parent.ribbonControl.Height) - MDI_Parent.StatusStrip.Height - 40)

        ' Each style number gets its own back colour below; a number outside 0 to 9 keeps the
        ' designer colour.
        StyleManager.ManagerStyle = My.Settings.Style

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

        ' A theme name not listed keeps the designer's background image, while None removes it.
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
        ' The range runs from the first to the last day of today's month, so a preview or export
        ' without changes covers the whole current month.
        dtDari.Value = Fungsi.GetFirstDayOfMonth(DateTime.Today.Date)
        dtSampai.Value = Fungsi.GetLastDayOfMonth(DateTime.Today.Date)
    End Sub

    ''' <summary>
    ''' Closes the previous report before loading so the shared report object does not keep the old
    ''' file, filter or parameters.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        GlobalVariable.cryRpt.Close()
        '--report PPN Masukan
        GlobalVariable.cryRpt.Load(Application.StartupPath & "\Report\PPN Masukan.rpt")
        ' The dates are joined into the formula as text in the current culture's format; the upper
        ' bound adds 23:59:59 so the last day is included.
        GlobalVariable.cryRpt.RecordSelectionFormula = "{PPN_Masukan.TglFaktur} IN #" & dtDari.Value.Date & "# TO #" & dtSampai.Value.Date & " 23:59:59#"

        Dim ops As PrintOptions = GlobalVariable.cryRpt.PrintOptions
        ' A printer name that cannot be applied shows a hint to set the second printer, and the
        ' preview still goes on with the default settings.
        Try
            ops.PrinterName = My.Settings.Printer_Faktur
            ops.PaperSize = PaperSize.PaperLetter
            ops.PaperOrientation = PaperOrientation.Portrait
        Catch ex As Exception
            MsgBox("Oops!! Tampilan Laporan Tidak Pas. Silahkan Tentukan 2nd Printer Pada Tools-->Setting-->Peralatan Kasir", MsgBoxStyle.Information)
        End Try
        ops = Nothing

        ' Parameters and database login must be set after Load, because loading replaces the
        ' report definition; binding to the viewer comes last so it renders with both.
        GET_PARAMETER()
        Fungsi.CrDBLogin()
        CR.ReportSource = GlobalVariable.cryRpt
    End Sub

    Private Sub btnLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLayout.Click
        Dim proc As New Process
        Dim info As New ProcessStartInfo(Replace(GlobalVariable.cryRpt.FileName, "rassdk://", ""))
        info.UseShellExecute = True
        info.WindowStyle = ProcessWindowStyle.Normal
        proc.StartInfo = info
        proc.Start()
    End Sub

    Private Sub btnExportBarang_Click(sender As Object, e As EventArgs) Handles btnExportBarang.Click
        Export_Barang()
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        Export_PPN_Masukan()

    End Sub

End Class
