' Builds sales-order reports from Crystal Reports files in the Report folder under the
' application's startup path. The four report buttons follow the same sequence on the shared
' cryRpt object: close it, load a different .rpt file, fill its parameters through GET_PARAMETER,
' set a record selection formula from the delivery-status combo and the date pickers, call
' CrDBLogin, and assign the report to CR.ReportSource. GET_PARAMETER has to run after Load because
' it writes into the newly loaded report's parameter definitions. The layout button opens
' whichever report file is currently loaded.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Public Class R_Sales_Order
    Dim strSQLSumStock As String

    ''' <summary>
    ''' Fills five report parameters, Naper, Alamat, Telpon, Dari and Sampai. Each block looks up
    ''' the named parameter definition, takes its current values, adds one discrete value and
    ''' applies the collection back. The same shared parameter variables are reused from block to
    ''' block. The loaded report must define every one of these parameter names.
    ''' </summary>
    Public Sub GET_PARAMETER()
        'Parameter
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
        ' .Date drops the time part, so the start of the range is midnight of the chosen day.
        crParameterDiscreteValue.Value = dtDari.Value.Date
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Sampai")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        ' The end value is the date's string form with " 23:59:59" appended, so the range covers
        ' the whole last day. Because it is built as text, the result depends on the machine's
        ' date format.
        crParameterDiscreteValue.Value = dtSampai.Value.Date & " 23:59:59"
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
    End Sub

    Private Sub Stock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form fills the parent's client area. For example, a parent of 1024x768 with a
        ' 150-pixel ribbon and a 22-pixel status strip gives 1004x556, because 768 minus 150, 22
        ' and 40 is 556.
        Me.Size = New Size(MDI_Parent.Width - 20, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 40)

        ' Style values 0 to 9 each pick a background colour. These are separate If tests, so only
        ' the one that matches applies. Any other value leaves the designer's colour unchanged.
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

        ' Theme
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

        ' The click handlers compare the combo text with these exact strings. "Tampilkan Semua",
        ' or any text typed by the user, falls through to the date-only filter. The default text
        ' means the first report shows only records with Terkirim = False.
        With cboPengiriman
            .Items.Add("Terkirim")
            .Items.Add("Belum Terkirim")
            .Items.Add("Tampilkan Semua")
            .Text = "Belum Terkirim"
        End With

        ' Only the start date is set here, to the result of GetFirstDayOfMonth for today. The end
        ' date keeps its designer value.
        dtDari.Value = GetFirstDayOfMonth(Date.Today.Date)
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Lets pending window messages run before the report load blocks the UI thread.
        Application.DoEvents()

        ' Closing first means cryRpt holds only the newly loaded file. The later parameter and
        ' formula steps act on that file.
        cryRpt.Close()
        cryRpt.Load(Application.StartupPath & "\Report\rptOrder_Head_Detail.rpt")
        GET_PARAMETER()
        If cboPengiriman.Text = "Belum Terkirim" Then
            ' Builds a Crystal date-range literal, #from# TO #to 23:59:59#, combined with the
            ' delivery flag. The dates are inserted as text, so the formula depends on the
            ' machine's date format, just like the Sampai parameter.
            cryRpt.RecordSelectionFormula = "{Jual_Head_Detail_Order.Terkirim}=False AND {Jual_Head_Detail_Order.TglOrder} IN #" & dtDari.Value.Date & "# TO #" & dtSampai.Value.Date & " 23:59:59#"
        ElseIf cboPengiriman.Text = "Terkirim" Then
            cryRpt.RecordSelectionFormula = "{Jual_Head_Detail_Order.Terkirim}=True AND {Jual_Head_Detail_Order.TglOrder} IN #" & dtDari.Value.Date & "# TO #" & dtSampai.Value.Date & " 23:59:59#"
        Else
            cryRpt.RecordSelectionFormula = "{Jual_Head_Detail_Order.TglOrder} IN #" & dtDari.Value.Date & "# TO #" & dtSampai.Value.Date & " 23:59:59#"
        End If
        ' Runs after the formula is set and before the report is assigned to CR.ReportSource.
        CrDBLogin()
        CR.ReportSource = cryRpt
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CR.PrintReport()
    End Sub

    Private Sub btnProduk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProduk.Click
        Application.DoEvents()

        cryRpt.Close()
        ' Same sequence as the refresh button, but it loads rptOrder_Head_Produk.rpt with the
        ' identical filter.
        cryRpt.Load(Application.StartupPath & "\Report\rptOrder_Head_Produk.rpt")
        GET_PARAMETER()
        If cboPengiriman.Text = "Belum Terkirim" Then
            cryRpt.RecordSelectionFormula = "{Jual_Head_Detail_Order.Terkirim}=False AND {Jual_Head_Detail_Order.TglOrder} IN #" & dtDari.Value.Date & "# TO #" & dtSampai.Value.Date & " 23:59:59#"
        ElseIf cboPengiriman.Text = "Terkirim" Then
            cryRpt.RecordSelectionFormula = "{Jual_Head_Detail_Order.Terkirim}=True AND {Jual_Head_Detail_Order.TglOrder} IN #" & dtDari.Value.Date & "# TO #" & dtSampai.Value.Date & " 23:59:59#"
        Else
            cryRpt.RecordSelectionFormula = "{Jual_Head_Detail_Order.TglOrder} IN #" & dtDari.Value.Date & "# TO #" & dtSampai.Value.Date & " 23:59:59#"
        End If
        CrDBLogin()
        CR.ReportSource = cryRpt
    End Sub

    Private Sub btnProdukSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProdukSum.Click
        Application.DoEvents()

        cryRpt.Close()
        ' Same sequence again, this time loading rptOrder_Head_Produk_Sumaries.rpt.
        cryRpt.Load(Application.StartupPath & "\Report\rptOrder_Head_Produk_Sumaries.rpt")
        GET_PARAMETER()
        If cboPengiriman.Text = "Belum Terkirim" Then
            cryRpt.RecordSelectionFormula = "{Jual_Head_Detail_Order.Terkirim}=False AND {Jual_Head_Detail_Order.TglOrder} IN #" & dtDari.Value.Date & "# TO #" & dtSampai.Value.Date & " 23:59:59#"
        ElseIf cboPengiriman.Text = "Terkirim" Then
            cryRpt.RecordSelectionFormula = "{Jual_Head_Detail_Order.Terkirim}=True AND {Jual_Head_Detail_Order.TglOrder} IN #" & dtDari.Value.Date & "# TO #" & dtSampai.Value.Date & " 23:59:59#"
        Else
            cryRpt.RecordSelectionFormula = "{Jual_Head_Detail_Order.TglOrder} IN #" & dtDari.Value.Date & "# TO #" & dtSampai.Value.Date & " 23:59:59#"
        End If
        CrDBLogin()
        CR.ReportSource = cryRpt
    End Sub

    Private Sub btnLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLayout.Click
        Dim proc As New Process
        Dim proci As ProcessStartInfo = New ProcessStartInfo(Replace(cryRpt.FileName, "rassdk://", ""))
        proci.UseShellExecute = True
        proci.WindowStyle = ProcessWindowStyle.Normal
        proc.StartInfo = proci
        proc.Start()
    End Sub

    Private Sub btnHead_Click(sender As System.Object, e As System.EventArgs) Handles btnHead.Click
        Application.DoEvents()

        cryRpt.Close()
        ' Same sequence, loading rptOrder_Head.rpt. The selection formula and parameters match the
        ' other three buttons.
        cryRpt.Load(Application.StartupPath & "\Report\rptOrder_Head.rpt")
        GET_PARAMETER()
        If cboPengiriman.Text = "Belum Terkirim" Then
            cryRpt.RecordSelectionFormula = "{Jual_Head_Detail_Order.Terkirim}=False AND {Jual_Head_Detail_Order.TglOrder} IN #" & dtDari.Value.Date & "# TO #" & dtSampai.Value.Date & " 23:59:59#"
        ElseIf cboPengiriman.Text = "Terkirim" Then
            cryRpt.RecordSelectionFormula = "{Jual_Head_Detail_Order.Terkirim}=True AND {Jual_Head_Detail_Order.TglOrder} IN #" & dtDari.Value.Date & "# TO #" & dtSampai.Value.Date & " 23:59:59#"
        Else
            cryRpt.RecordSelectionFormula = "{Jual_Head_Detail_Order.TglOrder} IN #" & dtDari.Value.Date & "# TO #" & dtSampai.Value.Date & " 23:59:59#"
        End If
        CrDBLogin()
        CR.ReportSource = cryRpt
    End Sub
End Class
