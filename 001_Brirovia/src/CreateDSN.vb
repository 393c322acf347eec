' Registers an ODBC data source named Brirovia for the "SQL Server" driver, built from the saved
' server, port, database and authentication settings. When SQL Server authentication is used, it
' also writes the saved user ID and password into that data source's registry key under the
' current user.
Imports System.Security.AccessControl
Imports Microsoft.Win32

Module CreateDSN

    ''' <summary>
    ''' Binds directly to the ODBC setup API; passing 0 as the parent window means no setup dialog
    ''' is shown.
    ''' </summary>
    Private Declare Function SQLConfigDataSource Lib "ODBCCP32.DLL" (ByVal hwndParent As Integer,
                             ByVal fRequest As Integer,
                             ByVal lpszDriver As String,
                             ByVal lpszAttributes As String) As Integer

    ''' <summary>
    ''' Registers the DSN "Brirovia" for the "SQL Server" ODBC driver using the connection settings.
    ''' </summary>
    Public Sub SQL()

        Dim sb As New System.Text.StringBuilder
        Dim DBName As String
        Dim Server As String

        ' With TCP enabled, the server is written as "server,port", the form the SQL Server driver
        ' accepts for an explicit port.
        If My.Settings.TCP Then
            Server = My.Settings.Server & "," & My.Settings.Port & ""
        Else
            Server = My.Settings.Server & "" & ""
        End If
        ' The attributes are KEY=value pairs, each ending in a null character, as the ODBC setup
        ' API expects.
        With sb
            .Append("SERVER=") : .Append(Server) : .Append(vbNullChar)
            .Append("DSN=") : .Append("Brirovia") : .Append(vbNullChar)
            .Append("DESCRIPTION=") : .Append("Brirovia DSN") : .Append(vbNullChar)
            DBName = My.Settings.DBName & "" & ""
            .Append("DATABASE=") : .Append(DBName) : .Append(vbNullChar)
            If My.Settings.Authentication = "Windows Authentication" Then
                .Append("TRUSTED_CONNECTION=YES") : .Append(vbNullChar)
            Else
                .Append("TRUSTED_CONNECTION=NO") : .Append(vbNullChar)
            End If
        End With
        Dim r As Integer
        Dim szDriver As String = "SQL Server"
        Dim szAttributes As String = sb.ToString
        Dim szDSN As String = "Brirovia"

        ' The request code 1 is ODBC_ADD_DSN, and a return value of 1 means success.
        r = SQLConfigDataSource(0, 1, szDriver, szAttributes)
        If r <> 1 Then
            MsgBox("ERROR with creating " & szDSN)
        Else
            ' The key path is the per-user ODBC.INI entry for this data source, so the add request
            ' must have succeeded before it is opened.
            If My.Settings.Authentication <> "Windows Authentication" Then
                Dim CurrentUser = Environment.UserDomainName & "\" & Environment.UserName
                Dim rule As New RegistryAccessRule(CurrentUser, RegistryRights.FullControl, AccessControlType.Allow)
                Dim reg As New RegistrySecurity
                reg.AddAccessRule(rule)
                Using rk As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\ODBC\ODBC.INI\" & szDSN, RegistryKeyPermissionCheck.ReadWriteSubTree, RegistryRights.FullControl)
                    rk.SetValue("LastUser", My.Settings.UserID)
                    rk.SetValue("Password", My.Settings.Password)
                End Using
            End If
        End If
    End Sub

End Module
