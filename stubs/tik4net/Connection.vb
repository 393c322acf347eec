' Stand-in for tik4net (MikroTik RouterOS API client) with the members the program calls. There is no
' router: the connection talks to an in-process table store that lives while the program runs.
' "/path/add" adds a record (name/value pairs) and returns its ".id", "/path/print" lists the records,
' "/path/remove" with ".id" removes one (a missing id fails like a router "no such item" trap).
' "/system/identity/print" answers the identity "MikroTik"; the hotspot user profile "default" exists
' from the start, as on a router.
Imports System.Collections.Generic

Namespace Global.tik4net

    Public Enum TikConnectionType
        Api
        ApiSsl
    End Enum

    Public NotInheritable Class ConnectionFactory
        Private Sub New()
        End Sub

        Public Shared Function CreateConnection(type As TikConnectionType) As ITikConnection
            Return New TikConnection()
        End Function
    End Class

    Public Interface ITikConnection
        Inherits IDisposable
        Sub Open(host As String, user As String, password As String)
        Function CreateCommand(commandText As String) As ITikCommand
        Function CreateCommandAndParameters(commandText As String, ParamArray parameters() As String) As ITikCommand
    End Interface

    Public Interface ITikCommand
        Function ExecuteScalar() As String
        Function ExecuteList() As IEnumerable(Of ITikReSentence)
    End Interface

    Public Interface ITikReSentence
        Function GetResponseField(fieldName As String) As String
    End Interface

    Friend Class TikConnection
        Implements ITikConnection

        ''' <summary>Records per menu path, kept for the life of the process.</summary>
        Friend Shared ReadOnly Tables As New Dictionary(Of String, List(Of Dictionary(Of String, String))) From {
            {"/ip/hotspot/user/profile", New List(Of Dictionary(Of String, String)) From {New Dictionary(Of String, String) From {{".id", "*0"}, {"name", "default"}}}},
            {"/system/identity", New List(Of Dictionary(Of String, String)) From {New Dictionary(Of String, String) From {{".id", "*0"}, {"name", "MikroTik"}}}}}
        Friend Shared NextId As Integer = 1
        Friend IsOpen As Boolean

        Public Sub Open(host As String, user As String, password As String) Implements ITikConnection.Open
            If String.IsNullOrWhiteSpace(host) OrElse String.IsNullOrWhiteSpace(user) Then Throw New System.Net.Sockets.SocketException(10061)
            IsOpen = True
        End Sub

        Public Function CreateCommand(commandText As String) As ITikCommand Implements ITikConnection.CreateCommand
            Return CreateCommandAndParameters(commandText)
        End Function

        Public Function CreateCommandAndParameters(commandText As String, ParamArray parameters() As String) As ITikCommand Implements ITikConnection.CreateCommandAndParameters
            Dim fields As New Dictionary(Of String, String)
            For i As Integer = 0 To parameters.Length - 2 Step 2
                fields(parameters(i).TrimEnd("="c)) = parameters(i + 1)
            Next
            Return New TikCommand(Me, commandText, fields)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            IsOpen = False
        End Sub
    End Class

    Friend Class TikCommand
        Implements ITikCommand

        Private ReadOnly conn As TikConnection
        Private ReadOnly path, verb As String
        Private ReadOnly fields As Dictionary(Of String, String)

        Public Sub New(conn As TikConnection, commandText As String, fields As Dictionary(Of String, String))
            Me.conn = conn
            Me.fields = fields
            Dim cut As Integer = commandText.LastIndexOf("/"c)
            path = commandText.Substring(0, Math.Max(cut, 0))
            verb = commandText.Substring(cut + 1)
        End Sub

        Private Function Run() As List(Of Dictionary(Of String, String))
            If Not conn.IsOpen Then Throw New InvalidOperationException("Connection is not opened.")
            SyncLock TikConnection.Tables
                Dim rows As List(Of Dictionary(Of String, String)) = Nothing
                If Not TikConnection.Tables.TryGetValue(path, rows) Then
                    rows = New List(Of Dictionary(Of String, String))
                    TikConnection.Tables(path) = rows
                End If
                Select Case verb
                    Case "add"
                        Dim row As New Dictionary(Of String, String)(fields)
                        row(".id") = "*" & Hex(TikConnection.NextId)
                        TikConnection.NextId += 1
                        rows.Add(row)
                        Return New List(Of Dictionary(Of String, String)) From {New Dictionary(Of String, String) From {{"ret", row(".id")}}}
                    Case "remove"
                        Dim id As String = Nothing
                        fields.TryGetValue(".id", id)
                        If rows.RemoveAll(Function(r) r(".id") = id OrElse r(".id") = "*" & id) = 0 Then Throw New InvalidOperationException("no such item")
                        Return New List(Of Dictionary(Of String, String))
                    Case "print"
                        Return rows.ConvertAll(Function(r) New Dictionary(Of String, String)(r))
                    Case Else
                        Throw New InvalidOperationException("no such command")
                End Select
            End SyncLock
        End Function

        Public Function ExecuteScalar() As String Implements ITikCommand.ExecuteScalar
            Dim rows = Run()
            If rows.Count = 0 Then Return Nothing
            Dim row = rows(0)
            If row.ContainsKey("ret") Then Return row("ret")
            If row.ContainsKey("name") Then Return row("name")
            Return row(".id")
        End Function

        Public Function ExecuteList() As IEnumerable(Of ITikReSentence) Implements ITikCommand.ExecuteList
            Return Run().ConvertAll(Of ITikReSentence)(Function(r) New TikReSentence(r))
        End Function
    End Class

    Friend Class TikReSentence
        Implements ITikReSentence

        Private ReadOnly row As Dictionary(Of String, String)

        Public Sub New(row As Dictionary(Of String, String))
            Me.row = row
        End Sub

        Public Function GetResponseField(fieldName As String) As String Implements ITikReSentence.GetResponseField
            Dim v As String = Nothing
            If Not row.TryGetValue(fieldName, v) Then Throw New KeyNotFoundException("Missing field '" & fieldName & "'.")
            Return v
        End Function
    End Class

End Namespace
