' Opens a SQL Server connection from the application's saved settings and returns one
' SqlConnection object that is reused across calls. Each Open call rebuilds the connection string
' and closes the connection first if it is already open, so the caller gets a freshly opened
' connection. Close shuts that same object.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.Common
Imports Microsoft.VisualBasic

Namespace SQL_DB
Public Class SQL_Connection
    Public Server As String
    Public Port As String
    Public UserID As String
    Public Password As String
    Public Conn_String As String
    Public Koneksi As New SqlConnection

    Public Function Open() As SqlConnection
        Server = My.Settings.Server
        UserID = My.Settings.UserID
        Password = My.Settings.Password


        If My.Settings.Authentication = "SQL Server Authentication" Then
            Conn_String = "Data Source=" & My.Settings.Server & ";Initial Catalog=" & My.Settings.DBName & ";" & (New SqlConnectionStringBuilder With {.UserID = My.Settings.UserID, .Password = My.Settings.Password}).ConnectionString & ";Pooling=True"
        Else
            Conn_String = "Data Source=" & My.Settings.Server & ";Initial Catalog=" & My.Settings.DBName & ";Integrated Security=True" & ";Pooling=True"
        End If


        ' Changing ConnectionString on an open SqlConnection throws, so an open connection is
        ' closed before the new string is applied.
        If Koneksi.State = ConnectionState.Open Then
            Koneksi.Close()
        End If

        Koneksi.ConnectionString = Conn_String
        Koneksi.Open()
        Return Koneksi
    End Function
    Public Function Close() As SqlConnection
        Koneksi.Close()
        Return Koneksi
    End Function

End Class
End Namespace
