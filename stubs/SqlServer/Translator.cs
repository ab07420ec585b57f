// Stands in for SQL Server's T-SQL dialect: turns a parsed T-SQL fragment into PostgreSQL SQL, token by token,
// with the constructs that differ (names, TOP, hints, CONVERT/CAST, built-in functions, variables) rewritten from the tree.
using System.Text;
using Microsoft.SqlServer.TransactSql.ScriptDom;

namespace SqlServerStandIn;

public sealed class Translator : TSqlFragmentVisitor
{
    readonly IList<TSqlParserToken> toks;
    readonly Dictionary<int, List<(int end, TSqlFragment node, Func<string> gen)>> over = new();
    readonly Func<string, string> variable;
    readonly Session s;
    /// <summary>Lower-case name to the spelling the query uses, for result column names.</summary>
    public readonly Dictionary<string, string> Names = new(StringComparer.OrdinalIgnoreCase);
    /// <summary>A table is read WITH (READPAST): rows another transaction has locked are skipped.</summary>
    public bool ReadPast;

    readonly Func<string, bool> isLocal;

    /// <param name="variable">What a @variable becomes: a $n parameter or a PL/pgSQL name.</param>
    /// <param name="isLocal">Whether a @@name is a local variable.</param>
    public Translator(Session session, TSqlFragment root, Func<string, string> variable, Func<string, bool> isLocal = null)
    {
        this.isLocal = isLocal;
        s = session;
        toks = root.ScriptTokenStream;
        this.variable = variable;
        root.Accept(this);
    }

    public static string Q(string name) => "\"" + name.ToLowerInvariant().Replace("\"", "\"\"") + "\"";

    void Add(TSqlFragment f, Func<string> gen)
    {
        int a = f.FirstTokenIndex, b = f.LastTokenIndex;
        if (a < 0 || b < a) return;
        if (!over.TryGetValue(a, out var l)) over[a] = l = new();
        l.Add((b, f, gen));
    }

    readonly HashSet<TSqlFragment> active = new();
    readonly HashSet<TSqlFragment> inUnion = new();

    /// <summary>Puts fixed text in place of a fragment (ahead of any other override of it).</summary>
    public void Replace(TSqlFragment f, string text)
    {
        if (!over.TryGetValue(f.FirstTokenIndex, out var l)) over[f.FirstTokenIndex] = l = new();
        l.Insert(0, (f.LastTokenIndex, f, () => text));
    }

    /// <summary>A condition on its own (IF, WHILE): an EXISTS predicate's keyword lies before its first token.</summary>
    public string EmitCondition(BooleanExpression b)
    {
        var text = Emit(b);
        if (b is ExistsPredicate && toks[b.FirstTokenIndex].TokenType != TSqlTokenType.Exists) text = "EXISTS " + text;
        return text;
    }

    public string Emit(TSqlFragment f) => f == null ? "" : Emit(f.FirstTokenIndex, f.LastTokenIndex);

    /// <summary>The PostgreSQL text for tokens a..b; an override applies to a node inside the range, except while that node's own override runs.</summary>
    public string Emit(int a, int b)
    {
        var sb = new StringBuilder();
        for (int i = a; i <= b && i < toks.Count; i++)
        {
            if (over.TryGetValue(i, out var l))
            {
                (int end, TSqlFragment node, Func<string> gen) best = (-1, null, null);
                foreach (var o in l)
                    if (o.end <= b && o.end > best.end && !active.Contains(o.node))
                        best = o;
                if (best.gen != null)
                {
                    active.Add(best.node);
                    try { sb.Append(' ').Append(best.gen()).Append(' '); }
                    finally { active.Remove(best.node); }
                    i = best.end;
                    continue;
                }
            }
            sb.Append(Token(toks[i]));
        }
        return sb.ToString();
    }

    /// <summary>Lower-case name to the spelling the statement uses (for error messages).</summary>
    public readonly Dictionary<string, string> Spelling = new();

    string Ident(string name)
    {
        Spelling.TryAdd(name.ToLowerInvariant(), name);
        return Q(name);
    }

    string Token(TSqlParserToken t) => t.TokenType switch
    {
        TSqlTokenType.Identifier => Ident(t.Text),
        TSqlTokenType.QuotedIdentifier => Ident(Unquote(t.Text)),
        TSqlTokenType.UnicodeStringLiteral => t.Text[1..],
        TSqlTokenType.AsciiStringLiteral => t.Text,
        TSqlTokenType.Variable => variable(t.Text),
        TSqlTokenType.SingleLineComment or TSqlTokenType.MultilineComment => " ",
        TSqlTokenType.Semicolon => " ",
        TSqlTokenType.HexLiteral => $"'\\x{(t.Text.Length % 2 == 1 ? "0" : "")}{t.Text[2..]}'::bytea",
        TSqlTokenType.Money => t.Text.TrimStart('$'),
        _ => t.Text
    };

    public static string Unquote(string s) =>
        s.Length >= 2 && s[0] == '[' ? s[1..^1].Replace("]]", "]") : s.Length >= 2 && s[0] == '"' ? s[1..^1].Replace("\"\"", "\"") : s;

    /// <summary>A table name: [db].[dbo].[T] is schema "db", table "t"; dbo is the current database; #t a temp table.</summary>
    public string Name(SchemaObjectName n)
    {
        var b = n.BaseIdentifier.Value;
        Spelling.TryAdd(b.ToLowerInvariant(), b);
        var schema = n.SchemaIdentifier?.Value;
        var db = n.DatabaseIdentifier?.Value;
        if (b.StartsWith('#')) return Q(b);
        if (schema != null && (schema.Equals("sys", StringComparison.OrdinalIgnoreCase) || schema.Equals("information_schema", StringComparison.OrdinalIgnoreCase)))
            return schema.ToLowerInvariant() + "." + Q(b);
        if (db != null) return Q(db) + "." + Q(b);
        return Q(b);
    }

    public static string PgType(DataTypeReference t)
    {
        var name = t.Name.BaseIdentifier.Value.ToLowerInvariant();
        var ps = (t as ParameterizedDataTypeReference)?.Parameters;
        string P(int i) => ps != null && ps.Count > i ? ps[i].Value : null;
        bool max = P(0)?.Equals("max", StringComparison.OrdinalIgnoreCase) == true;
        // The datetime2 type keeps three fractional digits here and any precision given for it is
        // ignored, while SQL Server's datetime2 keeps seven by default. A varchar or nvarchar
        // without a length becomes varchar(30) in every position, while SQL Server uses 30 only in
        // CAST and CONVERT and uses 1 in a declaration.
        return name switch
        {
            "bit" => "public.tbit",
            "tinyint" => "public.ttinyint",
            "smallint" => "int2",
            "int" or "integer" => "int4",
            "bigint" => "int8",
            "decimal" or "numeric" or "dec" => P(0) == null ? "numeric(18,0)" : $"numeric({P(0)},{P(1) ?? "0"})",
            "money" => "numeric(19,4)",
            "smallmoney" => "numeric(10,4)",
            "float" => P(0) != null && int.Parse(P(0)) <= 24 ? "float4" : "float8",
            "real" => "float4",
            "datetime" or "datetime2" => "timestamp(3)",
            "smalldatetime" => "timestamp(0)",
            "date" => "date",
            "time" => "time",
            "datetimeoffset" => "timestamptz",
            "char" or "nchar" => $"char({P(0) ?? "1"})",
            "varchar" or "nvarchar" or "sysname" => max || name == "sysname" ? "varchar" : $"varchar({P(0) ?? "30"})",
            "text" or "ntext" or "xml" or "sql_variant" => "text",
            "uniqueidentifier" => "uuid",
            "binary" or "varbinary" or "image" or "timestamp" or "rowversion" => "bytea",
            _ => name
        };
    }

    static readonly HashSet<string> Builtin = new(StringComparer.OrdinalIgnoreCase)
    {
        "count_big", "sum", "avg", "min", "max", "abs", "round", "floor", "ceiling", "power", "sqrt", "sign", "upper", "lower",
        "ltrim", "rtrim", "replace", "reverse", "left", "right", "substring", "row_number", "rank", "dense_rank", "exp", "log", "pi",
        "charindex", "len", "getdate", "isnumeric", "object_id", "db_id", "nullif", "coalesce", "stdev", "var", "lag", "lead", "ntile", "trim"
    };

    public override void Visit(TSqlFragment node)
    {
        switch (node)
        {
            case NamedTableReference t:
                if (t.TableHints.Any(h => h.HintKind == TableHintKind.ReadPast)) ReadPast = true;
                Add(t, () => Name(t.SchemaObject) + (t.Alias != null ? " AS " + Q(t.Alias.Value) : ""));
                break;
            case VariableTableReference vt:
                Add(vt, () => Q(vt.Variable.Name) + (vt.Alias != null ? " AS " + Q(vt.Alias.Value) : ""));
                break;
            case SchemaObjectFunctionTableReference ft:
                Add(ft, () => Name(ft.SchemaObject) + "(" + string.Join(", ", ft.Parameters.Select(Emit)) + ")" + (ft.Alias != null ? " AS " + Q(ft.Alias.Value) : ""));
                break;
            case SchemaObjectName n:
                Add(n, () => Name(n));
                break;
            case DataTypeReference d:
                Add(d, () => PgType(d));
                break;
            case QuerySpecification q when q.TopRowFilter != null:
                {
                    var top = q.TopRowFilter;
                    Add(q, () =>
                    {
                        var body = Emit(q.FirstTokenIndex, top.FirstTokenIndex - 1) + " " + Emit(top.LastTokenIndex + 1, q.LastTokenIndex);
                        if (top.Percent) return body;
                        body += " LIMIT " + Emit(top.Expression);
                        // a branch of a UNION takes its LIMIT inside parentheses
                        return inUnion.Contains(q) ? "(" + body + ")" : body;
                    });
                    break;
                }
            case WithCtesAndXmlNamespaces wc when wc.CommonTableExpressions.Any(c => Enumerable.Range(c.QueryExpression.FirstTokenIndex, c.QueryExpression.LastTokenIndex - c.QueryExpression.FirstTokenIndex + 1)
                    .Any(i => toks[i].TokenType is TSqlTokenType.Identifier or TSqlTokenType.QuotedIdentifier && Unquote(toks[i].Text).Equals(c.ExpressionName.Value, StringComparison.OrdinalIgnoreCase))):
                // a CTE that reads itself is recursive
                Add(wc, () => "WITH RECURSIVE " + string.Join(", ", wc.CommonTableExpressions.Select(Emit)));
                break;
            case BinaryQueryExpression bq:
                inUnion.Add(bq.FirstQueryExpression);
                inUnion.Add(bq.SecondQueryExpression);
                break;
            case ExpressionWithSortOrder e:
                Add(e, () => Emit(e.Expression) + (e.SortOrder == SortOrder.Descending ? " DESC NULLS LAST" : " ASC NULLS FIRST"));
                break;
            case SelectScalarExpression se:
                if (se.ColumnName != null)
                {
                    var alias = se.ColumnName.Value ?? se.ColumnName.Identifier?.Value;
                    Names[alias] = alias;
                    Add(se, () => Emit(se.Expression) + " AS " + Q(alias));
                }
                else if (se.Expression is ColumnReferenceExpression cr && cr.MultiPartIdentifier != null)
                {
                    var id = cr.MultiPartIdentifier.Identifiers[^1].Value;
                    Names.TryAdd(id, id);
                }
                break;
            case ColumnReferenceExpression cr when cr.MultiPartIdentifier != null && cr.MultiPartIdentifier.Count >= 3:
                // dbo.T.Col or [db].dbo.T.Col: the column of table T
                Add(cr, () =>
                {
                    var ids = cr.MultiPartIdentifier.Identifiers;
                    return (ids.Count == 4 ? Q(ids[0].Value) + "." : "") + Q(ids[^2].Value) + "." + Q(ids[^1].Value);
                });
                break;
            case GlobalVariableExpression g:
                // a local variable may be named @@x too
                Add(g, () => isLocal != null && isLocal(g.Name) ? variable(g.Name) : s.Global(g.Name));
                break;
            case VariableReference v:
                Add(v, () => variable(v.Name));
                break;
            case OverClause oc:
                // PARTITION is no keyword to the tokenizer
                Add(oc, () => "OVER (" + (oc.Partitions.Count > 0 ? "PARTITION BY " + string.Join(", ", oc.Partitions.Select(Emit)) + " " : "")
                    + (oc.OrderByClause != null ? Emit(oc.OrderByClause) : "") + (oc.WindowFrameClause != null ? " " + Emit(oc.WindowFrameClause) : "") + ")");
                break;
            case IIfCall iif:
                Add(iif, () => $"(CASE WHEN {Emit(iif.Predicate)} THEN {Emit(iif.ThenExpression)} ELSE {Emit(iif.ElseExpression)} END)");
                break;
            case ParameterlessCall pc:
                // CURRENT_USER, SESSION_USER, SYSTEM_USER and USER always give 'dbo' here, while
                // SQL Server gives the name of the caller's user or login.
                Add(pc, () => pc.ParameterlessCallType switch
                {
                    ParameterlessCallType.CurrentTimestamp => "public.getdate()",
                    ParameterlessCallType.CurrentUser or ParameterlessCallType.SessionUser or ParameterlessCallType.SystemUser or ParameterlessCallType.User => "'dbo'",
                    _ => "NULL"
                });
                break;
            case ConvertCall cc:
                Add(cc, () => Convert(cc.DataType, Emit(cc.Parameter), cc.Style == null ? null : Emit(cc.Style)));
                break;
            case TryConvertCall tc:
                Add(tc, () => Convert(tc.DataType, Emit(tc.Parameter), tc.Style == null ? null : Emit(tc.Style)));
                break;
            case CastCall ca:
                Add(ca, () => Convert(ca.DataType, Emit(ca.Parameter), null));
                break;
            case TryCastCall tca:
                Add(tca, () => Convert(tca.DataType, Emit(tca.Parameter), null));
                break;
            case FunctionCall fc:
                Add(fc, () => Function(fc));
                break;
            case UnqualifiedJoin uj when uj.UnqualifiedJoinType != UnqualifiedJoinType.CrossJoin:
                Add(uj, () => Emit(uj.FirstTableReference) + (uj.UnqualifiedJoinType == UnqualifiedJoinType.CrossApply
                    ? " CROSS JOIN LATERAL " + Emit(uj.SecondTableReference) : " LEFT JOIN LATERAL " + Emit(uj.SecondTableReference) + " ON true"));
                break;
            case SelectStatement ss when ss.Into != null:
                Add(ss.Into, () => (ss.Into.BaseIdentifier.Value.StartsWith('#') ? "TEMP " : "") + Name(ss.Into));
                break;
        }
    }

    string Convert(DataTypeReference type, string arg, string style)
    {
        var name = type.Name.BaseIdentifier.Value.ToLowerInvariant();
        var pg = PgType(type);
        // The hex digits are kept in the order of the bytes. SQL Server instead reverses the byte
        // order of the first three groups when it converts binary to uniqueidentifier, so
        // 0x00112233… gives 33221100-… there but 00112233-… here.
        if (name == "uniqueidentifier" && arg.Contains("::bytea"))
            return $"(lpad(rpad(encode({arg}, 'hex'), 32, '0'), 32, '0'))::uuid";
        if (style != null && name is "datetime" or "smalldatetime" or "date" or "datetime2")
            return $"public.tsql_convert_datetime(({arg})::text, {style})::{pg}";
        if (style != null && name is "varchar" or "nvarchar" or "char" or "nchar")
            return $"(CASE WHEN pg_typeof({arg}) IN ('timestamp'::regtype, 'date'::regtype) THEN public.tsql_convert_text(({arg})::text::timestamp, {style}) ELSE ({arg})::text END)::{pg}";
        if (pg is "int2" or "int4" or "int8") return $"public.tsql_{pg}({arg})";
        if (pg == "public.ttinyint") return $"public.tsql_int4({arg})::public.ttinyint";
        return $"({arg})::{pg}";
    }

    string Args(FunctionCall f, int from = 0) => string.Join(", ", f.Parameters.Skip(from).Select(Emit));

    string Function(FunctionCall f)
    {
        var name = f.FunctionName.Value.ToLowerInvariant();
        var over = f.OverClause != null ? " " + Emit(f.OverClause) : "";
        var distinct = f.UniqueRowFilter == UniqueRowFilter.Distinct ? "DISTINCT " : "";
        if (f.CallTarget != null)
        {
            // dbo.F(x) or [db].dbo.F(x): a user function
            var parts = (f.CallTarget as MultiPartIdentifierCallTarget)?.MultiPartIdentifier.Identifiers;
            var db = parts != null && parts.Count == 2 ? parts[0].Value : null;
            var prefix = db != null ? Q(db) + "." : "";
            // the arguments take the types of the function's parameters, as SQL Server converts them
            var sig = s.Signature(db, name);
            var args = f.Parameters.Select((p, i) => sig != null && i < sig.Length ? $"({Emit(p)})::{(sig[i] is "tbit" or "ttinyint" ? "public." + sig[i] : sig[i])}" : Emit(p));
            return prefix + Q(name) + "(" + string.Join(", ", args) + ")";
        }
        string P(int i) => Emit(f.Parameters[i]);
        string Part(int i) => Unquote(toks[f.Parameters[i].FirstTokenIndex].Text).Trim('\'').ToLowerInvariant();
        switch (name)
        {
            case "isnull": return $"COALESCE({P(0)}, {P(1)})";
            case "count": return f.Parameters.Count == 1 && f.Parameters[0] is ColumnReferenceExpression { ColumnType: ColumnType.Wildcard } ? "count(*)::int4" + over : $"count({distinct}{Args(f)})::int4{over}";
            case "count_big": return f.Parameters.Count == 1 && f.Parameters[0] is ColumnReferenceExpression { ColumnType: ColumnType.Wildcard } ? "count(*)" + over : $"count({distinct}{Args(f)}){over}";
            case "len": return $"public.len(({P(0)})::text)";
            case "datalength": return $"octet_length(({P(0)})::text)";
            case "left": case "right": return $"{name}(({P(0)})::text, ({P(1)})::int)";
            case "substring": return $"substr(({P(0)})::text, ({P(1)})::int, ({P(2)})::int)";
            case "charindex": return $"public.charindex(({P(0)})::text, ({P(1)})::text{(f.Parameters.Count > 2 ? ", (" + P(2) + ")::int" : "")})";
            case "char": case "nchar": return $"chr(({P(0)})::int)";
            case "ascii": case "unicode": return $"ascii(({P(0)})::text)";
            case "replicate": return $"repeat(({P(0)})::text, ({P(1)})::int)";
            case "space": return $"repeat(' ', ({P(0)})::int)";
            case "str": return $"public.tsql_str(({P(0)})::float8{(f.Parameters.Count > 1 ? ", (" + P(1) + ")::int" : "")}{(f.Parameters.Count > 2 ? ", (" + P(2) + ")::int" : "")})";
            case "ceiling": return $"ceiling({P(0)})";
            case "round": return f.Parameters.Count > 1 ? $"round(({P(0)})::numeric, ({P(1)})::int)" : $"round({P(0)})";
            // GETUTCDATE and SYSDATETIME become the same call as GETDATE here. In SQL Server,
            // GETUTCDATE gives the time in UTC and SYSDATETIME gives a datetime2 with more
            // precision.
            case "getdate": case "sysdatetime": case "getutcdate": return "public.getdate()";
            case "newid": return "gen_random_uuid()";
            // The table argument of IDENT_CURRENT is dropped, so it gives the same value as
            // SCOPE_IDENTITY. SQL Server instead gives the last identity value made for that named
            // table in any session.
            case "scope_identity": case "ident_current": return "public.tds_lastval()";
            case "db_name": return f.Parameters.Count == 0 ? "'" + s.Database.Replace("'", "''") + "'" : $"(SELECT name FROM sys.databases WHERE database_id = {P(0)})";
            case "year": case "month": case "day": return $"extract({name} from ({P(0)})::timestamp)::int";
            case "datepart":
                {
                    var part = Part(0) switch { "yy" or "yyyy" => "year", "mm" or "m" => "month", "dd" or "d" => "day", "dw" or "weekday" => "dow", "hh" => "hour", "mi" or "n" => "minute", "ss" or "s" => "second", var x => x };
                    // The weekday number is always 1 for Sunday through 7 for Saturday
                    // (PostgreSQL's dow 0–6 plus one). In SQL Server this number depends on the
                    // SET DATEFIRST setting.
                    return part == "dow" ? $"(extract(dow from ({P(1)})::timestamp)::int + 1)" : $"extract({part} from ({P(1)})::timestamp)::int";
                }
            case "dateadd":
                {
                    var part = Part(0) switch { "yy" or "yyyy" => "year", "mm" or "m" => "month", "dd" or "d" => "day", "hh" => "hour", "mi" or "n" => "minute", "ss" or "s" => "second", var x => x };
                    return $"(({P(2)})::timestamp + ({P(1)}) * interval '1 {part}')";
                }
            case "datediff": return $"public.tsql_datediff('{Part(0)}', ({P(1)})::timestamp, ({P(2)})::timestamp)";
            case "isnumeric": return $"public.isnumeric(({P(0)})::text)";
            case "error_message": return "'" + (s.LastErrorMessage ?? "").Replace("'", "''") + "'";
            case "error_number": return s.LastErrorNumber.ToString();
            // ERROR_SEVERITY, ERROR_LINE, ERROR_STATE and ERROR_PROCEDURE give fixed values here.
            // SQL Server reports the values of the error that the CATCH block caught.
            case "error_severity": return "16";
            case "error_line": return "1";
            case "error_procedure": return "NULL";
            // XACT_STATE gives only 1 or 0 here. SQL Server also gives -1 when the open
            // transaction can no longer be committed.
            case "xact_state": return s.InTransaction ? "1" : "0";
            case "error_state": return "1";
            case "concat": return "concat(" + Args(f) + ")";
            // The format pattern and culture arguments are ignored and the value is only cast to
            // text. SQL Server's FORMAT lays the value out by the .NET format string.
            case "format": return $"({P(0)})::text";
        }
        if (Builtin.Contains(name)) return $"{name}({distinct}{Args(f)}){over}";
        return Q(name) + "(" + Args(f) + ")" + over;
    }
}
