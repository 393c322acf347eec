' Shows sales reports built with Crystal Reports in a form sized to fit its MDI parent and styled
' from user settings. Each of the three buttons loads one of three .rpt layouts into the shared
' cryRpt, fills its parameters with GET_PARAMETER, and restricts records to the picked invoice
' date range on JualHead.TglFaktur before handing the report to CR. The steps always run in the
' same order: close, load, set parameters, set the selection formula, call CrDBLogin, then assign
' the source. Parameters must be set after Load, because their definitions come from whichever
' report is loaded.
Imports CrystalDecisions.Shared
Imports System.Data.OleDb
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Public Class R_Sales_CaraBayar
  ''' <summary>
  ''' Sets the five report parameters Naper, Alamat, Telpon, Dari and Sampai, using the shared
  ''' crParameter variables. Each block takes the field's current values, adds one new discrete
  ''' value and applies the collection back to the field.
  ''' </summary>
  Sub GET_PARAMETER()
    crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
    'Naper
    crParameterFieldLocation = crParameterFieldDefinitions("Naper")
    crParameterValues = crParameterFieldLocation.CurrentValues
    crParameterDiscreteValue = New ParameterDiscreteValue()
    crParameterDiscreteValue.Value = Naper
    crParameterValues.Add(crParameterDiscreteValue)
    crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
    'Alamat
    crParameterFieldLocation = crParameterFieldDefinitions("Alamat")
    crParameterValues = crParameterFieldLocation.CurrentValues
    crParameterDiscreteValue = New ParameterDiscreteValue()
    crParameterDiscreteValue.Value = Alamat
    crParameterValues.Add(crParameterDiscreteValue)
    crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
    'Telpon
    crParameterFieldLocation = crParameterFieldDefinitions("Telpon")
    crParameterValues = crParameterFieldLocation.CurrentValues
    crParameterDiscreteValue = New ParameterDiscreteValue()
    crParameterDiscreteValue.Value = Telpon
    crParameterValues.Add(crParameterDiscreteValue)
    crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
    'Dari
    crParameterFieldLocation = crParameterFieldDefinitions("Dari")
    crParameterValues = crParameterFieldLocation.CurrentValues
    crParameterDiscreteValue = New ParameterDiscreteValue()
    ' Taking .Date drops the time, so the range starts at midnight of the chosen day.
    crParameterDiscreteValue.Value = dtDari.Value.Date
    crParameterValues.Add(crParameterDiscreteValue)
    crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
    'Sampai
    crParameterFieldLocation = crParameterFieldDefinitions("Sampai")
    crParameterValues = crParameterFieldLocation.CurrentValues
    crParameterDiscreteValue = New ParameterDiscreteValue()
    ' The end value is a string made of the date text plus " 23:59:59", so it covers the whole
    ' last day; the date's text form follows the current culture.
    crParameterDiscreteValue.Value = dtSampai.Value.Date & " 23:59:59"
    crParameterValues.Add(crParameterDiscreteValue)
    crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
  End Sub

  Private Sub Stock_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    ' For example, a 1000×800 parent with a 150-pixel ribbon and a 22-pixel status strip gives
    ' 980×588.
    Me.Size = New System.Drawing.Size(My.Forms.MDI_Parent.Width - 20, (My.Forms.MDI_Parent.Height - My.Forms.MDI_Parent.ribbonControl.Height) - My.Forms.MDI_Parent.StatusStrip.Height - 40)

    ' Style indexes 0 to 9 each pick a back color; any other value keeps the form's existing
    ' color.
    StyleManager.ManagerStyle = CType(My.Settings.Style, eStyle)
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

    ' "Green Doted" is tiled and the other images are stretched; "None" clears the image, and an
    ' unlisted theme name leaves it unchanged.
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
  End Sub

  Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
    ' Lets pending UI messages run before the slower report load.
    System.Windows.Forms.Application.DoEvents()
    ' Closing first releases the report loaded by an earlier click, so each click starts from a
    ' fresh file.
    cryRpt.Close()
    cryRpt.Load(Application.StartupPath & "\Report\rptSales_CaraBayar.rpt")
    GET_PARAMETER()
    ' Repeats the parameter date range as Crystal date literals between # marks, with the end
    ' again pushed to 23:59:59.
    cryRpt.RecordSelectionFormula = "{JualHead.TglFaktur} IN #" & dtDari.Value.Date & "# TO #" & dtSampai.Value.Date & " 23:59:59#"
    CrDBLogin()
    CR.ReportSource = cryRpt
  End Sub

  Private Sub btnLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLayout.Click
    Dim p As New System.Diagnostics.Process
    Dim s As New ProcessStartInfo(Replace(cryRpt.FileName, "rassdk://", ""))
    s.UseShellExecute = True
    s.WindowStyle = ProcessWindowStyle.Normal
    p.StartInfo = s
    p.Start()
  End Sub

  Private Sub btnGroupbyCard_Click(sender As Object, e As EventArgs) Handles btnGroupbyCard.Click
    Application.DoEvents()
    cryRpt.Close()
    ' This second layout uses the same parameters and adds a filter on CardDetail.Nominal.
    cryRpt.Load(Application.StartupPath & "\Report\rptSales_CaraBayar2.rpt")
    GET_PARAMETER()
    ' The extra condition keeps only rows with a card amount above zero.
    cryRpt.RecordSelectionFormula = "{JualHead.TglFaktur} IN #" & dtDari.Value.Date & "# TO #" & dtSampai.Value.Date & " 23:59:59# AND {CardDetail.Nominal}>0"
    CrDBLogin()
    CR.ReportSource = cryRpt
  End Sub

  Private Sub btnCardTypeSum_Click(sender As Object, e As EventArgs) Handles btnCardTypeSum.Click
    Application.DoEvents()
    cryRpt.Close()
    ' This third layout uses the same date and card amount filter as the second.
    cryRpt.Load(Application.StartupPath & "\Report\rptSales_CaraBayar3.rpt")
    GET_PARAMETER()
    cryRpt.RecordSelectionFormula = "{JualHead.TglFaktur} IN #" & dtDari.Value.Date & "# TO #" & dtSampai.Value.Date & " 23:59:59# AND {CardDetail.Nominal}>0"
    CrDBLogin()
    CR.ReportSource = cryRpt
  End Sub
End Class
