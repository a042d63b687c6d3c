' Stand-in for SQL Server (not the product): the three databases kept as SQLite files, their catalog
' (tables, declared T-SQL column types, stored procedures), and the execution of T-SQL batches,
' stored procedures and transactions for one client connection.
Imports System.IO
Imports System.Text
Imports Microsoft.Data.Sqlite
Imports Microsoft.SqlServer.TransactSql.ScriptDom

Public Class ColInfo
    Public Name As String
    Public T As SqlT
    Public IsIdentity As Boolean
End Class

Public Class TableInfo
    Public Db As String
    Public Name As String
    Public Columns As New List(Of ColInfo)
    Public Function Find(n As String) As ColInfo
        Return Columns.FirstOrDefault(Function(c) String.Equals(c.Name, n, StringComparison.OrdinalIgnoreCase))
    End Function
End Class

Public Class ProcInfo
    Public Db As String
    Public Name As String
    Public Text As String
    Public Parsed As CreateProcedureStatement
End Class

''' <summary>Tables and procedures of the three databases, read back from the SQLite files.</summary>
Public Class Catalog
    Private ReadOnly tables As New Dictionary(Of String, TableInfo)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly procs As New Dictionary(Of String, ProcInfo)(StringComparer.OrdinalIgnoreCase)

    Public Function FindTable(db As String, name As String) As TableInfo
        SyncLock Me
            Dim t As TableInfo = Nothing
            tables.TryGetValue(db & "." & name, t)
            Return t
        End SyncLock
    End Function

    Public Function FindProc(name As String) As ProcInfo
        SyncLock Me
            Dim p As ProcInfo = Nothing
            procs.TryGetValue(name, p)
            Return p
        End SyncLock
    End Function

    Public Sub SetProc(p As ProcInfo)
        SyncLock Me
            procs(p.Name) = p
        End SyncLock
    End Sub

    Public Sub RemoveProc(name As String)
        SyncLock Me
            procs.Remove(name)
        End SyncLock
    End Sub

    Public Sub Load(conn As SqliteConnection, db As String)
        Dim found As New List(Of TableInfo)
        Dim names As New List(Of (String, String))
        Using cmd = conn.CreateCommand()
            cmd.CommandText = $"SELECT name, sql FROM [{db}].sqlite_master WHERE type = 'table' AND name NOT LIKE 'sqlite%' AND name NOT LIKE '\_\_standin%' ESCAPE '\'"
            Using r = cmd.ExecuteReader()
                While r.Read()
                    names.Add((r.GetString(0), If(r.IsDBNull(1), "", r.GetString(1))))
                End While
            End Using
        End Using
        For Each n In names
            Dim ti As New TableInfo With {.Db = db, .Name = n.Item1}
            Using cmd = conn.CreateCommand()
                cmd.CommandText = $"PRAGMA [{db}].table_info([{n.Item1}])"
                Using r = cmd.ExecuteReader()
                    While r.Read()
                        Dim decl = If(r.IsDBNull(2), "", r.GetString(2))
                        Dim isId = r.GetInt64(5) = 1 AndAlso decl.Equals("INTEGER", StringComparison.OrdinalIgnoreCase) AndAlso
                            n.Item2.IndexOf("AUTOINCREMENT", StringComparison.OrdinalIgnoreCase) >= 0
                        ti.Columns.Add(New ColInfo With {.Name = r.GetString(1), .T = SqlT.FromDecl(decl), .IsIdentity = isId})
                    End While
                End Using
            End Using
            found.Add(ti)
        Next
        Dim procList As New List(Of ProcInfo)
        Using cmd = conn.CreateCommand()
            cmd.CommandText = $"SELECT count(*) FROM [{db}].sqlite_master WHERE name = '__standin_procs'"
            If CLng(cmd.ExecuteScalar()) > 0 Then
                cmd.CommandText = $"SELECT name, body FROM [{db}].[__standin_procs]"
                Using r = cmd.ExecuteReader()
                    While r.Read()
                        procList.Add(New ProcInfo With {.Db = db, .Name = r.GetString(0), .Text = r.GetString(1)})
                    End While
                End Using
            End If
        End Using
        SyncLock Me
            For Each k In tables.Keys.Where(Function(x) x.StartsWith(db & ".", StringComparison.OrdinalIgnoreCase)).ToList()
                tables.Remove(k)
            Next
            For Each t In found
                tables(db & "." & t.Name) = t
            Next
            For Each p In procList
                procs(p.Name) = p
            Next
        End SyncLock
    End Sub
End Class

' ---------------------------------------------------------------- what a request answers

Public Class ResultSet
    Public Cols As List(Of OutCol)
    Public Rows As New List(Of Object())
    Public Counted As Boolean = True
End Class

Public Class RowCount
    Public CurCmd As Integer
    Public Count As Long
    Public Counted As Boolean = True
End Class

Public Class ErrorOut
    Public Number As Integer
    Public Message As String
    Public Severity As Byte = 16
    Public Line As Integer = 1
End Class

Public Class DbChange
    Public NewDb As String
    Public OldDb As String
End Class

Friend Class ExecCtx
    Public Vars As Dictionary(Of String, VarVal)
    Public Outs As List(Of Object)
    Public Returned As Boolean
End Class

Public Module Engine
    Public ReadOnly DbNames As String() = {"SHERCOGESTIONHOTEL", "TPVHOSPEDERIA", "PRIVAVIA"}
    Public ReadOnly Cat As New Catalog()
    Public DataDir As String
    Public Verbose As Boolean = Environment.GetEnvironmentVariable("SQLSTANDIN_LOG") = "1"

    Public Function FilePath(db As String) As String
        Return Path.Combine(DataDir, db & ".sqlite")
    End Function

    Public Function OpenConn(paths As IDictionary(Of String, String)) As SqliteConnection
        Dim conn As New SqliteConnection("Data Source=:memory:;Pooling=False")
        conn.Open()
        SvFunctions.Register(conn)
        For Each kv In paths
            Using cmd = conn.CreateCommand()
                cmd.CommandText = $"ATTACH DATABASE @f AS [{kv.Key}]"
                cmd.Parameters.AddWithValue("@f", kv.Value)
                cmd.ExecuteNonQuery()
            End Using
        Next
        Using cmd = conn.CreateCommand()
            cmd.CommandText = "PRAGMA busy_timeout = 20000"
            cmd.ExecuteNonQuery()
        End Using
        Return conn
    End Function

    Public Function OpenSessionConn() As SqliteConnection
        Return OpenConn(DbNames.ToDictionary(Function(d) d, Function(d) FilePath(d)))
    End Function

    ''' <summary>Creates each missing database from its T-SQL schema file, then loads the catalog.</summary>
    Public Sub Init(dataDir As String, schemaDir As String)
        Engine.DataDir = Path.GetFullPath(dataDir)
        Directory.CreateDirectory(Engine.DataDir)
        Dim paths As New Dictionary(Of String, String)
        Dim creating As New List(Of String)
        For Each db In DbNames
            Dim f = FilePath(db)
            If File.Exists(f) Then
                paths(db) = f
            Else
                paths(db) = f & ".new"
                For Each stale In {f & ".new", f & ".new-wal", f & ".new-shm", f & ".new-journal"}
                    If File.Exists(stale) Then File.Delete(stale)
                Next
                creating.Add(db)
            End If
        Next
        If creating.Count > 0 Then
            Using conn = OpenConn(paths)
                For Each db In DbNames
                    Cat.Load(conn, db)
                Next
                For Each db In creating
                    Dim script = Path.Combine(schemaDir, db & ".sql")
                    If Not File.Exists(script) Then
                        Console.Error.WriteLine($"warning: no schema file {script}; {db} starts empty")
                        Continue For
                    End If
                    Dim s As New Session(conn, db)
                    Dim errors = s.RunScript(File.ReadAllText(script), db)
                    Console.WriteLine($"created {db} from {script}" & If(errors > 0, $" ({errors} statement(s) failed)", ""))
                Next
            End Using
            SqliteConnection.ClearAllPools()
            For Each db In creating
                File.Move(FilePath(db) & ".new", FilePath(db), True)
            Next
        End If
        Using conn = OpenSessionConn()
            For Each db In DbNames
                Using cmd = conn.CreateCommand()
                    cmd.CommandText = $"PRAGMA [{db}].journal_mode = WAL"
                    cmd.ExecuteNonQuery()
                End Using
                Cat.Load(conn, db)
            Next
        End Using
    End Sub
End Module

''' <summary>One client connection's state: its SQLite connection, current database and transaction.</summary>
Public Class Session
    Public ReadOnly Conn As SqliteConnection
    Public CurrentDb As String
    Public ReadOnly LoginDb As String
    Public TranDepth As Integer
    Public TranId As Long
    Public NoCount As Boolean

    Public Sub New(conn As SqliteConnection, db As String)
        Me.Conn = conn : CurrentDb = db : LoginDb = db
    End Sub

    Public Shared Function KnownDb(name As String) As String
        Return DbNames.FirstOrDefault(Function(d) d.Equals(name, StringComparison.OrdinalIgnoreCase))
    End Function

    ''' <summary>Back to a fresh connection's state (the client's pool reset bit).</summary>
    Public Sub Reset()
        If TranDepth > 0 Then
            Try
                Raw("ROLLBACK")
            Catch
            End Try
        End If
        TranDepth = 0 : NoCount = False : CurrentDb = LoginDb
    End Sub

    Private Sub Raw(sql As String)
        Using cmd = Conn.CreateCommand()
            cmd.CommandText = sql
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Public Sub BeginTran()
        If TranDepth = 0 Then
            ' The outermost BEGIN TRANSACTION takes SQLite's write lock on every attached database
            ' at once. Other sessions' writes then wait until COMMIT or ROLLBACK, up to the
            ' 20-second busy timeout set in OpenConn. SQL Server instead locks only the rows and
            ' pages a statement touches.
            Raw("BEGIN IMMEDIATE")
            TranId += 1
        End If
        TranDepth += 1
    End Sub

    Public Sub CommitTran()
        If TranDepth = 0 Then Throw New SqlFail(3902, "The COMMIT TRANSACTION request has no corresponding BEGIN TRANSACTION.")
        TranDepth -= 1
        If TranDepth = 0 Then Raw("COMMIT")
    End Sub

    Public Sub RollbackTran()
        If TranDepth = 0 Then Throw New SqlFail(3903, "The ROLLBACK TRANSACTION request has no corresponding BEGIN TRANSACTION.")
        TranDepth = 0
        Raw("ROLLBACK")
    End Sub

    Public Shared Function Parse(sql As String) As TSqlScript
        Dim p As New TSql160Parser(True)
        Dim errs As IList(Of ParseError) = Nothing
        Dim frag = p.Parse(New StringReader(sql), errs)
        If errs IsNot Nothing AndAlso errs.Count > 0 Then
            Throw New SqlFail(102, errs(0).Message & If(errs(0).Message.EndsWith("."), "", "."))
        End If
        Return DirectCast(frag, TSqlScript)
    End Function

    ''' <summary>Runs a batch (SQL batch, or sp_executesql's statement with its parameters).</summary>
    Public Function RunBatch(sql As String, vars As Dictionary(Of String, VarVal)) As List(Of Object)
        Dim outs As New List(Of Object)
        Dim ctx As New ExecCtx With {.Vars = vars, .Outs = outs}
        If Verbose Then Console.WriteLine("batch: " & sql.Replace(vbCr, " ").Replace(vbLf, " ") & If(vars.Count > 0, "  [" & String.Join(", ", vars.Select(Function(v) "@" & v.Key & "=" & ToText(v.Value.Value))) & "]", ""))
        Try
            Dim script = Parse(sql)
            For Each b In script.Batches
                For Each st In b.Statements
                    Exec(st, ctx)
                    If ctx.Returned Then Exit For
                Next
            Next
        Catch ex As Exception
            outs.Add(ToError(ex, sql))
        End Try
        Return outs
    End Function

    ''' <summary>Runs a stored procedure called by RPC.</summary>
    Public Function RunProcRpc(name As String, args As List(Of KeyValuePair(Of String, VarVal))) As List(Of Object)
        Dim outs As New List(Of Object)
        If Verbose Then Console.WriteLine("proc: " & name & " [" & String.Join(", ", args.Select(Function(v) v.Key & "=" & ToText(v.Value.Value))) & "]")
        Try
            RunProc(name, args, outs)
        Catch ex As Exception
            outs.Add(ToError(ex, "EXEC " & name))
        End Try
        Return outs
    End Function

    ''' <summary>Runs a schema file; reports each failed statement and goes on. Returns the failures.</summary>
    Public Function RunScript(text As String, db As String) As Integer
        Dim failures = 0
        Dim script As TSqlScript
        Try
            script = Parse(text)
        Catch ex As SqlFail
            Console.Error.WriteLine($"schema {db}.sql: {ex.Message}")
            Return 1
        End Try
        BeginTran()
        For Each b In script.Batches
            Dim ctx As New ExecCtx With {.Vars = New Dictionary(Of String, VarVal)(StringComparer.OrdinalIgnoreCase), .Outs = New List(Of Object)}
            For Each st In b.Statements
                Try
                    Exec(st, ctx)
                Catch ex As Exception
                    failures += 1
                    Dim er = ToError(ex, Nothing)
                    Console.Error.WriteLine($"schema {db}.sql line {st.StartLine}: {er.Message}")
                End Try
            Next
        Next
        While TranDepth > 0
            CommitTran()
        End While
        CurrentDb = LoginDb
        Return failures
    End Function

    Private Sub RunProc(name As String, args As List(Of KeyValuePair(Of String, VarVal)), outs As List(Of Object))
        ' Procedures are looked up by the last part of their name alone. The catalog keeps one
        ' procedure per name across all three databases, so a database or schema in the call is
        ' dropped, and a same-named procedure in another database replaces this one. SQL Server
        ' keeps procedures per database and schema.
        Dim shortName = name.Split("."c).Last().Trim("["c, "]"c)
        Dim p = Cat.FindProc(shortName)
        If p Is Nothing Then Throw New SqlFail(2812, $"Could not find stored procedure '{name}'.")
        If p.Parsed Is Nothing Then
            Dim sc = Parse(p.Text)
            p.Parsed = sc.Batches.SelectMany(Function(b) b.Statements).OfType(Of CreateProcedureStatement)().First()
        End If
        Dim vars As New Dictionary(Of String, VarVal)(StringComparer.OrdinalIgnoreCase)
        Dim ctx As New ExecCtx With {.Vars = vars, .Outs = outs}
        Dim oldDb = CurrentDb, oldNoCount = NoCount
        CurrentDb = p.Db
        Try
            Dim i = 0
            For Each pp In p.Parsed.Parameters
                Dim vn = Translator.VarName(pp.VariableName.Value)
                Dim t = SqlT.FromDecl(Translator.DeclText(pp.DataType))
                Dim arg As VarVal = Nothing
                ' Arguments that match no parameter, by name or by place, are silently ignored,
                ' whereas SQL Server rejects the call.
                Dim named = args.Where(Function(a) a.Key IsNot Nothing AndAlso Translator.VarName(a.Key) = vn).ToList()
                If named.Count > 0 Then
                    arg = named(0).Value
                ElseIf i < args.Count AndAlso args(i).Key Is Nothing Then
                    arg = args(i).Value
                End If
                If arg IsNot Nothing AndAlso arg.Missing Then arg = Nothing
                Dim value As Object = Nothing
                If arg IsNot Nothing Then
                    If Not TryTo(ToSqlite(arg.Value, arg.T), t, value) Then Throw New SqlFail(8114, $"Error converting data type {arg.T} to {t}.")
                ElseIf pp.Value IsNot Nothing Then
                    value = Eval(pp.Value, ctx).Value
                Else
                    Throw New SqlFail(201, $"Procedure or function '{p.Name}' expects parameter '{pp.VariableName.Value}', which was not supplied.")
                End If
                vars(vn) = New VarVal(value, t)
                i += 1
            Next
            For Each st In p.Parsed.StatementList.Statements
                Exec(st, ctx)
                If ctx.Returned Then Exit For
            Next
        Finally
            CurrentDb = oldDb : NoCount = oldNoCount
        End Try
    End Sub

    Private Function NewTr(ctx As ExecCtx) As Translator
        Return New Translator(Cat, CurrentDb, ctx.Vars.ToDictionary(Function(k) k.Key, Function(k) k.Value.T, StringComparer.OrdinalIgnoreCase))
    End Function

    Private Function Cmd(sql As String, used As IEnumerable(Of String), ctx As ExecCtx) As SqliteCommand
        Dim c = Conn.CreateCommand()
        c.CommandText = sql
        c.CommandTimeout = 60
        For Each n In used
            Dim v = ctx.Vars(n)
            If v.Missing Then Throw New SqlFail(8178, $"The parameterized query expects the parameter '@{n}', which was not supplied.")
            c.Parameters.AddWithValue("@" & n, ToSqlite(v.Value, v.T))
        Next
        If Verbose Then Console.WriteLine("  sqlite: " & sql)
        Return c
    End Function

    Private Function Eval(e As ScalarExpression, ctx As ExecCtx) As VarVal
        Dim tr = NewTr(ctx)
        Dim t As SqlT = Nothing
        Dim s = tr.Scalar(e, t)
        Using c = Cmd("SELECT " & s, tr.UsedVars, ctx)
            Dim v = c.ExecuteScalar()
            Dim r As Object = Nothing
            If Not TryTo(v, t, r) Then r = If(IsNullish(v), Nothing, v)
            Return New VarVal(r, t)
        End Using
    End Function

    Private Function Truth(b As BooleanExpression, ctx As ExecCtx) As Boolean
        Dim tr = NewTr(ctx)
        Dim s = tr.Cond(b)
        Using c = Cmd("SELECT CASE WHEN " & s & " THEN 1 ELSE 0 END", tr.UsedVars, ctx)
            Return CLng(c.ExecuteScalar()) = 1
        End Using
    End Function

    Private Sub Assign(ctx As ExecCtx, name As String, value As Object)
        Dim n = Translator.VarName(name)
        Dim cur As VarVal = Nothing
        If Not ctx.Vars.TryGetValue(n, cur) Then Throw New SqlFail(137, $"Must declare the scalar variable ""{name}"".")
        Dim r As Object = Nothing
        If Not TryTo(value, cur.T, r) Then Throw New SqlFail(245, $"Conversion failed when converting the value '{ToText(value)}' to data type {cur.T}.")
        cur.Value = r
    End Sub

    Private Shared ReadOnly Ignored As New HashSet(Of String) From {
        "SetIdentityInsertStatement", "SetCommandStatement", "SetTransactionIsolationLevelStatement", "CreateIndexStatement",
        "AlterTableConstraintModificationStatement", "AlterTableAddTableElementStatement", "PrintStatement", "CreateDatabaseStatement",
        "AlterDatabaseSetStatement", "GrantStatement", "CreateSchemaStatement", "SetStatisticsStatement", "SetOnOffStatement",
        "CreateStatisticsStatement", "UpdateStatisticsStatement", "CheckpointStatement"}

    Private Sub Exec(st As TSqlStatement, ctx As ExecCtx)
        Select Case True
            Case TypeOf st Is SelectStatement
                Dim ss = DirectCast(st, SelectStatement)
                Dim tr = NewTr(ctx)
                Dim spec = TryCast(ss.QueryExpression, QuerySpecification)
                If spec IsNot Nothing AndAlso spec.SelectElements.Any(Function(e) TypeOf e Is SelectSetVariable) Then
                    Dim targets As New List(Of String)
                    Dim q = tr.SelectAssign(ss, targets)
                    Using c = Cmd(q.Sql, tr.UsedVars, ctx), r = c.ExecuteReader()
                        While r.Read()
                            For i = 0 To targets.Count - 1
                                Assign(ctx, targets(i), r.GetValue(i))
                            Next
                        End While
                    End Using
                    Return
                End If
                Dim qo = tr.SelectStmt(ss)
                ctx.Outs.Add(RunQuery(qo, tr.UsedVars, ctx))
            Case TypeOf st Is InsertStatement
                Dim tr = NewTr(ctx)
                NonQuery(tr.Insert(DirectCast(st, InsertStatement)), tr, ctx, &HC3)
            Case TypeOf st Is UpdateStatement
                Dim tr = NewTr(ctx)
                NonQuery(tr.Update(DirectCast(st, UpdateStatement)), tr, ctx, &HC5)
            Case TypeOf st Is DeleteStatement
                Dim tr = NewTr(ctx)
                NonQuery(tr.Delete(DirectCast(st, DeleteStatement)), tr, ctx, &HC4)
            Case TypeOf st Is DeclareVariableStatement
                For Each d In DirectCast(st, DeclareVariableStatement).Declarations
                    Dim t = SqlT.FromDecl(Translator.DeclText(d.DataType))
                    Dim vv As New VarVal(Nothing, t)
                    ctx.Vars(Translator.VarName(d.VariableName.Value)) = vv
                    If d.Value IsNot Nothing Then Assign(ctx, d.VariableName.Value, ToSqlite(Eval(d.Value, ctx).Value, Nothing))
                Next
            Case TypeOf st Is SetVariableStatement
                Dim sv = DirectCast(st, SetVariableStatement)
                If sv.Expression Is Nothing Then Throw New SqlFail(40000, "The SQL Server stand-in does not support this SET.")
                Dim v = Eval(sv.Expression, ctx)
                If sv.AssignmentKind <> AssignmentKind.Equals Then Throw New SqlFail(40000, "The SQL Server stand-in does not support compound assignment to variables.")
                Assign(ctx, sv.Variable.Name, ToSqlite(v.Value, Nothing))
            Case TypeOf st Is IfStatement
                Dim i = DirectCast(st, IfStatement)
                If Truth(i.Predicate, ctx) Then
                    Exec(i.ThenStatement, ctx)
                ElseIf i.ElseStatement IsNot Nothing Then
                    Exec(i.ElseStatement, ctx)
                End If
            Case TypeOf st Is WhileStatement
                Dim w = DirectCast(st, WhileStatement)
                Dim n = 0
                While Not ctx.Returned AndAlso Truth(w.Predicate, ctx)
                    Exec(w.Statement, ctx)
                    n += 1
                    ' SQL Server sets no limit on iterations; here a loop that runs more than a
                    ' million times fails with error 40000.
                    If n > 1000000 Then Throw New SqlFail(40000, "WHILE loop did not end.")
                End While
            Case TypeOf st Is BeginEndBlockStatement
                For Each s In DirectCast(st, BeginEndBlockStatement).StatementList.Statements
                    Exec(s, ctx)
                    If ctx.Returned Then Exit For
                Next
            Case TypeOf st Is TryCatchStatement
                Dim tc = DirectCast(st, TryCatchStatement)
                Try
                    For Each s In tc.TryStatements.Statements
                        Exec(s, ctx)
                        If ctx.Returned Then Exit For
                    Next
                Catch ex As Exception
                    For Each s In tc.CatchStatements.Statements
                        Exec(s, ctx)
                        If ctx.Returned Then Exit For
                    Next
                End Try
            Case TypeOf st Is ReturnStatement
                ' Any value given to RETURN is dropped and only the stop is kept, so a caller gets
                ' no return status as it would from SQL Server.
                ctx.Returned = True
            Case TypeOf st Is PredicateSetStatement
                Dim ps = DirectCast(st, PredicateSetStatement)
                ' Of the SET options, only NOCOUNT has an effect here. Others parsed as this
                ' statement, such as XACT_ABORT or ANSI_NULLS, are accepted and change nothing,
                ' unlike SQL Server.
                If ps.Options.HasFlag(SetOptions.NoCount) Then NoCount = ps.IsOn
            Case TypeOf st Is BeginTransactionStatement
                BeginTran()
            Case TypeOf st Is CommitTransactionStatement
                CommitTran()
            Case TypeOf st Is RollbackTransactionStatement
                RollbackTran()
            Case TypeOf st Is ExecuteStatement
                Dim es = DirectCast(st, ExecuteStatement).ExecuteSpecification
                Dim ent = TryCast(es.ExecutableEntity, ExecutableProcedureReference)
                If ent Is Nothing OrElse ent.ProcedureReference.ProcedureReference Is Nothing Then Throw New SqlFail(40000, "The SQL Server stand-in does not support this EXECUTE.")
                Dim args As New List(Of KeyValuePair(Of String, VarVal))
                For Each p In ent.Parameters
                    Dim v As VarVal
                    If TypeOf p.ParameterValue Is ColumnReferenceExpression Then
                        v = New VarVal(DirectCast(p.ParameterValue, ColumnReferenceExpression).MultiPartIdentifier.Identifiers.Last().Value, SqlT.Str)
                    Else
                        v = Eval(p.ParameterValue, ctx)
                    End If
                    args.Add(New KeyValuePair(Of String, VarVal)(p.Variable?.Name, v))
                Next
                ' Arguments go in by value only. RunProc builds its own variable table, so an
                ' OUTPUT argument never changes the caller's variable, whereas SQL Server copies
                ' it back.
                RunProc(ent.ProcedureReference.ProcedureReference.Name.BaseIdentifier.Value, args, ctx.Outs)
            Case TypeOf st Is CreateTableStatement
                Dim tr = NewTr(ctx)
                Dim seed As Long, idCol As String = Nothing
                Dim ct = DirectCast(st, CreateTableStatement)
                Dim sql = tr.CreateTable(ct, seed, idCol)
                Dim db = If(ct.SchemaObjectName.DatabaseIdentifier?.Value, CurrentDb)
                db = If(KnownDb(db), db)
                Using c = Cmd(sql, tr.UsedVars, ctx)
                    c.ExecuteNonQuery()
                End Using
                If idCol IsNot Nothing AndAlso seed <> 1 Then
                    Using c = Cmd($"INSERT INTO [{db}].sqlite_sequence (name, seq) VALUES ('{ct.SchemaObjectName.BaseIdentifier.Value.Replace("'", "''")}', {seed - 1})", New String() {}, ctx)
                        c.ExecuteNonQuery()
                    End Using
                End If
                Cat.Load(Conn, db)
            Case TypeOf st Is DropTableStatement
                Dim dt = DirectCast(st, DropTableStatement)
                For Each o In dt.Objects
                    Dim db = If(KnownDb(If(o.DatabaseIdentifier?.Value, CurrentDb)), CurrentDb)
                    Dim ti = Cat.FindTable(db, o.BaseIdentifier.Value)
                    If ti Is Nothing Then
                        If dt.IsIfExists Then Continue For
                        Throw New SqlFail(3701, $"Cannot drop the table '{o.BaseIdentifier.Value}', because it does not exist or you do not have permission.")
                    End If
                    Raw($"DROP TABLE [{db}].[{ti.Name}]")
                    Cat.Load(Conn, db)
                Next
            Case TypeOf st Is CreateProcedureStatement, TypeOf st Is CreateOrAlterProcedureStatement, TypeOf st Is AlterProcedureStatement
                Dim body As New StringBuilder()
                For i = st.FirstTokenIndex To st.LastTokenIndex
                    body.Append(st.ScriptTokenStream(i).Text)
                Next
                Dim text = body.ToString()
                If Not TypeOf st Is CreateProcedureStatement Then
                    ' keep it as a CREATE so that it parses back as one
                    Dim k = text.IndexOf("PROC", StringComparison.OrdinalIgnoreCase)
                    text = "CREATE " & text.Substring(k)
                End If
                Dim name = DirectCast(st, ProcedureStatementBody).ProcedureReference.Name.BaseIdentifier.Value
                Raw($"CREATE TABLE IF NOT EXISTS [{CurrentDb}].[__standin_procs] (name TEXT PRIMARY KEY COLLATE NOCASE, body TEXT)")
                Using c = Conn.CreateCommand()
                    ' INSERT OR REPLACE makes CREATE PROCEDURE on an existing name replace it, and
                    ' ALTER PROCEDURE on a missing one create it. SQL Server fails in both cases.
                    c.CommandText = $"INSERT OR REPLACE INTO [{CurrentDb}].[__standin_procs] (name, body) VALUES (@n, @b)"
                    c.Parameters.AddWithValue("@n", name)
                    c.Parameters.AddWithValue("@b", text)
                    c.ExecuteNonQuery()
                End Using
                Cat.SetProc(New ProcInfo With {.Db = CurrentDb, .Name = name, .Text = text})
            Case TypeOf st Is DropProcedureStatement
                For Each o In DirectCast(st, DropProcedureStatement).Objects
                    ' A procedure that does not exist is skipped without error even without IF
                    ' EXISTS, whereas SQL Server raises error 3701.
                    If Cat.FindProc(o.BaseIdentifier.Value) Is Nothing Then Continue For
                    Raw($"DELETE FROM [{CurrentDb}].[__standin_procs] WHERE name = '{o.BaseIdentifier.Value.Replace("'", "''")}'")
                    Cat.RemoveProc(o.BaseIdentifier.Value)
                Next
            Case TypeOf st Is UseStatement
                Dim n = DirectCast(st, UseStatement).DatabaseName.Value
                Dim db = KnownDb(n)
                If db Is Nothing Then Throw New SqlFail(911, $"Database '{n}' does not exist. Make sure that the name is entered correctly.")
                ctx.Outs.Add(New DbChange With {.NewDb = db, .OldDb = CurrentDb})
                CurrentDb = db
            Case TypeOf st Is RaiseErrorStatement
                Dim re = DirectCast(st, RaiseErrorStatement)
                ' RAISERROR always ends execution with error 50000 and the text of its first
                ' argument, ignoring severity, state and substitution arguments. SQL Server treats
                ' severity 10 or less as a message that does not stop execution, and raises a
                ' given message number as that number.
                Throw New SqlFail(50000, ToText(Eval(re.FirstParameter, ctx).Value))
            Case TypeOf st Is ThrowStatement
                Dim th = DirectCast(st, ThrowStatement)
                ' THROW with no arguments re-raises the error caught by the enclosing CATCH in SQL
                ' Server; here it raises a new error 50000 with the text THROW.
                If th.Message Is Nothing Then Throw New SqlFail(50000, "THROW")
                Throw New SqlFail(CInt(Eval(th.ErrorNumber, ctx).Value), ToText(Eval(th.Message, ctx).Value))
            ' These statements are accepted as no-ops where SQL Server would carry them out. So
            ' ALTER TABLE ... ADD (of a column or a constraint), CREATE INDEX, SET IDENTITY_INSERT
            ' and GRANT change nothing, and PRINT sends nothing back.
            Case Ignored.Contains(st.GetType().Name)
                ' nothing to do here: options, statistics, indexes and constraints SQLite does not need
            Case Else
                Throw New SqlFail(40000, $"The SQL Server stand-in does not support the statement {st.GetType().Name.Replace("Statement", "")}.")
        End Select
    End Sub

    Private Sub NonQuery(sql As String, tr As Translator, ctx As ExecCtx, curCmd As Integer)
        Using c = Cmd(sql, tr.UsedVars, ctx)
            Dim n = c.ExecuteNonQuery()
            ctx.Outs.Add(New RowCount With {.CurCmd = curCmd, .Count = Math.Max(0, n), .Counted = Not NoCount})
        End Using
    End Sub

    Private Function RunQuery(q As QOut, used As IEnumerable(Of String), ctx As ExecCtx) As ResultSet
        Dim rs As New ResultSet With {.Counted = Not NoCount}
        Using c = Cmd(q.Sql, used, ctx), r = c.ExecuteReader()
            Dim n = r.FieldCount
            If q.Cols.Count = n Then
                rs.Cols = q.Cols.Select(Function(x) New OutCol(x.Name, x.T)).ToList()
            Else
                rs.Cols = Enumerable.Range(0, n).Select(Function(i) New OutCol(r.GetName(i), SqlT.Unknown)).ToList()
            End If
            While r.Read()
                Dim row(n - 1) As Object
                For i = 0 To n - 1
                    row(i) = r.GetValue(i)
                Next
                rs.Rows.Add(row)
            End While
        End Using
        For i = 0 To rs.Cols.Count - 1
            rs.Cols(i).T = FinishColumn(rs.Rows, i, rs.Cols(i).T)
        Next
        Return rs
    End Function

    ''' <summary>Converts a result column to its SQL Server type; a column whose values don't fit its type
    ''' falls back to the type its values have.</summary>
    Private Shared Function FinishColumn(rows As List(Of Object()), i As Integer, t As SqlT) As SqlT
        ' Column types here come partly from the returned values and not only from the query. An
        ' untyped column of whole numbers within Int32 range, or with no rows at all, is reported
        ' as int, and a column whose values don't fit its type takes the type of its values. SQL
        ' Server fixes each column's type from the query alone.
        If t.Kind = TK.Unknown OrElse t.Kind = TK.Null Then t = RuntimeType(rows, i)
        If t.Kind = TK.Int AndAlso Not Fits(rows, i, t) Then t = SqlT.BigInt
        If t.Kind = TK.Dec Then
            Dim maxInt = t.Prec - t.Scale
            For Each row In rows
                Dim v = row(i)
                If TypeOf v Is Long OrElse TypeOf v Is Double Then
                    Dim a = Math.Abs(Convert.ToDouble(v))
                    If a >= Math.Pow(10, maxInt) Then t = New SqlT(TK.Dec, 38, t.Scale) : Exit For
                End If
            Next
        End If
        If Not Fits(rows, i, t) Then t = RuntimeType(rows, i)
        For Each row In rows
            Dim r As Object = Nothing
            TryTo(row(i), t, r)
            row(i) = If(r, DBNull.Value)
        Next
        Return t
    End Function

    Private Shared Function Fits(rows As List(Of Object()), i As Integer, t As SqlT) As Boolean
        Dim r As Object = Nothing
        For Each row In rows
            If Not TryTo(row(i), t, r) Then Return False
        Next
        Return True
    End Function

    Private Shared Function RuntimeType(rows As List(Of Object()), i As Integer) As SqlT
        Dim hasLong = False, hasDbl = False, hasStr = False, hasBin = False, big = False
        For Each row In rows
            Dim v = row(i)
            Select Case True
                Case TypeOf v Is Long
                    hasLong = True
                    Dim l = DirectCast(v, Long)
                    If l > Integer.MaxValue OrElse l < Integer.MinValue Then big = True
                Case TypeOf v Is Double : hasDbl = True
                Case TypeOf v Is String : hasStr = True
                Case TypeOf v Is Byte() : hasBin = True
            End Select
        Next
        If hasStr OrElse (hasBin AndAlso (hasLong OrElse hasDbl)) Then Return SqlT.Str
        If hasBin Then Return SqlT.Bin
        If hasDbl Then Return SqlT.Flt
        If big Then Return SqlT.BigInt
        Return SqlT.Int
    End Function

    ''' <summary>An exception as the SQL Server error the client sees.</summary>
    Public Shared Function ToError(ex As Exception, sql As String) As ErrorOut
        Dim num = 50000, msg = ex.Message
        If TypeOf ex Is SqlFail Then
            num = DirectCast(ex, SqlFail).Number
        ElseIf TypeOf ex Is SqliteException Then
            Dim raw = msg
            Dim a = raw.IndexOf("'"c), b = raw.LastIndexOf("'"c)
            If a >= 0 AndAlso b > a Then raw = raw.Substring(a + 1, b - a - 1)
            Dim bar = raw.IndexOf("|"c)
            If bar > 0 AndAlso Integer.TryParse(raw.Substring(0, bar), num) Then
                msg = raw.Substring(bar + 1)
            ElseIf raw.StartsWith("no such table: ") Then
                num = 208 : msg = $"Invalid object name '{raw.Substring(15).Split("."c).Last()}'."
            ElseIf raw.StartsWith("no such column: ") Then
                num = 207 : msg = $"Invalid column name '{raw.Substring(16).Split("."c).Last()}'."
            ElseIf raw.StartsWith("ambiguous column name: ") Then
                num = 209 : msg = $"Ambiguous column name '{raw.Substring(23).Split("."c).Last()}'."
            ElseIf raw.StartsWith("no such function: ") Then
                num = 195 : msg = $"'{raw.Substring(18)}' is not a recognized built-in function name."
            ElseIf raw.StartsWith("UNIQUE constraint failed: ") Then
                num = 2627 : msg = $"Violation of PRIMARY KEY or UNIQUE constraint. Cannot insert duplicate key ({raw.Substring(26)})."
            ElseIf raw.StartsWith("NOT NULL constraint failed: ") Then
                Dim parts = raw.Substring(28).Split("."c)
                num = 515 : msg = $"Cannot insert the value NULL into column '{parts.Last()}', table '{String.Join(".", parts.Take(parts.Length - 1))}'; column does not allow nulls."
            Else
                msg = "SQL Server stand-in (SQLite): " & raw
            End If
        ElseIf Not TypeOf ex Is SqlFail Then
            msg = "SQL Server stand-in: " & ex.Message
        End If
        If sql IsNot Nothing Then Console.Error.WriteLine($"error {num}: {msg}  <- " & sql.Replace(vbCr, " ").Replace(vbLf, " "))
        If Not TypeOf ex Is SqlFail AndAlso Not TypeOf ex Is SqliteException Then Console.Error.WriteLine(ex.ToString())
        Return New ErrorOut With {.Number = num, .Message = msg}
    End Function
End Class
