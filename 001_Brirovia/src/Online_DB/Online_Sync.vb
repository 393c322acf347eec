Imports System.Data.SqlClient

' The online database of the sync screens DB_Downloader and Uploader (copied from 002, where the
' same names are Public_Var.CONN_O and Fungsi.DTCreateO): 001's online connection SQL_ConnectionO
' (settings OServer, ODBName, OUserID, OPassword, OAuthentication).
Module Online_Sync
    Public CONN_O As New SQL_DBO.SQL_ConnectionO

    Public Function DTCreateO(ByVal strSQL As String, ByVal dt As DataTable) As DataTable
        Try
            Using cmd As New SqlCommand(strSQL, CONN_O.Open)
                Using R As SqlDataReader = cmd.ExecuteReader
                    dt.Reset()
                    dt.Load(R)
                End Using
            End Using
        Finally
            CONN_O.Close()
        End Try
        Return dt
    End Function
End Module
