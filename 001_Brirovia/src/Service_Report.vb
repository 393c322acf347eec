' On load, the form limits its height to fit inside the parent window, applies the saved style and
' a matching background colour, then picks a report file by GlobalVariable.ReportType and shows it
' in the CR viewer. GlobalVariable.ReportType must be set before the form opens, because every
' case reuses the shared GlobalVariable.cryRpt object.
Imports System.Drawing.Printing
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms

Public Class Service_Report
    ''' <summary>
    ''' Despite its name, this handles this form's own Load event, so it runs each time the form
    ''' opens.
    ''' </summary>
    Private Sub Barcode_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The height limit is the parent's height minus its ribbon, its status strip and 30 more.
        ' For example, 900 − 150 − 25 − 30 = 695, so a form 720 high shrinks to 695 and keeps its
        ' width.
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            Me.Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If
        StyleManager.ManagerStyle = My.Settings.Style
        ' Each style value from 0 to 9 sets a fixed background colour, and 4 and 7 share
        ' WhiteSmoke. Any other value keeps the form's existing colour.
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
        ' A report type that matches none of these four cases loads nothing, and the viewer's
        ' source is left unchanged.
        Select Case GlobalVariable.ReportType
            Case "Request"
                ' The shared report object is closed before Load puts a new file into it.
                GlobalVariable.cryRpt.Close()
                GlobalVariable.cryRpt.Load(Application.StartupPath & "\Report\rptService_Request.rpt")
                ' Every case runs Fungsi.CrDBLogin after Load and before Refresh, then assigns the
                ' source and refreshes.
                Call Fungsi.CrDBLogin()
                CR.ReportSource = GlobalVariable.cryRpt
                GlobalVariable.cryRpt.Refresh()
            Case "Service Garansi"
                GlobalVariable.cryRpt.Close()
                GlobalVariable.cryRpt.Load(Application.StartupPath & "\Report\rptService_Garansi.rpt")
                Call Fungsi.CrDBLogin()
                CR.ReportSource = GlobalVariable.cryRpt
                GlobalVariable.cryRpt.Refresh()
            Case "Service"
                GlobalVariable.cryRpt.Close()
                GlobalVariable.cryRpt.Load(Application.StartupPath & "\Report\rptService_Service_List.rpt")
                Call Fungsi.CrDBLogin()
                CR.ReportSource = GlobalVariable.cryRpt
                GlobalVariable.cryRpt.Refresh()
            Case "Garansi"
                GlobalVariable.cryRpt.Close()
                GlobalVariable.cryRpt.Load(Application.StartupPath & "\Report\rptService_Garansi_List.rpt")
                Call Fungsi.CrDBLogin()
                CR.ReportSource = GlobalVariable.cryRpt
                GlobalVariable.cryRpt.Refresh()
        End Select


    End Sub
End Class
