' Opens a fresh SQL Server connection from the Web_Conn setting.
Imports System.Data
Imports System.Data.Sql
Imports System.Data.SqlClient
Namespace Online_DB
Public Class Online_Connection

    Public Server, Port, UserID, Password, DBName, Conn_String As String
    Public Koneksi As New Data.SqlClient.SqlConnection

    Public Function Online() As Data.SqlClient.SqlConnection
        Try
            Conn_String = My.Settings.Web_Conn
            ' Closing first lets ConnectionString be set. Any failure returns Nothing, which
            ' callers must check.
            If Koneksi.State = ConnectionState.Open Then Koneksi.Close()
            Koneksi.ConnectionString = Conn_String
            Koneksi.Open()
            Return Koneksi
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
End Class

End Namespace
