' Stand-in for Microsoft SQL Server: T-SQL tokens, statements, and their translation into SQLite SQL.

Public Enum TK
    Word
    QIdent
    Str
    Num
    Param
    Op
    Blob
End Enum

Public Class Tok
    Public Kind As TK
    Public Text As String
    Public Sub New(k As TK, t As String)
        Kind = k : Text = t
    End Sub
    Public ReadOnly Property U As String
        Get
            Return If(Kind = TK.Word, Text.ToUpperInvariant(), "")
        End Get
    End Property
    Public Function IsW(ParamArray words As String()) As Boolean
        Return Kind = TK.Word AndAlso words.Contains(Text.ToUpperInvariant())
    End Function
    Public Function IsOp(op As String) As Boolean
        Return Kind = TK.Op AndAlso Text = op
    End Function
    Public ReadOnly Property IsName As Boolean
        Get
            Return Kind = TK.QIdent OrElse (Kind = TK.Word AndAlso Not Sql.Keywords.Contains(Text.ToUpperInvariant()))
        End Get
    End Property
    Public Overrides Function ToString() As String
        Select Case Kind
            Case TK.QIdent : Return """" & Text.Replace("""", """""") & """"
            Case TK.Str : Return "'" & Text.Replace("'", "''") & "'"
            Case TK.Blob : Return "X'" & Text & "'"
        End Select
        Return Text
    End Function
End Class

Public Class Stmt
    Public Kind As String ' IF, BLOCK, SIMPLE
    Public Toks As New List(Of Tok)
    Public Body As New List(Of Stmt)
    Public ThenS As Stmt
    Public ElseS As Stmt
End Class

Public Module Sql
    Public ReadOnly Keywords As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "SELECT", "FROM", "WHERE", "AND", "OR", "NOT", "IN", "IS", "NULL", "LIKE", "BETWEEN", "EXISTS", "AS", "ON", "JOIN", "INNER", "LEFT",
        "RIGHT", "FULL", "OUTER", "CROSS", "GROUP", "BY", "ORDER", "HAVING", "UNION", "ALL", "DISTINCT", "TOP", "CASE", "WHEN", "THEN",
        "ELSE", "END", "INTO", "VALUES", "SET", "UPDATE", "DELETE", "INSERT", "ASC", "DESC", "WITH", "ESCAPE", "COLLATE", "OVER", "PERCENT",
        "TIES", "DEFAULT", "CREATE", "ALTER", "DROP", "TABLE", "VIEW", "INDEX", "IF", "BEGIN", "EXEC", "EXECUTE", "USE", "PRIMARY", "KEY",
        "UNIQUE", "CONSTRAINT", "FOREIGN", "REFERENCES", "CHECK", "APPLY", "EXCEPT", "INTERSECT", "OPTION", "SOME", "ANY"}
    Private ReadOnly StartKw As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "SELECT", "INSERT", "UPDATE", "DELETE", "CREATE", "ALTER", "DROP", "IF", "BEGIN", "END", "ELSE", "USE", "BACKUP", "RESTORE", "SET",
        "DECLARE", "EXEC", "EXECUTE", "PRINT", "TRUNCATE", "WHILE", "RETURN", "COMMIT", "ROLLBACK", "GO", "GRANT", "DENY", "BULK"}

    Public Function Tokenize(s As String) As List(Of Tok)
        Dim l As New List(Of Tok)
        Dim i = 0, n = s.Length
        While i < n
            Dim c = s(i)
            If Char.IsWhiteSpace(c) Then
                i += 1
            ElseIf c = "-"c AndAlso i + 1 < n AndAlso s(i + 1) = "-"c Then
                While i < n AndAlso s(i) <> vbLf(0) : i += 1 : End While
            ElseIf c = "/"c AndAlso i + 1 < n AndAlso s(i + 1) = "*"c Then
                Dim depth = 0
                Do
                    If i + 1 < n AndAlso s(i) = "/"c AndAlso s(i + 1) = "*"c Then
                        depth += 1 : i += 2
                    ElseIf i + 1 < n AndAlso s(i) = "*"c AndAlso s(i + 1) = "/"c Then
                        depth -= 1 : i += 2
                    Else
                        i += 1
                    End If
                Loop While depth > 0 AndAlso i < n
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso i + 1 < n AndAlso s(i + 1) = "'"c) Then
                If c <> "'"c Then i += 1
                i += 1
                Dim sb As New StringBuilder
                While i < n
                    If s(i) = "'"c Then
                        If i + 1 < n AndAlso s(i + 1) = "'"c Then
                            sb.Append("'"c) : i += 2
                        Else
                            Exit While
                        End If
                    Else
                        sb.Append(s(i)) : i += 1
                    End If
                End While
                i += 1
                l.Add(New Tok(TK.Str, sb.ToString()))
            ElseIf c = "["c Then
                Dim sb As New StringBuilder
                i += 1
                While i < n
                    If s(i) = "]"c Then
                        If i + 1 < n AndAlso s(i + 1) = "]"c Then
                            sb.Append("]"c) : i += 2
                        Else
                            Exit While
                        End If
                    Else
                        sb.Append(s(i)) : i += 1
                    End If
                End While
                i += 1
                l.Add(New Tok(TK.QIdent, sb.ToString()))
            ElseIf c = """"c Then
                Dim j = s.IndexOf(""""c, i + 1)
                If j < 0 Then j = n
                l.Add(New Tok(TK.QIdent, s.Substring(i + 1, j - i - 1)))
                i = j + 1
            ElseIf c = "0"c AndAlso i + 1 < n AndAlso (s(i + 1) = "x"c OrElse s(i + 1) = "X"c) Then
                Dim j = i + 2
                While j < n AndAlso Uri.IsHexDigit(s(j)) : j += 1 : End While
                Dim hex = s.Substring(i + 2, j - i - 2)
                If hex.Length Mod 2 = 1 Then hex = "0" & hex
                l.Add(New Tok(TK.Blob, hex))
                i = j
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < n AndAlso Char.IsDigit(s(i + 1))) Then
                Dim j = i
                While j < n AndAlso (Char.IsDigit(s(j)) OrElse s(j) = "."c) : j += 1 : End While
                If j < n AndAlso (s(j) = "e"c OrElse s(j) = "E"c) AndAlso j + 1 < n AndAlso (Char.IsDigit(s(j + 1)) OrElse s(j + 1) = "-"c OrElse s(j + 1) = "+"c) Then
                    j += 2
                    While j < n AndAlso Char.IsDigit(s(j)) : j += 1 : End While
                End If
                l.Add(New Tok(TK.Num, s.Substring(i, j - i)))
                i = j
            ElseIf c = "@"c OrElse Char.IsLetter(c) OrElse c = "_"c OrElse c = "#"c Then
                Dim j = i + 1
                While j < n AndAlso (Char.IsLetterOrDigit(s(j)) OrElse s(j) = "_"c OrElse s(j) = "@"c OrElse s(j) = "#"c OrElse s(j) = "$"c) : j += 1 : End While
                Dim w = s.Substring(i, j - i)
                l.Add(New Tok(If(c = "@"c, TK.Param, TK.Word), w))
                i = j
            Else
                Dim two = If(i + 1 < n, s.Substring(i, 2), "")
                If {"<>", "!=", "<=", ">=", "!<", "!>", "||", "+=", "-=", "*=", "/="}.Contains(two) Then
                    l.Add(New Tok(TK.Op, two)) : i += 2
                Else
                    l.Add(New Tok(TK.Op, c.ToString())) : i += 1
                End If
            End If
        End While
        Return l
    End Function

    Public Function Emit(toks As IEnumerable(Of Tok)) As String
        Dim sb As New StringBuilder
        Dim prev As Tok = Nothing
        For Each t In toks
            If prev IsNot Nothing AndAlso Not t.IsOp(".") AndAlso Not prev.IsOp(".") Then sb.Append(" "c)
            sb.Append(t.ToString())
            prev = t
        Next
        Return sb.ToString()
    End Function

    ' Index of the ")" matching the "(" at i.
    Public Function Close(t As List(Of Tok), i As Integer) As Integer
        Dim d = 0
        For j = i To t.Count - 1
            If t(j).IsOp("(") Then d += 1
            If t(j).IsOp(")") Then
                d -= 1
                If d = 0 Then Return j
            End If
        Next
        Return t.Count - 1
    End Function

    ' Splits a token range on commas at its top level.
    Public Function SplitTop(t As List(Of Tok), Optional sep As String = ",") As List(Of List(Of Tok))
        Dim res As New List(Of List(Of Tok)), cur As New List(Of Tok), d = 0, cs = 0
        For Each x In t
            If x.IsOp("(") Then d += 1
            If x.IsOp(")") Then d -= 1
            If x.IsW("CASE") Then cs += 1
            If x.IsW("END") AndAlso cs > 0 Then cs -= 1
            If d = 0 AndAlso cs = 0 AndAlso x.IsOp(sep) Then
                res.Add(cur) : cur = New List(Of Tok)
            Else
                cur.Add(x)
            End If
        Next
        If cur.Count > 0 OrElse res.Count > 0 Then res.Add(cur)
        Return res
    End Function

    ' Index of the first word at paren depth 0 (and outside CASE) among the given words, from start; -1 when none.
    Public Function FindTop(t As List(Of Tok), start As Integer, ParamArray words As String()) As Integer
        Dim d = 0, cs = 0
        For j = start To t.Count - 1
            Dim x = t(j)
            If x.IsOp("(") Then d += 1
            If x.IsOp(")") Then d -= 1
            If x.IsW("CASE") Then cs += 1
            If x.IsW("END") AndAlso cs > 0 Then cs -= 1 : Continue For
            If d = 0 AndAlso cs = 0 AndAlso x.Kind = TK.Word AndAlso words.Contains(x.U) Then Return j
        Next
        Return -1
    End Function

    Public Function ParseBatch(t As List(Of Tok)) As List(Of Stmt)
        Dim pos = 0
        Dim res As New List(Of Stmt)
        While pos < t.Count
            If t(pos).IsOp(";") Then pos += 1 : Continue While
            res.Add(ParseStmt(t, pos))
        End While
        Return res
    End Function

    Private Function ParseStmt(t As List(Of Tok), ByRef pos As Integer) As Stmt
        While pos < t.Count AndAlso t(pos).IsOp(";") : pos += 1 : End While
        If pos >= t.Count Then Return New Stmt With {.Kind = "BLOCK"}
        Dim f = t(pos)
        If f.IsW("IF") Then
            Dim s As New Stmt With {.Kind = "IF"}
            pos += 1
            Dim d = 0, cs = 0
            While pos < t.Count
                Dim x = t(pos)
                If x.IsOp("(") Then d += 1
                If x.IsOp(")") Then d -= 1
                If x.IsW("CASE") Then cs += 1
                If x.IsW("END") AndAlso cs > 0 Then
                    cs -= 1
                ElseIf d = 0 AndAlso cs = 0 AndAlso x.Kind = TK.Word AndAlso StartKw.Contains(x.Text) Then
                    Exit While
                End If
                s.Toks.Add(x) : pos += 1
            End While
            s.ThenS = ParseStmt(t, pos)
            Dim p2 = pos
            While p2 < t.Count AndAlso t(p2).IsOp(";") : p2 += 1 : End While
            If p2 < t.Count AndAlso t(p2).IsW("ELSE") Then
                pos = p2 + 1
                s.ElseS = ParseStmt(t, pos)
            End If
            Return s
        End If
        If f.IsW("BEGIN") AndAlso Not (pos + 1 < t.Count AndAlso t(pos + 1).IsW("TRAN", "TRANSACTION", "DISTRIBUTED")) Then
            Dim s As New Stmt With {.Kind = "BLOCK"}
            Dim isTry = pos + 1 < t.Count AndAlso t(pos + 1).IsW("TRY", "CATCH")
            pos += If(isTry, 2, 1)
            While pos < t.Count AndAlso Not t(pos).IsW("END")
                If t(pos).IsOp(";") Then pos += 1 : Continue While
                s.Body.Add(ParseStmt(t, pos))
            End While
            pos += 1
            If isTry AndAlso pos < t.Count AndAlso t(pos).IsW("TRY", "CATCH") Then pos += 1
            Return s
        End If
        Dim st As New Stmt With {.Kind = "SIMPLE"}
        Dim k0 = f.U
        Dim k1 = ""
        For j = pos + 1 To Math.Min(t.Count - 1, pos + 3)
            If t(j).IsW("OR", "ALTER") Then Continue For
            k1 = t(j).U : Exit For
        Next
        If (k0 = "CREATE" OrElse k0 = "ALTER") AndAlso {"VIEW", "TRIGGER", "PROCEDURE", "PROC", "FUNCTION"}.Contains(k1) Then
            While pos < t.Count : st.Toks.Add(t(pos)) : pos += 1 : End While
            Return st
        End If
        st.Toks.Add(f) : pos += 1
        Dim dp = 0, cse = 0, sawBody = False
        While pos < t.Count
            Dim x = t(pos)
            If x.IsOp("(") Then dp += 1
            If x.IsOp(")") Then dp -= 1
            If x.IsW("CASE") Then cse += 1
            If x.IsW("END") AndAlso cse > 0 Then
                cse -= 1
            ElseIf dp = 0 AndAlso cse = 0 Then
                If x.IsOp(";") Then pos += 1 : Exit While
                If x.Kind = TK.Word AndAlso StartKw.Contains(x.Text) Then
                    Dim prev = t(pos - 1)
                    Dim u = x.U
                    Dim cont = False
                    If u = "SELECT" AndAlso (prev.IsW("UNION", "ALL", "EXCEPT", "INTERSECT") OrElse (k0 = "INSERT" AndAlso Not sawBody)) Then cont = True
                    If u = "EXEC" OrElse u = "EXECUTE" Then cont = (k0 = "INSERT" AndAlso Not sawBody)
                    If u = "SET" AndAlso (k0 = "UPDATE" OrElse k0 = "ALTER") Then cont = True
                    If (u = "DROP" OrElse u = "SET") AndAlso k0 = "ALTER" Then cont = True
                    If u = "ALTER" AndAlso k0 = "ALTER" AndAlso pos + 1 < t.Count AndAlso t(pos + 1).IsW("COLUMN") Then cont = True
                    If (u = "DELETE" OrElse u = "UPDATE") AndAlso prev.IsW("ON") Then cont = True
                    If (u = "ROLLBACK" OrElse u = "COMMIT") AndAlso prev.IsW("WITH") Then cont = True
                    If (u = "INSERT" AndAlso prev.IsW("BULK")) OrElse (u = "BULK" AndAlso prev.IsW("INSERT")) Then cont = True
                    If Not cont Then Exit While
                End If
                If x.IsW("VALUES", "SELECT", "DEFAULT") AndAlso k0 = "INSERT" Then sawBody = True
            End If
            st.Toks.Add(x) : pos += 1
        End While
        Return st
    End Function
End Module
