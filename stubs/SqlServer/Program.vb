' Stand-in for Microsoft SQL Server: entry point. Listens on 127.0.0.1 (TDS), or loads a .sql script (--load).
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Module Program
    Function Main(args As String()) As Integer
        Dim port = 1433, data = "data/sql", loadDb As String = Nothing, loadFile As String = Nothing
        Dim i = 0
        While i < args.Length
            Select Case args(i).ToLowerInvariant()
                Case "--port" : i += 1 : port = CInt(args(i))
                Case "--data" : i += 1 : data = args(i)
                Case "--load" : loadDb = args(i + 1) : loadFile = args(i + 2) : i += 2
                Case "--trace" : Executor.Trace = True
                Case "--dateformat" : i += 1 : Funcs.MonthFirst = args(i).ToLowerInvariant() = "mdy"
            End Select
            i += 1
        End While
        Dbs.DataDir = Path.GetFullPath(data)
        Directory.CreateDirectory(Dbs.DataDir)
        If loadDb IsNot Nothing Then Return LoadScript(loadDb, loadFile)
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("SQL Server stand-in listening on 127.0.0.1:" & port & ", data " & Dbs.DataDir)
        Try
            ' "localhost" may resolve to ::1 first
            Dim v6 As New TcpListener(IPAddress.IPv6Loopback, port)
            v6.Start()
            Dim t6 As New Thread(Sub() Accept(v6))
            t6.IsBackground = True
            t6.Start()
        Catch ex As Exception
        End Try
        Accept(listener)
        Return 0
    End Function

    Sub Accept(listener As TcpListener)
        Do
            Dim client = listener.AcceptTcpClient()
            Dim t As New Thread(Sub() Call New TdsSession(client).Run())
            t.IsBackground = True
            t.Start()
        Loop
    End Sub

    ' Runs a script into a database (created when missing), batches split on GO lines.
    Function LoadScript(dbName As String, file As String) As Integer
        Dim ex As New Executor(Dbs.GetDb(dbName, True))
        Dim errors = 0
        For Each batch In SplitGo(IO.File.ReadAllText(file))
            If batch.Trim() = "" Then Continue For
            For Each o In ex.Run(batch, Nothing)
                If o.Kind = OutKind.Err Then
                    errors += 1
                    Console.Error.WriteLine("Msg " & o.Number & ": " & o.Message & vbLf & "  in: " & Left(batch.Trim(), 200))
                End If
            Next
        Next
        Console.WriteLine(If(errors = 0, "loaded " & file, errors & " batch error(s) in " & file))
        Return If(errors = 0, 0, 1)
    End Function

    Function SplitGo(text As String) As List(Of String)
        Dim res As New List(Of String), sb As New StringBuilder
        For Each line In text.Replace(vbCr, "").Split(ChrW(10))
            If line.Trim().Equals("GO", StringComparison.OrdinalIgnoreCase) Then
                res.Add(sb.ToString()) : sb.Clear()
            Else
                sb.Append(line).Append(vbLf)
            End If
        Next
        res.Add(sb.ToString())
        Return res
    End Function
End Module
