' Lists journal detail rows from QJurnal_Detail for the date range in dtDari and dtSampai, in one
' of two modes chosen by the shared Jurnal_Type value: the full journal, or only rows matching a
' keyword. The refresh handler builds strSQLDetail, SELECT_Jurnal_Detail fills the shared dtJurnal
' table, and DGX_Jurnal binds and formats the grid. In journal mode, SUM_DEBET and SUM_KREDIT then
' put the range totals into text boxes. On load, the form fits its height to the parent window,
' applies the saved style and theme, and hides the group the current mode does not use.
Imports System.Data.SqlClient

Public Class Jurnal_Umum
    ''' <summary>
    ''' SELECT_Jurnal_Detail reads this query, so btnRefresh_Click must set it before that call.
    ''' </summary>
    Dim strSQLDetail As String
    Sub SELECT_Jurnal_Detail()
        ' dtJurnal is shared: the grid binds to it, and the search branch checks its row count.
        DTCreate(strSQLDetail, dtJurnal)
    End Sub

    Sub DGX_Jurnal()
        With DGX
            Try
                ' A binding failure is swallowed, so the grid keeps its old source and the
                ' formatting still runs.
                .DataSource = dtJurnal
            Catch
            End Try
        End With
        FORMAT_DGX()
        FORMAT_DGX()
    End Sub

    ''' <summary>
    ''' Columns are styled by position, which assumes the column order of Select * from
    ''' QJurnal_Detail. If there are fewer columns, the first missing index throws, and the catch
    ''' leaves the rest unstyled.
    ''' </summary>
    Sub FORMAT_DGX()
        With Me.DGX
            ' Users cannot edit cells; only code changes them.
            .EditMode = DataGridViewEditMode.EditProgrammatically
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
            Try
                With .Columns(0)
                    .Width = 90
                End With
                With .Columns(1)
                    .Width = 70
                End With
                With .Columns(2)
                    .Visible = False
                End With
                With .Columns(3)
                    .Width = 70
                End With
                With .Columns(4)
                    .Width = 200
                End With
                With .Columns(5)
                    .Width = 100
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    ' With comma grouping and a dot decimal, 1234567.5 shows as 1,234,567.50 and
                    ' 12 as 12.00.
                    .DefaultCellStyle.Format = "###,##0.#0"
                End With
                With .Columns(6)
                    .Width = 100
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .DefaultCellStyle.Format = "###,##0.#0"
                End With
                With .Columns(7)
                    .Width = 240
                End With
            Catch
            End Try
        End With
    End Sub

    Sub SUM_DEBET()
        cmdSumJurnal = New SqlCommand
        With cmdSumJurnal
            ' The date pickers' display text goes straight into the SQL literals, so the
            ' comparison depends on how the server parses that text.
            .CommandText = "Select Sum(Debet) From Jurnal_Detail Where Tanggal BETWEEN '" & dtDari.Text & "' AND '" & dtSampai.Text & "'"
        End With
        Reader = ExecuteReaderSafe(cmdSumJurnal)
        txtSumDebet.Clear()
        Try
            ' The aggregate returns one row. If no rows fall in the range, Sum yields NULL, CDec
            ' throws on DBNull, and the catch shows 0.
            While Reader.Read
                txtSumDebet.Text = Format(CDec(Reader.GetValue(0)), "###,##0.#0")
            End While
        Catch
            txtSumDebet.Text = 0
        End Try

    End Sub

    Sub SUM_KREDIT()
        cmdSumJurnal = New SqlCommand
        With cmdSumJurnal
            ' This mirrors SUM_DEBET but sums the Kredit column over the same range.
            .CommandText = "Select Sum(Kredit) From Jurnal_Detail Where Tanggal BETWEEN '" & dtDari.Text & "' AND '" & dtSampai.Text & "'"
        End With
        Reader = ExecuteReaderSafe(cmdSumJurnal)
        txtSumKredit.Clear()
        Try
            While Reader.Read
                txtSumKredit.Text = Format(CDec(Reader.GetValue(0)), "###,##0.#0")
            End While
        Catch
            txtSumKredit.Text = 0
        End Try

    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Any Jurnal_Type other than these two values leaves the grid unchanged.
        Select Case Jurnal_Type
            Case "Jurnal Umum"
                ' Rows are ordered by No_Trx and then Idx.
                strSQLDetail = "Select * From QJurnal_Detail " & _
                "Where Tanggal BETWEEN '" & dtDari.Text & "' AND '" & dtSampai.Text & "' " & _
                "Order By No_Trx Asc,Idx Asc"
                ' Order matters: the table is filled, then bound, then the totals are read.
                SELECT_Jurnal_Detail()
                DGX_Jurnal()
                SUM_DEBET()
                SUM_KREDIT()
                Exit Sub
            Case "Pencarian Transaksi"
                ' Single quotes are doubled so the keyword stays inside the Like literals, for
                ' example it's becomes it''s.
                Dim strKeyword As String = txtKeyword.Text.Replace("'", "''")
                strSQLDetail = "Select * From QJurnal_Detail " & _
            "Where Tanggal BETWEEN '" & dtDari.Text & "' AND '" & dtSampai.Text & "' And " & _
            "(KodeAkun Like '%" & strKeyword & "%'" & _
            "Or NamaAkun Like '%" & strKeyword & "%' " & _
            "Or Debet Like '%" & strKeyword & "%' " & _
            "Or Kredit Like '%" & strKeyword & "%' " & _
            "Or Keterangan Like '%" & strKeyword & "%') " & _
            "Order By No_Trx Asc,Idx Asc"
                ' The query is always built, but it only runs when a keyword is present. Search
                ' mode never updates the totals.
                If txtKeyword.Text <> "" Then
                    SELECT_Jurnal_Detail()
                    If dtJurnal.Rows.Count > 0 Then
                        DGX_Jurnal()
                    Else
                        MsgBox("Transaksi Yang Mengandung Kata " & txtKeyword.Text & " Tidak Ditemukan", MsgBoxStyle.Information)
                    End If
                Else
                    MsgBox("Masukkan Kata Kunci Pencarian", MsgBoxStyle.Information)
                    txtKeyword.Select()
                    Exit Sub
                End If
        End Select
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub Jurnal_Umum_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The height is capped at the parent's height minus the ribbon, the status strip and a
        ' 30-pixel margin. For example, 800 - 150 - 22 - 30 gives a cap of 598. Width is
        ' unchanged.
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            Me.Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If

        ' Styles 0 to 9 each set a fixed back colour, and any other value keeps the designer
        ' colour. FORMAT_DGX later reuses BackColor for alternating grid rows.
        Me.StyleManager.ManagerStyle = My.Settings.Style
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

        ' A theme name not listed here leaves the current background image in place.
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
        ' Journal mode hides the search group, and search mode hides grpSub.
        Select Case Jurnal_Type
            Case "Jurnal Umum"
                grpSearch.Visible = False
                Exit Sub
            Case "Pencarian Transaksi"
                grpSub.Visible = False
                Exit Sub
        End Select
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' The check uses the grid's row count, not dtJurnal.
        If DGX.RowCount > 0 Then
            ' ReportType is set in shared state before the report form is shown.
            ReportType = "Jurnal Umum"
            With Report_Accounting
                .MdiParent = MDI_Parent
                .Show()
                .Focus()
            End With
        Else
            MsgBox("Tidak Ada Data Untuk Dicetak.", MsgBoxStyle.Information)
        End If
    End Sub
End Class
