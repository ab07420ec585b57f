// Stands in for SQL Server's statement execution: each T-SQL statement kind, run on PostgreSQL or here.
using System.Text;
using Microsoft.SqlServer.TransactSql.ScriptDom;
using Npgsql;

namespace SqlServerStandIn;

public sealed partial class Session
{
    static string Src(TSqlFragment f)
    {
        var sb = new StringBuilder();
        for (int i = f.FirstTokenIndex; i <= f.LastTokenIndex; i++) sb.Append(f.ScriptTokenStream[i].Text);
        return sb.ToString();
    }

    void Run(TSqlStatement st, Frame f)
    {
        switch (st)
        {
            case BeginEndBlockStatement b:
                foreach (var s in b.StatementList.Statements) Run(s, f);
                break;
            case IfStatement i:
                if (Test(i.Predicate, f)) Run(i.ThenStatement, f);
                else if (i.ElseStatement != null) Run(i.ElseStatement, f);
                break;
            case WhileStatement wh:
                for (int guard = 0; Test(wh.Predicate, f); guard++)
                {
                    // This stub ends the loop with error 50000 once the body has run more than a
                    // million times. SQL Server sets no such limit on WHILE.
                    if (guard > 1_000_000) throw new SqlError(50000, "WHILE loop runs too long");
                    try { Run(wh.Statement, f); }
                    catch (BreakSignal) { break; }
                    catch (ContinueSignal) { }
                }
                break;
            case BreakStatement: throw new BreakSignal();
            case ContinueStatement: throw new ContinueSignal();
            case ReturnStatement r:
                throw new ReturnSignal(r.Expression == null ? 0 : Convert.ToInt32(Eval(r.Expression, f) ?? 0));
            case DeclareVariableStatement d:
                foreach (var e in d.Declarations)
                {
                    var v = f.Vars[e.VariableName.Value] = NewVar(e.VariableName.Value, e.DataType);
                    if (e.Value != null) Assign(v, Eval(e.Value, f));
                }
                break;
            case DeclareTableVariableStatement dt:
                {
                    var name = Translator.Q(dt.Body.VariableName.Value);
                    Exec($"drop table if exists pg_temp.{name}");
                    Exec($"create temp table {name} ({Columns(dt.Body.Definition, dt, f)})");
                    Remember(dt.Body.Definition.ColumnDefinitions.Select(c => c.ColumnIdentifier.Value));
                    f.Temps.Add(name);
                    break;
                }
            case SetVariableStatement sv:
                {
                    if (!f.Vars.TryGetValue(sv.Variable.Name, out var v)) throw new SqlError(137, $"Must declare the scalar variable \"{sv.Variable.Name}\".", 15);
                    var val = Eval(sv.Expression, f);
                    if (sv.AssignmentKind != AssignmentKind.Equals)
                    {
                        var (tr, ps) = Tr(sv.Expression, f);
                        var op = sv.AssignmentKind switch { AssignmentKind.AddEquals => "+", AssignmentKind.SubtractEquals => "-", AssignmentKind.MultiplyEquals => "*", AssignmentKind.DivideEquals => "/", _ => "+" };
                        ps.Add(Bind(v));
                        val = Rows($"SELECT ${ps.Count}::{(v.Pg.StartsWith("public.") ? "int4" : v.Pg)} {op} ({tr.Emit(sv.Expression)})", ps, out _)[0][0];
                    }
                    Assign(v, val);
                    rowCount = 1;
                    break;
                }
            case SelectStatement s:
                Select(s, f);
                break;
            case InsertStatement ins:
                if (fmtOnly) break;
                Insert(ins, f);
                break;
            case UpdateStatement up:
                if (fmtOnly) break;
                Update(up.UpdateSpecification, f, up, up.WithCtesAndXmlNamespaces);
                break;
            case DeleteStatement del:
                if (fmtOnly) break;
                Delete(del.DeleteSpecification, f, del, del.WithCtesAndXmlNamespaces);
                break;
            case ExecuteStatement ex:
                if (fmtOnly) break;
                Execute(ex.ExecuteSpecification, f);
                break;
            case BeginTransactionStatement: BeginTran(); break;
            case CommitTransactionStatement: CommitTran(false); break;
            case RollbackTransactionStatement rb:
                if (rb.Name != null && tranCount > 0 && rb.Name.Value != null && !rb.Name.Value.StartsWith('@') && savepoints.Contains(rb.Name.Value))
                    Exec($"rollback to savepoint {Translator.Q(rb.Name.Value)}");
                else RollbackTran();
                break;
            case SaveTransactionStatement sav:
                // With no open transaction, SAVE TRANSACTION is silently ignored in this stub. SQL
                // Server raises error 628 instead.
                if (tranCount > 0) { Exec($"savepoint {Translator.Q(sav.Name.Value)}"); savepoints.Add(sav.Name.Value); }
                break;
            case TryCatchStatement tc:
                {
                    // Inside a transaction, an error in the TRY block rolls back to a savepoint
                    // here, which undoes the statements of that block that had already succeeded.
                    // SQL Server leaves that work in the open transaction unless the transaction
                    // has become uncommittable.
                    bool sp = tranCount > 0;
                    if (sp) Exec("savepoint tds_try");
                    try
                    {
                        foreach (var s2 in tc.TryStatements.Statements) Run(s2, f);
                    }
                    catch (SqlError e)
                    {
                        if (sp) Exec("rollback to savepoint tds_try");
                        LastErrorNumber = e.Number; LastErrorMessage = e.Message;
                        foreach (var s2 in tc.CatchStatements.Statements) Run(s2, f);
                    }
                    break;
                }
            case RaiseErrorStatement re:
                {
                    var msg = TdsWriter.ToText(Eval(re.FirstParameter, f) ?? "");
                    var args = re.OptionalParameters.Select(p => Eval(p, f)).ToArray();
                    int k = 0;
                    msg = System.Text.RegularExpressions.Regex.Replace(msg, "%[-+ 0#]*[0-9]*[dsiuoxX]", m => k < args.Length ? TdsWriter.ToText(args[k++] ?? "(null)") : m.Value);
                    int sev = Convert.ToInt32(Eval(re.SecondParameter, f) ?? 16);
                    if (sev > 10) throw new SqlError(50000, msg, (byte)sev, (byte)Convert.ToInt32(Eval(re.ThirdParameter, f) ?? 1));
                    w.Message(false, 50000, 1, 0, msg);
                    break;
                }
            case ThrowStatement th:
                if (th.ErrorNumber == null) throw new SqlError(LastErrorNumber, LastErrorMessage ?? "");
                throw new SqlError(Convert.ToInt32(Eval(th.ErrorNumber, f)), TdsWriter.ToText(Eval(th.Message, f)), 16, (byte)Convert.ToInt32(Eval(th.State, f) ?? 1));
            case PrintStatement pr:
                w.Message(false, 0, 1, 0, TdsWriter.ToText(Eval(pr.Expression, f) ?? ""));
                break;
            case PredicateSetStatement ps:
                if (ps.Options.HasFlag(SetOptions.NoCount)) noCount = ps.IsOn;
                if (ps.Options.HasFlag(SetOptions.FmtOnly)) fmtOnly = ps.IsOn;
                break;
            // In this stub, SET IDENTITY_INSERT ON does nothing, and OFF only moves the sequence
            // past the table's largest value. Identity columns are created as "generated by
            // default", so explicit identity values are accepted at any time. SQL Server rejects
            // them unless IDENTITY_INSERT is ON for that table.
            case SetIdentityInsertStatement ii:
                if (!ii.IsOn) SyncIdentity(Translator.Q(ii.Table.BaseIdentifier.Value));
                break;
            case UseStatement u:
                {
                    var old = Database;
                    Use(u.DatabaseName.Value);
                    w.EnvChange(1, Database, old);
                    break;
                }
            case CreateDatabaseStatement cd:
                {
                    var name = cd.DatabaseName.Value;
                    if (Exists(name)) throw new SqlError(1801, $"Database '{name}' already exists. Choose a different database name.");
                    // CREATE DATABASE makes a schema in the same PostgreSQL database plus a row in
                    // tds_databases. SQL Server creates a separate database.
                    Exec($"create schema {Translator.Q(name)}");
                    Exec("insert into public.tds_databases values ($1, $2)", P(name), P(name.ToLowerInvariant()));
                    break;
                }
            case DropDatabaseStatement dd:
                foreach (var db in dd.Databases)
                {
                    // In this stub, dropping a database name that does not exist passes silently.
                    // SQL Server raises error 3701.
                    Exec($"drop schema if exists {Translator.Q(db.Value)} cascade");
                    Exec("delete from public.tds_databases where lower(name) = lower($1)", P(db.Value));
                    Exec("delete from public.tds_procs where schema = lower($1)", P(db.Value));
                }
                break;
            case CreateTableStatement ct:
                CreateTable(ct, f);
                break;
            case AlterTableAddTableElementStatement at:
                {
                    var (tr, _) = Tr(at, f);
                    var table = tr.Name(at.SchemaObjectName);
                    // Only the new columns are added here, and table constraints in the same ALTER
                    // TABLE ADD are ignored. SQL Server would create them.
                    foreach (var c in at.Definition.ColumnDefinitions)
                        Exec($"alter table {table} add column {Column(c, tr)}");
                    Remember(at.Definition.ColumnDefinitions.Select(c => c.ColumnIdentifier.Value));
                    break;
                }
            case ViewStatementBody v:
                {
                    var (tr, ps) = Tr(v, f);
                    var name = tr.Name(v.SchemaObjectName);
                    var cols = v.Columns.Count > 0 ? "(" + string.Join(", ", v.Columns.Select(c => Translator.Q(c.Value))) + ")" : "";
                    // In this stub, CREATE VIEW on a name already in use drops and replaces that
                    // view. SQL Server fails with error 2714 unless ALTER or CREATE OR ALTER is
                    // used.
                    Exec($"drop view if exists {name} cascade");
                    Exec($"create view {name}{cols} as {tr.Emit(v.SelectStatement)}");
                    Remember(new[] { v.SchemaObjectName.BaseIdentifier.Value }.Concat(v.Columns.Select(c => c.Value)).Concat(tr.Names.Values));
                    break;
                }
            case ProcedureStatementBody p when p is CreateProcedureStatement or AlterProcedureStatement or CreateOrAlterProcedureStatement:
                {
                    var pr = ((dynamic)p).ProcedureReference.Name as SchemaObjectName;
                    var schema = pr.DatabaseIdentifier?.Value ?? Database;
                    // CREATE PROCEDURE on a name already stored overwrites its body here. SQL
                    // Server raises error 2714.
                    Exec("insert into public.tds_procs values (lower($1), lower($2), $3) on conflict (schema, name) do update set body = excluded.body",
                        P(schema), P(pr.BaseIdentifier.Value), P(Src(p)));
                    break;
                }
            case FunctionStatementBody fn:
                CreateFunction(fn, f);
                break;
            case DropObjectsStatement drop:
                foreach (var o in drop.Objects)
                {
                    var (tr, _) = Tr(o, f);
                    var name = tr.Name(o);
                    // In this stub, dropping a procedure or function that does not exist passes
                    // silently, with or without IF EXISTS. SQL Server raises error 3701 when IF
                    // EXISTS is absent.
                    if (drop is DropProcedureStatement)
                        Exec("delete from public.tds_procs where schema = lower($1) and name = lower($2)", P(o.DatabaseIdentifier?.Value ?? Database), P(o.BaseIdentifier.Value));
                    else if (drop is DropFunctionStatement)
                    {
                        Exec($"drop function if exists {name} cascade");
                        ForgetSignatures();
                    }
                    else if (drop is DropViewStatement)
                        Exec($"drop view {(drop.IsIfExists ? "if exists " : "")}{name} cascade");
                    else if (drop is DropTableStatement)
                    {
                        if (!drop.IsIfExists && Scalar("select to_regclass($1)::text", P(name)) == null)
                            throw new SqlError(3701, $"Cannot drop the table '{o.BaseIdentifier.Value}', because it does not exist or you do not have permission.");
                        Exec($"drop table if exists {name} cascade");
                    }
                }
                break;
            case TruncateTableStatement tt:
                {
                    var (tr, _) = Tr(tt, f);
                    Exec($"truncate table {tr.Name(tt.TableName)} restart identity");
                    break;
                }
            case DeclareCursorStatement dc:
                {
                    var (tr, ps) = Tr(dc.CursorDefinition.Select, f);
                    f.Cursors[dc.Name.Value] = (tr.Emit(dc.CursorDefinition.Select), null, 0, ps);
                    break;
                }
            case OpenCursorStatement oc:
                {
                    var c = f.Cursors[oc.Cursor.Name.Value];
                    f.Cursors[oc.Cursor.Name.Value] = (c.sql, Rows(c.sql, c.ps.Select(p => p.Clone()).ToList(), out _), 0, c.ps);
                    break;
                }
            case FetchCursorStatement fc:
                {
                    var c = f.Cursors[fc.Cursor.Name.Value];
                    if (c.rows != null && c.pos < c.rows.Count)
                    {
                        var row = c.rows[c.pos];
                        for (int i = 0; i < fc.IntoVariables.Count && i < row.Length; i++) Assign(f.Vars[fc.IntoVariables[i].Name], row[i]);
                        f.Cursors[fc.Cursor.Name.Value] = (c.sql, c.rows, c.pos + 1, c.ps);
                        fetchStatus = 0;
                    }
                    else fetchStatus = -1;
                    break;
                }
            // CLOSE keeps the cursor's rows in this stub, so a later FETCH still reads them. SQL
            // Server reports that the cursor is not open.
            case CloseCursorStatement: break;
            case DeallocateCursorStatement dc2: f.Cursors.Remove(dc2.Cursor.Name.Value); break;
            // These statements are accepted and do nothing in this stub, unlike SQL Server. CREATE
            // INDEX builds no index, SET ROWCOUNT limits no rows, ALTER TABLE forms other than ADD
            // change nothing, and GRANT, DENY and REVOKE change no permissions.
            case CreateIndexStatement:
            case SetCommandStatement:
            case SetTransactionIsolationLevelStatement:
            case SetRowCountStatement:
            case SetTextSizeStatement:
            case AlterTableConstraintModificationStatement:
            case AlterTableStatement:
            case CreateStatisticsStatement:
            case UpdateStatisticsStatement:
            case GrantStatement:
            case DenyStatement:
            case RevokeStatement:
            case SetOnOffStatement:
                break;
            default:
                {
                    var (tr, ps) = Tr(st, f);
                    Query(tr.Emit(st), ps, f, 0, tr);
                    break;
                }
        }
    }

    static readonly HashSet<string> GlobalNames = new(StringComparer.OrdinalIgnoreCase) { "@@ROWCOUNT", "@@IDENTITY", "@@TRANCOUNT", "@@ERROR", "@@FETCH_STATUS", "@@SPID", "@@VERSION", "@@SERVERNAME" };
    readonly HashSet<string> savepoints = new(StringComparer.OrdinalIgnoreCase);

    /// <summary>Keeps the spelling of new names (the first definition wins: tables come before the views that rename their columns).</summary>
    void Remember(IEnumerable<string> ids)
    {
        foreach (var id in ids)
        {
            if (string.IsNullOrEmpty(id) || id == id.ToLowerInvariant() || names.ContainsKey(id)) continue;
            names[id] = id;
            Exec("insert into public.tds_names values (lower($1), $1) on conflict (lname) do nothing", P(id));
        }
    }

    void SyncIdentity(string table)
    {
        using var cmd = new NpgsqlCommand(@"select a.attname from pg_attribute a where a.attrelid = to_regclass($1) and a.attidentity <> ''", Pg);
        cmd.Parameters.Add(P(table));
        var col = cmd.ExecuteScalar() as string;
        if (col != null)
            Exec($"select setval(pg_get_serial_sequence($1, $2), m + 1, false) from (select max({Translator.Q(col)}) as m from {table}) q where m is not null", P(table), P(col));
    }

    /// <summary>Sets every identity sequence of the current database past the largest value its table holds.</summary>
    public void SyncAllIdentities()
    {
        var tables = new List<string>();
        using (var cmd = new NpgsqlCommand("select distinct c.relname from pg_attribute a join pg_class c on c.oid = a.attrelid join pg_namespace n on n.oid = c.relnamespace where n.nspname = lower($1) and a.attidentity <> ''", Pg))
        {
            cmd.Parameters.Add(P(Database));
            using var r = cmd.ExecuteReader();
            while (r.Read()) tables.Add(r.GetString(0));
        }
        foreach (var t in tables) SyncIdentity(Translator.Q(Database) + "." + Translator.Q(t));
    }

    string Column(ColumnDefinition c, Translator tr)
    {
        var sb = new StringBuilder(Translator.Q(c.ColumnIdentifier.Value));
        // In this stub, a computed column is always stored as text, whatever the type of its
        // expression. SQL Server gives a computed column the type of its expression, and computes
        // it on read unless it is PERSISTED.
        if (c.ComputedColumnExpression != null)
            return sb.Append(" text generated always as ((").Append(tr.Emit(c.ComputedColumnExpression)).Append(")::text) stored").ToString();
        sb.Append(' ').Append(Translator.PgType(c.DataType));
        if (c.IdentityOptions is { } io)
        {
            sb.Append(" generated by default as identity");
            if (io.IdentitySeed != null) sb.Append($" (start with {tr.Emit(io.IdentitySeed)} increment by {(io.IdentityIncrement != null ? tr.Emit(io.IdentityIncrement) : "1")})");
        }
        if (c.DefaultConstraint != null) sb.Append(" default ").Append(tr.Emit(c.DefaultConstraint.Expression));
        // Only NOT NULL, PRIMARY KEY and UNIQUE are carried over from column constraints in this
        // stub, so FOREIGN KEY and CHECK constraints are not enforced as they are in SQL Server.
        foreach (var k in c.Constraints)
        {
            if (k is NullableConstraintDefinition n && !n.Nullable) sb.Append(" not null");
            if (k is UniqueConstraintDefinition u) sb.Append(u.IsPrimaryKey ? " primary key" : " unique");
        }
        return sb.ToString();
    }

    string Columns(TableDefinition d, TSqlFragment root, Frame f)
    {
        var (tr, _) = Tr(root, f);
        var parts = d.ColumnDefinitions.Select(c => Column(c, tr)).ToList();
        // Of the table-level constraints, only PRIMARY KEY and UNIQUE are kept here. SQL Server
        // also creates FOREIGN KEY and CHECK constraints.
        foreach (var k in d.TableConstraints)
            if (k is UniqueConstraintDefinition u)
                parts.Add((u.IsPrimaryKey ? "primary key (" : "unique (") + string.Join(", ", u.Columns.Select(c => Translator.Q(c.Column.MultiPartIdentifier.Identifiers[^1].Value))) + ")");
        return string.Join(", ", parts);
    }

    void CreateTable(CreateTableStatement ct, Frame f)
    {
        var (tr, _) = Tr(ct, f);
        var temp = ct.SchemaObjectName.BaseIdentifier.Value.StartsWith('#');
        var name = tr.Name(ct.SchemaObjectName);
        if (!temp && Scalar("select to_regclass($1)::text", P(name)) != null)
            throw new SqlError(2714, $"There is already an object named '{ct.SchemaObjectName.BaseIdentifier.Value}' in the database.");
        Exec($"create {(temp ? "temp " : "")}table {name} ({Columns(ct.Definition, ct, f)})");
        if (temp) f.Temps.Add(name);
        Remember(new[] { ct.SchemaObjectName.BaseIdentifier.Value }.Concat(ct.Definition.ColumnDefinitions.Select(c => c.ColumnIdentifier.Value)));
    }

    // ---------- SELECT / INSERT / UPDATE / DELETE ----------
    void Select(SelectStatement s, Frame f)
    {
        var qs = s.QueryExpression as QuerySpecification;
        var sets = qs?.SelectElements.OfType<SelectSetVariable>().ToList();
        var (tr, ps) = Tr(s, f);
        if (sets == null || sets.Count == 0)
        {
            if (s.Into != null)
            {
                if (fmtOnly) return;
                Rows(tr.Emit(s), ps, out _);
                if (s.Into.BaseIdentifier.Value.StartsWith('#')) f.Temps.Add(Translator.Q(s.Into.BaseIdentifier.Value));
                w.Done(DoneStatus(true), 0xC1, rowCount, DoneToken(f));
                return;
            }
            var sql = tr.Emit(s);
            if (tr.ReadPast && qs != null && qs.GroupByClause == null && !qs.SelectElements.OfType<SelectScalarExpression>().Any(e => e.Expression is FunctionCall))
            {
                // READPAST: skip the rows another transaction holds; the share locks taken to find them are let go at once
                bool sp = tranCount > 0;
                if (sp) Exec("savepoint tds_readpast");
                try { Query(sql + " FOR SHARE SKIP LOCKED", ps, f, 0xC1, tr, Expected(s.QueryExpression)); }
                finally { if (sp) Exec("rollback to savepoint tds_readpast"); }
                return;
            }
            Query(sql, ps, f, 0xC1, tr, Expected(s.QueryExpression));
            return;
        }
        // SELECT @a = x, @b = y FROM ...: the variables take the values row by row (the last row's stay)
        var assigned = new HashSet<string>(sets.Select(e => e.Variable.Name), StringComparer.OrdinalIgnoreCase);
        var toks = s.ScriptTokenStream;
        bool UsesAssigned(TSqlFragment x)
        {
            for (int k = x.FirstTokenIndex; k <= x.LastTokenIndex; k++)
                if (toks[k].TokenType == TSqlTokenType.Variable && assigned.Contains(toks[k].Text)) return true;
            return false;
        }
        // an expression that reads an assigned variable (@s = @s + x) is worked out per row: its parts that do not
        // read one are fetched with the row, and the rest is computed row by row
        var parts = new List<ScalarExpression>();
        foreach (var e in sets.Where(e => UsesAssigned(e.Expression)))
            e.Expression.Accept(new PartFinder(parts, UsesAssigned));
        var accumulate = sets.Any(e => UsesAssigned(e.Expression));
        var whole = new Dictionary<int, int>();
        if (accumulate)
            for (int i = 0; i < sets.Count; i++)
                if (!UsesAssigned(sets[i].Expression)) { whole[i] = parts.Count; parts.Add(sets[i].Expression); }
        var cols = accumulate ? parts.Select((e, i) => tr.Emit(e) + $" AS p{i}") : sets.Select((e, i) => tr.Emit(e.Expression) + $" AS c{i}");
        var list = string.Join(", ", cols.DefaultIfEmpty("1"));
        var first = qs.SelectElements[0].FirstTokenIndex;
        var last = qs.SelectElements[^1].LastTokenIndex;
        var head = tr.Emit(s.FirstTokenIndex, first - 1);
        if (qs.TopRowFilter != null) head = tr.Emit(s.FirstTokenIndex, qs.TopRowFilter.FirstTokenIndex - 1) + " " + tr.Emit(qs.TopRowFilter.LastTokenIndex + 1, first - 1);
        var tail = tr.Emit(last + 1, s.LastTokenIndex);
        if (qs.TopRowFilter != null) tail += " LIMIT " + tr.Emit(qs.TopRowFilter.Expression);
        var rows = Rows(head + " " + list + " " + tail, ps, out _);
        var vars = sets.Select(e => f.Vars.TryGetValue(e.Variable.Name, out var v) ? v : throw new SqlError(137, $"Must declare the scalar variable \"{e.Variable.Name}\".", 15)).ToList();
        if (!accumulate)
        {
            if (rows.Count > 0)
                for (int i = 0; i < sets.Count; i++) SetVar(vars[i], sets[i].AssignmentKind, rows[^1][i]);
        }
        else
            foreach (var row in rows)
                for (int i = 0; i < sets.Count; i++)
                {
                    if (whole.TryGetValue(i, out var wi)) { SetVar(vars[i], sets[i].AssignmentKind, row[wi]); continue; }
                    var (rtr, rps) = Tr(sets[i].Expression, f);
                    for (int k = 0; k < parts.Count; k++)
                    {
                        var val = row[k];
                        rps.Add(new NpgsqlParameter { Value = val is bool bb ? (bb ? 1 : 0) : val ?? DBNull.Value });
                        rtr.Replace(parts[k], val == null ? "NULL" : $"${rps.Count}");
                    }
                    SetVar(vars[i], sets[i].AssignmentKind, Rows("SELECT " + rtr.Emit(sets[i].Expression), rps, out _)[0][0]);
                }
        rowCount = rows.Count;
    }

    static void SetVar(Var v, AssignmentKind kind, object val)
    {
        // In this stub, only += combines the value with the variable's old value. SELECT @v -= x,
        // *= x or /= x simply stores x, whereas SQL Server applies the operator.
        if (kind == AssignmentKind.AddEquals && v.Value != null && val != null)
            Assign(v, v.Kind == Kind.NVarChar ? TdsWriter.ToText(v.Value) + TdsWriter.ToText(val) : (object)(Convert.ToDecimal(v.Value) + Convert.ToDecimal(val)));
        else Assign(v, val);
    }

    /// <summary>Finds the largest parts of an expression that read none of the assigned variables.</summary>
    sealed class PartFinder(List<ScalarExpression> parts, Func<TSqlFragment, bool> usesAssigned) : TSqlFragmentVisitor
    {
        public override void Visit(TSqlFragment node)
        {
            if (node is not ScalarExpression e || node is VariableReference || node is Literal || usesAssigned(node)) return;
            if (parts.Any(p => p.FirstTokenIndex <= e.FirstTokenIndex && e.LastTokenIndex <= p.LastTokenIndex)) return;
            parts.Add(e);
        }
    }

    void Insert(InsertStatement ins, Frame f)
    {
        var spec = ins.InsertSpecification;
        var (tr, ps) = Tr(ins, f);
        var cols = spec.Columns.Count > 0 ? " (" + string.Join(", ", spec.Columns.Select(c => Translator.Q(c.MultiPartIdentifier.Identifiers[^1].Value))) + ")" : "";
        var target = spec.Target is NamedTableReference nt ? tr.Name(nt.SchemaObject) : tr.Emit(spec.Target);
        if (cols == "" && spec.InsertSource is not ValuesInsertSource { IsDefaultValues: true })
        {
            // without a column list SQL Server leaves out the identity and computed columns
            using var cmd = new NpgsqlCommand(@"select string_agg(quote_ident(attname), ', ' order by attnum), bool_or(attidentity <> '' or attgenerated <> '')
                from pg_attribute where attrelid = to_regclass($1) and attnum > 0 and not attisdropped", Pg);
            cmd.Parameters.Add(P(target));
            using var r = cmd.ExecuteReader();
            if (r.Read() && !r.IsDBNull(1) && r.GetBoolean(1))
            {
                r.Close();
                using var cmd2 = new NpgsqlCommand(@"select string_agg(quote_ident(attname), ', ' order by attnum)
                    from pg_attribute where attrelid = to_regclass($1) and attnum > 0 and not attisdropped and attidentity = '' and attgenerated = ''", Pg);
                cmd2.Parameters.Add(P(target));
                cols = " (" + cmd2.ExecuteScalar() + ")";
            }
        }
        if (spec.InsertSource is ExecuteInsertSource exs)
        {
            // INSERT INTO t EXEC proc: the procedure's first result set becomes the rows
            var rows = Capture(() => Execute(exs.Execute, f));
            int n = 0;
            foreach (var r in rows)
            {
                var vals = string.Join(", ", r.Select((_, i) => $"${i + 1}"));
                Exec($"insert into {target}{cols} values ({vals})", r.Select(P).ToArray());
                n++;
            }
            rowCount = n;
            w.Done(DoneStatus(true), 0xC3, n, DoneToken(f));
            return;
        }
        var source = spec.InsertSource is ValuesInsertSource v && v.IsDefaultValues ? "DEFAULT VALUES" : tr.Emit(spec.InsertSource);
        Query($"INSERT INTO {target}{cols} {source}", ps, f, 0xC3, tr);
    }

    /// <summary>Runs an action with the client's output held back, and returns the rows of the first result set it sent.</summary>
    List<object[]> Capture(Action a)
    {
        capture = new List<object[]>();
        captured = false;
        try { a(); return capture; }
        finally { capture = null; }
    }
    List<object[]> capture; bool captured;

    /// <summary>The table a T-SQL UPDATE/DELETE target names inside its FROM clause, if it is an alias there.</summary>
    static NamedTableReference FindTarget(FromClause from, string name)
    {
        NamedTableReference found = null;
        void Walk(TableReference t)
        {
            switch (t)
            {
                case NamedTableReference n:
                    if ((n.Alias?.Value ?? n.SchemaObject.BaseIdentifier.Value).Equals(name, StringComparison.OrdinalIgnoreCase)) found ??= n;
                    break;
                case JoinTableReference j: Walk(j.FirstTableReference); Walk(j.SecondTableReference); break;
                case JoinParenthesisTableReference p: Walk(p.Join); break;
            }
        }
        foreach (var t in from.TableReferences) Walk(t);
        return found;
    }

    /// <summary>For UPDATE/DELETE .. FROM: the real target table, and the FROM clause (with the target in it) and the target's name there.</summary>
    (string table, (string sql, string alias) from) FromQuery(FromClause fc, SchemaObjectName target, Translator tr)
    {
        var name = target.BaseIdentifier.Value;
        var real = target.DatabaseIdentifier == null ? FindTarget(fc, name) : null;
        var from = string.Join(", ", fc.TableReferences.Select(tr.Emit));
        if (real == null) return (tr.Name(target), (tr.Name(target) + ", " + from, Translator.Q(name)));
        return (tr.Name(real.SchemaObject), (from, Translator.Q(real.Alias?.Value ?? real.SchemaObject.BaseIdentifier.Value)));
    }

    void Update(UpdateSpecification u, Frame f, TSqlStatement root, WithCtesAndXmlNamespaces with)
    {
        var (tr, ps) = Tr(root, f);
        // In this stub, assigning a variable inside UPDATE (SET @v = ...) raises error 50000. SQL
        // Server allows it.
        var sets = string.Join(", ", u.SetClauses.Select(c => c switch
        {
            AssignmentSetClause a when a.Column != null && a.Variable == null =>
                Translator.Q(a.Column.MultiPartIdentifier.Identifiers[^1].Value) + " = " + (a.AssignmentKind == AssignmentKind.Equals ? "" : Translator.Q(a.Column.MultiPartIdentifier.Identifiers[^1].Value) + (a.AssignmentKind == AssignmentKind.AddEquals ? " + " : " - ")) + "(" + tr.Emit(a.NewValue) + ")",
            _ => throw new SqlError(50000, "UPDATE SET @variable is not supported")
        }));
        var where = u.WhereClause != null ? tr.Emit(u.WhereClause.SearchCondition) : null;
        string sql;
        var targetName = (u.Target as NamedTableReference)?.SchemaObject;
        if (u.FromClause != null && targetName != null)
        {
            // UPDATE t SET .. FROM <joins> WHERE ..: the FROM clause is read as a query of its own, which gives each
            // target row (by ctid) its new values; names in it resolve as in SQL Server
            var (table, from) = FromQuery(u.FromClause, targetName, tr);
            var cs = u.SetClauses.Cast<AssignmentSetClause>().ToList();
            var values = string.Join(", ", cs.Select((c, i) => (c.AssignmentKind == AssignmentKind.Equals ? "" : tr.Emit(c.Column) + (c.AssignmentKind == AssignmentKind.AddEquals ? " + " : " - ")) + $"({tr.Emit(c.NewValue)}) AS v{i}"));
            var assigns = string.Join(", ", cs.Select((c, i) => Translator.Q(c.Column.MultiPartIdentifier.Identifiers[^1].Value) + $" = tds_q.v{i}"));
            sql = $"UPDATE {table} AS tds_u SET {assigns} FROM (SELECT {from.alias}.ctid AS tds_ctid, {values} FROM {from.sql}{(where != null ? " WHERE " + where : "")}) AS tds_q WHERE tds_u.ctid = tds_q.tds_ctid";
        }
        else
        {
            var target = targetName != null ? tr.Name(targetName) + ((u.Target as NamedTableReference).Alias is { } al ? " AS " + Translator.Q(al.Value) : "") : tr.Emit(u.Target);
            sql = $"UPDATE {target} SET {sets}" + (where != null ? $" WHERE {where}" : "");
            if (u.TopRowFilter != null) sql = $"UPDATE {target} SET {sets} WHERE ctid IN (SELECT ctid FROM {target}{(where != null ? " WHERE " + where : "")} LIMIT {tr.Emit(u.TopRowFilter.Expression)})";
        }
        if (with != null) sql = tr.Emit(with) + " " + sql;
        Query(sql, ps, f, 0xC5, tr);
    }

    void Delete(DeleteSpecification d, Frame f, TSqlStatement root, WithCtesAndXmlNamespaces with)
    {
        var (tr, ps) = Tr(root, f);
        var where = d.WhereClause != null ? tr.Emit(d.WhereClause.SearchCondition) : null;
        var targetName = (d.Target as NamedTableReference)?.SchemaObject;
        string sql;
        if (d.FromClause != null && targetName != null)
        {
            var (table, from) = FromQuery(d.FromClause, targetName, tr);
            sql = $"DELETE FROM {table} AS tds_d USING (SELECT {from.alias}.ctid AS tds_ctid FROM {from.sql}{(where != null ? " WHERE " + where : "")}) AS tds_q WHERE tds_d.ctid = tds_q.tds_ctid";
        }
        else
        {
            var target = targetName != null ? tr.Name(targetName) : tr.Emit(d.Target);
            sql = $"DELETE FROM {target}" + (where != null ? $" WHERE {where}" : "");
            if (d.TopRowFilter != null) sql = $"DELETE FROM {target} WHERE ctid IN (SELECT ctid FROM {target}{(where != null ? " WHERE " + where : "")} LIMIT {tr.Emit(d.TopRowFilter.Expression)})";
        }
        if (with != null) sql = tr.Emit(with) + " " + sql;
        Query(sql, ps, f, 0xC4, tr);
    }

    // ---------- EXEC ----------
    void Execute(ExecuteSpecification spec, Frame f)
    {
        if (spec.ExecutableEntity is ExecutableStringList sl)
        {
            var sql = string.Concat(sl.Strings.Select(s => TdsWriter.ToText(Eval(s, f) ?? "")));
            var inner = new Frame { Depth = f.Depth + 1 };
            try { RunScript(sql, inner); }
            finally { DropTemps(inner); }
            return;
        }
        var pr = (ExecutableProcedureReference)spec.ExecutableEntity;
        SchemaObjectName name = pr.ProcedureReference.ProcedureReference?.Name;
        if (name == null)
        {
            var pv = pr.ProcedureReference.ProcedureVariable;
            name = ParseName(TdsWriter.ToText(f.Vars[pv.Name].Value));
        }
        var args = new List<(string name, object val, bool output, Var outVar)>();
        foreach (var p in pr.Parameters)
        {
            Var ov = null;
            if (p.IsOutput && p.ParameterValue is VariableReference vr) f.Vars.TryGetValue(vr.Name, out ov);
            args.Add((p.Variable?.Name, Eval(p.ParameterValue, f), p.IsOutput, ov));
        }
        var status = CallProc(name, args, f.Depth + 1);
        if (spec.Variable != null) Assign(f.Vars[spec.Variable.Name], status);
    }

    /// <summary>Runs a stored procedure (or sp_executesql) with its arguments; output arguments are written back.</summary>
    int CallProc(SchemaObjectName name, List<(string name, object val, bool output, Var outVar)> args, int depth)
    {
        var pname = name.BaseIdentifier.Value.ToLowerInvariant();
        if (pname == "sp_executesql")
        {
            var f = new Frame { Depth = depth };
            var sql = TdsWriter.ToText(args.ElementAtOrDefault(0).val ?? "");
            var decl = Declare(f, args.Count > 1 ? args[1].val as string : null);
            var bound = new List<(Var inner, Var outer)>();
            int k = 0;
            foreach (var a in args.Skip(2))
            {
                Var v = null;
                if (a.name != null) f.Vars.TryGetValue(a.name, out v);
                else if (k < decl.Count) v = f.Vars[decl[k].VariableName.Value];
                k++;
                if (v == null) continue;
                Assign(v, a.val);
                if (a.output && a.outVar != null) bound.Add((v, a.outVar));
            }
            RunScript(sql, f);
            foreach (var (inner, outer) in bound) Assign(outer, inner.Value);
            return 0;
        }
        // These three procedures do nothing here and return status 0. In SQL Server, sp_rename
        // renames the object, sp_addextendedproperty stores a property and sp_reset_connection
        // resets the session state.
        if (pname == "sp_rename" || pname == "sp_addextendedproperty" || pname == "sp_reset_connection") return 0;
        var schema = (name.DatabaseIdentifier?.Value ?? Database).ToLowerInvariant();
        var body = Scalar("select body from public.tds_procs where schema = $1 and name = $2", P(schema), P(pname)) as string
            ?? throw new SqlError(2812, $"Could not find stored procedure '{name.BaseIdentifier.Value}'.");
        var proc = (ProcedureStatementBody)((TSqlScript)Parse(body)).Batches[0].Statements[0];
        var frame = new Frame { Depth = depth };
        var declared = new List<(ProcedureParameter p, Var v)>();
        foreach (var p in proc.Parameters)
        {
            var v = frame.Vars[p.VariableName.Value] = NewVar(p.VariableName.Value, p.DataType);
            if (p.Value != null) Assign(v, Eval(p.Value, frame));
            declared.Add((p, v));
        }
        int pos = 0;
        var outs = new List<(Var target, Var source)>();
        foreach (var a in args)
        {
            if (a.name != null && a.name.Equals("@RETURN_VALUE", StringComparison.OrdinalIgnoreCase)) continue;
            Var v;
            if (a.name != null) { if (!frame.Vars.TryGetValue(a.name, out v)) throw new SqlError(8145, $"{a.name} is not a parameter for procedure {name.BaseIdentifier.Value}."); }
            else if (pos < declared.Count) v = declared[pos].v;
            else throw new SqlError(8144, $"Procedure or function {name.BaseIdentifier.Value} has too many arguments specified.");
            pos++;
            if (a.val == NotSupplied)
            {
                if (declared.First(d => d.v == v).p.Value == null)
                    throw new SqlError(201, $"Procedure or function '{name.BaseIdentifier.Value}' expects parameter '{v.Name}', which was not supplied.");
            }
            else Assign(v, a.val);
            if (a.output && a.outVar != null) outs.Add((a.outVar, v));
        }
        foreach (var (p, v) in declared)
            if (p.Value == null && !args.Any(a => a.name != null && a.name.Equals(p.VariableName.Value, StringComparison.OrdinalIgnoreCase)) && declared.IndexOf((p, v)) >= args.Count(a => a.name == null))
                throw new SqlError(201, $"Procedure or function '{name.BaseIdentifier.Value}' expects parameter '{p.VariableName.Value}', which was not supplied.");
        int status = 0;
        bool savedNoCount = noCount;
        try
        {
            foreach (var st in proc.StatementList?.Statements ?? Enumerable.Empty<TSqlStatement>()) Run(st, frame);
        }
        catch (ReturnSignal r) { status = r.Value; }
        finally { DropTemps(frame); noCount = savedNoCount; }
        foreach (var (target, source) in outs) Assign(target, source.Value);
        return status;
    }

    // ---------- functions ----------
    void CreateFunction(FunctionStatementBody fn, Frame f)
    {
        ForgetSignatures();
        var (tr, _) = Tr(fn, f);
        var name = tr.Name(fn.Name);
        var pars = string.Join(", ", fn.Parameters.Select(p => Translator.Q(p.VariableName.Value) + " " + Translator.PgType(p.DataType)));
        string pl(string v) => Translator.Q(v);
        var locals = new HashSet<string>(fn.Parameters.Select(p => p.VariableName.Value), StringComparer.OrdinalIgnoreCase);
        var ftr = new Translator(this, fn, pl, n => locals.Contains(n) || n.StartsWith("@@") && !GlobalNames.Contains(n));
        Exec($"drop function if exists {name} cascade");
        // This stub handles scalar and inline table-valued functions. A multi-statement
        // table-valued function raises error 50000 here, while SQL Server supports it.
        if (fn.ReturnType is ScalarFunctionReturnType sr)
        {
            var decls = new List<string>();
            var body = PlStatements(fn.StatementList.Statements, ftr, decls);
            var sql = $"create function {name}({pars}) returns {Translator.PgType(sr.DataType)} language plpgsql as $tds$\ndeclare tds_r record;\n{string.Join("\n", decls)}\nbegin\n{body}\nend $tds$";
            Exec(sql);
        }
        else if (fn.ReturnType is SelectFunctionReturnType sel)
        {
            // inline table-valued: the columns are found from a view of the query with the parameters as typed NULLs
            var ntr = new Translator(this, fn, v => "NULL::" + Translator.PgType(fn.Parameters.First(p => p.VariableName.Value.Equals(v, StringComparison.OrdinalIgnoreCase)).DataType));
            var probe = ntr.Emit(sel.SelectStatement);
            Exec($"create temp view tds_probe as {probe}");
            var cols = new List<string>();
            using (var cmd = new NpgsqlCommand("select attname, format_type(atttypid, atttypmod) from pg_attribute where attrelid = 'tds_probe'::regclass and attnum > 0 order by attnum", Pg))
            using (var r = cmd.ExecuteReader())
                while (r.Read()) cols.Add(Translator.Q(r.GetString(0)) + " " + (r.GetString(1) == "tbit" ? "public.tbit" : r.GetString(1) == "ttinyint" ? "public.ttinyint" : r.GetString(1)));
            Exec("drop view pg_temp.tds_probe");
            Exec($"create function {name}({pars}) returns table ({string.Join(", ", cols)}) language sql stable as $tds$ {ftr.Emit(sel.SelectStatement)} $tds$");
            Remember(ftr.Names.Values);
        }
        else throw new SqlError(50000, "multi-statement table-valued functions are not supported by the stand-in");
    }

    /// <summary>T-SQL function body statements as PL/pgSQL.</summary>
    string PlStatements(IEnumerable<TSqlStatement> list, Translator tr, List<string> decls)
    {
        var sb = new StringBuilder();
        foreach (var st in list)
        {
            switch (st)
            {
                case BeginEndBlockStatement b: sb.Append(PlStatements(b.StatementList.Statements, tr, decls)); break;
                case DeclareVariableStatement d:
                    foreach (var e in d.Declarations)
                    {
                        decls.Add($"{Translator.Q(e.VariableName.Value)} {Translator.PgType(e.DataType)};");
                        if (e.Value != null) sb.AppendLine($"{Translator.Q(e.VariableName.Value)} := {tr.Emit(e.Value)};");
                    }
                    break;
                case SetVariableStatement sv:
                    sb.AppendLine($"{Translator.Q(sv.Variable.Name)} := " + (sv.AssignmentKind == AssignmentKind.Equals ? "" : Translator.Q(sv.Variable.Name) + (sv.AssignmentKind == AssignmentKind.AddEquals ? " + " : " - ")) + $"({tr.Emit(sv.Expression)});");
                    break;
                case IfStatement i:
                    sb.AppendLine($"if {tr.EmitCondition(i.Predicate)} then").Append(PlStatements(new[] { i.ThenStatement }, tr, decls));
                    if (i.ElseStatement != null) sb.AppendLine("else").Append(PlStatements(new[] { i.ElseStatement }, tr, decls));
                    sb.AppendLine("end if;");
                    break;
                case WhileStatement wh:
                    sb.AppendLine($"while {tr.EmitCondition(wh.Predicate)} loop").Append(PlStatements(new[] { wh.Statement }, tr, decls)).AppendLine("end loop;");
                    break;
                case BreakStatement: sb.AppendLine("exit;"); break;
                case ContinueStatement: sb.AppendLine("continue;"); break;
                case ReturnStatement r: sb.AppendLine($"return {(r.Expression != null ? tr.Emit(r.Expression) : "")};"); break;
                case SelectStatement s when s.QueryExpression is QuerySpecification qs && qs.SelectElements.All(e => e is SelectSetVariable):
                    {
                        var sets = qs.SelectElements.Cast<SelectSetVariable>().ToList();
                        var list2 = string.Join(", ", sets.Select((e, k) => tr.Emit(e.Expression) + $" AS c{k}"));
                        var first = qs.SelectElements[0].FirstTokenIndex; var last = qs.SelectElements[^1].LastTokenIndex;
                        var head = qs.TopRowFilter != null ? tr.Emit(s.FirstTokenIndex, qs.TopRowFilter.FirstTokenIndex - 1) + " " + tr.Emit(qs.TopRowFilter.LastTokenIndex + 1, first - 1) : tr.Emit(s.FirstTokenIndex, first - 1);
                        var tail = tr.Emit(last + 1, s.LastTokenIndex) + (qs.TopRowFilter != null ? " LIMIT " + tr.Emit(qs.TopRowFilter.Expression) : "");
                        sb.AppendLine($"for tds_r in {head} {list2} {tail} loop");
                        for (int k = 0; k < sets.Count; k++) sb.AppendLine($"{Translator.Q(sets[k].Variable.Name)} := tds_r.c{k};");
                        sb.AppendLine("end loop;");
                        break;
                    }
                default: sb.AppendLine(tr.Emit(st) + ";"); break;
            }
        }
        return sb.ToString();
    }
}
