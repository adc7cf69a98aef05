// Stand-in for SQL Server: one SQLite file per database, a new one made from the T-SQL schema in
// Platinum/db; runs batches and stored procedures (kept from the schema's CREATE PROCEDUREs).
using System.Globalization;
using System.Text.RegularExpressions;
using Microsoft.Data.Sqlite;

namespace SqlServer;

public sealed class Engine
{
    public static string DataDir = "data", SchemaDir = "db";
    static readonly object CreateLock = new();
    static readonly CultureInfo Inv = CultureInfo.InvariantCulture;
    public readonly string Database;
    readonly SqliteConnection _cn;
    SqliteTransaction _tx;

    public Engine(string database)
    {
        Database = database;
        // A database named master is an empty in-memory SQLite database, gone with this engine,
        // while SQL Server's master persists and holds the system catalog.
        if (database.Equals("master", StringComparison.OrdinalIgnoreCase)) { _cn = Open(":memory:"); return; }
        string file = Path.Combine(DataDir, database + ".db");
        lock (CreateLock)
        {
            // A database with no file is made from the schema on first use, while SQL Server
            // refuses to open a database that does not exist.
            bool isNew = !File.Exists(file);
            _cn = Open(file);
            if (isNew) CreateFromSchema();
        }
    }

    static SqliteConnection Open(string file)
    {
        var cn = new SqliteConnection($"Data Source={file};Default Timeout=30");
        cn.Open();
        return cn;
    }

    void CreateFromSchema()
    {
        using var tx = _cn.BeginTransaction();
        _tx = tx;
        Run("CREATE TABLE __procs (name TEXT PRIMARY KEY COLLATE NOCASE, params TEXT, body TEXT)");
        Run("CREATE TABLE __synonyms (name TEXT PRIMARY KEY COLLATE NOCASE, target TEXT)");
        // schema.sql (the tables) first, then the other files (report views over them) by name
        foreach (var f in Directory.GetFiles(SchemaDir, "*.sql").OrderBy(x => Path.GetFileName(x) != "schema.sql").ThenBy(x => x, StringComparer.Ordinal))
            foreach (var chunk in Regex.Split(File.ReadAllText(f), @"^\s*GO\s*$", RegexOptions.Multiline | RegexOptions.IgnoreCase))
            {
                var text = Regex.Replace(chunk, @"^\s*--.*$", "", RegexOptions.Multiline);
                if (text.Trim() != "") Execute(Tsql.SchemaForm(text), new List<Param>(), null);
            }
        tx.Commit();
        _tx = null;
    }

    int Run(string sql, params (string, object)[] ps)
    {
        using var cmd = Command(sql);
        foreach (var (n, v) in ps) cmd.Parameters.AddWithValue(n, v ?? DBNull.Value);
        return cmd.ExecuteNonQuery();
    }

    SqliteCommand Command(string sql)
    {
        var cmd = _cn.CreateCommand();
        cmd.CommandText = sql;
        cmd.Transaction = _tx;
        return cmd;
    }

    public void Begin() => _tx = _cn.BeginTransaction();
    /// <summary>
    /// With no open transaction these do nothing, while SQL Server reports an error for a COMMIT or
    /// ROLLBACK with no matching BEGIN.
    /// </summary>
    public void Commit() { _tx?.Commit(); _tx = null; }
    public void Rollback() { _tx?.Rollback(); _tx = null; }

    // ---- batches and procedures
    sealed class Vars : Dictionary<string, object> { public Vars() : base(StringComparer.OrdinalIgnoreCase) { } }
    sealed class ReturnSignal : Exception { public object Value; }

    public void Execute(string sql, List<Param> ps, TdsSession s)
    {
        var m = Regex.Match(sql, @"^\s*CREATE\s+PROC(?:EDURE)?\s+(?:\[?dbo\]?\.)?\[?(\w+)\]?(.*?)\bAS\b(.*)$", RegexOptions.Singleline | RegexOptions.IgnoreCase);
        if (m.Success)
        {
            // A procedure of the same name is silently replaced, while SQL Server's CREATE
            // PROCEDURE fails when the name is taken.
            Run("INSERT OR REPLACE INTO __procs VALUES (@n, @p, @b)", ("@n", m.Groups[1].Value), ("@p", m.Groups[2].Value), ("@b", m.Groups[3].Value));
            return;
        }
        // CREATE TRIGGER name ON table {AFTER|FOR|INSTEAD OF} event AS [IF UPDATE(col)] statement: a SQLite
        // row trigger, the T-SQL tables inserted and deleted being the row's NEW and OLD values.
        var tr = Regex.Match(sql, @"^\s*CREATE\s+TRIGGER\s+(\w+)\s+ON\s+(\w+)\s+(AFTER|FOR|INSTEAD\s+OF)\s+(INSERT|UPDATE|DELETE)\s+AS\s+(?:IF\s+UPDATE\s*\(\s*(\w+)\s*\)\s+)?(.*)$", RegexOptions.Singleline | RegexOptions.IgnoreCase);
        if (tr.Success)
        {
            var cols = new List<string>();
            using (var cmd = Command("SELECT name FROM pragma_table_info(@t)"))
            {
                cmd.Parameters.AddWithValue("@t", tr.Groups[2].Value);
                using var r = cmd.ExecuteReader();
                while (r.Read()) cols.Add(r.GetString(0));
            }
            string Row(string side) => "(SELECT " + string.Join(", ", cols.Select(c => $"{side}.\"{c}\" AS \"{c}\"")) + ")";
            string body = Tsql.Sqlite(tr.Groups[6].Value.Trim().TrimEnd(';'));
            body = Regex.Replace(body, @"\bFROM\s+inserted\b", "FROM " + Row("NEW") + " AS inserted", RegexOptions.IgnoreCase);
            body = Regex.Replace(body, @"\bFROM\s+deleted\b", "FROM " + Row("OLD") + " AS deleted", RegexOptions.IgnoreCase);
            string when = tr.Groups[3].Value.StartsWith("INSTEAD", StringComparison.OrdinalIgnoreCase) ? "INSTEAD OF" : "AFTER";
            string of = tr.Groups[5].Success ? " OF " + tr.Groups[5].Value : "";
            // FOR EACH ROW runs the body once per affected row, while a T-SQL trigger runs once
            // per statement with inserted and deleted holding every affected row.
            Run($"CREATE TRIGGER {tr.Groups[1].Value} {when} {tr.Groups[4].Value}{of} ON {tr.Groups[2].Value} FOR EACH ROW BEGIN {body}; END");
            return;
        }
        var vars = new Vars();
        foreach (var p in ps) vars[p.Name] = p.Value;
        try { RunBlock(Tsql.Tokenize(sql), 0, out _, vars, s, false); }
        catch (ReturnSignal) { }
        foreach (var p in ps) p.Value = vars[p.Name];
    }

    public int CallProcedure(string name, List<Param> ps, TdsSession s)
    {
        name = Regex.Replace(name.Trim(), @"^(\[?\w+\]?\.)*\[?|\]$", "");
        string decl, body;
        using (var cmd = Command("SELECT params, body FROM __procs WHERE name = @n"))
        {
            cmd.Parameters.AddWithValue("@n", name);
            using var r = cmd.ExecuteReader();
            if (!r.Read()) throw new TsqlException($"Could not find stored procedure '{name}'.", 2812);
            decl = r.GetString(0); body = r.GetString(1);
        }
        var vars = new Vars();
        var names = new List<string>();
        foreach (Match m in Regex.Matches(decl, @"(@\w+)\s+[\w]+(?:\s*\([^)]*\))?(?:\s*=\s*('(?:[^']|'')*'|[-\w.]+))?"))
        {
            names.Add(m.Groups[1].Value);
            vars[m.Groups[1].Value] = m.Groups[2].Success ? Eval(m.Groups[2].Value, vars) : null;
        }
        for (int i = 0; i < ps.Count; i++)
        {
            string n = ps[i].Name != "" ? ps[i].Name : i < names.Count ? names[i] : null;
            if (n == null || !vars.ContainsKey(n)) throw new TsqlException($"Procedure {name} has no parameter {n}.", 8145);
            ps[i].Name = n;
            vars[n] = ps[i].Value;
        }
        int status = 0;
        try { RunBlock(Tsql.Tokenize(body), 0, out _, vars, s, false); }
        catch (ReturnSignal r) { status = r.Value == null ? 0 : Convert.ToInt32(r.Value, Inv); }
        foreach (var p in ps) p.Value = vars[p.Name];
        return status;
    }

    // Runs statements from token i until the end or an END (when inBlock); returns the index after it.
    void RunBlock(List<string> t, int i, out int next, Vars vars, TdsSession s, bool inBlock)
    {
        while (true)
        {
            while (i < t.Count && t[i] == ";") i++;
            if (i >= t.Count) break;
            if (inBlock && Tsql.Is(t[i], "END")) { i++; break; }
            i = RunStatement(t, i, vars, s, true);
        }
        next = i;
    }

    int RunStatement(List<string> t, int i, Vars vars, TdsSession s, bool run)
    {
        if (Tsql.Is(t[i], "BEGIN") && !(i + 1 < t.Count && (Tsql.Is(t[i + 1], "TRAN") || Tsql.Is(t[i + 1], "TRANSACTION"))))
        {
            if (!run) return Tsql.SkipBlock(t, i + 1);
            RunBlock(t, i + 1, out int n, vars, s, true);
            return n;
        }
        if (Tsql.Is(t[i], "IF"))
        {
            int c = Tsql.ConditionEnd(t, i + 1);
            bool yes = run && Truth(Eval(Tsql.Join(t.GetRange(i + 1, c - i - 1)), vars));
            int n = RunStatement(t, c, vars, s, run && yes);
            int e = n;
            while (e < t.Count && t[e] == ";") e++;
            if (e < t.Count && Tsql.Is(t[e], "ELSE")) n = RunStatement(t, e + 1, vars, s, run && !yes);
            return n;
        }
        int end = Tsql.StatementEnd(t, i);
        if (run) Statement(t.GetRange(i, end - i), vars, s);
        return end;
    }

    static bool Truth(object v) => v != null && !(v is DBNull) && Convert.ToDouble(v, Inv) != 0;

    Dictionary<string, string> _synonyms;

    void Statement(List<string> t, Vars vars, TdsSession s)
    {
        string w = t[0].ToUpperInvariant();
        // CREATE SYNONYM name FOR table: the name stands for the table in every later statement
        _synonyms ??= Query("SELECT 1 FROM sqlite_master WHERE name = '__synonyms'", new Vars()).Rows.Count == 0 ? new(StringComparer.OrdinalIgnoreCase)
            : Query("SELECT name, target FROM __synonyms", new Vars()).Rows.ToDictionary(r => (string)r[0], r => (string)r[1], StringComparer.OrdinalIgnoreCase);
        if (w == "CREATE" && t.Count == 5 && Tsql.Is(t[1], "SYNONYM")) { Run("INSERT OR REPLACE INTO __synonyms VALUES (@n, @t)", ("@n", t[2].Trim('"')), ("@t", t[4].Trim('"'))); _synonyms[t[2].Trim('"')] = t[4].Trim('"'); return; }
        // Every token equal to a synonym's name is replaced, column names and aliases included,
        // while SQL Server resolves synonyms only where an object is named.
        for (int k = 0; k < t.Count; k++) if (_synonyms.TryGetValue(t[k].Trim('"'), out var target)) t[k] = target;
        // a batch may start with a procedure's name and its arguments, without EXEC
        if (w is not ("SELECT" or "INSERT" or "UPDATE" or "DELETE" or "DECLARE" or "SET" or "EXEC" or "EXECUTE" or "RETURN" or "PRINT" or "BEGIN" or "COMMIT" or "ROLLBACK")
            && Regex.IsMatch(t[0], @"^[A-Za-z_]\w*$") && Query("SELECT 1 FROM __procs WHERE name = @n", new Vars { ["@n"] = t[0] }).Rows.Count > 0)
        { t.Insert(0, "EXEC"); w = "EXEC"; }
        if (w == "DELETE" && t.Count > 1 && !Tsql.Is(t[1], "FROM")) t.Insert(1, "FROM"); // DELETE table WHERE ...
        if (w == "DECLARE")
        {
            foreach (var part in Tsql.SplitTop(t.Skip(1).ToList(), ","))
            {
                var name = part.First(x => x.StartsWith("@"));
                int eq = part.IndexOf("=");
                vars[name] = eq > 0 ? Eval(Tsql.Join(part.Skip(eq + 1)), vars) : null;
            }
            return;
        }
        if (w == "SET")
        {
            if (t.Count > 1 && t[2 < t.Count ? 1 : 0].StartsWith("@") && !t[1].StartsWith("@@"))
            {
                int eq = t.IndexOf("=");
                vars[t[1]] = Eval(Tsql.Join(t.Skip(eq + 1)), vars);
            }
            return; // SET NOCOUNT / IDENTITY_INSERT / ... have no effect here
        }
        if (w == "RETURN") throw new ReturnSignal { Value = t.Count > 1 ? Eval(Tsql.Join(t.Skip(1)), vars) : null };
        // BEGIN TRAN, COMMIT and ROLLBACK inside a batch change nothing and PRINT sends no
        // message, while SQL Server runs them and returns PRINT text as an informational message.
        if (w == "PRINT" || w == "BEGIN" || w == "COMMIT" || w == "ROLLBACK") return;
        if (w == "EXEC" || w == "EXECUTE")
        {
            var args = Tsql.SplitTop(t.Skip(2).ToList(), ",").Where(a => a.Count > 0).Select(a =>
            {
                int eq = a.Count > 1 && a[0].StartsWith("@") && a[1] == "=" ? 1 : -1;
                return new Param { Name = eq > 0 ? a[0] : "", Value = Eval(Tsql.Join(a.Skip(eq + 1)), vars) };
            }).ToList();
            CallProcedure(t[1], args, s);
            return;
        }
        // SELECT @a = x, @b = y FROM ...: assignment
        if (w == "SELECT" && t.Count > 2 && t[1].StartsWith("@") && !t[1].StartsWith("@@") && t[2] == "=")
        {
            int from = Tsql.FindTop(t, 1, "FROM");
            var items = Tsql.SplitTop(t.GetRange(1, from - 1), ",");
            var sql = "SELECT " + string.Join(", ", items.Select(a => Tsql.Join(a.Skip(2)))) + " " + Tsql.Join(t.Skip(from));
            var res = Query(Tsql.Sqlite(sql), vars);
            if (res.Rows.Count > 0)
                for (int k = 0; k < items.Count; k++) vars[items[k][0]] = res.Rows[^1][k] is DBNull ? null : res.Rows[^1][k];
            return;
        }
        var text = Tsql.Sqlite(Tsql.Join(t));
        using var cmd = Bind(text, vars);
        using var r = cmd.ExecuteReader();
        if (r.FieldCount > 0)
        {
            var result = Read(r);
            s?.WriteResult(result);
        }
        else if (w is "INSERT" or "UPDATE" or "DELETE") s?.WriteCount(r.RecordsAffected);
    }

    SqliteCommand Bind(string sql, Vars vars)
    {
        var cmd = Command(sql);
        foreach (Match m in Regex.Matches(sql, @"(?<![@\w])@\w+"))
        {
            if (cmd.Parameters.Contains(m.Value)) continue;
            if (!vars.TryGetValue(m.Value, out var v)) throw new TsqlException($"Must declare the scalar variable \"{m.Value}\".", 137);
            cmd.Parameters.AddWithValue(m.Value, ToSqlite(v));
        }
        return cmd;
    }

    /// <summary>
    /// Decimals are bound as double and lose exactness past about 15 significant digits, unlike SQL
    /// Server's decimal arithmetic.
    /// </summary>
    static object ToSqlite(object v) => v switch
    {
        null => DBNull.Value,
        bool b => b ? 1 : 0,
        decimal d => (double)d,
        DateTime dt => dt.ToString("yyyy-MM-dd HH:mm:ss.fff", Inv),
        _ => v,
    };

    Result Query(string sql, Vars vars)
    {
        using var cmd = Bind(sql, vars);
        using var r = cmd.ExecuteReader();
        return Read(r);
    }

    static Result Read(SqliteDataReader r)
    {
        int n = r.FieldCount;
        var res = new Result { Names = new string[n], DeclTypes = new string[n] };
        for (int k = 0; k < n; k++)
        {
            res.Names[k] = r.GetName(k);
            string dt = "";
            try { dt = r.GetDataTypeName(k); } catch (Exception) { }
            res.DeclTypes[k] = dt is "INTEGER" or "REAL" or "TEXT" or "BLOB" ? "" : dt;
        }
        while (r.Read())
        {
            var row = new object[n];
            r.GetValues(row);
            res.Rows.Add(row);
        }
        for (int k = 0; k < n; k++)
            if (res.DeclTypes[k] == "" && res.Rows.Any(x => x[k] is string) && res.Rows.All(x => x[k] is DBNull || x[k] is string v && Regex.IsMatch(v, @"^\d{4}-\d\d-\d\d \d\d:\d\d(:\d\d(\.\d+)?)?$")))
                res.DeclTypes[k] = "datetime";
        return res;
    }

    object Eval(string expr, Vars vars)
    {
        var res = Query(Tsql.Sqlite("SELECT " + expr), vars);
        var v = res.Rows.Count > 0 ? res.Rows[0][0] : null;
        return v is DBNull ? null : v;
    }

    // ---- value helpers for the TDS side
    public static DateTime ToDate(object v) => v switch
    {
        DateTime d => d,
        string s => DateTime.Parse(s, Inv),
        double d => DateTime.FromOADate(d),
        long l => DateTime.FromOADate(l),
        _ => Convert.ToDateTime(v, Inv),
    };

    public static string ToText(object v) => v switch
    {
        DateTime d => d.ToString("yyyy-MM-dd HH:mm:ss.fff", Inv),
        byte[] b => Convert.ToBase64String(b),
        _ => Convert.ToString(v, Inv),
    };
}
