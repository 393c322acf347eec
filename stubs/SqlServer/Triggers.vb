' Stand-in for Microsoft SQL Server: CREATE TRIGGER translated into SQLite row triggers, one per event
' (name$ins, name$upd, name$del); the inserted/deleted tables become the row's NEW/OLD values.

Partial Public Class Executor
    Private _capture As List(Of String)

    Private Function RowTable(ti As TableInfo, prefix As String) As List(Of Tok)
        Dim cols = ti.Cols.Select(Function(c) If(prefix Is Nothing, "NULL", prefix & "." & Q(c.Name)) & " AS " & Q(c.Name))
        Return Sql.Tokenize("(SELECT " & String.Join(", ", cols) & If(prefix Is Nothing, " WHERE 0", "") & ")")
    End Function

    Private Sub CreateTrigger(t As List(Of Tok), i As Integer, replace As Boolean)
        Dim after As Integer
        Dim name = Translate.ObjName(Translate.NameParts(t, i, after))
        Dim tbl = Translate.ObjName(Translate.NameParts(t, after + 1, after))
        Dim ti = _db.Table(tbl)
        If ti Is Nothing Then Throw New SqlError(8197, "The object '" & tbl & "' does not exist or is invalid for this operation.")
        Dim instead = t(after).IsW("INSTEAD")
        Dim events As New List(Of String)
        Dim k = after
        While k < t.Count AndAlso Not t(k).IsW("AS")
            If t(k).IsW("INSERT", "UPDATE", "DELETE") Then events.Add(t(k).U)
            k += 1
        End While
        Dim body = t.GetRange(k + 1, t.Count - k - 1)
        For Each suffix In {"$ins", "$upd", "$del"}
            If _db.Table(name) Is Nothing Then NonQuery("DROP TRIGGER IF EXISTS " & Q(name & suffix), False)
        Next
        For Each ev In events
            Dim nw = If(ev = "DELETE", Nothing, "NEW"), od = If(ev = "INSERT", Nothing, "OLD")
            Dim bt As New List(Of Tok)
            For n = 0 To body.Count - 1
                Dim x = body(n)
                If x.IsW("INSERTED", "DELETED") AndAlso Not (n + 1 < body.Count AndAlso body(n + 1).IsOp(".")) AndAlso n > 0 AndAlso (body(n - 1).IsW("FROM", "JOIN") OrElse body(n - 1).IsOp(",")) Then
                    bt.AddRange(RowTable(ti, If(x.IsW("INSERTED"), nw, od)))
                    If n + 1 >= body.Count OrElse Not body(n + 1).IsName OrElse body(n + 1).IsW("WHERE", "ON", "INNER", "LEFT", "JOIN", "GROUP", "ORDER") Then bt.Add(New Tok(TK.Word, x.Text))
                Else
                    bt.Add(x)
                End If
            Next
            Dim stmts As New List(Of String)
            _capture = stmts
            Try
                For Each s In Flatten(Sql.ParseBatch(bt))
                    If s.Kind <> "SIMPLE" OrElse Not s.Toks(0).IsW("INSERT", "UPDATE", "DELETE", "SELECT") Then
                        Console.Error.WriteLine("[" & _db.Name & "] trigger " & name & ": statement skipped: " & Left(Sql.Emit(If(s.Toks.Count > 0, s.Toks, New List(Of Tok))), 120))
                        Continue For
                    End If
                    If s.Toks(0).IsW("SELECT") Then Continue For
                    Simple(s.Toks)
                Next
            Finally
                _capture = Nothing
            End Try
            If stmts.Count = 0 Then stmts.Add("SELECT 1")
            Dim timing = If(ti.IsView, "INSTEAD OF", "AFTER")
            NonQuery("CREATE TRIGGER " & Q(name & "$" & ev.Substring(0, 3).ToLowerInvariant()) & " " & timing & " " & ev & " ON " & Q(ti.Name) &
                     " FOR EACH ROW BEGIN " & String.Join("; ", stmts) & "; END", False)
        Next
        _db.Invalidate()
    End Sub

    Private Function Flatten(l As List(Of Stmt)) As IEnumerable(Of Stmt)
        Return l.SelectMany(Function(s) If(s.Kind = "BLOCK", Flatten(s.Body), {s}))
    End Function
End Class
