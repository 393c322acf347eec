Imports System.Data.SqlClient
Public Class Saldo_Awal
    ''' <summary>
    ''' dtAktiva holds the accounts with CID=1 and is bound to DGXAktiva; dtPassiva on the next line
    ''' plays the same role for CID=2 and DGXPassiva.
    ''' </summary>
    Dim cmdAktiva As New SqlCommand, daAktiva As New SqlDataAdapter, dtAktiva As New DataTable
    Dim cmdPassiva As New SqlCommand, daPassiva As New SqlDataAdapter, dtPassiva As New DataTable

    ''' <summary>
    ''' Aktiva and Passiva hold the latest totals from SUM_Aktiva and SUM_Passiva. Balance is their
    ''' difference from Get_Balance, which FormClosing reads.
    ''' </summary>
    Dim Aktiva As Double
    Dim Passiva As Double
    Dim Balance As Double

    Sub Select_Aktiva()
        ' The column order here (KodeAkun, NamaAkun, Saldo_Awal) is what the index-based code
        ' relies on: Format_DGX_Aktiva and DGX_Aktiva_to_Text read columns 0 to 2 by position.
        DTCreate("Select (KodeAkun),(NamaAkun),(Saldo_Awal) From Akun_Daftar Where CID=1 Order By KodeAkun", dtAktiva)
    End Sub
    Sub DGX_Aktiva()
        With DGXAktiva
            .DataSource = dtAktiva
        End With
    End Sub

    ''' <summary>
    ''' This must run after DGX_Aktiva has set the DataSource, because columns 0 and 2 exist only
    ''' once the grid has generated them from dtAktiva.
    ''' </summary>
    Sub Format_DGX_Aktiva()
        With DGXAktiva
            .Columns(0).Width = 70
            With .Columns(2)
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' The format always shows two decimals with thousands separators, so 1234.5
                ' appears as 1,234.50. The total text boxes use the same pattern, so grid and
                ' totals read alike.
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
        End With
    End Sub

    ''' <summary>
    ''' When no account has CID=1, Sum returns NULL, and Aktiva and txtAktiva show zero.
    ''' </summary>
    Sub SUM_Aktiva()
        Dim cmd As New SqlCommand
        With cmd
            .CommandText = "Select Sum(Saldo_Awal) From Akun_Daftar Where CID=1"
            ' Resetting before the query means that a failed query leaves zero, not the total from
            ' the previous refresh.
            Aktiva = 0
            txtAktiva.Text = Format(CDec(0), "###,##0.#0")
            Try
                Reader = SQL_Safe.ExecuteReaderSafe(cmd)
                While Reader.Read
                    If Not IsDBNull(Reader.GetValue(0)) Then
                        ' The summed value is converted implicitly to Double here, while the text
                        ' box gets a Decimal-formatted copy of the same value.
                        Aktiva = Reader.GetValue(0)
                        txtAktiva.Text = Format(CDec(Reader.GetValue(0)), "###,##0.#0")
                    End If
                End While
            Catch ex As Exception
                If Reader IsNot Nothing Then MsgBox(ex.Message, vbCritical)
            Finally
                ' Closing the shared Reader here, on success or failure, frees it before
                ' SUM_Passiva or the next refresh reuses it.
                If Reader IsNot Nothing Then Reader.Close()
            End Try
        End With
    End Sub

    ''' <summary>
    ''' This order matters: the table is filled, then bound, then formatted, then summed.
    ''' Get_Balance depends on the Aktiva value that this last step sets.
    ''' </summary>
    Sub Get_Aktiva()
        Select_Aktiva()
        DGX_Aktiva()
        Format_DGX_Aktiva()
        SUM_Aktiva()
    End Sub

    Sub DGX_Aktiva_to_Text()
        With Saldo_Update
            ' This copies the clicked row into the text boxes of the default Saldo_Update instance
            ' by column position, before that form is shown.
            .txtKodeAkun.Text = DGXAktiva.Item(0, DGXAktiva.CurrentRow.Index).Value
            .txtNamaAkun.Text = DGXAktiva.Item(1, DGXAktiva.CurrentRow.Index).Value
            .txtAwal.Text = DGXAktiva.Item(2, DGXAktiva.CurrentRow.Index).Value
        End With
    End Sub


    Sub Select_Passiva()
        DTCreate("Select (KodeAkun),(NamaAkun),(Saldo_Awal) From Akun_Daftar Where CID=2 Order By KodeAkun", dtPassiva)
    End Sub
    Sub DGX_Passiva()
        With DGXPassiva
            .DataSource = dtPassiva
        End With
    End Sub

    Sub Format_DGX_Passiva()
        With DGXPassiva
            .Columns(0).Width = 70
            With .Columns(2)
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
        End With
    End Sub

    ''' <summary>
    ''' When no account has CID=2, the same NULL case leaves Passiva and txtPassiva at zero.
    ''' </summary>
    Sub SUM_Passiva()
        Dim cmd As New SqlCommand
        With cmd
            .CommandText = "Select Sum(Saldo_Awal) From Akun_Daftar Where CID=2"
            ' As in SUM_Aktiva, the zero reset makes a failed query show 0.00 instead of a stale
            ' total.
            Passiva = 0
            txtPassiva.Text = Format(CDec(0), "###,##0.#0")
            Try
                Reader = SQL_Safe.ExecuteReaderSafe(cmd)
                While Reader.Read
                    If Not IsDBNull(Reader.GetValue(0)) Then
                        Passiva = Reader.GetValue(0)
                        txtPassiva.Text = Format(CDec(Reader.GetValue(0)), "###,##0.#0")
                    End If
                End While
            Catch ex As Exception
                If Reader IsNot Nothing Then MsgBox(ex.Message, vbCritical)
            Finally
                If Reader IsNot Nothing Then Reader.Close()
            End Try
        End With
    End Sub

    Sub Get_Passiva()
        Select_Passiva()
        DGX_Passiva()
        Format_DGX_Passiva()
        SUM_Passiva()
    End Sub

    Sub DGX_Passiva_to_Text()
        With Saldo_Update
            .txtKodeAkun.Text = DGXPassiva.Item(0, DGXPassiva.CurrentRow.Index).Value
            .txtNamaAkun.Text = DGXPassiva.Item(1, DGXPassiva.CurrentRow.Index).Value
            .txtAwal.Text = DGXPassiva.Item(2, DGXPassiva.CurrentRow.Index).Value
        End With
    End Sub

    Sub Get_Balance()
        ' The test below needs an exact zero, so a difference too small to show still counts. For
        ' example, Aktiva 1000 and Passiva 999.999 give Balance 0.001. That displays as 0.00, yet
        ' the box turns red and FormClosing refuses to close.
        Balance = Aktiva - Passiva
        txtBalance.Text = Format(CDec(Balance), "###,##0.#0")
        If Balance < 0 Or Balance > 0 Then
            txtBalance.BackColor = Color.Red
        Else
            txtBalance.BackColor = Color.Aquamarine
        End If
    End Sub


    ''' <summary>
    ''' The user cannot close the form while it does not balance; closing the program still closes
    ''' it. Balance is whatever the last Get_Balance computed, so edits saved elsewhere count only
    ''' after a refresh.
    ''' </summary>
    Private Sub Saldo_Awal_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing AndAlso (Balance > 0 Or Balance < 0) Then
            MsgBox("Saldo Awal Belum Balance. Form Tidak Bisa Ditutup", vbCritical)
            e.Cancel = True
        End If
    End Sub


    Private Sub Saldo_Awal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' If the form is taller than the MDI parent's height minus the ribbon, the status strip
        ' and 30 more, it is shrunk to that limit. For example, a parent of 800 with a ribbon of
        ' 150 and a status strip of 22 caps the form at 598. The width is kept.
        If Not Me.Size.Height <= MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            Me.Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If

        StyleManager.ManagerStyle = My.Settings.Style
        ' Style values 0 to 9 each pick a back color; any other value leaves the designer color in
        ' place.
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

        ' A theme name that matches none of these branches leaves the background image unchanged.
        ' Only "None" clears it.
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

        ' Both Get methods must run before Get_Balance, because it reads the Aktiva and Passiva
        ' fields that they set.
        Get_Aktiva()
        Get_Passiva()
        Get_Balance()
    End Sub

    Private Sub DGXAktiva_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGXAktiva.CellMouseClick
        ' Without a current row there is nothing to copy; this guard keeps DGX_Aktiva_to_Text from
        ' reading CurrentRow.Index on Nothing.
        If DGXAktiva.CurrentRow Is Nothing Then Exit Sub
        DGX_Aktiva_to_Text()

        ' Saldo_Update opens as an MDI child of MDI_Parent with the row's values already filled
        ' in. Saving there does not update this form until btnRefresh is pressed.
        With Saldo_Update
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub DGXPassiva_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGXPassiva.CellMouseClick
        ' This applies the same guard and hand-off as the Aktiva grid, filling Saldo_Update from
        ' the Passiva row.
        If DGXPassiva.CurrentRow Is Nothing Then Exit Sub
        DGX_Passiva_to_Text()

        With Saldo_Update
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnTree_Click(sender As Object, e As EventArgs) Handles btnTree.Click
        ' This opens the default Account form inside MDI_Parent and brings it to the front.
        With Account
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        ' The sequence is the same as in Load. Rerunning it is the only way changes made through
        ' Saldo_Update reach Balance and so unlock closing.
        Get_Aktiva()
        Get_Passiva()
        Get_Balance()
    End Sub
End Class
