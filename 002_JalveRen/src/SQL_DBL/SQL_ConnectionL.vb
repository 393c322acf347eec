' Opens a SQL Server connection from the settings whose names end in L and returns one KoneksiL
' object that is reused across calls. Each Open rebuilds the string and reopens the connection.
' Close shuts that same object, so every caller holding it is affected.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.Common
Imports Microsoft.VisualBasic

Namespace SQL_DBL
Public Class SQL_ConnectionL
    Public ServerL As String
    Public PortL As String
    Public UserIDL As String
    Public PasswordL As String
    Public Conn_StringL As String
    Public KoneksiL As New SqlConnection

    Public Function Open() As SqlConnection
        ServerL = My.Settings.ServerL
        UserIDL = My.Settings.UserIDL
        PasswordL = My.Settings.PasswordL


        ' Any AuthenticationL value other than the exact text "SQL Server Authentication" falls
        ' through to Windows integrated security. The builder adds the user and password pair,
        ' quoting the values where needed.
        If My.Settings.AuthenticationL = "SQL Server Authentication" Then
            Conn_StringL = "Data Source=" & My.Settings.ServerL & ";Initial Catalog=" & My.Settings.DBNameL & ";" & (New SqlConnectionStringBuilder With {.UserID = My.Settings.UserIDL, .Password = My.Settings.PasswordL}).ConnectionString & ";Pooling=True"
        Else
            Conn_StringL = "Data Source=" & My.Settings.ServerL & ";Initial Catalog=" & My.Settings.DBNameL & ";Integrated Security=True" & ";Pooling=True"
        End If


        If KoneksiL.State = ConnectionState.Open Then
            KoneksiL.Close()
        End If

        KoneksiL.ConnectionString = Conn_StringL
        KoneksiL.Open()
        Return KoneksiL
    End Function
    Public Function Close() As SqlConnection
        KoneksiL.Close()
        Return KoneksiL
    End Function

End Class
End Namespace
