' Cleans duplicate rows out of several database tables and refreshes item data, showing progress
' on a form that closes itself when done. RemoveDuplicate runs DuplicateRemover over a fixed list
' of tables, and each pass goes through the DuplicateRemover staging table in the database. Each
' pass fills that table with repeated key pairs, then deletes the extra copies in the target
' table. Process_Stock instead calls Refresh_Barang and then closes the form.
Imports System.Data.SqlClient

Public Class Progress

    Private Sub Update_Tools_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Limits the form's height to the parent's height minus the ribbon, the status strip and a
        ' 30-pixel margin, so the form fits inside the parent window.
        If Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If
        Me.StyleManager.ManagerStyle = My.Settings.Style
        ' Style values 0 to 9 each set a matching back color; any other value keeps the current
        ' BackColor.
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
        CP.Update()
    End Sub


    Public Sub RemoveDuplicate()
        Application.DoEvents()
        CP.Value = 0

        DuplicateRemover("JualDetail", "NoFak", "Idx")
        CP.Value += 10
        DuplicateRemover("BeliDetail", "NoFak", "Idx")
        CP.Value += 10
        DuplicateRemover("PStockDetail", "NoTrx", "Idx")
        CP.Value += 10

        DuplicateRemover("Akun_Category", "ID", "CategoryName")
        CP.Value += 10
        DuplicateRemover("Barang_Berat_Satuan", "KodeBrg", "Berat")
        CP.Value += 10
        DuplicateRemover("Barang_Multi_Harga", "Kode", "Qty_Min")
        CP.Value += 10
        DuplicateRemover("Jurnal_Kasir", "No_Trx", "Keterangan")
        CP.Value += 10
        DuplicateRemover("PStockDetail", "NoTrx", "Idx")
        CP.Value += 10
        DuplicateRemover("ReturBeli", "NoTrx", "Idx")
        CP.Value += 10
        DuplicateRemover("ReturJual", "NoTrx", "Idx")
        CP.Value += 10
        DuplicateRemover("Stock_Awal", "KodeBrg", "Lokasi")
        CP.Value += 10
        DuplicateRemover("Stock_Transfer", "No_Trx", "Idx")
        CP.Value = CP.Maximum
        MsgBox("Sukses")
        Me.Close()
    End Sub

    ''' <summary>
    ''' Keeps one row for each KeyCol/Keycol2 pair that occurs more than once in TblName and deletes
    ''' the others.
    ''' </summary>
    Private Sub DuplicateRemover(TblName As String, KeyCol As String, Keycol2 As String)
        Try
            Dim CMD As New SqlCommand
            With CMD
                ' Clears the staging table first so that pairs left from the previous table are
                ' not applied to this one.
                .CommandText = "DELETE FROM DuplicateRemover"
                ExecuteNonQuerySafe(CMD, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                ' The INSERT fills columns by position, and the loop below reads them back by the
                ' names Trx, Idx and Cnt, whatever KeyCol and Keycol2 are called.
                .CommandText = "INSERT INTO DuplicateRemover SELECT " & KeyCol & "," & Keycol2 & ",COUNT(*) AS Cnt FROM " & _
                                     TblName & "  GROUP BY " & KeyCol & "," & Keycol2 & " HAVING COUNT(*) > 1"
                ExecuteNonQuerySafe(CMD, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With
            Dim TBL As New DataTable
            DTCreate("SELECT * FROM DuplicateRemover", TBL)
            If TBL.Rows.Count > 0 Then
                Dim CMDT As New SqlClient.SqlCommand
                ' One opened connection is reused for every delete in the loop.
                CMDT.Connection = CONN.Open()
                For Each R As DataRow In TBL.Rows
                    With CMDT
                        ' If a pair occurs 3 times, Cnt is 3, so TOP(2) deletes two rows and one
                        ' stays.
                        .CommandText = "DELETE Top(@Cnt) FROM " & _
                            TblName & " Where " & KeyCol & "=@Trx And " & Keycol2 & "=@Idx"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Cnt", R("Cnt") - 1)
                        .Parameters.AddWithValue("@Trx", R("Trx"))
                        .Parameters.AddWithValue("@Idx", R("Idx"))
                        ExecuteNonQuerySafe(CMDT, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                    End With
                Next
                With CMDT
                    .CommandText = "DELETE FROM DuplicateRemover"
                    ExecuteNonQuerySafe(CMDT, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                End With
            End If
        Catch ex As Exception
            ' An exception from any step for this table is caught here and passed to HandleError.
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try

    End Sub


    ''' <summary>
    ''' The RemoveDuplicate argument is not read here. The form closes even when Refresh_Barang
    ''' throws.
    ''' </summary>
    Public Sub Process_Stock(ByVal RemoveDuplicate As Boolean)
        Application.DoEvents()
        CP.Value = 0
        Try
            Refresh_Barang()
            CP.Value += 40
            CP.Update()
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
        Me.Close()
    End Sub

End Class
