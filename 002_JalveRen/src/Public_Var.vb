Imports System.Data.sqlclient

Module Public_Var
    Public SQL_Conn As New SQL_DB.SQL_Connection  'koneksi ke online dan ambil data
    Public SQL_ConnL As New SQL_DBL.SQL_ConnectionL  ' koneksi ke data lokal
    Public CONN_O As New SQL_DB.SQL_Connection  'Koneksi ke data online untuk di update
    Public CONN As New SQL_DBL.SQL_ConnectionL   'koneksi ke data lokal untuk di update
    Public Online_Conn As New Online_DB.Online_Connection 'koneksi ke database online
    Public Msg As Integer
    Public Reader As SqlDataReader


    Public AppVer As String = "1.03"

    ''' <summary>
    ''' Runs strSQL on the online connection and fills dt in place; the same table is returned.
    ''' </summary>
    Function DT_Online(ByVal strSQL As String, ByVal dt As DataTable) _
        As DataTable  'perintah open Datatable di database SQL Online
        'http://msdn.microsoft.com/en-us/library/system.data.datatable.aspx
        Using cmd As New SqlCommand(strSQL, SQL_Conn.Open)
            Using myReader As SqlDataReader = cmd.ExecuteReader()

                ' Clearing first keeps rows from an earlier load out of the result.
                dt.Clear()
                dt.Load(myReader)
            End Using

        End Using

        Return dt
    End Function

    ''' <summary>
    ''' Same as DT_Online, but against the local database; the shared connection stays open
    ''' afterwards until the next Open closes it.
    ''' </summary>
    Function DT_Local(ByVal strSQL As String, ByVal dt As DataTable) _
        As DataTable   'open datatable di Database SQL lokal
        'http://msdn.microsoft.com/en-us/library/system.data.datatable.aspx
        Using cmd As New SqlCommand(strSQL, SQL_ConnL.Open)
            Using myReader As SqlDataReader = cmd.ExecuteReader()

                dt.Clear()
                dt.Load(myReader)
            End Using

        End Using

        Return dt
    End Function


End Module
