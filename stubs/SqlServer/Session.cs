// Stands in for SQL Server's query processor: one client session, run statement by statement on a PostgreSQL connection.
// Control flow (IF, WHILE, DECLARE, SET, EXEC, RETURN, TRY/CATCH, cursors) is run here; each query goes to PostgreSQL.
using System.Collections.Concurrent;
using System.Globalization;
using Microsoft.SqlServer.TransactSql.ScriptDom;
using Npgsql;
using NpgsqlTypes;

namespace SqlServerStandIn;

public sealed class SqlError : Exception
{
    public int Number; public byte Class = 16, State = 1;
    public SqlError(int number, string msg, byte cls = 16, byte state = 1) : base(msg) { Number = number; Class = cls; State = state; }
}

sealed class ReturnSignal : Exception { public int Value; public ReturnSignal(int v) { Value = v; } }
sealed class BreakSignal : Exception { }
sealed class ContinueSignal : Exception { }

public sealed class Var
{
    public string Name, Pg; public Kind Kind; public int Len, Scale = -1; public object Value;
}

sealed class Frame
{
    public readonly Dictionary<string, Var> Vars = new(StringComparer.OrdinalIgnoreCase);
    public readonly List<string> Temps = new();
    public readonly Dictionary<string, (string sql, List<object[]> rows, int pos, List<NpgsqlParameter> ps)> Cursors = new(StringComparer.OrdinalIgnoreCase);
    public int Depth;
}

public sealed partial class Session : IDisposable
{
    static NpgsqlDataSource source;
    static readonly object setupGate = new();
    static readonly ConcurrentDictionary<string, string> names = new(StringComparer.OrdinalIgnoreCase);
    static readonly ConcurrentDictionary<string, TSqlFragment> parsed = new();
    static long nextTran = 1;
    static readonly object NotSupplied = new();
    readonly List<(string decl, string sql)> prepared = new();

    readonly TdsWriter w;
    public readonly NpgsqlConnection Pg;
    public string Database;
    readonly string loginDatabase;
    int tranCount; long tranId;
    bool noCount, fmtOnly, rpc, browse;
    int rowCount, fetchStatus = -1;
    public int LastErrorNumber; public string LastErrorMessage;
    public bool InTransaction => tranCount > 0;
    /// <summary>Called with each error sent (the loader prints them).</summary>
    public Action<string> OnError;

    public static void Init(string connString)
    {
        source = NpgsqlDataSource.Create(connString);
        using var c = source.OpenConnection();
        lock (setupGate)
        {
            // another stand-in on the same PostgreSQL may be setting up at the same moment: try again
            for (int attempt = 1; ; attempt++)
                try { using var cmd = new NpgsqlCommand(Setup.Sql, c); cmd.ExecuteNonQuery(); break; }
                catch (PostgresException) when (attempt < 5) { Thread.Sleep(300 * attempt); }
            // the types that the setup has just made (tbit, ttinyint) were not there when the connection first read the catalog
            c.ReloadTypes();
            using var r = new NpgsqlCommand("select lname, name from public.tds_names", c).ExecuteReader();
            while (r.Read()) names[r.GetString(0)] = r.GetString(1);
        }
    }

    public Session(TdsWriter writer, string db)
    {
        w = writer;
        Pg = source.OpenConnection();
        using (var r = new NpgsqlCommand("select lname, name from public.tds_names", Pg).ExecuteReader())
            while (r.Read()) names[r.GetString(0)] = r.GetString(1);
        loginDatabase = Use(db);
    }

    public void Dispose() { try { Pg.Dispose(); } catch { } }

    string Use(string db)
    {
        var name = Scalar("select name from public.tds_databases where lower(name) = lower($1)", P(db)) as string
            ?? throw new SqlError(911, $"Database '{db}' does not exist. Make sure that the name is entered correctly.");
        Database = name;
        Exec($"set search_path = {Translator.Q(name)}, public, pg_catalog");
        return name;
    }

    /// <summary>Whether the database exists (and, given a hash of its scripts, was loaded from those scripts).</summary>
    public static bool Exists(string db, string hash = null)
    {
        using var c = source.OpenConnection();
        using var cmd = new NpgsqlCommand("select coalesce(source, '') from public.tds_databases where lower(name) = lower($1)", c);
        cmd.Parameters.Add(new NpgsqlParameter { Value = db });
        var v = cmd.ExecuteScalar() as string;
        return v != null && (hash == null || v == hash);
    }

    public static void Loaded(string db, string hash)
    {
        using var c = source.OpenConnection();
        using var cmd = new NpgsqlCommand("update public.tds_databases set source = $2 where lower(name) = lower($1)", c);
        cmd.Parameters.Add(new NpgsqlParameter { Value = db });
        cmd.Parameters.Add(new NpgsqlParameter { Value = hash });
        cmd.ExecuteNonQuery();
    }

    // ---------- PostgreSQL helpers ----------
    static NpgsqlParameter P(object v) => new() { Value = v ?? DBNull.Value };

    void Exec(string sql, params NpgsqlParameter[] ps)
    {
        using var cmd = new NpgsqlCommand(sql, Pg);
        cmd.Parameters.AddRange(ps);
        Guard(() => cmd.ExecuteNonQuery());
    }

    object Scalar(string sql, params NpgsqlParameter[] ps)
    {
        using var cmd = new NpgsqlCommand(sql, Pg);
        cmd.Parameters.AddRange(ps);
        var v = Guard(() => cmd.ExecuteScalar());
        return v is DBNull ? null : v;
    }

    T Guard<T>(Func<T> f)
    {
        try { return f(); }
        catch (PostgresException e) { throw ToSqlError(e); }
        catch (NpgsqlException e) { throw new SqlError(50000, e.Message); }
    }

    SqlError ToSqlError(PostgresException e)
    {
        // A PostgreSQL error code not listed here becomes 50000 carrying PostgreSQL's own text,
        // where SQL Server would report its own number and wording.
        int n = e.SqlState switch
        {
            "23505" => 2627, "23503" => 547, "23502" => 515, "42P01" => 208, "42703" => 207, "22012" => 8134,
            "42601" => 102, "22P02" => 245, "22003" => 8115, "42883" => 4121, "22001" => 8152, "42P07" => 2714, "40P01" => 1205, "57014" => 3617, _ => 50000
        };
        // The messages follow SQL Server's wording, but they fill in PostgreSQL's constraint,
        // table, column and detail text. They always name the schema dbo. Table and column names
        // are mapped back through names.
        var msg = n switch
        {
            2627 => $"Violation of PRIMARY KEY or UNIQUE KEY constraint '{e.ConstraintName}'. Cannot insert duplicate key in object 'dbo.{Orig(e.TableName)}'. {e.Detail}",
            547 => $"The statement conflicted with the FOREIGN KEY constraint \"{e.ConstraintName}\". {e.Detail}",
            515 => $"Cannot insert the value NULL into column '{Orig(e.ColumnName)}', table '{Database}.dbo.{Orig(e.TableName)}'; column does not allow nulls. INSERT fails.",
            208 => $"Invalid object name '{Quoted(e.MessageText)}'.",
            207 => $"Invalid column name '{Quoted(e.MessageText)}'.",
            8134 => "Divide by zero error encountered.",
            8115 => "Arithmetic overflow error: " + e.MessageText,
            _ => e.MessageText
        };
        return new SqlError(n, msg);
    }

    static string Orig(string n) => n != null && names.TryGetValue(n, out var o) ? o : n;

    string Quoted(string m)
    {
        var x = System.Text.RegularExpressions.Regex.Match(m, "\"([^\"]+)\"");
        var n = x.Success ? x.Groups[1].Value : m;
        return current != null && current.Spelling.TryGetValue(n, out var sp) ? sp : names.TryGetValue(n, out var orig) ? orig : n;
    }

    // ---------- requests ----------
    public void Reset()
    {
        try
        {
            if (tranCount > 0) { Exec("rollback"); tranCount = 0; }
            Exec("discard temp");
            Use(loginDatabase);
        }
        catch (Exception e) { Log.Write("reset: " + e.Message); }
        // Only the transaction, temp tables, database, NOCOUNT and FMTONLY go back to their
        // starting state. SQL Server's connection reset also restores every other SET option.
        noCount = false; fmtOnly = false;
    }

    public void RunBatch(string sql)
    {
        if (Log.Verbose) Log.Write("batch: " + sql);
        rpc = false;
        browse = sql.Contains("NO_BROWSETABLE ON", StringComparison.OrdinalIgnoreCase);
        try { Request(() => RunScript(sql, new Frame())); }
        finally { browse = false; }
    }

    /// <summary>Runs one client request; inside a transaction a failed request is undone alone, as SQL Server undoes a failed statement.</summary>
    bool Request(Action a)
    {
        // The savepoint covers the whole request. So when a statement fails inside an open
        // transaction, the statements that ran before it in the same batch are undone too, and the
        // rest of the batch is not run. SQL Server usually ends only the failing statement and
        // goes on with the batch.
        bool sp = tranCount > 0;
        if (sp) Exec("savepoint tds_request");
        try
        {
            a();
            if (sp && tranCount > 0) { try { Exec("release savepoint tds_request"); } catch (SqlError) { } }
            return true;
        }
        catch (SqlError e)
        {
            if (sp) { try { Exec("rollback to savepoint tds_request"); } catch { } }
            else if (tranCount > 0) { try { Exec("rollback"); } catch { } tranCount = 0; w.TranChange(10, tranId); }
            SendError(e);
        }
        catch (ReturnSignal) { return true; }
        catch (Exception e) when (e is not IOException)
        {
            Log.Write("internal: " + e);
            if (sp) { try { Exec("rollback to savepoint tds_request"); } catch { } }
            SendError(new SqlError(50000, e.Message));
        }
        return false;
    }

    void SendError(SqlError e)
    {
        LastErrorNumber = e.Number; LastErrorMessage = e.Message;
        Log.Write($"error {e.Number}: {e.Message}");
        OnError?.Invoke($"error {e.Number}: {e.Message}");
        w.Message(true, e.Number, e.State, e.Class, e.Message);
        w.Done(2, 0, 0, rpc ? (byte)0xFE : (byte)0xFD);
    }

    /// <summary>Parses T-SQL (GO separates batches) and runs it.</summary>
    void RunScript(string sql, Frame f)
    {
        var script = Parse(sql);
        try
        {
            foreach (var b in ((TSqlScript)script).Batches)
                foreach (var st in b.Statements) Run(st, f);
        }
        finally
        {
            // temp tables made by a batch live on in the session; those of a procedure or dynamic SQL end with it
            if (f.Depth > 0) DropTemps(f);
        }
    }

    static TSqlFragment Parse(string sql) => parsed.GetOrAdd(sql, text =>
    {
        var p = new TSql170Parser(true);
        var frag = p.Parse(new StringReader(text), out var errors);
        if (errors.Count > 0)
            throw new SqlError(102, $"Incorrect syntax near line {errors[0].Line}: {errors[0].Message}", 15);
        if (parsed.Count > 2000) parsed.Clear();
        return frag;
    });

    void DropTemps(Frame f)
    {
        foreach (var t in f.Temps) { try { Exec($"drop table if exists pg_temp.{t}"); } catch { } }
        f.Temps.Clear();
    }

    public void RunRpc(string name, List<RpcParam> ps)
    {
        if (Log.Verbose) Log.Write($"rpc {name}: " + string.Join(", ", ps.Select(p => $"{p.Name}={p.Value}")));
        rpc = true;
        int status = 0;
        var outs = new List<(int ord, RpcParam p, Var v)>();
        var ok = Request(() =>
        {
            var lname = name.ToLowerInvariant();
            if (lname is "sp_executesql" or "sp_prepexec" or "sp_prepare" or "sp_execute")
            {
                // sp_prepare(@handle OUTPUT, @params, @stmt), sp_execute(@handle, values), sp_prepexec = both
                var f = new Frame { Depth = 1 };
                string sql, decl; int first;
                if (lname == "sp_executesql") { sql = ps[0].Value as string ?? ""; decl = ps.Count > 1 ? ps[1].Value as string : null; first = 2; }
                else if (lname == "sp_execute") { (decl, sql) = prepared[Convert.ToInt32(ps[0].Value)]; first = 1; }
                else
                {
                    decl = ps[1].Value as string; sql = ps[2].Value as string ?? ""; first = 3;
                    prepared.Add((decl, sql));
                    var hv = NewVar(ps[0].Name, ps[0].Type); hv.Value = prepared.Count - 1;
                    outs.Add((0, ps[0], hv));
                    if (lname == "sp_prepare") return;
                }
                var declared = Declare(f, decl);
                for (int k = first; k < ps.Count; k++)
                {
                    var p = ps[k];
                    Var v = null;
                    if (!string.IsNullOrEmpty(p.Name)) f.Vars.TryGetValue(p.Name, out v);
                    else if (k - first < declared.Count) v = f.Vars[declared[k - first].VariableName.Value];
                    // A declared parameter that the client leaves out is skipped here and stays
                    // NULL. SQL Server raises 8178 for it, just as for one sent as default.
                    if (v == null) continue;
                    if (p.Default) throw new SqlError(8178, $"The parameterized query '({decl})' expects the parameter '{p.Name}', which was not supplied.");
                    Assign(v, p.Value);
                    if (p.Output) outs.Add((k, p, v));
                }
                RunScript(sql, f);
                return;
            }
            // sp_unprepare frees nothing, so prepared keeps every statement for the life of the
            // session. sp_reset_connection sent as an RPC resets nothing here, while SQL Server
            // resets the session.
            if (lname is "sp_unprepare" or "sp_reset_connection") return;
            var args = new List<(string name, object val, bool output, Var outVar)>();
            foreach (var p in ps)
            {
                Var ov = null;
                if (p.Output) { ov = NewVar(p.Name, p.Type); ov.Value = p.Value; outs.Add((outs.Count, p, ov)); }
                // a parameter sent as "default" takes the procedure's default value
                args.Add((p.Name, p.Default ? NotSupplied : p.Value, p.Output, ov));
            }
            status = CallProc(ParseName(name), args, 1);
        });
        if (ok)
        {
            w.ReturnStatus(status);
            int ord = 0;
            foreach (var (o, p, v) in outs)
                w.ReturnValue(ord++, p.Name, p.Type, v.Value);
            w.Done(0, 0, 0, 0xFE);
        }
    }

    static SchemaObjectName ParseName(string name)
    {
        var frag = (TSqlScript)Parse("EXEC " + name);
        var ex = (ExecuteStatement)frag.Batches[0].Statements[0];
        return ((ExecutableProcedureReference)ex.ExecuteSpecification.ExecutableEntity).ProcedureReference.ProcedureReference.Name;
    }

    public void TransactionRequest(int req)
    {
        rpc = false;
        try
        {
            switch (req)
            {
                case 5: BeginTran(); break;
                case 7: CommitTran(true); break;
                case 8: RollbackTran(); break;
                case 9: break;
            }
            w.Done(0, 0, 0);
        }
        catch (SqlError e) { SendError(e); }
    }

    void BeginTran()
    {
        if (tranCount++ == 0)
        {
            Exec("begin");
            tranId = Interlocked.Increment(ref nextTran);
            w.TranChange(8, tranId);
        }
    }

    void CommitTran(bool all)
    {
        // Committing with no transaction open does nothing here. SQL Server's COMMIT TRANSACTION
        // raises error 3902 in that case.
        if (tranCount == 0) return;
        if (all) tranCount = 1;
        if (--tranCount == 0) { Exec("commit"); w.TranChange(9, tranId); }
    }

    void RollbackTran()
    {
        // Rolling back with no transaction open does nothing here. SQL Server's ROLLBACK
        // TRANSACTION raises error 3903 in that case.
        if (tranCount == 0) return;
        tranCount = 0;
        Exec("rollback");
        w.TranChange(10, tranId);
    }

    // ---------- variables ----------
    static Kind KindOf(string pg) => pg switch
    {
        "public.tbit" => Kind.Bit, "public.ttinyint" => Kind.TinyInt, "int2" => Kind.SmallInt, "int4" => Kind.Int, "int8" => Kind.BigInt,
        "float8" => Kind.Float, "float4" => Kind.Real, "uuid" => Kind.Guid, "bytea" => Kind.VarBinary, "date" => Kind.Date,
        _ when pg.StartsWith("numeric") => Kind.Decimal,
        _ when pg.StartsWith("timestamp(0)") => Kind.SmallDateTime,
        _ when pg.StartsWith("timestamp") => Kind.DateTime,
        _ => Kind.NVarChar
    };

    static Var NewVar(string name, DataTypeReference t)
    {
        var pg = Translator.PgType(t);
        var v = new Var { Name = name, Pg = pg, Kind = KindOf(pg) };
        var ps = (t as ParameterizedDataTypeReference)?.Parameters;
        if (v.Kind == Kind.NVarChar && ps != null && ps.Count > 0 && int.TryParse(ps[0].Value, out var len)) v.Len = len;
        // decimal variables keep their scale (Len holds it), money four places
        var m = System.Text.RegularExpressions.Regex.Match(pg, @"^numeric\(\d+,(\d+)\)$");
        if (m.Success) v.Scale = int.Parse(m.Groups[1].Value);
        return v;
    }

    static Var NewVar(string name, Col c)
    {
        var pg = c.Kind switch
        {
            Kind.Bit => "public.tbit", Kind.TinyInt => "public.ttinyint", Kind.SmallInt => "int2", Kind.Int => "int4", Kind.BigInt => "int8",
            Kind.Decimal or Kind.Money => "numeric", Kind.Float => "float8", Kind.Real => "float4", Kind.DateTime or Kind.SmallDateTime => "timestamp(3)",
            Kind.Date => "date", Kind.Guid => "uuid", Kind.VarBinary => "bytea", _ => "varchar"
        };
        return new Var { Name = name, Pg = pg, Kind = KindOf(pg) };
    }

    /// <summary>Declares the variables of a parameter list such as sp_executesql's "@a int, @b nvarchar(10) OUTPUT".</summary>
    List<ProcedureParameter> Declare(Frame f, string decl)
    {
        if (string.IsNullOrWhiteSpace(decl)) return new();
        var st = (CreateProcedureStatement)((TSqlScript)Parse("CREATE PROCEDURE tds_p " + decl + " AS RETURN")).Batches[0].Statements[0];
        foreach (var p in st.Parameters) f.Vars[p.VariableName.Value] = NewVar(p.VariableName.Value, p.DataType);
        return st.Parameters.ToList();
    }

    static object Coerce(Kind k, int len, object v, int scale = -1)
    {
        if (v == null || v is DBNull) return null;
        try
        {
            switch (k)
            {
                // Only "1" or "true" in any case gives true, and every other string gives false.
                // For example, '2' gives false here, where SQL Server converts it to 1 and raises
                // a conversion error for text such as 'abc'.
                case Kind.Bit: return v is string s ? s == "1" || s.Equals("true", StringComparison.OrdinalIgnoreCase) : Convert.ToBoolean(v);
                case Kind.TinyInt: return Convert.ToByte(v is string s1 ? decimal.Parse(s1, CultureInfo.InvariantCulture) : v);
                // A decimal such as 1.5 goes through Convert.ToInt16, which rounds half to even
                // and gives 2. SQL Server truncates it to 1. Int and bigint below truncate only a
                // decimal that was passed as a decimal.
                case Kind.SmallInt: return Convert.ToInt16(v is string s2 ? decimal.Parse(s2, CultureInfo.InvariantCulture) : v is bool b2 ? (b2 ? 1 : 0) : v);
                // A string is parsed as a decimal first, so '1.5' becomes 2 through
                // Convert.ToInt32's rounding to even. SQL Server refuses to convert '1.5' to int.
                case Kind.Int: return Convert.ToInt32(v is string s3 ? decimal.Parse(s3, CultureInfo.InvariantCulture) : v is bool b3 ? (b3 ? 1 : 0) : v is decimal d3 ? decimal.Truncate(d3) : v);
                case Kind.BigInt: return Convert.ToInt64(v is string s4 ? decimal.Parse(s4, CultureInfo.InvariantCulture) : v is bool b4 ? (b4 ? 1 : 0) : v is decimal d4 ? decimal.Truncate(d4) : v);
                case Kind.Decimal: case Kind.Money:
                    var dv = Convert.ToDecimal(v is string s5 ? decimal.Parse(s5, CultureInfo.InvariantCulture) : v is bool b5 ? (b5 ? 1 : 0) : v);
                    return scale >= 0 ? Math.Round(dv, scale, MidpointRounding.AwayFromZero) : dv;
                case Kind.Float: return Convert.ToDouble(v, CultureInfo.InvariantCulture);
                case Kind.Real: return Convert.ToSingle(v, CultureInfo.InvariantCulture);
                case Kind.DateTime: case Kind.SmallDateTime: case Kind.Date: return TdsWriter.ToDateTime(v);
                case Kind.Guid: return v is Guid g ? g : Guid.Parse(v.ToString());
                case Kind.VarBinary: return v as byte[] ?? System.Text.Encoding.Unicode.GetBytes(v.ToString());
                default:
                    var t = TdsWriter.ToText(v);
                    return len > 0 && t.Length > len ? t[..len] : t;
            }
        }
        catch (Exception e) when (e is FormatException or InvalidCastException or OverflowException)
        {
            throw new SqlError(245, $"Conversion failed when converting the value '{v}' to the type of the variable.");
        }
    }

    static void Assign(Var v, object value) => v.Value = Coerce(v.Kind, v.Len, value, v.Scale);

    static NpgsqlParameter Bind(Var v)
    {
        var (t, val) = v.Kind switch
        {
            Kind.Bit => (NpgsqlDbType.Integer, v.Value == null ? null : (object)(Convert.ToBoolean(v.Value) ? 1 : 0)),
            Kind.TinyInt => (NpgsqlDbType.Integer, v.Value == null ? null : (object)Convert.ToInt32(v.Value)),
            Kind.SmallInt => (NpgsqlDbType.Smallint, v.Value),
            Kind.Int => (NpgsqlDbType.Integer, v.Value),
            Kind.BigInt => (NpgsqlDbType.Bigint, v.Value),
            Kind.Decimal or Kind.Money => (NpgsqlDbType.Numeric, v.Value),
            Kind.Float => (NpgsqlDbType.Double, v.Value),
            Kind.Real => (NpgsqlDbType.Real, v.Value),
            Kind.DateTime or Kind.SmallDateTime => (NpgsqlDbType.Timestamp, v.Value == null ? null : (object)DateTime.SpecifyKind((DateTime)v.Value, DateTimeKind.Unspecified)),
            Kind.Date => (NpgsqlDbType.Date, v.Value == null ? null : (object)DateOnly.FromDateTime((DateTime)v.Value)),
            Kind.Guid => (NpgsqlDbType.Uuid, v.Value),
            Kind.VarBinary => (NpgsqlDbType.Bytea, v.Value),
            _ => (NpgsqlDbType.Text, v.Value)
        };
        return new NpgsqlParameter { NpgsqlDbType = t, Value = val ?? DBNull.Value };
    }

    /// <summary>A translator whose @variables become $n parameters of the statement.</summary>
    (Translator tr, List<NpgsqlParameter> ps) Tr(TSqlFragment f, Frame frame)
    {
        var ps = new List<NpgsqlParameter>();
        var map = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
        Translator tr = null;
        tr = current = new Translator(this, f, name =>
        {
            if (map.TryGetValue(name, out var p)) return p;
            if (!frame.Vars.TryGetValue(name, out var v)) throw new SqlError(137, $"Must declare the scalar variable \"{name}\".", 15);
            ps.Add(Bind(v));
            var pg = v.Pg.StartsWith("public.") ? "int4::" + v.Pg : v.Pg;
            return map[name] = $"${ps.Count}::{pg}";
        }, frame.Vars.ContainsKey);
        return (tr, ps);
    }

    Translator current;
    static readonly ConcurrentDictionary<string, string[]> signatures = new();
    public static void ForgetSignatures() => signatures.Clear();

    /// <summary>The parameter types of a user function (in the current database, or the one named), to cast its arguments to.</summary>
    public string[] Signature(string db, string name)
    {
        var schema = (db ?? Database).ToLowerInvariant();
        var key = schema + "." + name.ToLowerInvariant();
        if (signatures.TryGetValue(key, out var sig)) return sig;
        using var cmd = new NpgsqlCommand(@"select array(select format_type(t, null) from unnest(p.proargtypes) t)
            from pg_proc p join pg_namespace n on n.oid = p.pronamespace where n.nspname = $1 and p.proname = lower($2) limit 1", Pg);
        cmd.Parameters.Add(P(schema)); cmd.Parameters.Add(P(name));
        sig = cmd.ExecuteScalar() as string[];
        if (sig != null) signatures[key] = sig;
        return sig;
    }

    /// <summary>The value of @@name inside a query.</summary>
    public string Global(string name) => name.ToUpperInvariant() switch
    {
        "@@ROWCOUNT" => rowCount.ToString(),
        "@@IDENTITY" => "public.tds_lastval()",
        "@@TRANCOUNT" => tranCount.ToString(),
        "@@ERROR" => LastErrorNumber.ToString(),
        "@@FETCH_STATUS" => fetchStatus.ToString(),
        "@@SPID" => "pg_backend_pid()",
        "@@VERSION" => "'Microsoft SQL Server 2019 (stand-in on PostgreSQL)'",
        "@@SERVERNAME" => "'ACCWIN'",
        _ => "NULL"
    };

    object Eval(ScalarExpression e, Frame f)
    {
        if (e is IntegerLiteral il) return long.Parse(il.Value);
        if (e is StringLiteral sl) return sl.Value;
        if (e is NullLiteral) return null;
        if (e is VariableReference vr && f.Vars.TryGetValue(vr.Name, out var vv)) return vv.Value;
        var (tr, ps) = Tr(e, f);
        int saved = rowCount;
        try { return Rows("SELECT " + tr.Emit(e), ps, out _).FirstOrDefault()?[0]; }
        finally { rowCount = saved; }
    }

    bool Test(BooleanExpression b, Frame f)
    {
        var (tr, ps) = Tr(b, f);
        int saved = rowCount;
        var r = Rows("SELECT CASE WHEN " + tr.EmitCondition(b) + " THEN 1 ELSE 0 END", ps, out _);
        rowCount = saved;
        return Convert.ToInt32(r[0][0]) == 1;
    }

    // ---------- running queries ----------
    List<object[]> Rows(string sql, List<NpgsqlParameter> ps, out List<Col> cols, Translator tr = null)
    {
        if (Log.Verbose) Log.Write("pg: " + sql);
        using var cmd = new NpgsqlCommand(sql, Pg) { AllResultTypesAreUnknown = true };
        cmd.Parameters.AddRange(ps.ToArray());
        var rows = new List<object[]>();
        cols = null;
        try
        {
            using var r = cmd.ExecuteReader();
            if (r.FieldCount == 0) { rowCount = r.RecordsAffected; return rows; }
            var schema = r.GetColumnSchema();
            var types = schema.Select(c => c.DataTypeName).ToArray();
            while (r.Read())
            {
                var row = new object[r.FieldCount];
                for (int i = 0; i < row.Length; i++) row[i] = r.IsDBNull(i) ? null : FromText(types[i], r.GetString(i));
                rows.Add(row);
            }
            cols = schema.Select((c, i) => MakeCol(c, i, rows, tr)).ToList();
            rowCount = rows.Count;
            r.Close();
            if (browse) Browse(schema, cols);
        }
        catch (PostgresException e) { Log.Write("failed: " + sql); throw ToSqlError(e); }
        return rows;
    }

    /// <summary>Fills the base table, column, key and identity of each column that comes straight from a table.</summary>
    void Browse(IReadOnlyList<Npgsql.Schema.NpgsqlDbColumn> schema, List<Col> cols)
    {
        var oids = schema.Where(c => c.TableOID != 0).Select(c => (long)c.TableOID).Distinct().ToArray();
        if (oids.Length == 0) return;
        var info = new Dictionary<(long, int), (string table, string column, bool ident, bool key)>();
        using (var cmd = new NpgsqlCommand(@"select a.attrelid::int8, a.attnum::int, c.relname::text, a.attname::text, a.attidentity <> '',
                exists(select 1 from pg_index i where i.indrelid = c.oid and i.indisprimary and a.attnum = any(i.indkey))
                from pg_attribute a join pg_class c on c.oid = a.attrelid where a.attrelid = any($1) and a.attnum > 0", Pg))
        {
            cmd.Parameters.Add(new NpgsqlParameter { Value = oids });
            using var r = cmd.ExecuteReader();
            while (r.Read()) info[(r.GetInt64(0), r.GetInt32(1))] = (r.GetString(2), r.GetString(3), r.GetBoolean(4), r.GetBoolean(5));
        }
        for (int i = 0; i < cols.Count; i++)
            if (schema[i].TableOID != 0 && schema[i].ColumnAttributeNumber is short n && info.TryGetValue(((long)schema[i].TableOID, n), out var x))
            {
                cols[i].BaseTable = names.TryGetValue(x.table, out var tn) ? tn : x.table;
                cols[i].BaseColumn = names.TryGetValue(x.column, out var cn) ? cn : x.column;
                cols[i].IsKey = x.key; cols[i].IsIdentity = x.ident;
            }
    }

    static object FromText(string type, string s)
    {
        var t = type.StartsWith("public.") ? type[7..] : type;
        var ci = CultureInfo.InvariantCulture;
        return t switch
        {
            "tbit" => s != "0",
            "boolean" => s == "t",
            "ttinyint" => (object)byte.Parse(s),
            "smallint" => short.Parse(s),
            "integer" => int.Parse(s),
            "bigint" => long.Parse(s),
            "numeric" => decimal.Parse(s, NumberStyles.Float, ci),
            "double precision" => double.Parse(s, ci),
            "real" => float.Parse(s, ci),
            "date" => DateTime.Parse(s, ci),
            "uuid" => Guid.Parse(s),
            "bytea" => Convert.FromHexString(s[2..]),
            _ when t.StartsWith("timestamp") => DateTime.Parse(s, ci),
            _ => s
        };
    }

    static Col MakeCol(Npgsql.Schema.NpgsqlDbColumn c, int i, List<object[]> rows, Translator tr)
    {
        var t = c.DataTypeName.StartsWith("public.") ? c.DataTypeName[7..] : c.DataTypeName;
        var col = new Col { Name = c.ColumnName };
        col.Kind = t switch
        {
            "tbit" or "boolean" => Kind.Bit, "ttinyint" => Kind.TinyInt, "smallint" => Kind.SmallInt, "integer" => Kind.Int, "bigint" => Kind.BigInt,
            "numeric" => Kind.Decimal, "double precision" => Kind.Float, "real" => Kind.Real, "date" => Kind.Date, "uuid" => Kind.Guid, "bytea" => Kind.VarBinary,
            _ when t.StartsWith("timestamp") => Kind.DateTime, _ => Kind.NVarChar
        };
        if (col.Kind == Kind.Decimal)
        {
            if (c.NumericPrecision is int p && p > 0) { col.Precision = (byte)Math.Min(p, 38); col.Scale = (byte)(c.NumericScale ?? 0); }
            else col.Scale = (byte)Math.Min(10, rows.Select(r => r[i] is decimal d ? d.Scale : 0).DefaultIfEmpty(0).Max());
        }
        if (col.Kind == Kind.DateTime && c.DataTypeName.Contains("(0)")) col.Kind = Kind.SmallDateTime;
        if (col.Kind == Kind.NVarChar) col.Max = t == "text" || rows.Any(r => r[i] is string s && s.Length > 4000);
        if (col.Kind == Kind.VarBinary) col.Max = rows.Any(r => r[i] is byte[] b && b.Length > 8000);
        if (col.Name == "?column?") col.Name = "";
        else if (tr != null && tr.Names.TryGetValue(col.Name, out var n1)) col.Name = n1;
        else if (names.TryGetValue(col.Name, out var n2)) col.Name = n2;
        return col;
    }

    ushort DoneStatus(bool count) => (ushort)(count && !noCount ? 0x10 : 0);
    byte DoneToken(Frame f) => rpc || f.Depth > 0 ? (byte)0xFF : (byte)0xFD;

    /// <summary>Runs one query; a result set goes to the client.</summary>
    void Query(string sql, List<NpgsqlParameter> ps, Frame f, ushort cmd, Translator tr, List<string> expected = null)
    {
        var rows = Rows(sql, ps, out var cols, tr);
        if (capture != null)
        {
            if (cols != null && !captured) { capture.AddRange(rows); captured = true; }
            return;
        }
        if (cols != null)
        {
            if (expected != null && expected.Count == cols.Count)
                for (int i = 0; i < cols.Count; i++) if (expected[i] != null) cols[i].Name = expected[i];
            w.ColMetadata(cols);
            if (!fmtOnly) foreach (var r in rows) w.Row(cols, r);
            w.Done(DoneStatus(true), 0xC1, fmtOnly ? 0 : rows.Count, DoneToken(f));
        }
        else w.Done(DoneStatus(true), cmd, rowCount, DoneToken(f));
    }

    /// <summary>Result column names as SQL Server gives them: the alias, the column's name, or none.</summary>
    static List<string> Expected(QueryExpression q)
    {
        while (q is BinaryQueryExpression b) q = b.FirstQueryExpression;
        while (q is QueryParenthesisExpression qp) q = qp.QueryExpression;
        if (q is not QuerySpecification qs || qs.SelectElements.Any(e => e is not SelectScalarExpression)) return null;
        return qs.SelectElements.Cast<SelectScalarExpression>().Select(e =>
            e.ColumnName != null ? e.ColumnName.Value
            : e.Expression is ColumnReferenceExpression c && c.MultiPartIdentifier != null ? c.MultiPartIdentifier.Identifiers[^1].Value
            : "").ToList();
    }
}
