' Builds stock reports on a form. On load it styles the form, fills the Jenis and location pickers
' and starts the Progress form's stock processing. Each report button then reuses the shared
' cryRpt document in the same order: close the previous report, load a .rpt file, set the Naper,
' Alamat and Telpon parameters, build a record selection formula from the checkboxes and combo
' boxes, log in through CrDBLogin, and hand the report to the CR viewer. The layout button opens
' the loaded report file outside the program.
Imports System.Data.OleDb
Imports System.Data
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Public Class R_Stock

    Private strSQLSumStock As String
    Dim cmdJenis As SqlClient.SqlCommand
    Dim daJenis As SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Holds the Jenis rows bound to cboJenis. SELECT_Jenis fills it during load, and cboJenis
    ''' reads its NamaJenis and KodeJenis columns from here.
    ''' </summary>
    Dim dtJenis As New DataTable
    ''' <summary>
    ''' Fills dtStock from the query in strSQLStock through DTCreate. Any exception is passed to
    ''' HandleError instead of reaching the caller.
    ''' </summary>
    Public Sub SELECT_Stock()
        Try
            DTCreate(strSQLStock, dtStock)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    Public Sub SELECT_Jenis()
        Try
            ' Leaves out KodeJenis 1000, so that row can never be picked in cboJenis or placed in
            ' a Jenis filter.
            DTCreate("Select * From Jenis Where KodeJenis<>1000", dtJenis)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Fills three report parameters from the Naper, Alamat and Telpon values. Each one gets the
    ''' field definition by name, takes its current values, adds one new discrete value and applies
    ''' the set. It reads cryRpt.DataDefinition, so it must run after cryRpt.Load, which every
    ''' report button does.
    ''' </summary>
    Public Sub GET_PARAMETER_WITHOUT_DATE()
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
    End Sub

    Public Sub GET_Consignor()
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
        crParameterFieldLocation = crParameterFieldDefinitions.Item("Consignor_Code")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions.Item("Consignor_Name")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
    End Sub

    Private Sub Stock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Fits the form inside the MDI parent's free area. For example, a 1280x800 parent with a
        ' 150-pixel ribbon and a 22-pixel status strip gives 1260 by 588.
        Me.Size = New Size(MDI_Parent.Width - 20, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 40)
        'Style
        StyleManager.ManagerStyle = My.Settings.Style


        ' Style numbers 0 to 9 each pick a back colour. Any other number keeps the designer
        ' colour.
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
        ' Only Green Doted is tiled; the other images are stretched. A theme name not listed here
        ' leaves the current background as it is.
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

        ' The Jenis table must be loaded before binding, because the combo box takes dtJenis as
        ' its data source.
        SELECT_Jenis()
        With cboJenis
            .DataSource = dtJenis
            .DisplayMember = "NamaJenis"
            .ValueMember = "KodeJenis"
            ' Clearing the text means no Jenis appears chosen. The report buttons test for this
            ' empty text before they filter by Jenis.
            .Text = ""
        End With

        With cboLocation
            .DataSource = dtLokasi
            .DisplayMember = "Kode"
            .ValueMember = "Kode"
            ' Location shows and returns the same Kode column. It starts on the saved location,
            ' which matters when the location picker is disabled below.
            .Text = My.Settings.Location
        End With

        ' With these defaults the first report is filtered by the chosen location only, across all
        ' Jenis, using the unempty report variants.
        chkAllLocation.Checked = False
        chkAllJenis.Checked = True
        chkEmpty.Checked = False
        ' In single-location mode the user cannot change or widen the location, so location-based
        ' reports stay on the saved location.
        If My.Settings.MultiLocation = False Then
            cboLocation.Enabled = False
            chkAllLocation.Enabled = False
            btnStock_Without_Location.Enabled = False
        End If
        With Progress
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
            ' Starts stock processing in the Progress form, which is shown as an MDI child after
            ' this form's pickers are set up.
            .Process_Stock(False)
        End With
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Lets pending window messages run before the report is closed and reloaded.
        Application.DoEvents()
        cryRpt.Close()
        ' The empty checkbox only picks which report file is loaded; the selection formula below
        ' is the same for both files.
        If chkEmpty.Checked = True Then
            cryRpt.Load(Application.StartupPath + "\Report\rpt_Stock.rpt")
        Else
            cryRpt.Load(Application.StartupPath + "\Report\rpt_Stock_Unempty.rpt")
        End If

        ' Parameters are set right after loading and before any validation exit. A fresh report
        ' file needs its parameter values before it can be shown.
        GET_PARAMETER_WITHOUT_DATE()
        ' There are three handled combinations. When both "all" boxes are checked, no branch
        ' matches, and the report keeps the selection formula stored in its .rpt file.
        If chkAllLocation.Checked = True And chkAllJenis.Checked = False Then
            If cboJenis.Text = "" Then
                ' The message asks the user to choose a Jenis. Exit Sub returns before CrDBLogin
                ' and before the viewer gets the report, so nothing new is displayed.
                MsgBox("Silahkan Pilih Jenis", MsgBoxStyle.Information) : Exit Sub
            End If
            ' Jenis is placed in the formula unquoted as a number, while Lokasi is quoted as text.
            ' Every branch also keeps only Stocked rows.
            cryRpt.RecordSelectionFormula = "{Lokasi_Stock.Jenis}=" & cboJenis.SelectedValue & " AND {Lokasi_Stock.Stocked}=True"
        ElseIf chkAllLocation.Checked = False And chkAllJenis.Checked = True Then
            cryRpt.RecordSelectionFormula = "{Lokasi_Stock.Lokasi}='" & cboLocation.SelectedValue & "' AND {Lokasi_Stock.Stocked}=True"
        ElseIf chkAllLocation.Checked = False And chkAllJenis.Checked = False Then
            If cboJenis.Text = "" Then
                MsgBox("Silahkan Pilih Jenis", MsgBoxStyle.Information) : Exit Sub
            End If
            ' For example, location "A1" and KodeJenis 5 give {Lokasi_Stock.Lokasi}='A1' AND
            ' {Lokasi_Stock.Jenis}=5 AND {Lokasi_Stock.Stocked}=True.
            cryRpt.RecordSelectionFormula = "{Lokasi_Stock.Lokasi}='" & cboLocation.SelectedValue & "' AND {Lokasi_Stock.Jenis}=" & cboJenis.SelectedValue & " AND {Lokasi_Stock.Stocked}=True"
        End If
        ' Login happens after the formula is set and before the viewer gets the report source, so
        ' the viewer reads data with valid credentials.
        CrDBLogin()
        CR.ReportSource = cryRpt

    End Sub

    Private Sub btnAtur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With Stock_Opname
            .MdiParent = MDI_Parent
            .Show()
        End With
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CR.PrintReport()
    End Sub

    Private Sub btnStock_Awal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStock_Awal.Click
        Application.DoEvents()
        cryRpt.Close()
        ' Opening stock always uses one report file and ignores the empty checkbox. Its filtering
        ' matches the refresh button.
        cryRpt.Load(Application.StartupPath + "\Report\rpt_Stock_Awal.rpt")
        GET_PARAMETER_WITHOUT_DATE()
        If chkAllLocation.Checked = True And chkAllJenis.Checked = False Then
            If cboJenis.Text = "" Then
                MsgBox("Silahkan Pilih Jenis", MsgBoxStyle.Information) : Exit Sub
            End If
            cryRpt.RecordSelectionFormula = "{Lokasi_Stock.Jenis}=" & cboJenis.SelectedValue & " AND {Lokasi_Stock.Stocked}=True"
        ElseIf chkAllLocation.Checked = False And chkAllJenis.Checked = True Then
            cryRpt.RecordSelectionFormula = "{Lokasi_Stock.Lokasi}='" & cboLocation.SelectedValue & "' AND {Lokasi_Stock.Stocked}=True"
        ElseIf chkAllLocation.Checked = False And chkAllJenis.Checked = False Then
            If cboJenis.Text = "" Then
                MsgBox("Silahkan Pilih Jenis", MsgBoxStyle.Information) : Exit Sub
            End If
            cryRpt.RecordSelectionFormula = "{Lokasi_Stock.Lokasi}='" & cboLocation.SelectedValue & "' AND {Lokasi_Stock.Jenis}=" & cboJenis.SelectedValue & " AND {Lokasi_Stock.Stocked}=True"
        End If
        CrDBLogin()
        CR.ReportSource = cryRpt
    End Sub

    Private Sub btnStockFisik_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStockFisik.Click
        Application.DoEvents()
        cryRpt.Close()
        ' Physical stock follows the refresh pattern, with its own pair of empty and unempty
        ' report files.
        If chkEmpty.Checked = True Then
            cryRpt.Load(Application.StartupPath + "\Report\rpt_StockFisik.rpt")
        Else
            cryRpt.Load(Application.StartupPath + "\Report\rpt_StockFisik_Unempty.rpt")
        End If
        GET_PARAMETER_WITHOUT_DATE()
        If chkAllLocation.Checked = True And chkAllJenis.Checked = False Then
            If cboJenis.Text = "" Then
                MsgBox("Silahkan Pilih Jenis", MsgBoxStyle.Information) : Exit Sub
            End If
            cryRpt.RecordSelectionFormula = "{Lokasi_Stock.Jenis}=" & cboJenis.SelectedValue & " AND {Lokasi_Stock.Stocked}=True"
        ElseIf chkAllLocation.Checked = False And chkAllJenis.Checked = True Then
            cryRpt.RecordSelectionFormula = "{Lokasi_Stock.Lokasi}='" & cboLocation.SelectedValue & "' AND {Lokasi_Stock.Stocked}=True"
        ElseIf chkAllLocation.Checked = False And chkAllJenis.Checked = False Then
            If cboJenis.Text = "" Then
                MsgBox("Silahkan Pilih Jenis", MsgBoxStyle.Information) : Exit Sub
            End If
            cryRpt.RecordSelectionFormula = "{Lokasi_Stock.Lokasi}='" & cboLocation.SelectedValue & "' AND {Lokasi_Stock.Jenis}=" & cboJenis.SelectedValue & " AND {Lokasi_Stock.Stocked}=True"
        End If
        CrDBLogin()
        CR.ReportSource = cryRpt
    End Sub

    Private Sub btnStock_Without_Location_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStock_Without_Location.Click
        Application.DoEvents()
        cryRpt.Close()
        ' This report reads the Stock table rather than Lokasi_Stock and ignores the location
        ' controls. Filtering uses only the Jenis and empty checkboxes.
        cryRpt.Load(Application.StartupPath + "\Report\rpt_Stock_AllLocation.rpt")
        GET_PARAMETER_WITHOUT_DATE()
        ' Here the empty checkbox works through the formula instead of a second file: when it is
        ' unchecked, {Stock.Stock}<>0 is added.
        If chkAllJenis.Checked = False And chkEmpty.Checked = True Then
            If cboJenis.Text = "" Then
                MsgBox("Silahkan Pilih Jenis", MsgBoxStyle.Information) : Exit Sub
            End If
            cryRpt.RecordSelectionFormula = "{Stock.Jenis}=" & cboJenis.SelectedValue & " AND {Stock.Stocked}=True"
        ElseIf chkAllJenis.Checked = False And chkEmpty.Checked = False Then
            If cboJenis.Text = "" Then
                MsgBox("Silahkan Pilih Jenis", MsgBoxStyle.Information) : Exit Sub
            End If
            cryRpt.RecordSelectionFormula = "{Stock.Jenis}=" & cboJenis.SelectedValue & " AND {Stock.Stock}<>0 AND {Stock.Stocked}=True"
        ElseIf chkAllJenis.Checked = True And chkEmpty.Checked = False Then
            ' With both boxes checked no branch runs, so the formula saved in the report file
            ' applies.
            cryRpt.RecordSelectionFormula = "{Stock.Stock}<>0 AND {Stock.Stocked}=True"
        End If
        CrDBLogin()
        CR.ReportSource = cryRpt
    End Sub

    Private Sub btnLayout_Click(sender As System.Object, e As System.EventArgs) Handles btnLayout.Click
        Dim Proc As New Process
        Dim SI As New ProcessStartInfo(Replace(cryRpt.FileName, "rassdk://", ""))
        With SI
            .UseShellExecute = True
            .WindowStyle = ProcessWindowStyle.Normal
        End With
        With Proc
            .StartInfo = SI
            .Start()
            ' Disposing only frees this Process object. The program started by the shell keeps
            ' running.
            .Dispose()
        End With
    End Sub
End Class
