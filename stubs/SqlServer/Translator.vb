' Stand-in for SQL Server (not the product): turns the T-SQL that the program sends, parsed by ScriptDom,
' into SQLite SQL with the same meaning: three-part and dbo. names, TOP, ISNULL, "+" by operand types,
' CAST/CONVERT/TRY_CAST, T-SQL functions (as .NET functions, see Functions.vb), PIVOT, UPDATE/DELETE with
' joins, Spanish date text and numeric text met by dates and numbers. It also infers the SQL Server type
' of every result column from the schema's declared types and the expressions.
Imports System.Text
Imports Microsoft.SqlServer.TransactSql.ScriptDom

''' <summary>
''' Translates ScriptDom syntax trees for T-SQL statements, queries, conditions, expressions and
''' CREATE TABLE into SQLite SQL text, and infers the SQL Server type of each result column. The
''' public entry points walk the tree through Query and Spec for queries, FromPart and TableRef for
''' sources, Cond for predicates and Expr for scalars. Each scalar comes back as an X carrying its
''' SQLite text, its inferred type and any literal text; Coerce, ToTarget and AsText use these to
''' wrap operands in sv_ conversion calls. A chain of Scope objects holds the FROM sources visible
''' at each nesting level. CTE definitions, the map from sources to catalog tables and the set of
''' variables read persist across calls on one Translator. Constructs it does not handle raise a
''' SqlFail with an error number.
''' </summary>
Public Class OutCol
    Public Name As String
    Public T As SqlT
    Public Sub New(name As String, t As SqlT)
        Me.Name = name : Me.T = If(t, SqlT.Unknown)
    End Sub
End Class

''' <summary>A translated query: SQLite text and the result columns it yields.</summary>
Public Class QOut
    Public Sql As String
    Public Cols As New List(Of OutCol)
    ''' <summary>True when it can't stand as one operand of a SQLite compound SELECT as it is.</summary>
    Public NeedsWrap As Boolean
End Class

Friend Class Src
    Public Name As String
    Public Table As String
    Public Cols As New List(Of OutCol)
End Class

Friend Class Scope
    Public Parent As Scope
    Public Srcs As New List(Of Src)
    Public Aliases As List(Of OutCol)
    Public Sub New(parent As Scope)
        Me.Parent = parent
    End Sub
End Class

''' <summary>A translated scalar expression with its inferred type.</summary>
Friend Class X
    Public S As String
    Public T As SqlT
    Public Lit As String
    Public Sub New(s As String, t As SqlT, Optional lit As String = Nothing)
        Me.S = s : Me.T = If(t, SqlT.Unknown) : Me.Lit = lit
    End Sub
End Class

Public Class Translator
    Private ReadOnly cat As Catalog
    Private ReadOnly curDb As String
    Private ReadOnly varTypes As Dictionary(Of String, SqlT)
    Private ReadOnly ctes As New Dictionary(Of String, Src)(StringComparer.OrdinalIgnoreCase)
    Public ReadOnly UsedVars As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
    Private tmpN As Integer
    ''' <summary>
    ''' True inside a JOIN's ON clause: there SQL Server sees only the tables joined so far, while SQLite sees the
    ''' whole FROM, so an unqualified column that a later table also has is written with its source's name.
    ''' </summary>
    Private enOn As Boolean

    Public Sub New(cat As Catalog, curDb As String, varTypes As Dictionary(Of String, SqlT))
        Me.cat = cat : Me.curDb = curDb : Me.varTypes = varTypes
    End Sub

    Public Shared Function QN(name As String) As String
        Return "[" & name.Replace("]", "") & "]"
    End Function

    Public Shared Function Lit(s As String) As String
        Return "'" & s.Replace("'", "''") & "'"
    End Function

    Private Shared Function Eq(a As String, b As String) As Boolean
        Return String.Equals(a, b, StringComparison.OrdinalIgnoreCase)
    End Function

    Private Shared Function Unsupported(what As String) As SqlFail
        Return New SqlFail(40000, "The SQL Server stand-in does not support " & what & ".")
    End Function

    ' ---------------------------------------------------------------- statements

    Private Function WithPrefix(w As WithCtesAndXmlNamespaces, outer As Scope) As String
        If w Is Nothing OrElse w.CommonTableExpressions.Count = 0 Then Return ""
        Dim parts As New List(Of String)
        For Each c In w.CommonTableExpressions
            Dim name = c.ExpressionName.Value
            Dim q = Query(c.QueryExpression, outer)
            Dim src As New Src With {.Name = name, .Table = name}
            Dim colList = ""
            If c.Columns.Count > 0 Then
                colList = "(" & String.Join(", ", c.Columns.Select(Function(i) QN(i.Value))) & ")"
                For i = 0 To c.Columns.Count - 1
                    src.Cols.Add(New OutCol(c.Columns(i).Value, If(i < q.Cols.Count, q.Cols(i).T, SqlT.Unknown)))
                Next
            Else
                src.Cols.AddRange(q.Cols)
            End If
            ctes(name) = src
            parts.Add(QN(name) & colList & " AS (" & q.Sql & ")")
        Next
        Return "WITH RECURSIVE " & String.Join(", ", parts) & " "
    End Function

    Public Function SelectStmt(st As SelectStatement) As QOut
        If st.Into IsNot Nothing Then Throw Unsupported("SELECT ... INTO")
        Dim pre = WithPrefix(st.WithCtesAndXmlNamespaces, Nothing)
        Dim q = Query(st.QueryExpression, Nothing)
        q.Sql = pre & q.Sql
        Return q
    End Function

    ''' <summary>SELECT @v = expr, ... : the query and the variable each column goes to.</summary>
    Public Function SelectAssign(st As SelectStatement, vars As List(Of String)) As QOut
        Dim spec = TryCast(st.QueryExpression, QuerySpecification)
        If spec Is Nothing Then Throw Unsupported("variable assignment in this SELECT")
        For Each el In spec.SelectElements
            Dim sv = TryCast(el, SelectSetVariable)
            If sv Is Nothing Then Throw New SqlFail(141, "A SELECT statement that assigns a value to a variable must not be combined with data-retrieval operations.")
            vars.Add(VarName(sv.Variable.Name))
        Next
        Return SelectStmt(st)
    End Function

    Public Function Insert(st As InsertStatement) As String
        Dim spec = st.InsertSpecification
        If spec.OutputClause IsNot Nothing OrElse spec.OutputIntoClause IsNot Nothing Then Throw Unsupported("OUTPUT")
        Dim pre = WithPrefix(st.WithCtesAndXmlNamespaces, Nothing)
        Dim tgt = TryCast(spec.Target, NamedTableReference)
        If tgt Is Nothing Then Throw Unsupported("this INSERT target")
        Dim ti = ResolveTable(tgt.SchemaObject)
        Dim cols As New List(Of ColInfo)
        If spec.Columns.Count > 0 Then
            For Each c In spec.Columns
                Dim n = c.MultiPartIdentifier.Identifiers.Last().Value
                Dim ci = ti.Find(n)
                If ci Is Nothing Then Throw New SqlFail(207, $"Invalid column name '{n}'.")
                cols.Add(ci)
            Next
        Else
            cols.AddRange(ti.Columns.Where(Function(c) Not c.IsIdentity))
        End If
        Dim sb As New StringBuilder(pre)
        sb.Append("INSERT INTO ").Append(QN(ti.Db)).Append("."c).Append(QN(ti.Name))
        Dim src = spec.InsertSource
        If TypeOf src Is ValuesInsertSource AndAlso DirectCast(src, ValuesInsertSource).IsDefaultValues Then
            sb.Append(" DEFAULT VALUES")
            Return sb.ToString()
        End If
        sb.Append(" (").Append(String.Join(", ", cols.Select(Function(c) QN(c.Name)))).Append(") ")
        If TypeOf src Is ValuesInsertSource Then
            Dim rows As New List(Of String)
            Dim sc As New Scope(Nothing)
            For Each rv In DirectCast(src, ValuesInsertSource).RowValues
                ' A row whose value count differs from the column list always raises 110 here, in
                ' both directions; SQL Server raises 109 when the INSERT names more columns than
                ' the row supplies, and 110 only when it names fewer.
                If rv.ColumnValues.Count <> cols.Count Then Throw New SqlFail(110, "There are fewer columns in the INSERT statement than values specified in the VALUES clause. The number of values in the VALUES clause must match the number of columns specified in the INSERT statement.")
                Dim vals As New List(Of String)
                For i = 0 To cols.Count - 1
                    vals.Add(ToTarget(Expr(rv.ColumnValues(i), sc), cols(i).T).S)
                Next
                rows.Add("(" & String.Join(", ", vals) & ")")
            Next
            sb.Append("VALUES ").Append(String.Join(", ", rows))
        ElseIf TypeOf src Is SelectInsertSource Then
            Dim q = Query(DirectCast(src, SelectInsertSource).Select, Nothing, cols.Select(Function(c) c.T).ToList())
            ' A mismatch always raises 120 here, whatever its direction, and is not checked at all
            ' when the query yields no columns; SQL Server raises 121 when the select list has
            ' more items than the insert list.
            If q.Cols.Count <> cols.Count AndAlso q.Cols.Count > 0 Then Throw New SqlFail(120, "The select list for the INSERT statement contains fewer items than the insert list. The number of SELECT values must match the number of INSERT columns.")
            sb.Append(q.Sql)
        Else
            Throw Unsupported("INSERT ... EXEC")
        End If
        Return sb.ToString()
    End Function

    Public Function Update(st As UpdateStatement) As String
        Dim spec = st.UpdateSpecification
        If spec.OutputClause IsNot Nothing OrElse spec.OutputIntoClause IsNot Nothing Then Throw Unsupported("OUTPUT")
        Dim pre = WithPrefix(st.WithCtesAndXmlNamespaces, Nothing)
        Dim tgt = TryCast(spec.Target, NamedTableReference)
        If tgt Is Nothing Then Throw Unsupported("this UPDATE target")
        Dim sc As New Scope(Nothing)
        Dim ti As TableInfo = Nothing, tgtRef As String = Nothing, fromSql As String = Nothing
        If spec.FromClause Is Nothing Then
            ti = ResolveTable(tgt.SchemaObject)
            sc.Srcs.Add(TableSrc(ti, If(tgt.Alias?.Value, ti.Name)))
        Else
            fromSql = FromPart(spec.FromClause, sc)
            Dim found = FindTarget(tgt, sc, ti)
            tgtRef = QN(found.Name)
        End If
        Dim sets As New List(Of String)
        For Each clause In spec.SetClauses
            Dim a = TryCast(clause, AssignmentSetClause)
            If a Is Nothing OrElse a.Column Is Nothing Then Throw Unsupported("this SET clause")
            Dim n = a.Column.MultiPartIdentifier.Identifiers.Last().Value
            Dim ci = ti.Find(n)
            If ci Is Nothing Then Throw New SqlFail(207, $"Invalid column name '{n}'.")
            Dim v = Expr(a.NewValue, sc)
            Select Case a.AssignmentKind
                Case AssignmentKind.Equals
                Case AssignmentKind.AddEquals : v = Arith(BinaryExpressionType.Add, New X(QN(ci.Name), ci.T), v)
                Case AssignmentKind.SubtractEquals : v = Arith(BinaryExpressionType.Subtract, New X(QN(ci.Name), ci.T), v)
                Case AssignmentKind.MultiplyEquals : v = Arith(BinaryExpressionType.Multiply, New X(QN(ci.Name), ci.T), v)
                Case AssignmentKind.DivideEquals : v = Arith(BinaryExpressionType.Divide, New X(QN(ci.Name), ci.T), v)
                Case Else : Throw Unsupported("this SET operator")
            End Select
            v = ToTarget(v, ci.T)
            If fromSql Is Nothing Then
                sets.Add(QN(ci.Name) & " = " & v.S)
            Else
                sets.Add(QN(ci.Name) & " = (SELECT " & v.S & " FROM " & fromSql & " WHERE " & tgtRef & ".rowid = [__upd].rowid" &
                         If(spec.WhereClause IsNot Nothing, " AND (" & WhereSql(spec.WhereClause, sc) & ")", "") & " LIMIT 1)")
            End If
        Next
        Dim sb As New StringBuilder(pre)
        If fromSql Is Nothing Then
            sb.Append("UPDATE ").Append(QN(ti.Db)).Append("."c).Append(QN(ti.Name))
            If tgt.Alias IsNot Nothing Then sb.Append(" AS ").Append(QN(tgt.Alias.Value))
            sb.Append(" SET ").Append(String.Join(", ", sets))
            If spec.WhereClause IsNot Nothing Then sb.Append(" WHERE ").Append(WhereSql(spec.WhereClause, sc))
        Else
            sb.Append("UPDATE ").Append(QN(ti.Db)).Append("."c).Append(QN(ti.Name)).Append(" AS [__upd] SET ").Append(String.Join(", ", sets))
            sb.Append(" WHERE [__upd].rowid IN (SELECT ").Append(tgtRef).Append(".rowid FROM ").Append(fromSql)
            If spec.WhereClause IsNot Nothing Then sb.Append(" WHERE ").Append(WhereSql(spec.WhereClause, sc))
            sb.Append(")")
        End If
        Return sb.ToString()
    End Function

    Public Function Delete(st As DeleteStatement) As String
        Dim spec = st.DeleteSpecification
        If spec.OutputClause IsNot Nothing OrElse spec.OutputIntoClause IsNot Nothing Then Throw Unsupported("OUTPUT")
        Dim pre = WithPrefix(st.WithCtesAndXmlNamespaces, Nothing)
        Dim tgt = TryCast(spec.Target, NamedTableReference)
        If tgt Is Nothing Then Throw Unsupported("this DELETE target")
        Dim sc As New Scope(Nothing)
        Dim sb As New StringBuilder(pre)
        If spec.FromClause Is Nothing Then
            Dim ti = ResolveTable(tgt.SchemaObject)
            sc.Srcs.Add(TableSrc(ti, If(tgt.Alias?.Value, ti.Name)))
            sb.Append("DELETE FROM ").Append(QN(ti.Db)).Append("."c).Append(QN(ti.Name))
            If tgt.Alias IsNot Nothing Then sb.Append(" AS ").Append(QN(tgt.Alias.Value))
            If spec.WhereClause IsNot Nothing Then sb.Append(" WHERE ").Append(WhereSql(spec.WhereClause, sc))
        Else
            Dim fromSql = FromPart(spec.FromClause, sc)
            Dim ti As TableInfo = Nothing
            Dim found = FindTarget(tgt, sc, ti)
            sb.Append("DELETE FROM ").Append(QN(ti.Db)).Append("."c).Append(QN(ti.Name)).Append(" WHERE rowid IN (SELECT ")
            sb.Append(QN(found.Name)).Append(".rowid FROM ").Append(fromSql)
            If spec.WhereClause IsNot Nothing Then sb.Append(" WHERE ").Append(WhereSql(spec.WhereClause, sc))
            sb.Append(")")
        End If
        Return sb.ToString()
    End Function

    ''' <summary>The FROM source that an UPDATE/DELETE target names (an alias or a table).</summary>
    Private Function FindTarget(tgt As NamedTableReference, sc As Scope, ByRef ti As TableInfo) As Src
        Dim ids = tgt.SchemaObject
        Dim name = ids.BaseIdentifier.Value
        If ids.SchemaIdentifier Is Nothing AndAlso ids.DatabaseIdentifier Is Nothing Then
            For Each s In sc.Srcs
                If Eq(s.Name, name) AndAlso s.Table IsNot Nothing Then ti = LookupSrcTable(s) : If ti IsNot Nothing Then Return s
            Next
        End If
        For Each s In sc.Srcs
            If s.Table IsNot Nothing AndAlso Eq(s.Table, name) Then ti = LookupSrcTable(s) : If ti IsNot Nothing Then Return s
        Next
        Throw New SqlFail(208, $"Invalid object name '{name}'.")
    End Function

    Private ReadOnly srcTables As New Dictionary(Of Src, TableInfo)

    Private Function LookupSrcTable(s As Src) As TableInfo
        Dim ti As TableInfo = Nothing
        srcTables.TryGetValue(s, ti)
        Return ti
    End Function

    Private Function TableSrc(ti As TableInfo, name As String) As Src
        Dim s As New Src With {.Name = name, .Table = ti.Name}
        For Each c In ti.Columns
            s.Cols.Add(New OutCol(c.Name, c.T))
        Next
        srcTables(s) = ti
        Return s
    End Function

    Public Function ResolveTable(n As SchemaObjectName) As TableInfo
        Dim db = If(n.DatabaseIdentifier?.Value, curDb)
        Dim ti = cat.FindTable(db, n.BaseIdentifier.Value)
        If ti Is Nothing Then
            Dim written = String.Join(".", n.Identifiers.Select(Function(i) i.Value))
            Throw New SqlFail(208, $"Invalid object name '{written}'.")
        End If
        Return ti
    End Function

    ' ---------------------------------------------------------------- queries

    Friend Function Query(q As QueryExpression, outer As Scope, Optional targets As List(Of SqlT) = Nothing) As QOut
        If TypeOf q Is QuerySpecification Then Return Spec(DirectCast(q, QuerySpecification), outer, targets)
        If TypeOf q Is QueryParenthesisExpression Then
            Dim inner = Query(DirectCast(q, QueryParenthesisExpression).QueryExpression, outer, targets)
            If q.OrderByClause IsNot Nothing OrElse q.OffsetClause IsNot Nothing Then Throw Unsupported("ORDER BY on a parenthesized query")
            inner.NeedsWrap = True
            Return inner
        End If
        If TypeOf q Is BinaryQueryExpression Then
            Dim b = DirectCast(q, BinaryQueryExpression)
            Dim l = Query(b.FirstQueryExpression, outer, targets)
            Dim r = Query(b.SecondQueryExpression, outer, targets)
            If l.Cols.Count <> r.Cols.Count Then Throw New SqlFail(205, "All queries combined using a UNION, INTERSECT or EXCEPT operator must have an equal number of expressions in their target lists.")
            Dim merged As New List(Of SqlT)
            Dim conflict = False
            For i = 0 To l.Cols.Count - 1
                Dim m = SqlT.Merge(l.Cols(i).T, r.Cols(i).T)
                merged.Add(m)
                If (m.IsDate OrElse m.IsNumeric) AndAlso (l.Cols(i).T.Kind = TK.Str OrElse r.Cols(i).T.Kind = TK.Str) Then conflict = True
            Next
            If conflict AndAlso targets Is Nothing Then
                ' SQL Server converts each branch to the column's type of highest precedence (text dates to dates).
                l = Query(b.FirstQueryExpression, outer, merged)
                r = Query(b.SecondQueryExpression, outer, merged)
            End If
            Dim op As String
            Select Case b.BinaryQueryExpressionType
                Case BinaryQueryExpressionType.Union : op = If(b.All, " UNION ALL ", " UNION ")
                Case BinaryQueryExpressionType.Except : op = " EXCEPT "
                Case Else : op = " INTERSECT "
            End Select
            Dim res As New QOut
            For i = 0 To l.Cols.Count - 1
                res.Cols.Add(New OutCol(l.Cols(i).Name, If(targets IsNot Nothing AndAlso i < targets.Count, targets(i), merged(i))))
            Next
            Dim sb As New StringBuilder()
            sb.Append(Operand(l)).Append(op).Append(Operand(r))
            If b.OrderByClause IsNot Nothing Then
                Dim terms As New List(Of String)
                Dim sc As New Scope(outer)
                ' An expression over the result's columns: SQLite sorts a compound only by its columns, so it is wrapped.
                sc.Srcs.Add(New Src With {.Cols = res.Cols})
                Dim wrap = False
                For Each o In b.OrderByClause.OrderByElements
                    terms.Add(CompoundOrderTerm(o.Expression, res.Cols, sc, wrap) & SortDir(o.SortOrder))
                Next
                If wrap Then sb.Insert(0, "SELECT * FROM (").Append(")")
                sb.Append(" ORDER BY ").Append(String.Join(", ", terms))
                res.NeedsWrap = True
            End If
            res.Sql = sb.ToString()
            Return res
        End If
        Throw Unsupported(q.GetType().Name)
    End Function

    Private Shared Function Operand(q As QOut) As String
        Return If(q.NeedsWrap, "SELECT * FROM (" & q.Sql & ")", q.Sql)
    End Function

    Private Function CompoundOrderTerm(e As ScalarExpression, cols As List(Of OutCol), sc As Scope, ByRef wrap As Boolean) As String
        Dim name As String = Nothing
        If TypeOf e Is StringLiteral Then name = DirectCast(e, StringLiteral).Value
        If TypeOf e Is ColumnReferenceExpression Then name = DirectCast(e, ColumnReferenceExpression).MultiPartIdentifier.Identifiers.Last().Value
        If TypeOf e Is IntegerLiteral Then Return DirectCast(e, IntegerLiteral).Value
        If name IsNot Nothing Then
            For i = 0 To cols.Count - 1
                If Eq(cols(i).Name, name) Then Return (i + 1).ToString()
            Next
            If TypeOf e Is StringLiteral Then Return Lit(name)
        End If
        wrap = True
        Return Expr(e, sc).S
    End Function

    Private Shared Function SortDir(o As SortOrder) As String
        Return If(o = SortOrder.Descending, " DESC", "")
    End Function

    Private Function Spec(qs As QuerySpecification, outer As Scope, targets As List(Of SqlT)) As QOut
        If qs.OffsetClause IsNot Nothing OrElse qs.ForClause IsNot Nothing Then Throw Unsupported("OFFSET/FOR in SELECT")
        Dim sc As New Scope(outer)
        Dim res As New QOut
        Dim fromSql As String = Nothing
        If qs.FromClause IsNot Nothing Then fromSql = FromPart(qs.FromClause, sc)
        Dim elems As New List(Of String)
        For Each el In qs.SelectElements
            If TypeOf el Is SelectStarExpression Then
                Dim star = DirectCast(el, SelectStarExpression)
                If star.Qualifier Is Nothing Then
                    For Each s In sc.Srcs
                        res.Cols.AddRange(s.Cols)
                    Next
                    elems.Add("*")
                Else
                    Dim qual = star.Qualifier.Identifiers.Last().Value
                    Dim s = sc.Srcs.FirstOrDefault(Function(src1) Eq(src1.Name, qual))
                    If s Is Nothing Then Throw New SqlFail(4104, $"The multi-part identifier ""{qual}"" could not be bound.")
                    res.Cols.AddRange(s.Cols)
                    elems.Add(QN(s.Name) & ".*")
                End If
                Continue For
            End If
            Dim x As X, name As String = Nothing, explicitName = False
            If TypeOf el Is SelectScalarExpression Then
                Dim se = DirectCast(el, SelectScalarExpression)
                x = Expr(se.Expression, sc)
                If se.ColumnName IsNot Nothing Then
                    name = se.ColumnName.Value : explicitName = True
                ElseIf TypeOf se.Expression Is ColumnReferenceExpression Then
                    name = DirectCast(se.Expression, ColumnReferenceExpression).MultiPartIdentifier.Identifiers.Last().Value
                Else
                    name = ""
                End If
            ElseIf TypeOf el Is SelectSetVariable Then
                x = Expr(DirectCast(el, SelectSetVariable).Expression, sc)
                name = ""
            Else
                Throw Unsupported(el.GetType().Name)
            End If
            Dim idx = res.Cols.Count
            If targets IsNot Nothing AndAlso idx < targets.Count Then x = ToTarget(x, targets(idx))
            res.Cols.Add(New OutCol(name, x.T))
            elems.Add(x.S & If(explicitName OrElse (name <> "" AndAlso Not x.S.EndsWith(QN(name))), " AS " & QN(If(name = "", "c" & idx, name)), ""))
        Next
        Dim sb As New StringBuilder("SELECT ")
        If qs.UniqueRowFilter = UniqueRowFilter.Distinct Then sb.Append("DISTINCT ")
        sb.Append(String.Join(", ", elems))
        If fromSql IsNot Nothing Then sb.Append(" FROM ").Append(fromSql)
        If qs.WhereClause IsNot Nothing Then sb.Append(" WHERE ").Append(WhereSql(qs.WhereClause, sc))
        If qs.GroupByClause IsNot Nothing Then
            Dim g As New List(Of String)
            For Each gs In qs.GroupByClause.GroupingSpecifications
                Dim eg = TryCast(gs, ExpressionGroupingSpecification)
                If eg Is Nothing Then Throw Unsupported("this GROUP BY")
                g.Add(Expr(eg.Expression, sc).S)
            Next
            sb.Append(" GROUP BY ").Append(String.Join(", ", g))
        End If
        If qs.HavingClause IsNot Nothing Then sb.Append(" HAVING ").Append(Cond(qs.HavingClause.SearchCondition, sc))
        If qs.OrderByClause IsNot Nothing Then
            sc.Aliases = res.Cols
            Dim terms As New List(Of String)
            For Each o In qs.OrderByClause.OrderByElements
                Dim e = o.Expression
                Dim t As String
                If TypeOf e Is StringLiteral AndAlso res.Cols.Any(Function(c) Eq(c.Name, DirectCast(e, StringLiteral).Value)) Then
                    t = QN(DirectCast(e, StringLiteral).Value)
                Else
                    t = Expr(e, sc).S
                End If
                terms.Add(t & SortDir(o.SortOrder))
            Next
            sb.Append(" ORDER BY ").Append(String.Join(", ", terms))
            res.NeedsWrap = True
        End If
        ' A TOP with PERCENT adds no LIMIT here, so every row comes back, unlike SQL Server, which
        ' returns that share of the rows. WITH TIES is not read either, so rows tied with the last
        ' one are cut off.
        If qs.TopRowFilter IsNot Nothing AndAlso Not qs.TopRowFilter.Percent Then
            sb.Append(" LIMIT ").Append(Expr(qs.TopRowFilter.Expression, sc).S)
            res.NeedsWrap = True
        End If
        res.Sql = sb.ToString()
        Return res
    End Function

    Private Function WhereSql(w As WhereClause, sc As Scope) As String
        If w.Cursor IsNot Nothing Then Throw Unsupported("WHERE CURRENT OF")
        Return Cond(w.SearchCondition, sc)
    End Function

    Private Function FromPart(f As FromClause, sc As Scope) As String
        Return String.Join(", ", f.TableReferences.Select(Function(t) TableRef(t, sc)))
    End Function

    Private Function TableRef(tr As TableReference, sc As Scope) As String
        Select Case True
            Case TypeOf tr Is NamedTableReference
                Dim n = DirectCast(tr, NamedTableReference)
                Dim so = n.SchemaObject
                Dim aliasName = n.Alias?.Value
                If so.DatabaseIdentifier Is Nothing AndAlso so.SchemaIdentifier Is Nothing AndAlso ctes.ContainsKey(so.BaseIdentifier.Value) Then
                    Dim c = ctes(so.BaseIdentifier.Value)
                    Dim s As New Src With {.Name = If(aliasName, c.Name), .Table = c.Name}
                    s.Cols.AddRange(c.Cols)
                    sc.Srcs.Add(s)
                    Return QN(c.Name) & If(aliasName IsNot Nothing, " AS " & QN(aliasName), "")
                End If
                Dim ti = ResolveTable(so)
                sc.Srcs.Add(TableSrc(ti, If(aliasName, so.BaseIdentifier.Value)))
                Return QN(ti.Db) & "." & QN(ti.Name) & If(aliasName IsNot Nothing, " AS " & QN(aliasName), "")
            Case TypeOf tr Is QualifiedJoin
                Dim j = DirectCast(tr, QualifiedJoin)
                Dim a = TableRef(j.FirstTableReference, sc)
                Dim b = TableRef(j.SecondTableReference, sc)
                Dim kind As String
                Select Case j.QualifiedJoinType
                    Case QualifiedJoinType.Inner : kind = " INNER JOIN "
                    Case QualifiedJoinType.LeftOuter : kind = " LEFT JOIN "
                    Case QualifiedJoinType.RightOuter : kind = " RIGHT JOIN "
                    Case Else : kind = " FULL JOIN "
                End Select
                Dim antes = enOn
                enOn = True
                Dim condicion = Cond(j.SearchCondition, sc)
                enOn = antes
                Return a & kind & b & " ON " & condicion
            Case TypeOf tr Is UnqualifiedJoin
                Dim j = DirectCast(tr, UnqualifiedJoin)
                If j.UnqualifiedJoinType <> UnqualifiedJoinType.CrossJoin Then Throw Unsupported("CROSS/OUTER APPLY")
                Return TableRef(j.FirstTableReference, sc) & " CROSS JOIN " & TableRef(j.SecondTableReference, sc)
            Case TypeOf tr Is JoinParenthesisTableReference
                Return "(" & TableRef(DirectCast(tr, JoinParenthesisTableReference).Join, sc) & ")"
            Case TypeOf tr Is QueryDerivedTable
                Dim d = DirectCast(tr, QueryDerivedTable)
                Dim q = Query(d.QueryExpression, sc.Parent)
                Dim s As New Src With {.Name = d.Alias?.Value}
                If d.Columns.Count > 0 Then
                    ' Column names given after the alias: an empty first branch names the columns.
                    Dim sel As New List(Of String)
                    For i = 0 To d.Columns.Count - 1
                        sel.Add("NULL AS " & QN(d.Columns(i).Value))
                        s.Cols.Add(New OutCol(d.Columns(i).Value, If(i < q.Cols.Count, q.Cols(i).T, SqlT.Unknown)))
                    Next
                    sc.Srcs.Add(s)
                    Return "(SELECT " & String.Join(", ", sel) & " WHERE 0 UNION ALL " & Operand(q) & ")" & If(s.Name IsNot Nothing, " AS " & QN(s.Name), "")
                End If
                s.Cols.AddRange(q.Cols)
                sc.Srcs.Add(s)
                Return "(" & q.Sql & ")" & If(s.Name IsNot Nothing, " AS " & QN(s.Name), "")
            Case TypeOf tr Is PivotedTableReference
                Return Pivot(DirectCast(tr, PivotedTableReference), sc)
            Case Else
                Throw Unsupported(tr.GetType().Name)
        End Select
    End Function

    ''' <summary>PIVOT as a GROUP BY over the other source columns with one aggregate of CASE per IN value, in IN order.</summary>
    Private Function Pivot(p As PivotedTableReference, sc As Scope) As String
        Dim inner As New Scope(sc.Parent)
        Dim srcSql = TableRef(p.TableReference, inner)
        If inner.Srcs.Count <> 1 Then Throw Unsupported("PIVOT over a join")
        Dim src = inner.Srcs(0)
        Dim agg = p.AggregateFunctionIdentifier.Identifiers.Last().Value.ToLowerInvariant()
        If p.ValueColumns.Count <> 1 Then Throw Unsupported("PIVOT with several value columns")
        Dim valName = p.ValueColumns(0).MultiPartIdentifier.Identifiers.Last().Value
        Dim pivName = p.PivotColumn.MultiPartIdentifier.Identifiers.Last().Value
        Dim valCol = src.Cols.FirstOrDefault(Function(c) Eq(c.Name, valName))
        Dim pivCol = src.Cols.FirstOrDefault(Function(c) Eq(c.Name, pivName))
        If valCol Is Nothing Then Throw New SqlFail(207, $"Invalid column name '{valName}'.")
        If pivCol Is Nothing Then Throw New SqlFail(207, $"Invalid column name '{pivName}'.")
        Dim others = src.Cols.Where(Function(c) Not Eq(c.Name, valName) AndAlso Not Eq(c.Name, pivName)).ToList()
        Dim sref = If(src.Name IsNot Nothing, QN(src.Name) & ".", "")
        Dim sel As New List(Of String)
        Dim res As New Src With {.Name = p.Alias?.Value}
        For Each c In others
            sel.Add(sref & QN(c.Name) & " AS " & QN(c.Name))
            res.Cols.Add(c)
        Next
        Dim aggT As SqlT
        Select Case agg
            Case "count" : aggT = SqlT.Int
            Case "sum" : aggT = If(valCol.T.Kind = TK.Dec, New SqlT(TK.Dec, 38, valCol.T.Scale), valCol.T)
            Case "avg", "max", "min" : aggT = valCol.T
            Case Else : Throw Unsupported("PIVOT with " & agg)
        End Select
        For Each v In p.InColumns
            Dim key = v.Value
            Dim test As String
            Dim pv = sref & QN(pivCol.Name)
            Dim num = ToNumberOrSame(key)
            If pivCol.T.IsNumeric AndAlso Not TypeOf num Is String Then
                test = pv & " = " & ToText(num)
            ElseIf pivCol.T.IsDate Then
                Dim d As DateTime
                test = pv & " = " & If(TryParseDate(key, d), Lit(Iso(d, pivCol.T.Kind = TK.Date)), Lit(key))
            ElseIf pivCol.T.Kind = TK.Unknown AndAlso Not TypeOf num Is String Then
                test = "sv_num(" & pv & ") = " & ToText(num)
            Else
                test = pv & " = " & Lit(key)
            End If
            sel.Add(agg & "(CASE WHEN " & test & " THEN " & sref & QN(valCol.Name) & " END) AS " & QN(key))
            res.Cols.Add(New OutCol(key, aggT))
        Next
        sc.Srcs.Add(res)
        Dim sql = "(SELECT " & String.Join(", ", sel) & " FROM " & srcSql
        If others.Count > 0 Then sql &= " GROUP BY " & String.Join(", ", others.Select(Function(c) sref & QN(c.Name)))
        Return sql & ")" & If(res.Name IsNot Nothing, " AS " & QN(res.Name), "")
    End Function

    ' ---------------------------------------------------------------- conditions

    Public Function Cond(b As BooleanExpression) As String
        Return Cond(b, New Scope(Nothing))
    End Function

    Private Function Cond(b As BooleanExpression, sc As Scope) As String
        Select Case True
            Case TypeOf b Is BooleanComparisonExpression
                Dim c = DirectCast(b, BooleanComparisonExpression)
                Dim l = Expr(c.FirstExpression, sc), r = Expr(c.SecondExpression, sc)
                Coerce(l, r)
                Dim op As String
                Select Case c.ComparisonType
                    Case BooleanComparisonType.Equals : op = " = "
                    Case BooleanComparisonType.GreaterThan : op = " > "
                    Case BooleanComparisonType.LessThan : op = " < "
                    Case BooleanComparisonType.GreaterThanOrEqualTo, BooleanComparisonType.NotLessThan : op = " >= "
                    Case BooleanComparisonType.LessThanOrEqualTo, BooleanComparisonType.NotGreaterThan : op = " <= "
                    Case BooleanComparisonType.NotEqualToBrackets, BooleanComparisonType.NotEqualToExclamation : op = " <> "
                    Case Else : Throw Unsupported("comparison " & c.ComparisonType.ToString())
                End Select
                ' Strings are compared as written; SQL Server pads the shorter side with spaces
                ' before comparing, so 'a' = 'a ' is true there but false in SQLite, even under
                ' NOCASE.
                Return l.S & op & r.S
            Case TypeOf b Is BooleanBinaryExpression
                Dim c = DirectCast(b, BooleanBinaryExpression)
                Return Cond(c.FirstExpression, sc) & If(c.BinaryExpressionType = BooleanBinaryExpressionType.And, " AND ", " OR ") & Cond(c.SecondExpression, sc)
            Case TypeOf b Is BooleanNotExpression
                Return "NOT (" & Cond(DirectCast(b, BooleanNotExpression).Expression, sc) & ")"
            Case TypeOf b Is BooleanParenthesisExpression
                Return "(" & Cond(DirectCast(b, BooleanParenthesisExpression).Expression, sc) & ")"
            Case TypeOf b Is BooleanIsNullExpression
                Dim c = DirectCast(b, BooleanIsNullExpression)
                Return Expr(c.Expression, sc).S & If(c.IsNot, " IS NOT NULL", " IS NULL")
            Case TypeOf b Is InPredicate
                Dim c = DirectCast(b, InPredicate)
                Dim l = Expr(c.Expression, sc)
                Dim notS = If(c.NotDefined, " NOT IN ", " IN ")
                If c.Subquery IsNot Nothing Then
                    Dim q = Query(c.Subquery.QueryExpression, sc)
                    If q.Cols.Count = 1 Then
                        Dim r = New X("x", q.Cols(0).T)
                        Coerce(l, r)
                    End If
                    Return l.S & notS & "(" & q.Sql & ")"
                End If
                Dim vals As New List(Of X)
                For Each v In c.Values
                    vals.Add(Expr(v, sc))
                Next
                ' a text column met by numbers compares as numbers
                If l.T.IsTextLike AndAlso vals.Any(Function(v) v.T.IsNumeric) Then l = New X("sv_num(" & l.S & ")", SqlT.Flt)
                Dim outVals As New List(Of String)
                For Each v In vals
                    Dim ll = New X(l.S, l.T)
                    Coerce(ll, v)
                    outVals.Add(v.S)
                Next
                Return l.S & notS & "(" & String.Join(", ", outVals) & ")"
            Case TypeOf b Is LikePredicate
                Dim c = DirectCast(b, LikePredicate)
                ' The pattern goes to SQLite unchanged. SQL Server reads [abc] and [^abc] in a
                ' LIKE pattern as character sets, while SQLite's LIKE matches the brackets
                ' literally.
                Dim s = AsText(Expr(c.FirstExpression, sc)) & If(c.NotDefined, " NOT LIKE ", " LIKE ") & AsText(Expr(c.SecondExpression, sc))
                If c.EscapeExpression IsNot Nothing Then s &= " ESCAPE " & Expr(c.EscapeExpression, sc).S
                Return s
            Case TypeOf b Is BooleanTernaryExpression
                Dim c = DirectCast(b, BooleanTernaryExpression)
                Dim a = Expr(c.FirstExpression, sc), lo = Expr(c.SecondExpression, sc), hi = Expr(c.ThirdExpression, sc)
                Dim a2 = New X(a.S, a.T, a.Lit)
                Coerce(a, lo)
                Coerce(a2, hi)
                If a.S <> a2.S Then a = New X(If(a.T.IsDate OrElse lo.T.IsDate, a.S, a2.S), a.T)
                Return a.S & If(c.TernaryExpressionType = BooleanTernaryExpressionType.NotBetween, " NOT BETWEEN ", " BETWEEN ") & lo.S & " AND " & hi.S
            Case TypeOf b Is ExistsPredicate
                Return "EXISTS (" & Query(DirectCast(b, ExistsPredicate).Subquery.QueryExpression, sc).Sql & ")"
            Case TypeOf b Is SubqueryComparisonPredicate
                Dim c = DirectCast(b, SubqueryComparisonPredicate)
                Dim l = Expr(c.Expression, sc)
                Dim q = Query(c.Subquery.QueryExpression, sc)
                Dim op As String
                Select Case c.ComparisonType
                    Case BooleanComparisonType.Equals : op = "="
                    Case BooleanComparisonType.GreaterThan : op = ">"
                    Case BooleanComparisonType.LessThan : op = "<"
                    Case BooleanComparisonType.GreaterThanOrEqualTo : op = ">="
                    Case BooleanComparisonType.LessThanOrEqualTo : op = "<="
                    Case Else : op = "<>"
                End Select
                Dim alias1 = "__s" & tmpN : tmpN += 1
                Dim inner = "SELECT 1 FROM (" & q.Sql & ") AS " & QN(alias1) & " WHERE "
                If c.SubqueryComparisonPredicateType = SubqueryComparisonPredicateType.All Then
                    ' A NULL among the subquery values differs here. In SQL Server, x > ALL (...)
                    ' over a NULL is unknown, so the row is dropped. In this rewrite, NOT (x >
                    ' NULL) is NULL, the inner SELECT finds no row, and NOT EXISTS is true, so the
                    ' row is kept.
                    Return "NOT EXISTS (" & inner & "NOT (" & l.S & " " & op & " " & QN(alias1) & "." & QN(q.Cols(0).Name) & "))"
                End If
                Return "EXISTS (" & inner & l.S & " " & op & " " & QN(alias1) & "." & QN(q.Cols(0).Name) & ")"
            Case Else
                Throw Unsupported(b.GetType().Name)
        End Select
    End Function

    ''' <summary>Makes two compared operands meet as SQL Server would: text read as a date against a date,
    ''' numeric text as a number against a number.</summary>
    Private Sub Coerce(ByRef a As X, ByRef b As X)
        If a.T.IsDate AndAlso Not b.T.IsDate Then
            b = ToDate(b, a.T)
        ElseIf b.T.IsDate AndAlso Not a.T.IsDate Then
            a = ToDate(a, b.T)
        ElseIf a.T.IsNumeric AndAlso b.T.IsTextLike Then
            b = ToNum(b)
        ElseIf b.T.IsNumeric AndAlso a.T.IsTextLike Then
            a = ToNum(a)
        End If
    End Sub

    Private Function ToDate(x As X, t As SqlT) As X
        If x.T.Kind = TK.Null OrElse x.T.IsNumeric Then Return x
        Dim dateOnly = t.Kind = TK.Date
        If x.Lit IsNot Nothing Then
            Dim d As DateTime
            If TryParseDate(x.Lit, d) Then Return New X(Lit(Iso(d, dateOnly)), t)
            If x.Lit.Trim() = "" Then Return New X(Lit(Iso(New DateTime(1900, 1, 1), True)), t)
        End If
        Return New X("sv_date(" & x.S & ", " & If(dateOnly, "'date'", "'datetime'") & ")", t)
    End Function

    Private Function ToNum(x As X) As X
        If x.Lit IsNot Nothing Then
            Dim n = ToNumberOrSame(x.Lit)
            If Not TypeOf n Is String Then Return New X(ToText(n), If(TypeOf n Is Long, SqlT.BigInt, SqlT.Flt))
        End If
        Return New X("sv_num(" & x.S & ")", x.T)
    End Function

    ''' <summary>A value going into a column of type t (INSERT, UPDATE SET, UNION branch), converted as SQL Server would.</summary>
    Private Function ToTarget(x As X, t As SqlT) As X
        If t Is Nothing OrElse x.T.Kind = TK.Null Then Return x
        Select Case t.Kind
            Case TK.Date, TK.DateTime
                If x.T.Kind = t.Kind Then Return x
                If x.T.IsDate Then Return New X("sv_date(" & x.S & ", " & If(t.Kind = TK.Date, "'date'", "'datetime'") & ")", t)
                Return ToDate(x, t)
            Case TK.Int, TK.BigInt
                If x.T.IsTextLike Then Return New X("sv_conv(" & x.S & ", 'int')", t)
            Case TK.Bit
                If x.T.IsTextLike Then Return New X("sv_conv(" & x.S & ", 'bit')", t)
            Case TK.Dec
                If x.T.IsTextLike Then Return New X("sv_conv(" & x.S & ", 'dec', " & t.Scale & ")", t)
                If x.T.Kind = TK.Flt OrElse (x.T.Kind = TK.Dec AndAlso x.T.Scale > t.Scale) Then Return New X("round(" & x.S & ", " & t.Scale & ")", t)
            Case TK.Flt
                If x.T.IsTextLike Then Return New X("sv_conv(" & x.S & ", 'flt')", t)
            Case TK.Str
                If x.T.Kind = TK.Dec OrElse x.T.Kind = TK.Flt OrElse x.T.IsDate Then Return New X(AsText(x), SqlT.Str)
        End Select
        Return x
    End Function

    ''' <summary>An expression as text, the way SQL Server converts its type to varchar.</summary>
    Private Function AsText(x As X) As String
        Select Case x.T.Kind
            Case TK.Dec : Return "sv_tostr(" & x.S & ", 'dec', " & x.T.Scale & ")"
            Case TK.Flt : Return "sv_tostr(" & x.S & ", 'flt')"
            Case TK.Date : Return "sv_tostr(" & x.S & ", 'date')"
            Case TK.DateTime : Return "sv_tostr(" & x.S & ", 'datetime')"
            Case Else : Return x.S
        End Select
    End Function

    ' ---------------------------------------------------------------- scalar expressions

    Public Function Scalar(e As ScalarExpression, ByRef t As SqlT) As String
        Dim x = Expr(e, New Scope(Nothing))
        t = x.T
        Return x.S
    End Function

    Public Shared Function VarName(n As String) As String
        Return n.TrimStart("@"c).ToLowerInvariant()
    End Function

    Private Function Expr(e As ScalarExpression, sc As Scope) As X
        Select Case True
            Case TypeOf e Is ColumnReferenceExpression : Return Column(DirectCast(e, ColumnReferenceExpression), sc)
            Case TypeOf e Is IntegerLiteral
                Dim v = DirectCast(e, IntegerLiteral).Value
                Dim l As Long
                Long.TryParse(v, l)
                Return New X(v, If(l > Integer.MaxValue OrElse l < Integer.MinValue, SqlT.BigInt, SqlT.Int))
            Case TypeOf e Is NumericLiteral
                Dim v = DirectCast(e, NumericLiteral).Value
                Dim dot = v.IndexOf("."c)
                Dim scale = If(dot < 0, 0, v.Length - dot - 1)
                Dim digits = v.Replace(".", "").TrimStart("0"c).Length
                Return New X(If(dot = 0, "0" & v, v), New SqlT(TK.Dec, Math.Max(digits, scale), scale))
            Case TypeOf e Is RealLiteral : Return New X(DirectCast(e, RealLiteral).Value, SqlT.Flt)
            Case TypeOf e Is MoneyLiteral : Return New X(DirectCast(e, MoneyLiteral).Value.TrimStart("$"c), New SqlT(TK.Dec, 19, 4))
            Case TypeOf e Is StringLiteral
                Dim v = DirectCast(e, StringLiteral).Value
                Return New X(Lit(v), SqlT.Str, v)
            Case TypeOf e Is NullLiteral : Return New X("NULL", SqlT.Null)
            Case TypeOf e Is BinaryLiteral
                Dim v = DirectCast(e, BinaryLiteral).Value
                Return New X("x'" & v.Substring(2) & "'", SqlT.Bin)
            Case TypeOf e Is VariableReference
                Dim n = VarName(DirectCast(e, VariableReference).Name)
                Dim t As SqlT = Nothing
                If Not varTypes.TryGetValue(n, t) Then Throw New SqlFail(137, $"Must declare the scalar variable ""{DirectCast(e, VariableReference).Name}"".")
                UsedVars.Add(n)
                Return New X("@" & n, t)
            Case TypeOf e Is GlobalVariableExpression
                Select Case DirectCast(e, GlobalVariableExpression).Name.ToUpperInvariant()
                    Case "@@IDENTITY" : Return New X("last_insert_rowid()", New SqlT(TK.Dec, 38, 0))
                    ' SQLite's changes() counts only the rows changed by the latest INSERT, UPDATE
                    ' or DELETE. SQL Server also sets @@ROWCOUNT from SELECT and other statements.
                    Case "@@ROWCOUNT" : Return New X("changes()", SqlT.Int)
                    ' This is always 0, unlike SQL Server, which gives the error number of the
                    ' previous statement.
                    Case "@@ERROR" : Return New X("0", SqlT.Int)
                    ' Both of these give fixed text, whereas SQL Server reports its own version
                    ' string and server name.
                    Case "@@VERSION" : Return New X(Lit("SQL Server stand-in (SQLite)"), SqlT.Str)
                    Case "@@SERVERNAME" : Return New X(Lit("STANDIN"), SqlT.Str)
                    Case Else : Throw Unsupported(DirectCast(e, GlobalVariableExpression).Name)
                End Select
            Case TypeOf e Is ParenthesisExpression
                Dim x = Expr(DirectCast(e, ParenthesisExpression).Expression, sc)
                Return New X("(" & x.S & ")", x.T, x.Lit)
            Case TypeOf e Is UnaryExpression
                Dim u = DirectCast(e, UnaryExpression)
                Dim x = Expr(u.Expression, sc)
                Select Case u.UnaryExpressionType
                    Case UnaryExpressionType.Negative : Return New X("-" & x.S, x.T)
                    Case UnaryExpressionType.Positive : Return x
                    Case Else : Return New X("~" & x.S, x.T)
                End Select
            Case TypeOf e Is BinaryExpression
                Dim b = DirectCast(e, BinaryExpression)
                Return Arith(b.BinaryExpressionType, Expr(b.FirstExpression, sc), Expr(b.SecondExpression, sc))
            Case TypeOf e Is ScalarSubquery
                Dim q = Query(DirectCast(e, ScalarSubquery).QueryExpression, sc)
                Return New X("(" & q.Sql & ")", If(q.Cols.Count > 0, q.Cols(0).T, SqlT.Unknown))
            Case TypeOf e Is SearchedCaseExpression
                Dim c = DirectCast(e, SearchedCaseExpression)
                Dim results As New List(Of X)
                Dim conds As New List(Of String)
                For Each w In c.WhenClauses
                    conds.Add(Cond(w.WhenExpression, sc))
                    results.Add(Expr(w.ThenExpression, sc))
                Next
                Dim els = If(c.ElseExpression IsNot Nothing, Expr(c.ElseExpression, sc), Nothing)
                Return CaseOut(Nothing, conds, results, els)
            Case TypeOf e Is SimpleCaseExpression
                Dim c = DirectCast(e, SimpleCaseExpression)
                Dim input = Expr(c.InputExpression, sc)
                Dim whens As New List(Of X)
                For Each w In c.WhenClauses
                    whens.Add(Expr(w.WhenExpression, sc))
                Next
                If input.T.IsTextLike AndAlso whens.Any(Function(w) w.T.IsNumeric) Then input = New X("sv_num(" & input.S & ")", SqlT.Flt)
                Dim conds As New List(Of String)
                For Each w In whens
                    Dim i2 = New X(input.S, input.T)
                    Dim w2 = w
                    Coerce(i2, w2)
                    conds.Add(w2.S)
                Next
                Dim results = c.WhenClauses.Select(Function(w) Expr(w.ThenExpression, sc)).ToList()
                Dim els = If(c.ElseExpression IsNot Nothing, Expr(c.ElseExpression, sc), Nothing)
                Return CaseOut(input.S, conds, results, els)
            Case TypeOf e Is IIfCall
                Dim c = DirectCast(e, IIfCall)
                Return CaseOut(Nothing, New List(Of String) From {Cond(c.Predicate, sc)}, New List(Of X) From {Expr(c.ThenExpression, sc)}, Expr(c.ElseExpression, sc))
            Case TypeOf e Is CoalesceExpression
                Dim xs = DirectCast(e, CoalesceExpression).Expressions.Select(Function(a) Expr(a, sc)).ToList()
                Dim t = xs.Select(Function(a) a.T).Aggregate(Function(a, b) SqlT.Merge(a, b))
                Return New X("coalesce(" & String.Join(", ", xs.Select(Function(a) ToTarget(a, t).S)) & ")", t)
            Case TypeOf e Is NullIfExpression
                Dim n = DirectCast(e, NullIfExpression)
                Dim a = Expr(n.FirstExpression, sc), b = Expr(n.SecondExpression, sc)
                Coerce(a, b)
                Return New X("nullif(" & a.S & ", " & b.S & ")", a.T)
            Case TypeOf e Is CastCall
                Dim c = DirectCast(e, CastCall)
                Return CastTo(Expr(c.Parameter, sc), c.DataType, False, Nothing)
            Case TypeOf e Is TryCastCall
                Dim c = DirectCast(e, TryCastCall)
                Return CastTo(Expr(c.Parameter, sc), c.DataType, True, Nothing)
            Case TypeOf e Is ConvertCall
                Dim c = DirectCast(e, ConvertCall)
                Return CastTo(Expr(c.Parameter, sc), c.DataType, False, If(c.Style IsNot Nothing, Expr(c.Style, sc), Nothing))
            Case TypeOf e Is TryConvertCall
                Dim c = DirectCast(e, TryConvertCall)
                Return CastTo(Expr(c.Parameter, sc), c.DataType, True, If(c.Style IsNot Nothing, Expr(c.Style, sc), Nothing))
            Case TypeOf e Is LeftFunctionCall
                Dim p = DirectCast(e, LeftFunctionCall).Parameters
                Return New X("sv_left(" & AsText(Expr(p(0), sc)) & ", " & Expr(p(1), sc).S & ")", SqlT.Str)
            Case TypeOf e Is RightFunctionCall
                Dim p = DirectCast(e, RightFunctionCall).Parameters
                Return New X("sv_right(" & AsText(Expr(p(0), sc)) & ", " & Expr(p(1), sc).S & ")", SqlT.Str)
            Case TypeOf e Is ParameterlessCall
                Select Case DirectCast(e, ParameterlessCall).ParameterlessCallType
                    Case ParameterlessCallType.CurrentTimestamp : Return New X("sv_getdate()", SqlT.DateTime)
                    ' Every parameterless call other than CURRENT_TIMESTAMP, such as CURRENT_USER,
                    ' SESSION_USER or SYSTEM_USER, gives 'dbo' here. SQL Server returns the actual
                    ' user or login name.
                    Case Else : Return New X("'dbo'", SqlT.Str)
                End Select
            Case TypeOf e Is FunctionCall
                Return Func(DirectCast(e, FunctionCall), sc)
            Case Else
                Throw Unsupported(e.GetType().Name)
        End Select
    End Function

    Private Function CaseOut(input As String, conds As List(Of String), results As List(Of X), els As X) As X
        Dim t As SqlT = SqlT.Null
        For Each r In results
            t = SqlT.Merge(t, r.T)
        Next
        If els IsNot Nothing Then t = SqlT.Merge(t, els.T)
        Dim sb As New StringBuilder("CASE")
        If input IsNot Nothing Then sb.Append(" "c).Append(input)
        For i = 0 To conds.Count - 1
            sb.Append(" WHEN ").Append(conds(i)).Append(" THEN ").Append(CaseBranch(results(i), t))
        Next
        If els IsNot Nothing Then sb.Append(" ELSE ").Append(CaseBranch(els, t))
        sb.Append(" END")
        Return New X(sb.ToString(), t)
    End Function

    Private Function CaseBranch(x As X, t As SqlT) As String
        If t.IsDate AndAlso x.T.IsTextLike Then Return ToDate(x, t).S
        Return x.S
    End Function

    Private Function Column(c As ColumnReferenceExpression, sc As Scope) As X
        If c.ColumnType = ColumnType.Wildcard Then Return New X("*", SqlT.Unknown)
        If c.MultiPartIdentifier Is Nothing Then Throw Unsupported("this column reference")
        Dim ids = c.MultiPartIdentifier.Identifiers
        Dim name = ids.Last().Value
        Dim qual = If(ids.Count >= 2, ids(ids.Count - 2).Value, Nothing)
        Dim s = sc
        While s IsNot Nothing
            For Each src In s.Srcs
                If qual IsNot Nothing AndAlso Not (Eq(src.Name, qual) OrElse Eq(src.Table, qual)) Then Continue For
                For Each col In src.Cols
                    If Eq(col.Name, name) Then
                        If qual Is Nothing AndAlso enOn AndAlso src.Name IsNot Nothing Then qual = src.Name
                        Return New X(If(qual IsNot Nothing, QN(If(Eq(src.Name, qual), src.Name, qual)) & "." & QN(col.Name), QN(col.Name)), col.T)
                    End If
                Next
            Next
            If qual Is Nothing AndAlso s.Aliases IsNot Nothing Then
                For Each a In s.Aliases
                    If Eq(a.Name, name) Then Return New X(QN(a.Name), a.T)
                Next
            End If
            s = s.Parent
        End While
        If qual IsNot Nothing Then
            ' an unknown qualifier is an error in SQL Server; a known one with an unknown column too
            Throw New SqlFail(If(AnySrc(sc, qual), 207, 4104), If(AnySrc(sc, qual), $"Invalid column name '{name}'.",
                $"The multi-part identifier ""{String.Join(".", ids.Select(Function(i) i.Value))}"" could not be bound."))
        End If
        Throw New SqlFail(207, $"Invalid column name '{name}'.")
    End Function

    Private Shared Function AnySrc(sc As Scope, qual As String) As Boolean
        Dim s = sc
        While s IsNot Nothing
            If s.Srcs.Any(Function(x) Eq(x.Name, qual) OrElse Eq(x.Table, qual)) Then Return True
            s = s.Parent
        End While
        Return False
    End Function

    Private Function Arith(op As BinaryExpressionType, a As X, b As X) As X
        Dim sym As String
        Select Case op
            Case BinaryExpressionType.Add : sym = " + "
            Case BinaryExpressionType.Subtract : sym = " - "
            Case BinaryExpressionType.Multiply : sym = " * "
            Case BinaryExpressionType.Divide : sym = " / "
            Case BinaryExpressionType.Modulo : sym = " % "
            Case BinaryExpressionType.BitwiseAnd : sym = " & "
            Case BinaryExpressionType.BitwiseOr : sym = " | "
            Case Else : Return New X("((" & a.S & " | " & b.S & ") - (" & a.S & " & " & b.S & "))", SqlT.Merge(a.T, b.T))
        End Select
        If a.T.Kind = TK.Null OrElse b.T.Kind = TK.Null Then Return New X("NULL", If(a.T.Kind = TK.Null, b.T, a.T))
        If op = BinaryExpressionType.Add Then
            If a.T.Kind = TK.Str AndAlso b.T.Kind = TK.Str Then Return New X("(" & a.S & " || " & b.S & ")", SqlT.Str)
            If a.T.IsDate AndAlso b.T.IsNumeric Then Return New X("sv_dateadd('day', " & b.S & ", " & a.S & ")", a.T)
            If b.T.IsDate AndAlso a.T.IsNumeric Then Return New X("sv_dateadd('day', " & a.S & ", " & b.S & ")", b.T)
            If a.T.Kind = TK.Unknown OrElse b.T.Kind = TK.Unknown OrElse a.T.Kind = TK.Bin OrElse b.T.Kind = TK.Bin Then
                Dim tt = If(a.T.IsNumeric, a.T, If(b.T.IsNumeric, b.T, SqlT.Unknown))
                Return New X("sv_plus(" & a.S & ", " & b.S & ")", tt)
            End If
            If (a.T.IsDate AndAlso b.T.Kind = TK.Str) OrElse (b.T.IsDate AndAlso a.T.Kind = TK.Str) Then
                Return New X("(" & AsText(a) & " || " & AsText(b) & ")", SqlT.Str)
            End If
        End If
        If op = BinaryExpressionType.Subtract AndAlso a.T.IsDate AndAlso b.T.IsNumeric Then
            Return New X("sv_dateadd('day', -(" & b.S & "), " & a.S & ")", a.T)
        End If
        Dim t = ArithType(op, If(a.T.Kind = TK.Str, b.T, a.T), If(b.T.Kind = TK.Str, a.T, b.T))
        Dim constDivisor As Double
        If (op = BinaryExpressionType.Divide OrElse op = BinaryExpressionType.Modulo) AndAlso
            Not (Double.TryParse(b.S.Trim("("c, ")"c), Globalization.NumberStyles.Float, Inv, constDivisor) AndAlso constDivisor <> 0) Then
            b = New X("sv_divisor(" & b.S & ")", b.T)
        End If
        If op = BinaryExpressionType.Divide AndAlso (t.Kind = TK.Dec OrElse t.Kind = TK.Flt) Then
            Return New X("(CAST(" & a.S & " AS REAL) / " & b.S & ")", t)
        End If
        Return New X("(" & a.S & sym & b.S & ")", t)
    End Function

    Private Shared Function ArithType(op As BinaryExpressionType, a As SqlT, b As SqlT) As SqlT
        If a.Kind = TK.Flt OrElse b.Kind = TK.Flt Then Return SqlT.Flt
        If a.Kind = TK.Dec OrElse b.Kind = TK.Dec Then
            Dim x = a.AsDec(), y = b.AsDec()
            Dim p, sc As Integer
            Select Case op
                Case BinaryExpressionType.Multiply
                    p = x.Prec + y.Prec + 1 : sc = x.Scale + y.Scale
                Case BinaryExpressionType.Divide
                    sc = Math.Max(6, x.Scale + y.Prec + 1) : p = x.Prec - x.Scale + y.Scale + sc
                Case Else
                    sc = Math.Max(x.Scale, y.Scale) : p = Math.Max(x.Prec - x.Scale, y.Prec - y.Scale) + sc + 1
            End Select
            ' SQL Server's rule when the precision passes 38: keep the integer digits, cut the scale (to 6 at least)
            If p > 38 Then sc = Math.Max(Math.Min(sc, 6), sc - (p - 38)) : p = 38
            Return New SqlT(TK.Dec, p, sc)
        End If
        If a.Kind = TK.BigInt OrElse b.Kind = TK.BigInt Then Return SqlT.BigInt
        If a.IsNumeric OrElse b.IsNumeric Then Return SqlT.Int
        Return SqlT.Unknown
    End Function

    Private Function CastTo(x As X, dt As DataTypeReference, isTry As Boolean, style As X) As X
        Dim sdt = TryCast(dt, SqlDataTypeReference)
        If sdt Is Nothing Then Throw Unsupported("a user data type in CAST")
        Dim ps = sdt.Parameters.Select(Function(p) p.Value).ToList()
        Select Case sdt.SqlDataTypeOption
            Case SqlDataTypeOption.Int, SqlDataTypeOption.SmallInt, SqlDataTypeOption.TinyInt, SqlDataTypeOption.BigInt
                Dim t = If(sdt.SqlDataTypeOption = SqlDataTypeOption.BigInt, SqlT.BigInt, SqlT.Int)
                If isTry Then Return New X("sv_trycast(" & x.S & ", 'int')", t)
                If x.T.IsTextLike Then Return New X("CAST(sv_conv(" & x.S & ", 'int') AS INTEGER)", t)
                ' There is no range check. SQL Server raises an arithmetic overflow when a value
                ' does not fit int, smallint or tinyint. Here smallint and tinyint are also typed
                ' as int.
                Return New X("CAST(" & x.S & " AS INTEGER)", t)
            Case SqlDataTypeOption.Decimal, SqlDataTypeOption.Numeric, SqlDataTypeOption.Money, SqlDataTypeOption.SmallMoney
                Dim p = 18, s = 0
                If sdt.SqlDataTypeOption = SqlDataTypeOption.Money Then p = 19 : s = 4
                If sdt.SqlDataTypeOption = SqlDataTypeOption.SmallMoney Then p = 10 : s = 4
                If ps.Count > 0 Then Integer.TryParse(ps(0), p)
                If ps.Count > 1 Then Integer.TryParse(ps(1), s)
                Dim t = New SqlT(TK.Dec, p, s)
                If isTry Then Return New X("round(sv_trycast(" & x.S & ", 'dec'), " & s & ")", t)
                If x.T.IsTextLike Then Return New X("sv_conv(" & x.S & ", 'dec', " & s & ")", t)
                ' Decimal and money casts only round to the scale; the precision is never checked.
                ' SQL Server raises an arithmetic overflow when the integer digits exceed
                ' precision minus scale, for example for CAST(1000 AS decimal(4,1)).
                Return New X("round(CAST(" & x.S & " AS REAL), " & s & ")", t)
            Case SqlDataTypeOption.Float, SqlDataTypeOption.Real
                If isTry Then Return New X("sv_trycast(" & x.S & ", 'flt')", SqlT.Flt)
                Return New X("CAST(" & x.S & " AS REAL)", SqlT.Flt)
            Case SqlDataTypeOption.Bit
                Return New X("sv_conv(" & x.S & ", 'bit')", SqlT.Bit)
            Case SqlDataTypeOption.Date
                If isTry Then Return New X("sv_trycast(" & x.S & ", 'date')", SqlT.DateOnly)
                If x.T.Kind = TK.Date Then Return x
                Return New X("sv_date(" & x.S & ", 'date')", SqlT.DateOnly)
            Case SqlDataTypeOption.DateTime, SqlDataTypeOption.DateTime2, SqlDataTypeOption.SmallDateTime, SqlDataTypeOption.DateTimeOffset
                If isTry Then Return New X("sv_trycast(" & x.S & ", 'datetime')", SqlT.DateTime)
                If x.T.Kind = TK.DateTime Then Return x
                ' All four types are handled as datetime. SQL Server rounds smalldatetime to the
                ' minute and keeps a time-zone offset in datetimeoffset; neither happens here.
                Return New X("sv_date(" & x.S & ", 'datetime')", SqlT.DateTime)
            Case SqlDataTypeOption.Char, SqlDataTypeOption.VarChar, SqlDataTypeOption.NChar, SqlDataTypeOption.NVarChar,
                 SqlDataTypeOption.Text, SqlDataTypeOption.NText
                Dim s As String
                If style IsNot Nothing AndAlso x.T.IsDate Then
                    s = "sv_tostr(" & x.S & ", '" & If(x.T.Kind = TK.Date, "date", "datetime") & "', " & style.S & ")"
                ElseIf style IsNot Nothing AndAlso x.T.IsTextLike Then
                    s = "sv_tostr(" & x.S & ", 'datetime', " & style.S & ")"
                Else
                    s = AsText(x)
                    If x.T.IsNumeric OrElse x.T.Kind = TK.Unknown Then s = "CAST(" & s & " AS TEXT)"
                End If
                Dim n As Integer
                ' Text is cut only when a length is written. SQL Server gives CAST or CONVERT to
                ' varchar or char with no length a length of 30. It also pads char(n) with spaces
                ' to n characters, which does not happen here.
                If ps.Count > 0 AndAlso Integer.TryParse(ps(0), n) Then s = "substr(" & s & ", 1, " & n & ")"
                Return New X(s, SqlT.Str)
            Case SqlDataTypeOption.UniqueIdentifier
                ' The value passes through unchanged with no format check, unlike SQL Server,
                ' where casting text that is not a GUID to uniqueidentifier fails.
                Return New X(x.S, SqlT.Str)
            Case SqlDataTypeOption.Time
                ' Style 108 yields hh:mi:ss only, so the fractional seconds that SQL Server's time
                ' type keeps are lost. The result is typed as text, and TRY_CAST behaves here like
                ' CAST.
                Return New X("sv_tostr(" & x.S & ", 'datetime', 108)", SqlT.Str)
            Case Else
                Throw Unsupported("CAST to " & sdt.SqlDataTypeOption.ToString())
        End Select
    End Function

    Private Function PartName(e As ScalarExpression) As String
        If TypeOf e Is ColumnReferenceExpression Then Return Lit(DirectCast(e, ColumnReferenceExpression).MultiPartIdentifier.Identifiers.Last().Value.ToLowerInvariant())
        If TypeOf e Is StringLiteral Then Return Lit(DirectCast(e, StringLiteral).Value.ToLowerInvariant())
        ' the datepart keyword as written (ScriptDom may not make it a column reference)
        Dim sb As New StringBuilder()
        For i = e.FirstTokenIndex To e.LastTokenIndex
            sb.Append(e.ScriptTokenStream(i).Text)
        Next
        Return Lit(sb.ToString().Trim().ToLowerInvariant())
    End Function

    Private Function Func(f As FunctionCall, sc As Scope) As X
        If f.CallTarget IsNot Nothing Then Throw New SqlFail(4121, $"Cannot find either column ""{f.CallTarget.ToString()}"" or the user-defined function or aggregate ""{f.FunctionName.Value}"", or the name is ambiguous.")
        Dim name = f.FunctionName.Value.ToUpperInvariant()
        Dim ps = f.Parameters
        Dim distinct = If(f.UniqueRowFilter = UniqueRowFilter.Distinct, "DISTINCT ", "")
        Dim A = Function(i As Integer) Expr(ps(i), sc)
        Dim argList = Function() String.Join(", ", ps.Select(Function(p) Expr(p, sc).S))
        Dim over = ""
        If f.OverClause IsNot Nothing Then over = OverSql(f.OverClause, sc)
        Dim need = Sub(n As Integer)
                       If ps.Count < n Then Throw New SqlFail(174, $"The {name.ToLowerInvariant()} function requires {n} argument(s).")
                   End Sub
        Select Case name
            Case "COUNT", "COUNT_BIG"
                Dim t = If(name = "COUNT", SqlT.Int, SqlT.BigInt)
                If ps.Count = 1 AndAlso TypeOf ps(0) Is ColumnReferenceExpression AndAlso DirectCast(ps(0), ColumnReferenceExpression).ColumnType = ColumnType.Wildcard Then
                    Return New X("count(*)" & over, t)
                End If
                Return New X("count(" & distinct & A(0).S & ")" & over, t)
            Case "SUM"
                need(1)
                Dim x = A(0)
                Dim t As SqlT
                Select Case x.T.Kind
                    Case TK.Int, TK.Bit : t = SqlT.Int
                    Case TK.Dec : t = New SqlT(TK.Dec, 38, x.T.Scale)
                    Case TK.Str : t = SqlT.Unknown
                    Case Else : t = x.T
                End Select
                Return New X("sum(" & distinct & x.S & ")" & over, t)
            Case "AVG"
                need(1)
                Dim x = A(0)
                If x.T.Kind = TK.Int OrElse x.T.Kind = TK.BigInt Then Return New X("CAST(avg(" & distinct & x.S & ")" & over & " AS INTEGER)", x.T)
                Return New X("avg(" & distinct & x.S & ")" & over, If(x.T.Kind = TK.Dec, New SqlT(TK.Dec, 38, Math.Max(6, x.T.Scale)), SqlT.Flt))
            Case "MAX", "MIN"
                need(1)
                Dim x = A(0)
                Return New X(name.ToLowerInvariant() & "(" & distinct & x.S & ")" & over, x.T)
            Case "STRING_AGG"
                need(2)
                ' A WITHIN GROUP (ORDER BY ...) clause is not read, so the pieces come in whatever
                ' order SQLite's group_concat yields. SQL Server follows the given order.
                Return New X("group_concat(" & AsText(A(0)) & ", " & A(1).S & ")", SqlT.Str)
            Case "ROW_NUMBER", "RANK", "DENSE_RANK", "NTILE"
                Return New X(name.ToLowerInvariant() & "(" & argList() & ")" & over, SqlT.BigInt)
            Case "ISNULL"
                need(2)
                Dim a0 = A(0), a1 = A(1)
                Dim t = If(a0.T.Kind = TK.Null OrElse a0.T.Kind = TK.Unknown, a1.T, a0.T)
                Return New X("coalesce(" & a0.S & ", " & ToTarget(a1, t).S & ")", t)
            Case "COALESCE"
                Dim xs = ps.Select(Function(p) Expr(p, sc)).ToList()
                Dim t = xs.Select(Function(x) x.T).Aggregate(Function(a1, b1) SqlT.Merge(a1, b1))
                Return New X("coalesce(" & String.Join(", ", xs.Select(Function(x) ToTarget(x, t).S)) & ")", t)
            Case "NULLIF"
                need(2)
                Dim a0 = A(0), a1 = A(1)
                Coerce(a0, a1)
                Return New X("nullif(" & a0.S & ", " & a1.S & ")", a0.T)
            Case "ROUND"
                need(2)
                Dim x = A(0)
                Dim t = If(x.T.IsTextLike, SqlT.Flt, x.T)
                If ps.Count > 2 Then Return New X("sv_round(" & x.S & ", " & A(1).S & ", " & A(2).S & ")", t)
                Return New X("sv_round(" & x.S & ", " & A(1).S & ")", t)
            Case "ABS"
                need(1)
                Dim x = A(0)
                Return New X("abs(" & x.S & ")", x.T)
            Case "SIGN"
                Dim x = A(0)
                Return New X("sign(" & x.S & ")", x.T)
            Case "CEILING", "FLOOR"
                Dim x = A(0)
                Dim t = If(x.T.Kind = TK.Dec, New SqlT(TK.Dec, x.T.Prec, 0), If(x.T.IsNumeric, x.T, SqlT.Flt))
                Return New X("sv_" & name.ToLowerInvariant() & "(" & x.S & ")", t)
            Case "POWER"
                need(2)
                Dim x = A(0)
                Return New X("sv_power(" & x.S & ", " & A(1).S & ")", If(x.T.IsNumeric, x.T, SqlT.Flt))
            Case "SQRT"
                Return New X("sv_sqrt(" & A(0).S & ")", SqlT.Flt)
            Case "RTRIM", "LTRIM", "TRIM", "UPPER", "LOWER"
                need(1)
                If ps.Count > 1 Then Return New X(name.ToLowerInvariant() & "(" & AsText(A(0)) & ", " & A(1).S & ")", SqlT.Str)
                Return New X(name.ToLowerInvariant() & "(" & AsText(A(0)) & ")", SqlT.Str)
            Case "REPLACE"
                need(3)
                Return New X("replace(" & AsText(A(0)) & ", " & AsText(A(1)) & ", " & AsText(A(2)) & ")", SqlT.Str)
            Case "SUBSTRING"
                need(3)
                Return New X("substr(" & AsText(A(0)) & ", " & A(1).S & ", " & A(2).S & ")", SqlT.Str)
            Case "LEN"
                need(1)
                Return New X("sv_len(" & AsText(A(0)) & ")", SqlT.Int)
            Case "DATALENGTH"
                ' Every value counts 2 bytes per character here. SQL Server's DATALENGTH gives 1
                ' byte per character for char and varchar, and the storage size for numbers and
                ' dates.
                Return New X("(length(" & AsText(A(0)) & ") * 2)", SqlT.Int)
            Case "CHARINDEX"
                need(2)
                Return New X("sv_charindex(" & argList() & ")", SqlT.Int)
            Case "REPLICATE"
                Return New X("sv_replicate(" & AsText(A(0)) & ", " & A(1).S & ")", SqlT.Str)
            Case "SPACE"
                Return New X("sv_replicate(' ', " & A(0).S & ")", SqlT.Str)
            Case "REVERSE"
                Return New X("sv_reverse(" & AsText(A(0)) & ")", SqlT.Str)
            Case "STR"
                Return New X("sv_str(" & argList() & ")", SqlT.Str)
            Case "CHAR", "NCHAR"
                Return New X("char(" & A(0).S & ")", SqlT.Str)
            Case "ASCII", "UNICODE"
                Return New X("unicode(" & A(0).S & ")", SqlT.Int)
            Case "FORMAT"
                need(2)
                Return New X("sv_format(" & argList() & ")", SqlT.Str)
            Case "CONCAT"
                Return New X("sv_concat(" & String.Join(", ", ps.Select(Function(p) AsText(Expr(p, sc)))) & ")", SqlT.Str)
            Case "YEAR", "MONTH", "DAY"
                need(1)
                Return New X("sv_" & name.ToLowerInvariant() & "(" & A(0).S & ")", SqlT.Int)
            Case "DATEPART"
                need(2)
                Return New X("sv_datepart(" & PartName(ps(0)) & ", " & A(1).S & ")", SqlT.Int)
            Case "DATENAME"
                need(2)
                Return New X("sv_datename(" & PartName(ps(0)) & ", " & A(1).S & ")", SqlT.Str)
            Case "DATEADD"
                need(3)
                Dim d = A(2)
                Dim t = If(d.T.IsDate, d.T, SqlT.DateTime)
                Return New X("sv_dateadd(" & PartName(ps(0)) & ", " & A(1).S & ", " & d.S & ")", t)
            Case "DATEDIFF"
                need(3)
                Return New X("sv_datediff(" & PartName(ps(0)) & ", " & A(1).S & ", " & A(2).S & ")", SqlT.Int)
            Case "GETDATE", "SYSDATETIME", "CURRENT_TIMESTAMP"
                Return New X("sv_getdate()", SqlT.DateTime)
            Case "GETUTCDATE", "SYSUTCDATETIME"
                Return New X("sv_getutcdate()", SqlT.DateTime)
            Case "EOMONTH"
                Return New X("sv_eomonth(" & argList() & ")", SqlT.DateOnly)
            Case "ISDATE"
                Return New X("sv_isdate(" & A(0).S & ")", SqlT.Int)
            Case "ISNUMERIC"
                Return New X("sv_isnumeric(" & A(0).S & ")", SqlT.Int)
            Case "NEWID"
                Return New X("sv_newid()", SqlT.Str)
            Case "SCOPE_IDENTITY", "IDENT_CURRENT"
                ' The table name given to IDENT_CURRENT is not read. SQL Server returns the last
                ' identity generated for that table in any session, not the latest insert on this
                ' connection.
                Return New X("last_insert_rowid()", New SqlT(TK.Dec, 38, 0))
            Case "OBJECT_ID"
                Dim x = A(0)
                If x.Lit Is Nothing Then Throw Unsupported("OBJECT_ID of an expression")
                Dim parts = x.Lit.Split("."c).Select(Function(p) p.Trim("["c, "]"c)).ToArray()
                Dim db = If(parts.Length >= 3, parts(parts.Length - 3), curDb)
                ' Any found table or procedure gives 1 instead of its object id. The schema part
                ' and the optional object-type argument are not read, whereas SQL Server returns
                ' NULL when the type does not match.
                Return New X(If(cat.FindTable(db, parts.Last()) IsNot Nothing OrElse cat.FindProc(parts.Last()) IsNot Nothing, "1", "NULL"), SqlT.Int)
            Case "DB_NAME"
                ' The argument is not read, so this always names the current database. SQL
                ' Server's DB_NAME(id) names the database with that id.
                Return New X(Lit(curDb), SqlT.Str)
            Case Else
                Throw New SqlFail(195, $"'{f.FunctionName.Value}' is not a recognized built-in function name.")
        End Select
    End Function

    Private Function OverSql(o As OverClause, sc As Scope) As String
        Dim parts As New List(Of String)
        If o.Partitions.Count > 0 Then parts.Add("PARTITION BY " & String.Join(", ", o.Partitions.Select(Function(p) Expr(p, sc).S)))
        If o.OrderByClause IsNot Nothing Then
            parts.Add("ORDER BY " & String.Join(", ", o.OrderByClause.OrderByElements.Select(Function(x) Expr(x.Expression, sc).S & SortDir(x.SortOrder))))
        End If
        If o.WindowFrameClause IsNot Nothing Then Throw Unsupported("window frames")
        Return " OVER (" & String.Join(" ", parts) & ")"
    End Function

    ' ---------------------------------------------------------------- DDL

    ''' <summary>CREATE TABLE in T-SQL as SQLite DDL; T-SQL type names are kept, so the stand-in knows them later.</summary>
    Public Function CreateTable(st As CreateTableStatement, ByRef identitySeed As Long, ByRef identityCol As String) As String
        Dim so = st.SchemaObjectName
        Dim db = If(so.DatabaseIdentifier?.Value, curDb)
        Dim name = so.BaseIdentifier.Value
        If name.StartsWith("#") Then Throw Unsupported("temporary tables")
        Dim def = st.Definition
        Dim lines As New List(Of String)
        Dim pkCols As New List(Of String)
        identityCol = Nothing : identitySeed = 1
        For Each c In def.ColumnDefinitions
            If c.IdentityOptions IsNot Nothing Then
                identityCol = c.ColumnIdentifier.Value
                ' Only the seed is read from IDENTITY(seed, increment); the increment is not. SQL
                ' Server steps each new value by the increment, for example 10, 20, 30 for
                ' IDENTITY(10,10).
                If c.IdentityOptions.IdentitySeed IsNot Nothing Then
                    Dim t As SqlT = Nothing
                    Long.TryParse(Scalar(c.IdentityOptions.IdentitySeed, t).Trim("("c, ")"c), identitySeed)
                End If
            End If
        Next
        For Each tc In def.TableConstraints
            Dim u = TryCast(tc, UniqueConstraintDefinition)
            If u IsNot Nothing AndAlso u.IsPrimaryKey Then pkCols.AddRange(u.Columns.Select(Function(x) x.Column.MultiPartIdentifier.Identifiers.Last().Value))
        Next
        For Each c In def.ColumnDefinitions
            For Each k In c.Constraints
                Dim u = TryCast(k, UniqueConstraintDefinition)
                If u IsNot Nothing AndAlso u.IsPrimaryKey Then pkCols.Add(c.ColumnIdentifier.Value)
            Next
        Next
        For Each c In def.ColumnDefinitions
            Dim cn = c.ColumnIdentifier.Value
            If c.ComputedColumnExpression IsNot Nothing Then Throw Unsupported("computed columns")
            Dim typeText = DeclText(c.DataType)
            Dim t = SqlT.FromDecl(typeText)
            Dim sb As New StringBuilder(QN(cn))
            If Eq(cn, identityCol) Then
                sb.Append(" INTEGER PRIMARY KEY AUTOINCREMENT")
            Else
                sb.Append(" "c).Append(typeText)
                If pkCols.Count = 1 AndAlso Eq(pkCols(0), cn) AndAlso identityCol Is Nothing Then sb.Append(" PRIMARY KEY")
                ' Column constraints yield only NOT NULL and UNIQUE here. A CHECK or REFERENCES
                ' constraint on a column is dropped, so SQLite enforces neither, unlike SQL
                ' Server.
                For Each k In c.Constraints
                    If TypeOf k Is NullableConstraintDefinition AndAlso Not DirectCast(k, NullableConstraintDefinition).Nullable Then sb.Append(" NOT NULL")
                    ' SQLite lets a UNIQUE column hold NULL in many rows. SQL Server's UNIQUE
                    ' constraint counts NULLs as equal and allows only one.
                    If TypeOf k Is UniqueConstraintDefinition AndAlso Not DirectCast(k, UniqueConstraintDefinition).IsPrimaryKey Then sb.Append(" UNIQUE")
                Next
                If c.DefaultConstraint IsNot Nothing Then
                    Dim dv = ToTarget(Expr(c.DefaultConstraint.Expression, New Scope(Nothing)), t)
                    sb.Append(" DEFAULT (").Append(dv.S).Append(")")
                End If
                If t.Kind = TK.Str Then sb.Append(" COLLATE NOCASE")
            End If
            lines.Add(sb.ToString())
        Next
        If pkCols.Count > 1 OrElse (pkCols.Count = 1 AndAlso identityCol IsNot Nothing AndAlso Not Eq(pkCols(0), identityCol)) Then
            ' A composite primary key, or a key beside an identity column, becomes only UNIQUE.
            ' Its columns may then hold NULL, even in several rows. SQL Server forbids NULL in
            ' every primary key column.
            lines.Add("UNIQUE (" & String.Join(", ", pkCols.Select(Function(x) QN(x))) & ")")
        End If
        ' Only UNIQUE constraints are copied from the table-level list. Table-level CHECK and
        ' FOREIGN KEY constraints are dropped, so SQLite enforces none of them, unlike SQL Server.
        For Each tc In def.TableConstraints
            Dim u = TryCast(tc, UniqueConstraintDefinition)
            If u IsNot Nothing AndAlso Not u.IsPrimaryKey Then lines.Add("UNIQUE (" & String.Join(", ", u.Columns.Select(Function(x) QN(x.Column.MultiPartIdentifier.Identifiers.Last().Value))) & ")")
        Next
        Return "CREATE TABLE " & QN(db) & "." & QN(name) & " (" & String.Join(", ", lines) & ")"
    End Function

    Public Shared Function DeclText(dt As DataTypeReference) As String
        Dim sdt = TryCast(dt, SqlDataTypeReference)
        If sdt Is Nothing Then Return If(dt?.Name?.BaseIdentifier?.Value, "nvarchar").ToLowerInvariant()
        Dim n = sdt.SqlDataTypeOption.ToString().ToLowerInvariant()
        If sdt.Parameters.Count = 0 Then Return n
        Return n & "(" & String.Join(",", sdt.Parameters.Select(Function(p) If(TypeOf p Is MaxLiteral, "2147483647", p.Value))) & ")"
    End Function
End Class
