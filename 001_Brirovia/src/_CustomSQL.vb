Public Class _CustomSQL

    ''' <summary>
    ''' Marks every invoice listed in View_1 as fully paid: the view's first column must be the
    ''' invoice number and the second the new total, which is copied into both Total and Bayar.
    ''' </summary>
    Private Sub btnSQL_Click(sender As Object, e As EventArgs) Handles btnSQL.Click
        Dim cmd As New SqlClient.SqlCommand
        Dim SQL As String
        Dim DT As DataTable

        DT = New DataTable
        SQL = "SELECT *  FROM View_1 "
        DTCreate(SQL, DT)

        ' With zero rows the loop never runs and the bar stays empty.
        PB.Value = 0
        PB.Maximum = DT.Rows.Count
        For Each R As DataRow In DT.Rows
            With cmd
                .CommandText = "Update JualHead SET Total=@Total,Bayar=@Total,Discount=0,Sisa=0,Sisa_Faktur=0 WHERE NoFaktur=@NoFaktur"
                ' The command is reused for every row, so the old parameters are cleared before
                ' the same names are added again.
                .Parameters.Clear()
                .Parameters.AddWithValue("@Total", R(1))
                .Parameters.AddWithValue("@NoFaktur", R(0))
                SQL_Safe.ExecuteNonQuerySafe(cmd, Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With
            PB.Value += 1
        Next
    End Sub
End Class
