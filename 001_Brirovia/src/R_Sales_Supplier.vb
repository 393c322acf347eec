' A Windows form that previews Crystal Reports sales and stock reports for one supplier code in
' txtKode. Each report button follows the same steps: close and reload cryRpt from a .rpt file
' under the Report folder, set its record selection formula, fill its parameters through
' GET_PARAMETER, call CrDBLogin, then assign the report to the viewer CR. cryRpt and the
' crParameter variables are shared state, so GET_PARAMETER and btnLayout always act on whichever
' report was loaded last. On load, the form sizes itself to the parent window, applies the saved
' style and theme, and sets a default date range.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Runtime.InteropServices
Public Class R_Sales_Supplier
    Private CSVPath As String

    ''' <summary>
    ''' Sets five parameters: Naper, Alamat, Telpon, Dari and Sampai. For each one it reads the
    ''' field's current values, adds one discrete value and applies the collection back. Every
    ''' report loaded before this call must define all five names, or Item throws.
    ''' </summary>
    Public Sub GET_PARAMETER()
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
        crParameterFieldLocation = crParameterFieldDefinitions.Item("Naper")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Naper
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions.Item("Alamat")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Alamat
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions.Item("Telpon")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Telpon
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions.Item("Dari")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        ' Only the date part is passed, so the range starts at midnight of the chosen day.
        crParameterDiscreteValue.Value = dtDari.Value.Date
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions.Item("Sampai")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        ' Sampai is passed as text with " 23:59:59" appended, so records from any time on the last
        ' day are included.
        crParameterDiscreteValue.Value = CStr(dtSampai.Value.Date) & " 23:59:59"
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
    End Sub

    Private Sub Stock_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Fits the form inside the parent window. It takes 20 pixels off the width, and takes the
        ' ribbon height, the status strip height and another 40 pixels off the height.
        Me.Size = New Size(MDI_Parent.Width - 20, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 40)
        ' Each saved style value from 0 to 9 below picks a matching back colour. Any other value
        ' keeps the form's existing colour.
        StyleManager.ManagerStyle = CType(My.Settings.Style, DevComponents.DotNetBar.eStyle)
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
        ' Theme names must match exactly. An unmatched name leaves the background image unchanged.
        ' Green Doted tiles its image, and every other image stretches.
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

        ' Default range ends yesterday and starts seven days before that. For example, if today is
        ' the 10th, Sampai is the 9th and Dari is the 2nd.
        dtSampai.Value = DateAdd(DateInterval.Day, -1, Date.Today.Date)
        dtDari.Value = DateAdd(DateInterval.Day, -7, dtSampai.Value.Date)
    End Sub

    Private Sub btnLayout_Click(sender As Object, e As EventArgs) Handles btnLayout.Click
        Dim myProcess As New System.Diagnostics.Process
        Dim myProcessStartInfo As New System.Diagnostics.ProcessStartInfo(Replace(cryRpt.FileName, "rassdk://", ""))
        myProcessStartInfo.UseShellExecute = True
        myProcessStartInfo.WindowStyle = ProcessWindowStyle.Normal
        myProcess.StartInfo = myProcessStartInfo
        myProcess.Start()
    End Sub

    Private Sub btnCari_Click(sender As Object, e As EventArgs) Handles btnCari.Click
        ' Status is set before Show, so the search form receives the "Sales Supplier" label when
        ' it appears.
        With Find_Supplier
            .Status = "Sales Supplier"
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        ' Without a supplier code, only a warning is shown and no report is reloaded.
        If txtKode.Text = "" Then
            MsgBox("Pilih Supplier", vbExclamation)
            Exit Sub
        End If
        ' Closing first releases the previously loaded document, so the same cryRpt object can
        ' load a new file.
        cryRpt.Close()
        cryRpt.Load(Application.StartupPath & "\Report\rptSales_Supplier Sumaries.rpt")
        ' Dates go into Crystal #...# literals, and the end date is stretched to 23:59:59. Single
        ' quotes in the code are doubled so the value stays one string literal; for example, A'B
        ' becomes 'A''B'.
        cryRpt.RecordSelectionFormula = "{Jual_Detail_Consigment.TglFak} IN #" & dtDari.Value.Date & "# TO #" &
            dtSampai.Value.Date & " 23:59:59# AND {Jual_Detail_Consigment.Consignor}='" & Replace(txtKode.Text, "'", "''") & "'"
        With cryRpt.PrintOptions
            ' A failure while setting printer options only shows a message. Parameters, login and
            ' display still go ahead.
            Try
                .PrinterName = My.Settings.Printer_Faktur
                .PaperSize = CrystalDecisions.Shared.PaperSize.PaperLetter
                .PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Portrait
            Catch ex As Exception
                MsgBox("Oops!! Tampilan Laporan Tidak Pas. Silahkan Tentukan 2nd Printer Pada Tools-->Setting-->Peralatan Kasir", vbInformation)
            End Try
        End With
        ' Parameters and login run after Load, so they act on the new report. They also run before
        ' ReportSource is set, so the viewer renders with values already in place.
        GET_PARAMETER()
        CrDBLogin()
        CR.ReportSource = cryRpt
    End Sub

    ''' <summary>
    ''' Same flow as the summary preview, but it loads the detail version of the report.
    ''' </summary>
    Private Sub btnDetail_Click(sender As Object, e As EventArgs) Handles btnDetail.Click
        If txtKode.Text = "" Then
            MsgBox("Pilih Supplier", vbExclamation)
            Exit Sub
        End If
        cryRpt.Close()
        cryRpt.Load(Application.StartupPath & "\Report\rptSales_Supplier Sumaries Detail.rpt")
        cryRpt.RecordSelectionFormula = "{Jual_Detail_Consigment.TglFak} IN #" & dtDari.Value.Date & "# TO #" &
            dtSampai.Value.Date & " 23:59:59# AND {Jual_Detail_Consigment.Consignor}='" & Replace(txtKode.Text, "'", "''") & "'"
        With cryRpt.PrintOptions
            Try
                .PrinterName = My.Settings.Printer_Faktur
                .PaperSize = CrystalDecisions.Shared.PaperSize.PaperLetter
                .PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Portrait
            Catch ex As Exception
                MsgBox("Oops!! Tampilan Laporan Tidak Pas. Silahkan Tentukan 2nd Printer Pada Tools-->Setting-->Peralatan Kasir", vbInformation)
            End Try
        End With
        GET_PARAMETER()
        CrDBLogin()
        CR.ReportSource = cryRpt
    End Sub

    Private Sub txtKode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKode.KeyDown
        ' F5 and Enter both open the supplier search.
        If e.KeyCode = Keys.F5 Then
            btnCari.PerformClick()
        ElseIf e.KeyCode = Keys.Enter Then
            btnCari.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' This stock summary filters only by supplier, with no date range. GET_PARAMETER still sets
    ''' Dari and Sampai, so this report must define those parameters too. Any exception goes to
    ''' HandleError, and the cursor is reset either way.
    ''' </summary>
    Private Sub btnSumariesStock_Click(sender As Object, e As EventArgs) Handles btnSumariesStock.Click
        If txtKode.Text = "" Then
            MsgBox("Pilih Supplier", vbExclamation)
            Exit Sub
        End If
        Try
            cryRpt.Close()
            cryRpt.Load(Application.StartupPath & "\Report\rptSales_Sumaries_Stock2.rpt")
            GET_PARAMETER()
            ' Selection is applied after GET_PARAMETER here. That order is fine because both only
            ' change the loaded report before it is shown.
            cryRpt.RecordSelectionFormula = "{Lokasi_Stock_Sales.Consignor}= '" & Replace(txtKode.Text, "'", "''") & "'"
            CrDBLogin()
            CR.ReportSource = cryRpt
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Call HandleError(ex, "N/A (Handled by Global)", "", True)
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Loads the same stock report as the previous button.
    ''' </summary>
    Private Sub btnSumariesStock2_Click(sender As Object, e As EventArgs) Handles btnSumariesStock2.Click
        If txtKode.Text = "" Then
            MsgBox("Pilih Supplier", vbExclamation)
            Exit Sub
        End If
        Try
            cryRpt.Close()
            cryRpt.Load(Application.StartupPath & "\Report\rptSales_Sumaries_Stock2.rpt")
            GET_PARAMETER()
            ' Adds {@Order} > 0 to the selection. @Order is a formula field defined inside the
            ' report, so only rows where it evaluates above zero are kept.
            cryRpt.RecordSelectionFormula = "{Lokasi_Stock_Sales.Consignor}= '" & Replace(txtKode.Text, "'", "''") & "' And {@Order}> 0"
            CrDBLogin()
            CR.ReportSource = cryRpt
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Call HandleError(ex, "N/A (Handled by Global)", "", True)
            Me.Cursor = Cursors.Default
        End Try
    End Sub
End Class
