' Runs SQL against the shared GlobalVariable.CONN connection and reports failures itself instead
' of letting them reach callers. SilentMigration checks the stored schema version and applies a
' database-level setting for older versions. The SQL_Safe helpers attach the connection object
' returned by CONN.Open to a command, run it, and close the connection again. ExecuteNonQuerySafe
' also lets "already exists" errors from repeated schema changes count as success.
Imports System.Data.SqlClient

Module DBHelper
    'Silent Database Migration for update to 21.34
    Public Sub SilentMigration()
        Try
            Dim dt As New DataTable
            ' The first row of Ver is read; if the table is empty, Rows(0) throws and the error is
            ' reported through the Catch.
            Fungsi.DTCreate("SELECT DB_Ver FROM Ver", dt)
            Dim DBver = Double.Parse((dt.Rows(0)("DB_Ver")))
            ' For example, a stored version of 21.33 triggers the ALTER, while 21.34 or higher
            ' skips it.
            If DBver < 21.34 Then
                ' Any "]" in the database name is doubled, so the name stays inside the bracketed
                ' identifier.
                Using cmd As New SqlCommand("ALTER DATABASE [" & My.Settings.DBName.Replace("]", "]]") & "] SET ARITHABORT ON", GlobalVariable.CONN.Open)
                    cmd.ExecuteNonQuery()
                End Using
            End If
        Catch ex As Exception
            Fungsi.HandleError(ex, Reflection.MethodBase.GetCurrentMethod.Name, "", False)
        Finally
            ' The connection is closed whether the ALTER ran, was skipped or failed.
            GlobalVariable.CONN.Close()
        End Try
    End Sub
    ''' <summary>
    ''' True when the statement ran, or failed only on an "already exists" that ExecuteNonQuerySafe
    ''' ignores.
    ''' </summary>
    Public Function ExecuteNonQuerySql(ByVal strSQL As String) As Boolean
        ' The command starts with no connection; ExecuteNonQuerySafe attaches one and closes it
        ' again.
        Dim cmd As New SqlCommand(strSQL)
        Try
            Return SQL_Safe.ExecuteNonQuerySafe(cmd, Reflection.MethodBase.GetCurrentMethod.Name, True, True)
        Catch ex As Exception
            Fungsi.HandleError(ex, Reflection.MethodBase.GetCurrentMethod.Name, "", True)
            Return False
        Finally
            cmd.Dispose()
        End Try
    End Function
End Module

Public Module SQL_Safe
    ''' <summary>
    ''' Reports a failure itself instead of throwing. False means the statement failed, so a caller
    ''' can stop before what it does after a save.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> Public Function ExecuteNonQuerySafe(ByVal cmd As SqlCommand, Optional ByVal MethodName As String = "", Optional ByVal includeCommandTex As Boolean = True,
                                   Optional ByVal ShowError As Boolean = True) As Boolean
        Try
            Dim CONN_LOCAL As SqlConnection = GlobalVariable.CONN.Open
            cmd.Connection = CONN_LOCAL
            cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            Dim msgExc As String = ex.Message.ToString()
            ' The match is case-sensitive. A message containing "already exists" together with
            ' "column" or "index" counts as success. A constraint counts only if it is not a
            ' PRIMARY KEY, so an existing primary key is still reported.
            Dim columnExist As Boolean = msgExc.Contains("already exists") AndAlso ((msgExc.Contains("column") OrElse msgExc.Contains("index")) OrElse (msgExc.Contains("constraint") AndAlso Not msgExc.Contains("PRIMARY KEY")))
            If Not columnExist Then
                If ShowError Then Fungsi.HandleError(ex, If(includeCommandTex, cmd.CommandText, ""), MethodName, True)
                If cmd.Connection IsNot Nothing AndAlso cmd.Connection.State = ConnectionState.Open Then cmd.Connection.Close()
            End If
            ' The caller gets True for a tolerated duplicate and False for any other failure.
            Return columnExist
        Finally
            ' The Finally runs after every path, so the connection is closed after each call,
            ' success included.
            If cmd.Connection IsNot Nothing AndAlso cmd.Connection.State = ConnectionState.Open Then cmd.Connection.Close()
        End Try
    End Function

    Public Function ExecuteReaderSafe(ByVal cmd As SqlCommand) As SqlDataReader
        Try
            Dim CONN_LOCAL As SqlConnection = GlobalVariable.CONN.Open
            cmd.Connection = CONN_LOCAL
            ' CloseConnection ties the connection to the reader, so the caller must close the
            ' reader to release it.
            Return cmd.ExecuteReader(CommandBehavior.CloseConnection)
        Catch ex As Exception
            Try
                If cmd.Connection IsNot Nothing AndAlso cmd.Connection.State = ConnectionState.Open Then cmd.Connection.Close()
            Catch
            End Try
            Fungsi.HandleError(ex, cmd.CommandText, "", True)
            ' On failure the caller gets Nothing and has to check for it before reading.
            Return Nothing
        End Try
    End Function

    Public Function ExecuteScalarSafe(ByVal cmd As SqlCommand) As Object
        Try
            Dim CONN_LOCAL As SqlConnection = GlobalVariable.CONN.Open
            cmd.Connection = CONN_LOCAL
            Return cmd.ExecuteScalar
        Catch ex As Exception
            If cmd.Connection IsNot Nothing AndAlso cmd.Connection.State = ConnectionState.Open Then cmd.Connection.Close()
            Fungsi.HandleError(ex, cmd.CommandText, "", True)
            Return Nothing
        Finally
            ' ExecuteScalar has already returned its value by now, so closing here does not lose
            ' the result.
            If cmd.Connection IsNot Nothing AndAlso cmd.Connection.State = ConnectionState.Open Then cmd.Connection.Close()
        End Try
    End Function
End Module
