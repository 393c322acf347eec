' A report setup form that rebuilds two working journal tables from unposted journal detail rows,
' totals the profit/loss, asset and liability report sums, and then opens the chosen accounting
' report. Refresh runs the deletes, then the copies, then the three sums, and only after that is
' Preview enabled. The sums write into the public fields RL, Aktiva and Passiva, and SUM_Passiva
' reads RL, so RL must be computed first. Preview turns the checked option into ReportType before
' showing the report form; the project report first needs FilterProyek.
Imports System.Data.SqlClient
Public Class Report_Form
  ''' <summary>
  ''' RL holds the profit/loss total from SUM_RL, and SUM_Passiva adds it to liabilities, so it must
  ''' be set before that call. Aktiva and Passiva hold the totals for each balance sheet side.
  ''' </summary>
  Public RL As Double
  Public Aktiva As Double
  Public Passiva As Double
  ''' <summary>
  ''' While this is empty, btnPreview_Click opens the project search form instead of the project
  ''' profit/loss report.
  ''' </summary>
  Public FilterProyek As String = ""

  ''' <summary>
  ''' Empties the working table so COPY_PI can refill it; without this, each refresh would add the
  ''' same rows again.
  ''' </summary>
  Public Sub DEL_PI()
    Dim Command As New SqlCommand

    With Command
      .CommandText = "DELETE FROM Jurnal_PI "

      Try
        ExecuteNonQuerySafe(Command, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
      Catch ex As Exception
        HandleError(ex, "N/A (Handled by Global)", "", True)
      End Try
    End With
  End Sub

  ''' <summary>
  ''' Empties Jurnal_PA before COPY_PA refills it, for the same reason as DEL_PI.
  ''' </summary>
  Public Sub DEL_PA()
    Dim Command As New SqlCommand

    With Command
      .CommandText = "DELETE FROM Jurnal_PA "

      Try
        ExecuteNonQuerySafe(Command, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
      Catch ex As Exception
        HandleError(ex, "N/A (Handled by Global)", "", True)
      End Try
    End With
  End Sub

  Public Sub COPY_PI()
    Dim Command As New SqlCommand

    With Command
      ' Copies unposted detail rows dated within the chosen range. BETWEEN includes both end
      ' dates, so a range of 1 to 31 March takes rows from the 1st and from the 31st.
      .CommandText = "Insert Into Jurnal_PI (No_Trx,Tanggal,Idx,KodeAkun,Debet,Kredit,Keterangan,Project)" & _
                    "SELECT No_Trx,Tanggal,Idx, KodeAkun,Debet, Kredit,Keterangan,Project " & _
                    "FROM Jurnal_Detail " & _
                    "WHERE Posted=0 And Tanggal BETWEEN @Dari AND @Sampai"
      .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
      .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)

      Try
        ExecuteNonQuerySafe(Command, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
      Catch ex As Exception
        HandleError(ex, "N/A (Handled by Global)", "", True)
      End Try
    End With
  End Sub

  Public Sub COPY_PA()
    Dim Command As New SqlCommand

    With Command
      ' Copies unposted rows dated after the end date, leaving out the description and project
      ' columns.
      .CommandText = "Insert Into Jurnal_PA (No_Trx,Tanggal,Idx,KodeAkun,Debet,Kredit)" & _
                     "SELECT No_Trx,Tanggal,Idx, KodeAkun,Debet, Kredit " & _
                     "FROM Jurnal_Detail " & _
                     "WHERE Posted=0 And Tanggal> @Sampai"
      .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)

      Try
        ExecuteNonQuerySafe(Command, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
      Catch ex As Exception
        HandleError(ex, "N/A (Handled by Global)", "", True)
      End Try
    End With
  End Sub

  Public Sub SUM_RL()
    Dim command As New SqlCommand
    With command
      ' An aggregate without GROUP BY yields exactly one row, so the loop runs once; column index
      ' 1 is the Saldo total.
      .CommandText = "Select Sum(Saldo_Awal),Sum(Saldo) From rpt_Neraca_LR"
    End With

    Try
      GlobalVariable.Reader = ExecuteReaderSafe(command)
      While GlobalVariable.Reader.Read
        RL = GlobalVariable.Reader.GetValue(1)
      End While
    Catch ex As Exception
      HandleError(ex, "N/A (Handled by Global)", "", True)
      ' A failed read leaves RL at 0, and SUM_Passiva then adds that 0 to liabilities.
      RL = 0
    End Try
  End Sub

  Public Sub SUM_Aktiva()
    Dim command As New SqlCommand
    With command
      .CommandText = "Select Sum(Saldo_Awal),Sum(Saldo) From rpt_Neraca_Aktiva"
    End With

    Try
      GlobalVariable.Reader = ExecuteReaderSafe(command)
      While GlobalVariable.Reader.Read
        Aktiva = If(GlobalVariable.Reader.IsDBNull(1), 0, GlobalVariable.Reader.GetValue(1))
      End While
    Catch ex As Exception
      ' A null sum (no asset rows) counts as 0 above; a failed query was already reported by
      ' ExecuteReaderSafe, which then returns Nothing.
      If GlobalVariable.Reader IsNot Nothing Then HandleError(ex, "N/A (Handled by Global)", "", True)
      Aktiva = 0
    End Try
  End Sub

  Public Sub SUM_Passiva()
    Dim command As New SqlCommand
    With command
      .CommandText = "Select Sum(Saldo_Awal),Sum(Saldo) From rpt_Neraca_Pasiva"
    End With

    Try
      GlobalVariable.Reader = ExecuteReaderSafe(command)
      While GlobalVariable.Reader.Read
        ' Profit/loss is added to liabilities so the two sides can balance. For example,
        ' liabilities of 800 plus RL of 200 give Passiva 1000, matching Aktiva 1000.
        ' A null sum (no liability rows) counts as 0, so RL is still carried.
        Passiva = If(GlobalVariable.Reader.IsDBNull(1), 0, GlobalVariable.Reader.GetValue(1)) + RL
      End While
    Catch ex As Exception
      If GlobalVariable.Reader IsNot Nothing Then HandleError(ex, "N/A (Handled by Global)", "", True)
      Passiva = 0
    End Try
  End Sub

  Private Sub btnRefresh_Click(sender As System.Object, e As System.EventArgs) Handles btnRefresh.Click

    Progress.Value = 0

    ' Each delete runs before its copy so the tables start empty. SUM_RL must come before
    ' SUM_Passiva because Passiva includes RL.
    DEL_PA()
    Progress.Value += 25
    DEL_PI()
    Progress.Value += 25

    COPY_PA()
    Progress.Value += 25
    COPY_PI()
    Progress.Value += 25

    SUM_RL()
    Progress.Value += 25
    SUM_Aktiva()
    Progress.Value += 25
    SUM_Passiva()
    Progress.Value += 25

   ' Preview stays disabled from load until a refresh has rebuilt the tables and totals.
   btnPreview.Enabled = True
  End Sub

  Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
    Me.Close()
  End Sub

  Private Sub Report_Load(sender As Object, e As System.EventArgs) Handles Me.Load

    ' Caps the form height to the parent's height less the ribbon, the status strip and 30 pixels.
    ' For a parent 900 high with a 150 ribbon and a 25 strip, the cap is 695.
    If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
      Me.Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
    End If

    ' Each style index from 0 to 9 sets a matching back colour; any other value keeps the designer
    ' colour.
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
    ' Theme names not listed keep whatever background image the form already has; only "Green
    ' Doted" tiles its image instead of stretching it.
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

    Tahun = CInt(Format(Date.Today, "yyyy"))
    Bulan = CInt(Format(Date.Today, "MM"))
    ' Defaults the start date to the first day of the current month, built from year, month and
    ' day values.
    dtDari.Value = New Date(Tahun, Bulan, 1)
    dtSampai.Value = Date.Today

    btnPreview.Enabled = False

    ' With the contractor setting off, the division and project profit/loss choices are hidden and
    ' cannot be picked.
    If My.Settings.Kontraktor = False Then
      rdoRL_Divisi.Visible = False
      rdoRL_Project.Visible = False
      rdoRL_Project_All.Visible = False
    End If
  End Sub

  Private Sub btnPreview_Click(sender As System.Object, e As System.EventArgs) Handles btnPreview.Click
    ' Each checked option sets ReportType in turn, so a later check overwrites an earlier one. If
    ' none is checked, ReportType keeps its earlier value.
    If rdoNS.Checked = True Then
      ReportType = "Neraca Saldo"
    End If
    If rdoNH.Checked = True Then
      ReportType = "Neraca Horizontal"
    End If
    If rdoNV.Checked = True Then
      ReportType = "Neraca Vertical"
    End If
    If rdoRL.Checked = True Then
      ReportType = "Rugi Laba"
    End If
    If rdoRLPeriodic.Checked = True Then
      ReportType = "Rugi Laba Periodic"
    End If
    If rdoRL_Chart.Checked = True Then
      ReportType = "Chart Rugi Laba"
    End If
    If rdoRL_Project.Checked = True Then
      ' Without a chosen project, the search form opens with StatusAkun "RL" and the method exits.
      ' The report opens only once FilterProyek is non-empty.
      If FilterProyek = "" Then
        StatusAkun = "RL"
        With Find_Proyek
          .MdiParent = MDI_Parent
          .Show()
          .Focus()
        End With
        Exit Sub
      Else
        ReportType = "Rugi Laba Project"
      End If
    End If
    If rdoRL_Project_All.Checked = True Then
      ReportType = "Rugi Laba Project All"
    End If
    If rdoRL_Divisi.Checked = True Then
      ReportType = "Rugi Laba Divisi"
    End If
    With Report_Accounting
      ' The report form takes the parent's full width, with a fixed height of 567.
      .Size = New Size(MDI_Parent.Width, 567)
      .MdiParent = MDI_Parent
      .Show()
      .Focus()
    End With
  End Sub
End Class
