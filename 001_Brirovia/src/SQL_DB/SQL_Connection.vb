Imports System.Data.SqlClient

Namespace SQL_DB
    Public Class SQL_Connection

        Private Server As String
        Private Port As String
        Private UserID As String
        Private Password As String
        Private DBName As String
        Private Conn_String As String
        Private Conn_String_Online As String
        ''' <summary>
        ''' Shared connection that stays open between calls, and Open rebuilds it from the current
        ''' settings.
        ''' </summary>
        Public Koneksi As New SqlConnection
        Public Koneksi_Online As New SqlConnection

        ''' <summary>
        ''' Reads the settings into fields, reopens Koneksi, and stores the string in
        ''' GlobalVariable.CNStr only after a successful open. On any failure it shows a message box
        ''' and returns Nothing, so callers must check for Nothing.
        ''' </summary>
        Public Function Open() As SqlConnection
            Try
                Me.Server = My.Settings.Server
                Me.Port = My.Settings.Port
                Me.UserID = My.Settings.UserID
                Me.Password = My.Settings.Password
                Me.DBName = My.Settings.DBName
                Conn_String = ConnString()

                ' Closing first lets ConnectionString be reassigned, because SqlConnection refuses
                ' a new string while it is open.
                If Me.Koneksi.State = ConnectionState.Open Then
                    Me.Koneksi.Close()
                End If

                Me.Koneksi.ConnectionString = Conn_String
                Me.Koneksi.Open()

                GlobalVariable.CNStr = Conn_String
                Return Koneksi
            Catch ex As SqlClient.SqlException
                MsgBox(ex.Message.ToString, MsgBoxStyle.Critical, "SQL Connection Error")
                Return Nothing
            Catch ex As Exception
                MsgBox(ex.Message.ToString, MsgBoxStyle.Critical, "SQL Connection Error")
                Return Nothing
            End Try
        End Function

        ' The connection string of the settings ("Server,Port" when TCP is on), shared by Open and
        ' the splash's probe.
        Friend Shared Function ConnString() As String
            ' With TCP on and a non-blank port, the data source becomes "server,port", for example
            ' "db01,1433". Otherwise the server name is used alone and the port is ignored.
            Dim DataSource As String = If(My.Settings.TCP AndAlso Not String.IsNullOrWhiteSpace(My.Settings.Port), My.Settings.Server & "," & My.Settings.Port.Trim(), My.Settings.Server)
            ' SQL Server Authentication adds the user and password through
            ' SqlConnectionStringBuilder, which quotes special characters. Any other setting uses
            ' integrated security.
            Return "Data Source=" & DataSource & ";Initial Catalog=" & My.Settings.DBName &
                If(My.Settings.Authentication = "SQL Server Authentication", ";" & (New SqlConnectionStringBuilder With {.UserID = My.Settings.UserID, .Password = My.Settings.Password}).ConnectionString & ";", ";Integrated Security=True;")
        End Function

        ''' <summary>
        ''' Closes the shared connection and returns the same instance, so a later Open can reuse
        ''' it.
        ''' </summary>
        Public Function Close() As SqlConnection
            Koneksi.Close()
            Return Koneksi
        End Function

    End Class
End Namespace
