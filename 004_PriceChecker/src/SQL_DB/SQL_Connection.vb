' Builds a SQL Server connection string from the application settings and opens one SqlConnection
' held in Koneksi, which is reused on every call. The FTP flag takes a ready-made string, the TCP
' flag puts the port after the server name, and otherwise only the server name is used. Each of
' the last two uses either SQL login credentials or integrated security.
Namespace SQL_DB
Public Class SQL_Connection

    Public Server As String
    Public Port As String
    Public UserID As String
    Public Password As String
    Public DBName As String
    Public Conn_String As String
    Public Koneksi As New SqlClient.SqlConnection

    ''' <summary>
    ''' On any failure the exception message is shown and the function ends without a return value,
    ''' so callers get Nothing.
    ''' </summary>
    Public Function Open() As SqlClient.SqlConnection
        Try
            Server = My.Settings.Server
            Port = My.Settings.Port
            UserID = My.Settings.UserID
            Password = My.Settings.Password
            DBName = My.Settings.DBName
            If My.Settings.FTP = True Then
                Conn_String = My.Settings.Web_Conn
            ElseIf My.Settings.TCP = True Then
                If My.Settings.Authentication = "SQL Server Authentication" Then
                    Conn_String = "Data Source=" & My.Settings.Server & "," & My.Settings.Port & ";Network library=DBMSSOCN;Initial Catalog=" & My.Settings.DBName & ";" & CredPart(My.Settings.UserID, My.Settings.Password)
                Else
                    Conn_String = "Data Source=" & My.Settings.Server & "," & My.Settings.Port & ";Network library=DBMSSOCN;Initial Catalog=" & My.Settings.DBName & ";Integrated Security=True;"
                End If
            Else
                If My.Settings.Authentication = "SQL Server Authentication" Then
                    Conn_String = "Data Source=" & My.Settings.Server & ";Initial Catalog=" & My.Settings.DBName & ";" & CredPart(My.Settings.UserID, My.Settings.Password)
                Else
                    Conn_String = "Data Source=" & My.Settings.Server & ";Initial Catalog=" & My.Settings.DBName & ";Integrated Security=True;"
                End If
            End If

            ' The connection string can only be changed while the connection is closed, so an open
            ' connection is closed before the new string is assigned.
            If Koneksi.State = ConnectionState.Open Then
                Koneksi.Close()
            End If
            Koneksi.ConnectionString = Conn_String
            Koneksi.Open()
            Return Koneksi
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Function

    Public Function Close() As SqlClient.SqlConnection
        Koneksi.Close()
        Return Koneksi
    End Function

    ''' <summary>
    ''' The builder quotes values that contain separators such as ";", so a password like "a;b"
    ''' cannot split the string. A null value becomes an empty string.
    ''' </summary>
    Private Shared Function CredPart(userId As String, password As String) As String
        Dim csb As New SqlClient.SqlConnectionStringBuilder()
        csb.UserID = If(userId, "")
        csb.Password = If(password, "")
        Return csb.ConnectionString & ";"
    End Function

    Sub New()
    End Sub

End Class
End Namespace
