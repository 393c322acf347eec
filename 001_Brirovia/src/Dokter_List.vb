''' <summary>
''' A doctor lookup form that lists rows from the Dokter tables, always skipping code '000', in the
''' grid DGX, and refilters them as the user types a name or a code. Each filter handler rewrites
''' the shared query string strSQLDokter, then calls SELECT_Dokter, DGX_Dokter and FORMAT_DGX in
''' that order, because the binding and column widths rely on the freshly filled "MDT_Dokter" table.
''' Left-clicking a non-empty grid opens a context menu whose edit item passes the selected row's
''' code to the Dokter form. Closing the form sets the list states of Piutang_List and Sales_List
''' back to "Show All".
''' </summary>
Public Class Dokter_List

    ''' <summary>
    ''' Runs whatever query strSQLDokter currently holds. Clearing dsDokter first stops rows from an
    ''' earlier search piling up. On any error it shows a message and closes the connection, so the
    ''' grid may show an empty or partial result.
    ''' </summary>
    Public Sub SELECT_Dokter()
        Try
            cmdDokter = New SqlClient.SqlCommand
            cmdDokter.Connection = CONN.Open
            cmdDokter.CommandType = CommandType.Text
            cmdDokter.CommandText = strSQLDokter
            daDokter = New SqlClient.SqlDataAdapter(cmdDokter)
            dsDokter.Clear()
            daDokter.Fill(dsDokter, "MDT_Dokter")
            CONN.Close()
            dtDokter = dsDokter.Tables("MDT_Dokter")
        Catch ex As Exception
            MsgBox("Program error" & ex.Message)
            CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Must run after SELECT_Dokter, since it binds to the "MDT_Dokter" table that call fills.
    ''' </summary>
    Public Sub DGX_Dokter()
        With DGX
            .DataSource = dsDokter.DefaultViewManager
            .DataMember = "MDT_Dokter"
        End With
    End Sub

    ''' <summary>
    ''' Indexes columns 0 to 3, so every query used here must return at least four columns.
    ''' </summary>
    Public Sub FORMAT_DGX()
        With DGX
            .AllowUserToAddRows = False
            .Columns(0).Width = 60
            .Columns(1).Width = 210
            .Columns(2).Width = 200
            .Columns(3).Width = 80
        End With
    End Sub

    Public Kode_C As String
    Sub GET_KODE()
    End Sub

    Private Sub Dokter_List_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Piutang_List.Piutang_State = "Show All"
        Sales_List.Sales_List_State = "Show All"
    End Sub

    Private Sub Find_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Style values 0 to 9 each pick a back colour; any other value keeps the form's current
        ' colour.
        StyleManager.ManagerStyle = My.Settings.Style
        Select Case My.Settings.Style
            Case Is = 0
                Me.BackColor = Color.FromArgb(194, 217, 247)
            Case Is = 1
                Me.BackColor = Color.FromArgb(202, 205, 214)
            Case Is = 2
                Me.BackColor = Color.FromArgb(125, 125, 125)
            Case Is = 3
                Me.BackColor = Color.FromArgb(238, 243, 250)
            Case Is = 4
                Me.BackColor = Color.WhiteSmoke
            Case Is = 5
                Me.BackColor = Color.FromArgb(207, 221, 238)
            Case Is = 6
                Me.BackColor = Color.FromArgb(211, 211, 211)
            Case Is = 7
                Me.BackColor = Color.WhiteSmoke
            Case Is = 8
                Me.BackColor = Color.FromArgb(208, 215, 226)
            Case Is = 9
                Me.BackColor = Color.White
        End Select
        txtCariNama.Select()
        strSQLDokter = "Select * From Dokter Where Kode<>'000' Order By Kode"
        SELECT_Dokter()
        DGX_Dokter()
        FORMAT_DGX()
    End Sub

    ''' <summary>
    ''' Enter (13) or Down (40) moves focus to the grid; Escape (27) or End (35) closes the form.
    ''' </summary>
    Private Sub txtCariNama_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCariNama.KeyDown
        Select Case e.KeyCode
            Case 13 : DGX.Focus()
            Case 40 : DGX.Focus()
            Case 27 : Me.Close()
            Case 35 : Me.Close()
        End Select
    End Sub

    Private Sub txtCariNama_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCariNama.TextChanged
        ' Reads Dokter_Detail, not Dokter, and reruns on every keystroke. Single quotes are
        ' doubled, so typing a'b gives Nama Like '%a''b%'.
        strSQLDokter = "Select * From Dokter_Detail Where Nama Like '%" & Replace(txtCariNama.Text, "'", "''") & "%' And Kode<>'000' Order By Kode"
        SELECT_Dokter()
        DGX_Dokter()
        FORMAT_DGX()
    End Sub

    Private Sub DGX_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGX.KeyDown
        Select Case e.KeyCode
            ' Enter in the grid calls GET_KODE, whose body is empty.
            Case 13 : GET_KODE()
        End Select
    End Sub

    Private Sub txtCariKode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCariKode.KeyDown
        Select Case e.KeyCode
            Case 13 : DGX.Focus()
            Case 40 : DGX.Focus()
            Case 27 : Me.Close()
            Case 35 : Me.Close()
        End Select
    End Sub

    Private Sub txtCariKode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCariKode.TextChanged
        ' Substring match on the code, so typing 1 finds both '010' and '100'.
        strSQLDokter = "Select * From Dokter Where Kode Like '%" & Replace(txtCariKode.Text, "'", "''") & "%' And Kode<>'000' Order By Kode"
        SELECT_Dokter()
        DGX_Dokter()
        FORMAT_DGX()
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        With Dokter
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        ' Reloads the full list with the same query as on load, whatever the search boxes contain.
        strSQLDokter = "Select * From Dokter Where Kode<>'000' Order By Kode"
        SELECT_Dokter()
        DGX_Dokter()
        FORMAT_DGX()
    End Sub

    Private Sub DGX_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGX.MouseDown
        ' Showing the menu only when rows exist means the edit item always has a current row to
        ' read.
        If DGX.RowCount > 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
                ContextMenu.Show(DGX, e.Location)
            End If
        End If
    End Sub

    Private Sub EditDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditDataToolStripMenuItem1.Click
        With Dokter
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
            ' Column 0 holds Kode; it is written into the Dokter form before CEK_Dokter is called.
            .txtKode.Text = DGX.Item(0, DGX.CurrentRow.Index).Value
            .CEK_Dokter()
        End With
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
