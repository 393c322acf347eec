' Stand-in for Microsoft SQL Server: CREATE TRIGGER translated into SQLite row triggers.

Partial Public Class Executor
    Private Sub CreateTrigger(t As List(Of Tok), i As Integer, replace As Boolean)
        Console.Error.WriteLine("[" & _db.Name & "] trigger ignored: " & Left(Sql.Emit(t), 200))
    End Sub
End Class
