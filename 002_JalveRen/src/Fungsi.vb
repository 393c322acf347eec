' Runs the SQL behind the uploader. Two readers fill a caller's DataTable through either of two
' Public_Var connections, DTCreate is an alias for the DTCreateL one, and one insert adds a row to
' the DataUploader queue through Public_Var.CONN. Each call opens its own connection and disposes
' it before returning.
Option Strict Off

Imports System.Data.SqlClient

Module Fungsi
    ''' <summary>
    ''' Fills dt in place through SQL_Conn and returns that same table. Reset drops the old columns
    ''' and rows first, so the schema comes from the query and one table can be refilled by a
    ''' different query.
    ''' </summary>
    Public Function DTCreateO(ByVal strSQL As String, ByVal dt As DataTable) As DataTable
        Using ConnL As SqlConnection = Public_Var.SQL_Conn.Open
            Using cmd As SqlCommand = New SqlCommand(strSQL, ConnL)
                Using R As SqlDataReader = cmd.ExecuteReader ''Baca tabel
                    dt.Reset() 'Reset dt
                    dt.Load(R)
                End Using
            End Using
        End Using
        Return dt
    End Function
    ''' <summary>
    ''' Same as DTCreateO, but through SQL_ConnL.
    ''' </summary>
    Public Function DTCreateL(ByVal strSQL As String, ByVal dt As DataTable) As DataTable
        Using ConnL As SqlConnection = Public_Var.SQL_ConnL.Open
            Using cmd As SqlCommand = New SqlCommand(strSQL, ConnL)
                Using R As SqlDataReader = cmd.ExecuteReader ''Baca tabel
                    dt.Reset() 'Reset dt
                    dt.Load(R)
                End Using
            End Using
        End Using
        Return dt
    End Function
    ''' <summary>
    ''' The name the linked Uploader (001's file) reads the local database by: same as DTCreateL.
    ''' </summary>
    Public Function DTCreate(ByVal strSQL As String, ByVal dt As DataTable) As DataTable
        Return DTCreateL(strSQL, dt)
    End Function
    ''' <summary>
    ''' Adds one queue row; by default the method is Insert and the second key is empty. Errors are
    ''' shown with the method name and swallowed, so a caller looping over rows carries on after a
    ''' failed insert.
    ''' </summary>
    Public Sub Uploader_INS(ByVal TableName As String, ByVal KeyCol As String, ByVal KeyVal As String, Optional ByVal Method As String = "Insert", Optional ByVal KeyCol2 As String = "", Optional ByVal KeyVal2 As String = "")
        Try
            Using dbCon As SqlClient.SqlConnection = Public_Var.CONN.Open
                Dim sSql As String = "INSERT INTO DataUploader (TableName, KeyCol, KeyVal, Method, KeyCol2, KeyVal2) VALUES (@tn, @kc, @kv, @m, @kc2, @kv2)"
                Using sCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(sSql, dbCon)
                    With sCmd.Parameters
                        .AddWithValue("@tn", TableName)
                        .AddWithValue("@kc", KeyCol)
                        .AddWithValue("@kv", KeyVal)
                        .AddWithValue("@m", Method)
                        .AddWithValue("@kc2", KeyCol2)
                        .AddWithValue("@kv2", KeyVal2)
                    End With
                    sCmd.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As Exception
            MsgBox("" & Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message & "", MsgBoxStyle.Critical)
        End Try
    End Sub
End Module
