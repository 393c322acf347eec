' A lookup form that lists rows from the Project table in a grid, filters them by name as the user
' types, and passes the chosen row's first column to another form. On load and on every text
' change, SELECT_Proyek fills the shared table "MDT_Proyek" using whatever query strSQLProyek
' holds at that moment, and DG_Proyek binds the grid to it. Double-clicking the grid or pressing
' Enter in it runs DG_CLICK, which routes the selection by StatusAkun.
Imports System.Data.SqlClient

Public Class Find_Proyek
    Public Sub SELECT_Proyek()
        Try
            cmdProyek = New SqlCommand
            cmdProyek.Connection = CONN.Open
            cmdProyek.CommandType = CommandType.Text
            cmdProyek.CommandText = strSQLProyek
            ' The search text is wrapped in % wildcards, so "ab" becomes "%ab%" and matches any
            ' Nama_Proyek containing it. The parameter is also added for the load query, which has
            ' no @Cari.
            cmdProyek.Parameters.AddWithValue("@Cari", "%" & txtCari.Text & "%")
            daProyek = New SqlDataAdapter(cmdProyek)
            ' Clearing first stops a new search from adding its rows onto the previous result.
            dsProyek.Clear()
            daProyek.Fill(dsProyek, "MDT_Proyek")
            CONN.Close()
            dtProyek = dsProyek.Tables("MDT_Proyek")
        Catch ex As Exception
            MsgBox("Program error" + ex.Message)
            CONN.Close()
        End Try
    End Sub
    Public Sub DG_Proyek()
        With DGProyek
            .DataSource = dsProyek.DefaultViewManager
            .DataMember = "MDT_Proyek"
        End With
    End Sub
    Public Sub FORMAT_DG()
        With DGProyek
            .Columns(0).Width = 40
            .Columns(1).Width = 40
            .Columns(2).Width = 300
            With .Columns(3)
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' Shows 1234567 as 1,234,567, with no decimals.
                .DefaultCellStyle.Format = "###,##0"
            End With
            .Columns(4).Width = 40
        End With
    End Sub
    Public Sub DG_CLICK()
        ' CurrentRow is read below, so an empty grid does nothing.
        If DGProyek.Rows.Count > 0 Then
            ' For any StatusAkun other than "JUM" or "RL", the form stays open and nothing
            ' happens.
            If StatusAkun = "JUM" Then
                With Transaksi_Jurnal_Project
                    .txtProyek.Text = CStr(DGProyek.Item(0, DGProyek.CurrentRow.Index).Value)
                    .CEK_Proyek()
                End With
                Me.Close()
            ElseIf StatusAkun = "RL" Then
                With Report_Form
                    .FilterProyek = CStr(DGProyek.Item(0, DGProyek.CurrentRow.Index).Value)
                    .btnPreview.PerformClick()
                End With
                Me.Close()
            End If
        End If
    End Sub
    Private Sub Find_Account_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.txtCari.Select()
        ' The query is set before SELECT_Proyek because that method reads strSQLProyek.
        strSQLProyek = "Select * From Project Order By Kode"
        SELECT_Proyek()
        DG_Proyek()
        FORMAT_DG()
    End Sub

    Private Sub DGProyek_DoubleClick(sender As Object, e As EventArgs) Handles DGProyek.DoubleClick
        DG_CLICK()
    End Sub

    Private Sub DGProyek_KeyDown(sender As Object, e As KeyEventArgs) Handles DGProyek.KeyDown
        If e.KeyCode = Keys.Enter Then DG_CLICK()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub txtCari_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCari.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.DGProyek.Focus()
        End If
        If e.KeyCode = Keys.Down Then
            Me.DGProyek.Focus()
        End If
    End Sub

    Private Sub txtCari_TextChanged(sender As Object, e As EventArgs) Handles txtCari.TextChanged
        strSQLProyek = "Select * From Project Where Nama_Proyek Like @Cari Order By Kode"
        SELECT_Proyek()
        DG_Proyek()
    End Sub
End Class
