' Shows the rptCustomer_Tagihan report in the CR viewer for the period held in Dari and Sampai,
' which callers set before the form loads. On load the form sizes itself to the MDI parent and
' picks a background colour from My.Settings.Style. When ReportType is "Tagihan", it then loads
' the report file, filters its rows to that exact period, fills its parameters, logs in and binds
' the report to the viewer. The parameter methods reuse the shared crParameter variables and must
' run after cryRpt.Load, because they look up fields by name in the loaded report. The layout
' button opens the loaded .rpt file in the program registered for it.
Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports System.Globalization

Public Class Report_Global_CR
    ''' <summary>
    ''' Period start, used both in the selection formula and as the Dari report parameter, so it
    ''' must be set before Load runs.
    ''' </summary>
    Public Dari As Date
    Public Sampai As Date
    Private Sub Report_Global_CR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fits the form below the parent's ribbon and above its status strip, leaving a margin of
        ' 20 pixels across and 40 down.
        Me.Size = New Size(MDI_Parent.Width - 20, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 40)
        StyleManager.ManagerStyle = My.Settings.Style
        ' Each style index from 0 to 9 gets its own background, and any other value keeps the
        ' designer colour.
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
        ' Only "Tagihan" is handled, so any other ReportType leaves the viewer without a report.
        Select Case ReportType
            Case "Tagihan"
                ' Closing first releases any report cryRpt already holds before the file is loaded
                ' again.
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptCustomer_Tagihan.rpt")
                ' Both bounds are written with the invariant culture as Crystal DateTime arguments
                ' on a 24-hour clock with no leading zeros, so a time of 14:07:09 ends as 14, 7,
                ' 9. The equality tests keep only rows whose stored period matches both values
                ' exactly, time included.
                cryRpt.RecordSelectionFormula = "{Customer_MultiPayment.Dari} = DateTime(" & Dari.ToString("yyyy, M, d, H, m, s", CultureInfo.InvariantCulture) & ") AND {Customer_MultiPayment.Sampai}= DateTime(" & Sampai.ToString("yyyy, M, d, H, m, s", CultureInfo.InvariantCulture) & ")"
                ' Parameters are filled before the report is bound to CR, so the viewer already
                ' has values for them.
                GET_PARAMETER_DATE()
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
                Try
                    ' If setting the printer fails, the error goes to HandleError, and the report
                    ' stays bound and shown.
                    cryRpt.PrintOptions.PrinterName = My.Settings.Printer_Faktur
                Catch ex As Exception
                    HandleError(ex, "N/A (Handled by Global)", "", True)
                End Try
        End Select
    End Sub
    ''' <summary>
    ''' Looks up a parameter field by name, adds one discrete value to its current values and
    ''' applies them back. The same steps then repeat for Sampai.
    ''' </summary>
    Public Sub GET_PARAMETER_DATE()
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
        crParameterFieldLocation = crParameterFieldDefinitions.Item("Dari")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue()
        crParameterDiscreteValue.Value = Dari
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        crParameterFieldLocation = crParameterFieldDefinitions.Item("Sampai")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue()
        crParameterDiscreteValue.Value = Sampai
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
    End Sub
    ''' <summary>
    ''' Follows the same pattern as GET_PARAMETER_DATE for Naper, Alamat and Telpon, reusing the
    ''' field collection fetched once at the top.
    ''' </summary>
    Public Sub GET_PARAMETER()
        'NAPER
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
        crParameterFieldLocation = crParameterFieldDefinitions.Item("Naper")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue()
        crParameterDiscreteValue.Value = Naper
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        'ALAMAT
        crParameterFieldLocation = crParameterFieldDefinitions.Item("Alamat")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue()
        crParameterDiscreteValue.Value = Alamat
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        'TELPON
        crParameterFieldLocation = crParameterFieldDefinitions.Item("Telpon")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue()
        crParameterDiscreteValue.Value = Telpon
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

    End Sub

    Private Sub btnLayout_Click(sender As Object, e As EventArgs) Handles btnLayout.Click
        Dim proc As New Process
        Dim sinfo As New ProcessStartInfo(Replace(cryRpt.FileName, "rassdk://", ""))
        sinfo.UseShellExecute = True
        sinfo.WindowStyle = ProcessWindowStyle.Normal
        proc.StartInfo = sinfo
        proc.Start()
    End Sub
End Class
