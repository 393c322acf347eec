' Stand-in for Microsoft SQL Server: the databases (one SQLite file per database in the data folder),
' their schema as SQL Server would report it, and the T-SQL functions registered into SQLite.

Public Module Dbs
    Public DataDir As String
    Private ReadOnly _open As New Dictionary(Of String, Db)(StringComparer.OrdinalIgnoreCase)
    Public ReadOnly SystemDbs As String() = {"master", "tempdb", "model", "msdb"}

    Public Function FileFor(name As String) As String
        Return Path.Combine(DataDir, name & ".db")
    End Function

    Public Function IsSystem(name As String) As Boolean
        Return SystemDbs.Contains(name, StringComparer.OrdinalIgnoreCase)
    End Function

    Public Function Exists(name As String) As Boolean
        Return IsSystem(name) OrElse File.Exists(FileFor(name)) OrElse
            Directory.GetFiles(DataDir, "*.db").Any(Function(f) Path.GetFileNameWithoutExtension(f).Equals(name, StringComparison.OrdinalIgnoreCase))
    End Function

    Public Function List() As List(Of String)
        Dim l As New List(Of String)(SystemDbs)
        For Each f In Directory.GetFiles(DataDir, "*.db").OrderBy(Function(x) x)
            l.Add(Path.GetFileNameWithoutExtension(f))
        Next
        Return l
    End Function

    Public Function GetDb(name As String, create As Boolean) As Db
        SyncLock _open
            Dim db As Db = Nothing
            If _open.TryGetValue(name, db) Then
                If db.FilePath Is Nothing OrElse File.Exists(db.FilePath) Then Return db
                ' the file was deleted under the server: start again with a new one
                SyncLock db.Lock
                    db.Conn.Close()
                End SyncLock
                _open.Remove(name)
            End If
            If Not create AndAlso Not Exists(name) Then Return Nothing
            If Not IsSystem(name) Then
                ' keep the file name's spelling of an existing database
                Dim existing = Directory.GetFiles(DataDir, "*.db").Select(Function(f) Path.GetFileNameWithoutExtension(f)).FirstOrDefault(Function(n) n.Equals(name, StringComparison.OrdinalIgnoreCase))
                If existing IsNot Nothing Then name = existing
            End If
            db = New Db(name, If(IsSystem(name), Nothing, FileFor(name)))
            _open(name) = db
            Return db
        End SyncLock
    End Function

    Public Sub Forget(name As String)
        SyncLock _open
            Dim db As Db = Nothing
            If _open.TryGetValue(name, db) Then
                SyncLock db.Lock
                    db.Conn.Close()
                End SyncLock
                _open.Remove(name)
            End If
        End SyncLock
    End Sub
End Module

Public Class ColDef
    Public Name As String
    Public Type As String
    Public NotNull As Boolean
    Public Pk As Boolean
End Class

Public Class TableInfo
    Public Name As String
    Public IsView As Boolean
    Public Cols As New List(Of ColDef)
    Public Identity As String
    Public Sql As String
    Public Typed As Boolean
    Public Function Col(name As String) As ColDef
        Return Cols.FirstOrDefault(Function(c) c.Name.Equals(name, StringComparison.OrdinalIgnoreCase))
    End Function
End Class

Public Class Db
    Public ReadOnly Name As String
    Public ReadOnly FilePath As String
    Public Conn As SqliteConnection
    Public ReadOnly Lock As New Object
    Private _tables As Dictionary(Of String, TableInfo)
    Private _indexes As Dictionary(Of String, String)

    Public Sub New(name As String, file As String)
        Me.Name = name
        FilePath = file
        Open()
    End Sub

    Public Sub Open()
        Conn = New SqliteConnection(If(FilePath Is Nothing, "Data Source=:memory:", "Data Source=" & FilePath & ";Pooling=False"))
        Conn.Open()
        Funcs.Register(Conn, Name)
        Using c = Conn.CreateCommand()
            c.CommandText = "PRAGMA journal_mode=" & If(FilePath Is Nothing, "MEMORY", "WAL") & "; PRAGMA synchronous=NORMAL; PRAGMA foreign_keys=OFF;" & CatalogViews
            c.ExecuteNonQuery()
        End Using
        Invalidate()
    End Sub

    Public Sub Invalidate()
        _tables = Nothing
    End Sub

    Private _schemaVersion As Long = -1

    ' Drops the cached schema when another process (e.g. --load) changed the file.
    Public Sub CheckSchema()
        Using c = Conn.CreateCommand()
            c.CommandText = "PRAGMA schema_version"
            Dim v = CLng(c.ExecuteScalar())
            If v <> _schemaVersion Then _tables = Nothing : _schemaVersion = v
        End Using
    End Sub

    Public ReadOnly Property Tables As Dictionary(Of String, TableInfo)
        Get
            If _tables Is Nothing Then LoadSchema()
            Return _tables
        End Get
    End Property

    Public ReadOnly Property Indexes As Dictionary(Of String, String)
        Get
            If _tables Is Nothing Then LoadSchema()
            Return _indexes
        End Get
    End Property

    Public Function Table(name As String) As TableInfo
        Dim t As TableInfo = Nothing
        If name IsNot Nothing AndAlso Tables.TryGetValue(name, t) Then Return t
        Return Nothing
    End Function

    Private Sub LoadSchema()
        Dim t As New Dictionary(Of String, TableInfo)(StringComparer.OrdinalIgnoreCase)
        Dim ix As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Using c = Conn.CreateCommand()
            c.CommandText = "SELECT type, name, tbl_name, sql FROM main.sqlite_master WHERE name NOT LIKE 'sqlite_%'"
            Using r = c.ExecuteReader()
                While r.Read()
                    Dim type = r.GetString(0)
                    If type = "table" OrElse type = "view" Then
                        t(r.GetString(1)) = New TableInfo With {.Name = r.GetString(1), .IsView = (type = "view"), .Sql = If(r.IsDBNull(3), "", r.GetString(3))}
                    ElseIf type = "index" Then
                        ix(r.GetString(1)) = r.GetString(2)
                    End If
                End While
            End Using
        End Using
        For Each ti In t.Values
            Try
                Using c = Conn.CreateCommand()
                    c.CommandText = "SELECT name, type, ""notnull"", pk FROM pragma_table_info(@t)"
                    c.Parameters.AddWithValue("@t", ti.Name)
                    Using r = c.ExecuteReader()
                        While r.Read()
                            ti.Cols.Add(New ColDef With {.Name = r.GetString(0), .Type = r.GetString(1), .NotNull = r.GetInt64(2) <> 0, .Pk = r.GetInt64(3) <> 0})
                        End While
                    End Using
                End Using
            Catch ex As SqliteException
            End Try
            If ti.Sql.ToUpperInvariant().Contains("AUTOINCREMENT") Then
                Dim idc = ti.Cols.FirstOrDefault(Function(x) x.Pk AndAlso x.Type = "INTEGER")
                If idc IsNot Nothing Then ti.Identity = idc.Name
            End If
        Next
        _indexes = ix
        _tables = t
    End Sub

    ' Declared type of a column name, looked up first in the given tables, then in any table.
    Public Function ColumnType(col As String, Optional preferTables As IEnumerable(Of String) = Nothing) As String
        If preferTables IsNot Nothing Then
            For Each tn In preferTables
                Dim ti = Table(tn)
                If ti IsNot Nothing Then
                    Dim cd = ti.Col(col)
                    If cd IsNot Nothing AndAlso cd.Type = "" AndAlso ti.IsView Then TypeView(ti)
                    If cd IsNot Nothing AndAlso cd.Type <> "" Then Return cd.Type
                End If
            Next
        End If
        For Each ti In Tables.Values
            If ti.IsView Then Continue For
            Dim cd = ti.Col(col)
            If cd IsNot Nothing AndAlso cd.Type <> "" Then Return cd.Type
        Next
        Return Nothing
    End Function

    ' SQLite declares no type for a view's column of an expression: it takes the type the expression has in
    ' SQL Server, read from the view's select list.
    Private Sub TypeView(ti As TableInfo)
        If ti.Typed Then Return
        ti.Typed = True
        Dim t = Sql.Tokenize(ti.Sql)
        Dim s = t.FindIndex(Function(x) x.IsW("SELECT"))
        Dim items = If(s < 0, Nothing, Executor.SelItems(t.GetRange(s, t.Count - s)))
        If items Is Nothing OrElse items.Count <> ti.Cols.Count Then Return
        Dim ctx As New TxCtx With {.Db = Me}
        For Each x In t.Skip(s)
            If x.IsName AndAlso Table(x.Text) IsNot Nothing AndAlso Not ctx.Tables.Contains(x.Text, StringComparer.OrdinalIgnoreCase) Then ctx.Tables.Add(x.Text)
        Next
        For k = 0 To ti.Cols.Count - 1
            If ti.Cols(k).Type = "" Then ti.Cols(k).Type = If(Executor.ItemType(items(k), ctx), "")
        Next
    End Sub

    Private Const Objs As String = "main.sqlite_master WHERE type IN ('table','view','trigger') AND name NOT LIKE 'sqlite_%'"
    Private Const IxName As String = "CASE WHEN instr(name,'$')>0 THEN substr(name,1,instr(name,'$')-1) ELSE name END"
    Private Const CatalogViews As String =
        "CREATE TEMP VIEW ""sys.objects"" AS SELECT name, tsql_objid(name) AS object_id, CASE type WHEN 'table' THEN 'U' WHEN 'view' THEN 'V' ELSE 'TR' END AS type, " &
        "CASE type WHEN 'table' THEN 'USER_TABLE' WHEN 'view' THEN 'VIEW' ELSE 'SQL_TRIGGER' END AS type_desc, 1 AS schema_id, CASE WHEN type='trigger' THEN tsql_objid(tbl_name) ELSE 0 END AS parent_object_id, " &
        "'2026-01-01 00:00:00.000' AS create_date, '2026-01-01 00:00:00.000' AS modify_date, 0 AS is_ms_shipped FROM " & Objs & ";" &
        "CREATE TEMP VIEW ""sys.tables"" AS SELECT * FROM ""sys.objects"" WHERE type='U';" &
        "CREATE TEMP VIEW ""sys.views"" AS SELECT * FROM ""sys.objects"" WHERE type='V';" &
        "CREATE TEMP VIEW ""sys.triggers"" AS SELECT * FROM ""sys.objects"" WHERE type='TR';" &
        "CREATE TEMP VIEW ""sys.procedures"" AS SELECT * FROM ""sys.objects"" WHERE 0;" &
        "CREATE TEMP VIEW ""sys.schemas"" AS SELECT 'dbo' AS name, 1 AS schema_id;" &
        "CREATE TEMP VIEW ""sys.foreign_keys"" AS SELECT * FROM ""sys.objects"" WHERE 0;" &
        "CREATE TEMP VIEW ""sys.default_constraints"" AS SELECT *, 0 AS parent_column_id FROM ""sys.objects"" WHERE 0;" &
        "CREATE TEMP VIEW ""sys.key_constraints"" AS SELECT " & IxName & " AS name, tsql_objid(name) AS object_id, tsql_objid(tbl_name) AS parent_object_id, 'PK' AS type FROM main.sqlite_master WHERE type='index' AND name LIKE 'PK%';" &
        "CREATE TEMP VIEW ""sys.indexes"" AS SELECT " & IxName & " AS name, tsql_objid(tbl_name) AS object_id, tsql_objid(name) AS index_id, 2 AS type, 'NONCLUSTERED' AS type_desc, " &
        "CASE WHEN sql LIKE 'CREATE UNIQUE%' OR sql IS NULL THEN 1 ELSE 0 END AS is_unique, CASE WHEN name LIKE 'PK%' OR name LIKE 'sqlite_autoindex%' THEN 1 ELSE 0 END AS is_primary_key FROM main.sqlite_master WHERE type='index';" &
        "CREATE TEMP VIEW ""sys.columns"" AS SELECT tsql_objid(m.name) AS object_id, p.name AS name, p.cid + 1 AS column_id, tsql_typeid(p.type) AS system_type_id, tsql_typeid(p.type) AS user_type_id, " &
        "tsql_collen(p.type) AS max_length, CASE WHEN p.""notnull"" THEN 0 ELSE 1 END AS is_nullable, CASE WHEN p.pk AND p.type='INTEGER' AND m.sql LIKE '%AUTOINCREMENT%' THEN 1 ELSE 0 END AS is_identity " &
        "FROM main.sqlite_master m, pragma_table_info(m.name) p WHERE m.type IN ('table','view') AND m.name NOT LIKE 'sqlite_%';" &
        "CREATE TEMP VIEW ""sys.all_columns"" AS SELECT * FROM ""sys.columns"";" &
        "CREATE TEMP VIEW ""sysobjects"" AS SELECT name, object_id AS id, type AS xtype, type, parent_object_id AS parent_obj, 0 AS uid FROM ""sys.objects"";" &
        "CREATE TEMP VIEW ""syscolumns"" AS SELECT object_id AS id, name, column_id AS colid, system_type_id AS xtype, max_length AS length FROM ""sys.columns"";" &
        "CREATE TEMP VIEW ""INFORMATION_SCHEMA.TABLES"" AS SELECT tsql_dbname() AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, name AS TABLE_NAME, CASE type WHEN 'table' THEN 'BASE TABLE' ELSE 'VIEW' END AS TABLE_TYPE " &
        "FROM main.sqlite_master WHERE type IN ('table','view') AND name NOT LIKE 'sqlite_%';" &
        "CREATE TEMP VIEW ""INFORMATION_SCHEMA.VIEWS"" AS SELECT TABLE_CATALOG, TABLE_SCHEMA, TABLE_NAME FROM ""INFORMATION_SCHEMA.TABLES"" WHERE TABLE_TYPE='VIEW';" &
        "CREATE TEMP VIEW ""INFORMATION_SCHEMA.COLUMNS"" AS SELECT tsql_dbname() AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, m.name AS TABLE_NAME, p.name AS COLUMN_NAME, p.cid + 1 AS ORDINAL_POSITION, " &
        "p.dflt_value AS COLUMN_DEFAULT, CASE WHEN p.""notnull"" THEN 'NO' ELSE 'YES' END AS IS_NULLABLE, tsql_typename(p.type) AS DATA_TYPE, tsql_charlen(p.type) AS CHARACTER_MAXIMUM_LENGTH, " &
        "tsql_prec(p.type) AS NUMERIC_PRECISION, tsql_scale(p.type) AS NUMERIC_SCALE FROM main.sqlite_master m, pragma_table_info(m.name) p WHERE m.type IN ('table','view') AND m.name NOT LIKE 'sqlite_%';"
End Class
