' Opens SQL Server connections from application settings: one class uses a stored connection
' string, the other builds one from server, database and authentication settings. Each class
' reuses one SqlConnection, closing it if open and reopening it on every call, so callers share
' that object.
Imports System.Data.SqlClient

Namespace Online_DB
    Public Class Online_Connection
        Private Server As String
        Private Port As String
        Private UserID As String
        Private Password As String
        Private DBName As String
        Public Conn_String As String
        Public Koneksi As SqlConnection = New SqlConnection
        Public Function Online() As SqlConnection
            Try
                Conn_String = My.Settings.Web_Conn
                ' The close comes first because an open SqlConnection does not accept a new
                ' ConnectionString.
                If Koneksi.State = ConnectionState.Open Then Koneksi.Close()
                Koneksi.ConnectionString = Conn_String
                Koneksi.Open()
                Return Koneksi
            Catch ex As Exception
            End Try
            ' Any failure in the Try block lands here, so callers get Nothing and must check for
            ' it.
            Return Nothing
        End Function
    End Class
End Namespace
Namespace SQL_DBO
    Public Class SQL_ConnectionO
        Public Server As String
        Public Port As String
        Public UserID As String
        Public Password As String
        Public Conn_String As String
        Public Koneksi As SqlConnection = New SqlConnection
        Public Function Open() As SqlConnection
            Server = My.Settings.OServer
            UserID = My.Settings.OUserID
            Password = My.Settings.OPassword
            ' Only this exact text selects user and password; any other value falls to integrated
            ' Windows security.
            If My.Settings.OAuthentication = "SQL Server Authentication" Then
                Conn_String = "Data Source=" & My.Settings.OServer & ";Initial Catalog=" & My.Settings.ODBName & ";" & (New SqlConnectionStringBuilder With {.UserID = My.Settings.OUserID, .Password = My.Settings.OPassword}).ConnectionString & ";Pooling=True"
            Else
                Conn_String = "Data Source=" & My.Settings.OServer & ";Initial Catalog=" & My.Settings.ODBName & ";Integrated Security=True;Pooling=True"
            End If
            If Koneksi.State = ConnectionState.Open Then Koneksi.Close()
            Koneksi.ConnectionString = Conn_String
            ' Unlike Online, an open failure here propagates to the caller.
            Koneksi.Open()
            Return Koneksi
        End Function
        Public Function Close() As SqlConnection
            Koneksi.Close()
            Return Koneksi
        End Function
    End Class
End Namespace
