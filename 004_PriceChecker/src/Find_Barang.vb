' Lets the user search active items (Status=1) by name and hand the chosen item's code back to the
' Barang form. Loading and every edit of the search box follow the same sequence: set the query
' text, run SELECT_Barang to fill the shared data set, bind the grid with DGX_Barang, then set
' widths and formats with FORMAT_DGX. Enter or a double-click on a row runs GET_KODE, which fills
' the Barang form and closes this one. The query text, command, adapter and data set are shared
' variables, not fields of this form.
Imports System.Data.SqlClient
Imports Price_Checker.Public_Var
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Public Class Find_Barang
    Public Status As String

#Region "Procedure"
    Sub SELECT_Barang()
        Try
            cmdBarang = New SqlClient.SqlCommand
            cmdBarang.Connection = SQL_Conn.Open
            cmdBarang.CommandType = CommandType.Text
            cmdBarang.CommandText = strSQLBarang
            cmdBarang.Parameters.AddWithValue("@Nama", txtCariNama.Text)
            daBarang = New SqlDataAdapter(cmdBarang)
            ' Fill appends to an existing table, so clearing first stops the rows of an earlier
            ' search from mixing with the new ones.
            dsBarang.Clear()
            daBarang.Fill(dsBarang, "MDT_Barang")
            dtBarang = dsBarang.Tables("MDT_Barang")

            SQL_Conn.Close()
        Catch ex As Exception
            MsgBox("Program error" & ex.Message)
            SQL_Conn.Close()
        End Try
    End Sub

    Sub DGX_Barang()
        ' After a failed first query there is no table to show, so the grid stays empty.
        If Not dsBarang.Tables.Contains("MDT_Barang") Then Exit Sub
        With DGX
            .DataSource = dsBarang.DefaultViewManager
            .DataMember = "MDT_Barang"
        End With
    End Sub

    Sub FORMAT_DGX()
        ' An empty grid with no table bound has no columns to format.
        If DGX.Columns.Count = 0 Then Exit Sub
        With DGX
            .AllowUserToAddRows = False
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
            ' Column indices follow the SELECT order Kode, Nama, Harga, Harga_G, so changing the
            ' query's column list shifts which column these settings apply to.
            .Columns(0).Width = 120
            .Columns(1).Width = 400
            .Columns(2).Width = 100
            .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(2).DefaultCellStyle.Format = "###,##0,##"
            .Columns(3).Width = 100
            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(3).DefaultCellStyle.Format = "###,##0,##"
        End With
    End Sub

    ''' <summary>
    ''' Column 0 (Kode) of the current row goes into Barang's code box before CEK_Multi_Harga is
    ''' called, so that form acts on the new code. An empty grid does nothing.
    ''' </summary>
    Sub GET_KODE()
        If DGX.RowCount > 0 Then
            Barang.txtKodeBrg.Text = DGX.Item(0, DGX.CurrentRow.Index).Value

            Barang.CEK_Multi_Harga()

            Me.Close()
        End If
    End Sub
#End Region

#Region "Form Event"

    Private Sub Find_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        txtCariNama.Select()
        ' Lists every active item with no name filter, sorted by name.
        strSQLBarang = "Select Kode, Nama, Harga, Harga_G From Barang WHERE Status=1 Order By Nama"
        Application.DoEvents()
        SELECT_Barang()
        DGX_Barang()
        FORMAT_DGX()
    End Sub

    Public Sub DGX_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGX.CellDoubleClick
        GET_KODE()
    End Sub

    Private Sub txtCariNama_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCariNama.KeyDown
        If e.KeyCode = Keys.Enter Then
            DGX.Focus()
        End If

        If e.KeyCode = Keys.Down Then
            DGX.Focus()
        End If

        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If

        If e.KeyCode = Keys.End Then
            Me.Close()
        End If
    End Sub

    Private Sub txtCariNama_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCariNama.TextChanged
        ' Re-queries on every keystroke. The parameter sits between % wildcards, so typing "su"
        ' matches any name containing "su". A % or _ typed by the user still acts as a LIKE
        ' wildcard.
        strSQLBarang = "Select Kode, Nama, Harga, Harga_G From Barang Where Status=1 AND Nama Like '%' + @Nama + '%' Order By Nama"
        Application.DoEvents()
        SELECT_Barang()
        DGX_Barang()
        FORMAT_DGX()
    End Sub

    Private Sub DGX_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGX.KeyDown
        If e.KeyCode = Keys.Enter Then
            GET_KODE()
        End If
    End Sub

    ''' <summary>
    ''' On Enter, reruns whatever query text was set last, using the current search text.
    ''' </summary>
    Private Sub txtCariKode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            Application.DoEvents()
            SELECT_Barang()
            DGX_Barang()
            FORMAT_DGX()
        End If

        If e.KeyCode = Keys.Down Then
            DGX.Focus()
        End If

        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If

        If e.KeyCode = Keys.End Then
            Me.Close()
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
#End Region
End Class
