Imports System.Data.SqlClient

' The purchase and stock tests drive these forms through their Friend controls and default instances.
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("Brirovia.Purchase.Tests")>

''' <summary>
''' Parameterised SQL for the purchase and stock forms (Purchase_Return, Hutang_Faktur, Stock_Opname and
''' their lists): names and values come in pairs, e.g. ParamTable("... WHERE Kode=@Kode", "@Kode", txtKode.Text).
''' Nothing becomes NULL. Errors go to HandleError through SQL_Safe, as elsewhere.
''' </summary>
Public Module ParamSql
    Private Function ParamCmd(ByVal sql As String, ByVal p() As Object) As SqlCommand
        Dim cmd As New SqlCommand(sql)
        For i As Integer = 0 To p.Length - 2 Step 2
            cmd.Parameters.AddWithValue(CStr(p(i)), If(p(i + 1), DBNull.Value))
        Next
        Return cmd
    End Function

    Public Function ParamTable(ByVal sql As String, ParamArray p() As Object) As DataTable
        Dim dt As New DataTable
        Dim rd As SqlDataReader = SQL_Safe.ExecuteReaderSafe(ParamCmd(sql, p))
        If rd IsNot Nothing Then dt.Load(rd) : rd.Close()
        Return dt
    End Function

    Public Sub ParamExec(ByVal sql As String, ParamArray p() As Object)
        SQL_Safe.ExecuteNonQuerySafe(ParamCmd(sql, p), "ParamExec", True, True)
    End Sub
End Module
