' Builds the output-VAT screen, which previews Crystal Reports over a chosen date range and
' exports e-Faktur CSV files. The load handler sets the range to the current month. Each report
' button loads an .rpt, filters it by that range and pushes header values through GET_PARAMETER
' before binding the viewer. The invoice export first copies the range's PPN_Keluaran_FK rows into
' a snapshot table and loads it along with the PPN_Keluaran_OF lines; CreateCSVFile then writes
' the FK lines for each invoice followed by its OF lines. The counterpart export writes PPN_LT out
' as it is, and both exports first rewrite commas in stored names and addresses because the CSV
' writers do not quote values.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.IO

Public Class R_PPN_Keluaran
    ''' <summary>
    ''' Target file of the current export, set by Export_PPN_Keluaran or Export_PPN_Lawan and read
    ''' by both CSV writers in place of their path argument.
    ''' </summary>
    Dim CSVPath As String
    Dim Customer As String
    Dim NoFaktur As String
    ''' <summary>
    ''' Rows of the invoice export; Export_PPN_Keluaran points it at dtExported after the snapshot
    ''' load.
    ''' </summary>
    Dim dt As New DataTable
    Dim dtLT As DataTable
    ''' <summary>
    ''' Points at dtExported3 during CreateCSVFile so each invoice's OF lines can be selected by
    ''' NoFak.
    ''' </summary>
    Dim dtOF As DataTable
    Dim dtLW As DataTable
    Private cmdLawan As SqlCommand
    Private daLawan As SqlDataAdapter
    ''' <summary>
    ''' Filled with every PPN_LT row by SELECT_Lawan for the counterpart CSV.
    ''' </summary>
    Dim dtLawan As New DataTable
    ''' <summary>
    ''' Adds one discrete value to each named parameter of the loaded report and applies it, so it
    ''' must run after cryRpt.Load, because the fields are looked up by name on the current report
    ''' definition.
    ''' </summary>
    Public Sub GET_PARAMETER()
        'Menampilkan Body
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
        crParameterFieldLocation = crParameterFieldDefinitions("Naper")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = Naper
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Alamat")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = Alamat
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Telpon")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = Telpon
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Dari")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        ' The start is passed as a date with its time at midnight.
        crParameterDiscreteValue.Value = dtDari.Value.Date
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Sampai")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        ' The end is sent as text with 23:59:59 appended so the whole last day falls inside the
        ' range; CStr renders the date part in the current culture's short format.
        crParameterDiscreteValue.Value = CStr(dtSampai.Value.Date) + " 23:59:59"
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

    End Sub

    ''' <summary>
    ''' Loads all PPN_LT rows into dtLawan; a failure is reported through HandleError and leaves
    ''' dtLawan as it was.
    ''' </summary>
    Public Sub SELECT_Lawan()

        Try
            DTCreate("SELECT * FROM PPN_LT", dtLawan)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the PPN_Keluaran_FK_Table snapshot for the selected range, loads it into dtExported
    ''' and sizes the progress bar to its row count, which CreateCSVFile then steps through one row
    ''' at a time. It returns False only when the SELECT INTO fails, and the caller then abandons
    ''' the export.
    ''' </summary>
    Public Function SELECT_PPN_Keluaran_FK() As Boolean
        Dim SqlCommand1 As New SqlClient.SqlCommand
        SqlCommand1.Connection = CONN.Open
        SqlCommand1.CommandType = CommandType.Text

        Try
            ' SELECT INTO needs a target table that does not exist yet, so the previous snapshot
            ' is dropped first; any exception here, such as when there is nothing to drop, is
            ' ignored.
            SqlCommand1.CommandText = "DROP TABLE  [dbo].[PPN_Keluaran_FK_Table]"
            ExecuteNonQuerySafe(SqlCommand1, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
        Catch ex As Exception

        End Try

        Try
            SqlCommand1.CommandText = "SELECT * INTO PPN_Keluaran_FK_Table FROM PPN_Keluaran_FK WHERE TglFaktur Between @Dari " +
                                      "AND @Sampai"
            SqlCommand1.Parameters.AddWithValue("@Dari", dtDari.Value.Date)
            ' The end bound is the last second of the chosen day: adding one day to a midnight
            ' date and subtracting one second gives 23:59:59 of that same date.
            SqlCommand1.Parameters.AddWithValue("@Sampai", dtSampai.Value.Date.AddDays(1).AddSeconds(-1))
            ' Run directly, not through ExecuteNonQuerySafe, so a failure stops the export instead
            ' of leaving the previous snapshot in place.
            SqlCommand1.Connection = CONN.Open
            SqlCommand1.ExecuteNonQuery()
        Catch ex As Exception
            HandleError(ex, SqlCommand1.CommandText, System.Reflection.MethodBase.GetCurrentMethod().Name, True)
            Return False
        Finally
            ' The connection is closed whether the copy succeeded or not.
            CONN.Close()
        End Try

        ' Reads back from the snapshot table rather than the source, so the export covers exactly
        ' the rows just copied.
        DTCreate("SELECT * FROM PPN_Keluaran_FK_Table", dtExported)

        PB.Value = 0
        ' Maximum must equal the row count before CreateCSVFile starts, because it adds one to
        ' Value per row and a ProgressBar throws once Value passes Maximum.
        PB.Maximum = dtExported.Rows.Count
        Return True
    End Function

    ''' <summary>
    ''' Loads every PPN_Keluaran_OF row, with no date filter, into dtExported3; CreateCSVFile later
    ''' picks each invoice's lines from it by NoFak.
    ''' </summary>
    Public Sub SELECT_PPN_Keluaran_OF()

        Try
            DTCreate("SELECT * FROM PPN_Keluaran_OF", dtExported3)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try

    End Sub

    Private Sub Stock_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Fills the MDI parent's height less the ribbon and status strip, with small margins.
        Me.Size = New Size(MDI_Parent.Width - 20, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 40)
        StyleManager.ManagerStyle = My.Settings.Style
        ' Each known style number gets a matching back colour; any other value keeps the designer
        ' colour.
        If My.Settings.Style = 0 Then 'Blue
            Me.BackColor = Color.FromArgb(194, 217, 247)
        ElseIf My.Settings.Style = 1 Then 'Black
            Me.BackColor = Color.FromArgb(202, 205, 214)
        ElseIf My.Settings.Style = 2 Then 'Silver
            Me.BackColor = Color.FromArgb(125, 125, 125)
        ElseIf My.Settings.Style = 3 Then  'Blue2
            Me.BackColor = Color.FromArgb(238, 243, 250)
        ElseIf My.Settings.Style = 4 Then  'Black2
            Me.BackColor = Color.WhiteSmoke
        ElseIf My.Settings.Style = 5 Then 'SilverXP
            Me.BackColor = Color.FromArgb(207, 221, 238)
        ElseIf My.Settings.Style = 6 Then 'Black XP
            Me.BackColor = Color.FromArgb(211, 211, 211)
        ElseIf My.Settings.Style = 7 Then  'BlackMoon
            Me.BackColor = Color.WhiteSmoke
        ElseIf My.Settings.Style = 8 Then  'VS 2010
            Me.BackColor = Color.FromArgb(208, 215, 226)
        ElseIf My.Settings.Style = 9 Then  'VS Metro
            Me.BackColor = Color.White
        End If

        ' A theme name not listed here leaves the background image untouched.
        If My.Settings.Theme = "Silver" Then
            Me.BackgroundImage = My.Resources.Silver
            Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Light Blue" Then
            Me.BackgroundImage = My.Resources.Light_Blue
            Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Green Doted" Then
            Me.BackgroundImage = My.Resources.Green_Doted
            Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Tile
        ElseIf My.Settings.Theme = "Pink" Then
            Me.BackgroundImage = My.Resources.Pink
            Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Yellow" Then
            Me.BackgroundImage = My.Resources.Yellow
            Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Violet" Then
            Me.BackgroundImage = My.Resources.Violet
            Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        ElseIf My.Settings.Theme = "None" Then
            Me.BackgroundImage = Nothing
        End If


        ' The default range is the current calendar month.
        dtDari.Value = GetFirstDayOfMonth(Date.Today.Date)
        dtSampai.Value = GetLastDayOfMonth(Date.Today.Date)
    End Sub

    ''' <summary>
    ''' Writes the e-Faktur invoice CSV to CSVPath, overwriting the strFilePath argument. It writes
    ''' one column-name line and the fixed LT and OF header lines, then for each row of dt an FK
    ''' line, a second line from later columns and every matching OF line. Values are written
    ''' unquoted and nulls become empty fields.
    ''' </summary>
    Public Sub CreateCSVFile(ByVal dt As DataTable, ByVal strFilePath As String)
        ' Lets pending UI messages run before the wait cursor shows; Export_PPN_Keluaran resets
        ' the cursor afterwards.
        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor

        strFilePath = CSVPath
        ' False means any existing file is overwritten.
        Dim sw As New StreamWriter(strFilePath, False)
        Try
        Dim niu As Int32
        Dim fak As Int32
        Dim off As Int32
        Dim ColumnCount As Int32

        'First we will write the headers.
        Dim iColCount As Int32 = dt.Columns.Count
        ' The first line stops 17 columns short of the end: the loop runs from 0 to count minus 18
        ' inclusive, so a 40-column table gives headers for columns 0 to 22, which is 23 names
        ' with a comma after each but the last.
        ColumnCount = iColCount - 18
        For i As Int32 = 0 To ColumnCount Step 1
            sw.Write(dt.Columns(i))
            If i < iColCount - 18 Then
                sw.Write(",")
            End If
        Next
        sw.Write(sw.NewLine)
        sw.Write("LT,NPWP,NAMA,JALAN,BLOK,NOMOR,RT,RW,KECAMATAN,KELURAHAN,KABUPATEN,PROPINSI,KODE_POS,NOMOR_TELEPON")
        sw.Write(sw.NewLine)
        sw.Write("OF,KODE_OBJEK,NAMA,HARGA_SATUAN,JUMLAH_BARANG,HARGA_TOTAL,DISKON,DPP,PPN,TARIF_PPNBM,PPNBM")
        sw.Write(sw.NewLine)
        'Now write all the rows.
        For Each dr As DataRow In dt.Rows
            ' Advances the bar sized by SELECT_PPN_Keluaran_FK.
            PB.Value += 1
            ' Column 21 holds the invoice number used below to find this invoice's OF rows.
            NoFaktur = dr(21)

            ColumnCount = iColCount - 18
            For niu = 0 To ColumnCount Step 1
                If Not Convert.IsDBNull(dr(niu)) Then
                    sw.Write(dr(niu).ToString())
                End If
                If niu < iColCount - 18 Then
                    sw.Write(",")
                End If
            Next
            sw.Write(sw.NewLine)

            ' The second line runs from column 22 to count minus 2, so the table's final column is
            ' not written; with 40 columns that is columns 22 to 38.
            ColumnCount = iColCount - 2
            For fak = 22 To ColumnCount Step 1
                If Not Convert.IsDBNull(dr(fak)) Then
                    sw.Write(dr(fak).ToString())
                End If
                If fak < iColCount - 2 Then
                    sw.Write(",")
                End If
            Next
            sw.Write(sw.NewLine)

            dtOF = dtExported3
            ' Single quotes in the invoice number are doubled so the DataTable filter stays a
            ' valid string literal; only rows whose NoFak equals it are returned.
            Dim rowCount() As DataRow = dtOF.Select("NoFak = '" & Replace(NoFaktur, "'", "''") & "'", "NoFak DESC")
            Dim i As Integer = dtOF.Columns.Count

            For Each dr2 As DataRow In rowCount
                ' Each OF line leaves out the last column of dtExported3, writing columns 0 to
                ' count minus 2.
                ColumnCount = i - 2
                For off = 0 To ColumnCount Step 1
                    If Not Convert.IsDBNull(dr2(off)) Then
                        sw.Write(dr2(off).ToString())
                    End If
                    If off < i - 2 Then
                        sw.Write(",")
                    End If
                Next

                sw.Write(sw.NewLine)
            Next
        Next
        Finally
            ' The writer is closed even when a row throws, so the file handle is released.
            sw.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes dtLW as a plain CSV to CSVPath: a header line with every column name, then every row
    ''' with all its columns, nulls as empty fields and no quoting.
    ''' </summary>
    Public Sub CreateCSVLawan(ByVal dtLW As DataTable, ByVal strFilePath As String)
        strFilePath = CSVPath
        Dim sw As New StreamWriter(strFilePath, False)

        'First we will write the headers.
        Dim iColCount As Int32 = dtLW.Columns.Count
        For i As Int32 = 0 To iColCount - 1
            sw.Write(dtLW.Columns(i))
            If i < iColCount - 1 Then
                sw.Write(",")
            End If
        Next
        sw.Write(sw.NewLine)

        'Now write all the rows.
        For Each dr As DataRow In dtLW.Rows
            For j As Int32 = 0 To iColCount - 1
                If Not Convert.IsDBNull(dr(j)) Then
                    sw.Write(dr(j).ToString())
                End If
                If j < iColCount - 1 Then
                    sw.Write(",")
                End If
            Next
            sw.Write(sw.NewLine)
        Next
        sw.Close()
    End Sub

    ''' <summary>
    ''' Asks for a folder, makes its e-Faktur subfolder, strips commas from stored customer and
    ''' company data, rebuilds and loads the invoice snapshot, then writes PPN Keluaran.csv there.
    ''' Nothing happens when the dialog is cancelled.
    ''' </summary>
    Public Sub Export_PPN_Keluaran()
        Dim DR As DialogResult
        DR = ExportFolder.ShowDialog

        If DR = Windows.Forms.DialogResult.OK Then
            Try
                If Not System.IO.Directory.Exists(ExportFolder.SelectedPath & "\e-Faktur") Then
                    Dim di As System.IO.DirectoryInfo = System.IO.Directory.CreateDirectory(ExportFolder.SelectedPath & "\e-Faktur")
                End If
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try

            'Ganti koma pada Nama dan Alamat Customer
            Try
                Dim SqlCmd As New SqlClient.SqlCommand
                With SqlCmd
                    ' This changes the stored Customer rows, not just the export: commas in names
                    ' become dots and commas in addresses become dashes, so the unquoted CSV
                    ' fields do not split.
                    .CommandText = "UPDATE Customer SET Nama=REPLACE(Nama, ',', '.'),Alamat=REPLACE(Alamat, ',', '-');"
                    ExecuteNonQuerySafe(SqlCmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                End With
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try

            'Ganti koma pada Alamat System
            Try
                Dim SqlCmd As New SqlClient.SqlCommand
                With SqlCmd
                    .CommandText = "UPDATE System SET Alamat=REPLACE(Alamat, ',', '-');"
                    ExecuteNonQuerySafe(SqlCmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                End With
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try

            ' A failed snapshot stops before any file is written, although the data updates above
            ' have already run.
            If Not SELECT_PPN_Keluaran_FK() Then Exit Sub
            SELECT_PPN_Keluaran_OF()
            dt = dtExported

            ' CreateCSVFile ignores its path argument and writes to CSVPath, so this assignment
            ' decides the file.
            CSVPath = ExportFolder.SelectedPath & "\e-Faktur\PPN Keluaran.csv"

            'Send values to createcsvfile void
            CreateCSVFile(dt, Path.GetDirectoryName(CSVPath) & Path.GetFileName(CSVPath))

            MsgBox("Sukses", MsgBoxStyle.Information)
            ' Restores the cursor set by CreateCSVFile.
            Me.Cursor = Cursors.Default

        End If

    End Sub

    ''' <summary>
    ''' Follows the same flow as Export_PPN_Keluaran for the counterpart list: Customer commas are
    ''' replaced while System is left as is, every PPN_LT row is loaded and Lawan Transaksi.csv is
    ''' written. Errors while writing are reported, and the success message still shows.
    ''' </summary>
    Public Sub Export_PPN_Lawan()
        Dim DR As DialogResult
        DR = ExportFolder.ShowDialog

        If DR = Windows.Forms.DialogResult.OK Then
            Try
                If Not System.IO.Directory.Exists(ExportFolder.SelectedPath & "\e-Faktur") Then
                    Dim di As System.IO.DirectoryInfo = System.IO.Directory.CreateDirectory(ExportFolder.SelectedPath & "\e-Faktur")
                End If
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try

            'Ganti koma pada Nama dan Alamat Customer
            Try
                Dim SqlCmd As New SqlClient.SqlCommand
                With SqlCmd
                    .CommandText = "UPDATE Customer SET Nama=REPLACE(Nama, ',', '.'),Alamat=REPLACE(Alamat, ',', '-');"
                    ExecuteNonQuerySafe(SqlCmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                End With
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try

            SELECT_Lawan()
            Try
                dtLW = dtLawan
                CSVPath = ExportFolder.SelectedPath & "\e-Faktur\Lawan Transaksi.csv"

                'Send values to createcsvfile void
                CreateCSVLawan(dtLW, Path.GetDirectoryName(CSVPath) & Path.GetFileName(CSVPath))
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try


            MsgBox("Sukses", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Reloads the base report, filters it to the whole chosen range and sets printer and paper,
    ''' then fills the parameters and logs in before binding it to the viewer.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnList.Click
        cryRpt.Close()
        cryRpt.Load(Application.StartupPath & "\Report\PPN Keluaran.rpt")
        ' The range literal ends at 23:59:59 of the last day so that day's invoices are included;
        ' CStr renders the dates in the current culture.
        cryRpt.RecordSelectionFormula = "{PPN_Keluaran.TglFaktur} IN #" & CStr(dtDari.Value.Date) & "# TO #" & CStr(dtSampai.Value.Date) & " 23:59:59#"

        'Mengatur Ukuran Kertas dan Printer Pada Report
        Dim PO As CrystalDecisions.CrystalReports.Engine.PrintOptions = cryRpt.PrintOptions
        ' A printer that cannot be applied only shows a message, and the report still loads.
        Try
            'Printer Pilihan
            PO.PrinterName = My.Settings.Printer_Faktur
            PO.PaperSize = PaperSize.PaperLetter
            PO.PaperOrientation = PaperOrientation.Portrait
        Catch ex As Exception
            MsgBox("Oops!! Tampilan Laporan Tidak Pas. Silahkan Tentukan 2nd Printer Pada Tools-->Setting-->Peralatan Kasir", MsgBoxStyle.Information)
        End Try
        PO = Nothing
        'Memanggil Module Report
        GET_PARAMETER()
        CrDBLogin()
        'Menampilkan Laporan
        CR.ReportSource = cryRpt
    End Sub

    Private Sub btnLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLayout.Click
        Dim script As New Process
        Dim processInfo As New ProcessStartInfo(Replace(cryRpt.FileName, "rassdk://", ""))
        processInfo.UseShellExecute = True
        processInfo.WindowStyle = ProcessWindowStyle.Normal
        script.StartInfo = processInfo
        script.Start()
    End Sub

    ''' <summary>
    ''' Same steps as btnRefresh_Click with the Gabungan Detail report file.
    ''' </summary>
    Private Sub btnGabunganDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGabunganDetail.Click
        cryRpt.Close()
        cryRpt.Load(Application.StartupPath & "\Report\PPN Keluaran Gabungan Detail.rpt")
        cryRpt.RecordSelectionFormula = "{PPN_Keluaran.TglFaktur} IN #" & CStr(dtDari.Value.Date) & "# TO #" & CStr(dtSampai.Value.Date) & " 23:59:59#"

        'Mengatur Ukuran Kertas dan Printer Pada Report
        Dim PO As CrystalDecisions.CrystalReports.Engine.PrintOptions = cryRpt.PrintOptions
        Try
            'Printer Pilihan
            PO.PrinterName = My.Settings.Printer_Faktur
            PO.PaperSize = PaperSize.PaperLetter
            PO.PaperOrientation = PaperOrientation.Portrait
        Catch ex As Exception
            MsgBox("Oops!! Tampilan Laporan Tidak Pas. Silahkan Tentukan 2nd Printer Pada Tools-->Setting-->Peralatan Kasir", MsgBoxStyle.Information)
        End Try
        PO = Nothing
        'Memanggil Module Report
        GET_PARAMETER()
        CrDBLogin()
        'Menampilkan Laporan
        CR.ReportSource = cryRpt
    End Sub

    ''' <summary>
    ''' Same steps as btnRefresh_Click with the Gabungan report file.
    ''' </summary>
    Private Sub btnGabungan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGabungan.Click
        cryRpt.Close()
        cryRpt.Load(Application.StartupPath & "\Report\PPN Keluaran Gabungan.rpt")
        cryRpt.RecordSelectionFormula = "{PPN_Keluaran.TglFaktur} IN #" & CStr(dtDari.Value.Date) & "# TO #" & CStr(dtSampai.Value.Date) & " 23:59:59#"

        'Mengatur Ukuran Kertas dan Printer Pada Report
        Dim PO As CrystalDecisions.CrystalReports.Engine.PrintOptions = cryRpt.PrintOptions
        Try
            'Printer Pilihan
            PO.PrinterName = My.Settings.Printer_Faktur
            PO.PaperSize = PaperSize.PaperLetter
            PO.PaperOrientation = PaperOrientation.Portrait
        Catch ex As Exception
            MsgBox("Oops!! Tampilan Laporan Tidak Pas. Silahkan Tentukan 2nd Printer Pada Tools-->Setting-->Peralatan Kasir", MsgBoxStyle.Information)
        End Try
        PO = Nothing
        'Memanggil Module Report
        GET_PARAMETER()
        CrDBLogin()
        'Menampilkan Laporan
        CR.ReportSource = cryRpt
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Export_PPN_Keluaran()
    End Sub

    Private Sub btnExportLT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportLT.Click
        Export_PPN_Lawan()
    End Sub

    Private Sub btnExportLain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportLain.Click
        ' Hands the range to the default instance of the other export form, ending at 23:59:59 of
        ' the last day, and shows that form inside the MDI parent.
        With R_PPN_Keluaran_Exported
            .dtDari.Value = dtDari.Value.Date
            ' The text is converted back to a Date on assignment, so the time of day is kept.
            .dtSampai.Value = CStr(dtSampai.Value.Date) + " 23:59:59"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetail.Click

    End Sub

End Class
