// Stand-in for SQL Server: the T-SQL forms the project's statements and schema use, rewritten for SQLite.
using System.Text;
using System.Text.RegularExpressions;

namespace SqlServer;

public static class Tsql
{
    public static bool Is(string tok, string word) => tok.Equals(word, StringComparison.OrdinalIgnoreCase);
    static bool IsAny(string tok, params string[] words) => words.Any(w => Is(tok, w));

    public static List<string> Tokenize(string s)
    {
        var t = new List<string>();
        int i = 0;
        while (i < s.Length)
        {
            char c = s[i];
            if (char.IsWhiteSpace(c)) { i++; continue; }
            if (c == '-' && i + 1 < s.Length && s[i + 1] == '-') { while (i < s.Length && s[i] != '\n') i++; continue; }
            if (c == '/' && i + 1 < s.Length && s[i + 1] == '*') { int e = s.IndexOf("*/", i + 2); i = e < 0 ? s.Length : e + 2; continue; }
            int j = i;
            if ((c == 'N' || c == 'n') && i + 1 < s.Length && s[i + 1] == '\'') { i++; j = i; c = '\''; }
            if (c == '\'')
            {
                j++;
                while (j < s.Length && !(s[j] == '\'' && (j + 1 >= s.Length || s[j + 1] != '\''))) j += s[j] == '\'' ? 2 : 1;
                t.Add(s.Substring(i, Math.Min(j + 1, s.Length) - i)); i = j + 1; continue;
            }
            if (c == '[') { j = s.IndexOf(']', i); if (j < 0) j = s.Length - 1; t.Add("\"" + s.Substring(i + 1, j - i - 1).Replace("\"", "\"\"") + "\""); i = j + 1; continue; }
            if (c == '"') { j = s.IndexOf('"', i + 1); if (j < 0) j = s.Length - 1; t.Add(s.Substring(i, j - i + 1)); i = j + 1; continue; }
            if (char.IsLetterOrDigit(c) || c == '_' || c == '@' || c == '#')
            {
                j++;
                while (j < s.Length && (char.IsLetterOrDigit(s[j]) || s[j] == '_' || s[j] == '@' || s[j] == '#' || s[j] == '$' || (s[j] == '.' && char.IsDigit(c) && j + 1 < s.Length && char.IsDigit(s[j + 1])))) j++;
                t.Add(s.Substring(i, j - i)); i = j; continue;
            }
            if (i + 1 < s.Length && new[] { "<=", ">=", "<>", "!=", "||" }.Contains(s.Substring(i, 2))) { t.Add(s.Substring(i, 2)); i += 2; continue; }
            t.Add(c.ToString()); i++;
        }
        return t;
    }

    public static string Join(IEnumerable<string> t) => string.Join(" ", t);

    static int Depth(string tok, int caseDepth, out int caseNext)
    {
        caseNext = caseDepth + (Is(tok, "CASE") ? 1 : Is(tok, "END") && caseDepth > 0 ? -1 : 0);
        return tok == "(" ? 1 : tok == ")" ? -1 : 0;
    }

    static readonly string[] Starters = { "SELECT", "INSERT", "UPDATE", "DELETE", "SET", "DECLARE", "IF", "RETURN", "EXEC", "EXECUTE", "PRINT", "BEGIN", "WHILE" };

    // End of the simple statement starting at i: a ';', ELSE or END, or the start of the next statement.
    public static int StatementEnd(List<string> t, int i)
    {
        string first = t[i].ToUpperInvariant();
        int depth = 0, cs = 0;
        bool seenValues = false, seenSet = false;
        for (int k = i; k < t.Count; k++)
        {
            string w = t[k];
            if (depth == 0 && cs == 0 && k > i)
            {
                if (w == ";" || IsAny(w, "ELSE", "END")) return k;
                if (first != "CREATE" && IsAny(w, Starters))
                {
                    bool part = Is(w, "SELECT") && (first == "INSERT" && !seenValues || IsAny(t[k - 1], "UNION", "ALL", "EXCEPT", "INTERSECT"))
                             || Is(w, "SET") && first == "UPDATE" && !seenSet;
                    if (!part) return k;
                }
                if (Is(w, "VALUES")) seenValues = true;
                if (Is(w, "SET")) seenSet = true;
            }
            depth += Depth(w, cs, out cs);
        }
        return t.Count;
    }

    public static int ConditionEnd(List<string> t, int i)
    {
        int depth = 0;
        for (int k = i; k < t.Count; k++)
        {
            if (depth == 0 && k > i && IsAny(t[k], Starters)) return k;
            depth += t[k] == "(" ? 1 : t[k] == ")" ? -1 : 0;
        }
        return t.Count;
    }

    public static int SkipBlock(List<string> t, int i)
    {
        int d = 1;
        for (; i < t.Count && d > 0; i++) d += IsAny(t[i], "BEGIN", "CASE") ? 1 : Is(t[i], "END") ? -1 : 0;
        return i;
    }

    public static List<List<string>> SplitTop(List<string> t, string sep)
    {
        var parts = new List<List<string>> { new() };
        int depth = 0, cs = 0;
        foreach (var w in t)
        {
            if (depth == 0 && cs == 0 && w == sep) { parts.Add(new()); continue; }
            depth += Depth(w, cs, out cs);
            parts[^1].Add(w);
        }
        return parts;
    }

    public static int FindTop(List<string> t, int start, string word)
    {
        int depth = 0, cs = 0;
        for (int k = start; k < t.Count; k++)
        {
            if (depth == 0 && cs == 0 && Is(t[k], word)) return k;
            depth += Depth(t[k], cs, out cs);
        }
        return t.Count;
    }

    // CREATE TABLE in T-SQL to SQLite: IDENTITY columns become rowid aliases, strings compare without case.
    public static string SchemaForm(string sql)
    {
        if (!Regex.IsMatch(sql, @"^\s*CREATE\s+TABLE", RegexOptions.IgnoreCase)) return sql;
        // a computed column (name AS (expr)) has the type of the column its expression reads, as SQL Server gives it
        sql = Regex.Replace(sql, @"([(,]\s*\w+)\s+(AS\s*\(\s*(?:\w+\s*\(\s*)?(\w+))", m =>
        {
            var col = Regex.Match(sql, @"[(,]\s*" + m.Groups[3].Value + @"\s+(\w+(?:\s*\(\s*(?:\d+|max)\s*\))?)", RegexOptions.IgnoreCase);
            return col.Success && !Tsql.Is(col.Groups[1].Value, "AS") ? $"{m.Groups[1].Value} {col.Groups[1].Value} {m.Groups[2].Value}" : m.Value;
        }, RegexOptions.IgnoreCase);
        sql = Regex.Replace(sql, @"\b(?:big)?int\s+IDENTITY\s*(\(\s*\d+\s*,\s*\d+\s*\))?", "Integer", RegexOptions.IgnoreCase);
        return Regex.Replace(sql, @"\b(n?varchar|n?char|n?text)\b(\s*\(\s*(\d+|max)\s*\))?", "$1 COLLATE NOCASE", RegexOptions.IgnoreCase);
    }

    static string SqliteType(List<string> type)
    {
        string n = type.Count > 0 ? type[0].Trim('"').ToLowerInvariant() : "";
        return n switch
        {
            "int" or "bigint" or "smallint" or "tinyint" or "bit" => "INTEGER",
            "float" or "real" or "decimal" or "numeric" or "money" => "REAL",
            _ => "TEXT",
        };
    }

    // A T-SQL statement as SQLite runs it.
    public static string Sqlite(string sql)
    {
        var t = Tokenize(sql);
        // CREATE TRIGGER name ON table AFTER INSERT AS statement: the inserted row is NEW, its FROM inserted dropped
        if (t.Count > 8 && Is(t[0], "CREATE") && Is(t[1], "TRIGGER") && Is(t[7], "AS"))
            return $"CREATE TRIGGER {t[2]} {t[5]} {t[6]} ON {t[4]} BEGIN "
                + Regex.Replace(Regex.Replace(Sqlite(Join(t.Skip(8))), @"\binserted \.", "NEW .", RegexOptions.IgnoreCase), @"\bFROM inserted\b", "", RegexOptions.IgnoreCase) + " ; END";
        var o = new List<string>();
        var limits = new Dictionary<int, string>(); // paren depth -> LIMIT of a TOP at that depth
        int depth = 0;
        for (int i = 0; i < t.Count; i++)
        {
            string w = t[i], next = i + 1 < t.Count ? t[i + 1] : "";
            if (next == "." && i + 2 < t.Count && (t[i + 2] == "." || Is(t[i + 2].Trim('"'), "dbo") && i + 3 < t.Count && t[i + 3] == ".")) { i += t[i + 2] == "." ? 1 : 3; continue; }
            if (Is(w.Trim('"'), "dbo") && next == ".") { i++; continue; }
            if (w == "(") depth++;
            if (w == ")")
            {
                if (limits.Remove(depth, out var lim)) { o.Add("LIMIT"); o.Add(lim); }
                depth--;
            }
            if (Is(w, "TOP"))
            {
                int k = i + 1;
                string n = t[k] == "(" ? t[k + 1] : t[k];
                k = t[k] == "(" ? k + 3 : k + 1;
                // A TOP n PERCENT is dropped with no LIMIT, so every row comes back, while SQL
                // Server returns that percentage of the rows.
                if (k < t.Count && Is(t[k], "PERCENT")) k++; else limits[depth] = n;
                i = k - 1; continue;
            }
            if (Is(w, "GETDATE") && next == "(") { o.Add("strftime('%Y-%m-%d %H:%M:%f','now','localtime')"); i += 2; continue; }
            // IDENT_CURRENT's table argument is ignored here and both functions give
            // last_insert_rowid() for the connection, whereas SQL Server's IDENT_CURRENT gives the
            // last identity made for the named table in any session.
            if ((Is(w, "SCOPE_IDENTITY") || Is(w, "IDENT_CURRENT")) && next == "(") { o.Add("last_insert_rowid()"); i = t.IndexOf(")", i); continue; }
            if (Is(w, "@@IDENTITY")) { o.Add("last_insert_rowid()"); continue; }
            if (Is(w, "ISNULL") && next == "(") { o.Add("IFNULL"); continue; }
            if (Is(w, "LEN") && next == "(") { o.Add("LENGTH"); continue; }
            if (Is(w, "WITH") && next == "(" && i + 2 < t.Count && Is(t[i + 2], "NOLOCK")) { i += 3; continue; }
            if (Is(w.Trim('"'), "sysdatabases"))
            {
                // A sysdatabases reference becomes a one-column list of 'master' plus each .db
                // file name in Engine.DataDir, unlike SQL Server's view, which has many columns
                // and also lists tempdb, model and msdb.
                var names = new[] { "master" }.Concat(Directory.GetFiles(Engine.DataDir, "*.db").Select(Path.GetFileNameWithoutExtension));
                o.Add("(SELECT " + string.Join(" UNION ALL SELECT ", names.Select(x => "'" + x.Replace("'", "''") + "' AS name")) + ")");
                continue;
            }
            if (w == "+" && (next.StartsWith("'") || o.Count > 0 && o[^1].StartsWith("'"))) { o.Add("||"); continue; }
            if (IsAny(w, "CONVERT", "CAST", "DATEDIFF", "DATEADD", "YEAR", "MONTH", "DAY") && next == "(")
            {
                int close = i + 2, d = 1;
                for (; close < t.Count && d > 0; close++) d += t[close] == "(" ? 1 : t[close] == ")" ? -1 : 0;
                var inner = t.GetRange(i + 2, close - 1 - (i + 2));
                var args = SplitTop(inner, ",").Select(a => Sqlite(Join(a))).ToList();
                string part = inner[0].ToLowerInvariant();
                // A DATEDIFF with any part but year counts whole days between the two dates, while
                // SQL Server counts the boundaries of the named part, such as months or hours.
                if (Is(w, "DATEDIFF"))
                    o.Add(part is "year" or "yy" ? $"(CAST(strftime('%Y',{args[2]}) AS INTEGER) - CAST(strftime('%Y',{args[1]}) AS INTEGER))"
                        : $"CAST(julianday(date({args[2]})) - julianday(date({args[1]})) AS INTEGER)");
                else if (Is(w, "DATEADD"))
                    o.Add($"strftime('%Y-%m-%d %H:%M:%f',{args[2]},({args[1]}) || '{(part is "month" or "mm" or "m" ? " months" : part is "year" or "yy" or "yyyy" ? " years" : " days")}')");
                else if (!IsAny(w, "CONVERT", "CAST"))
                    o.Add($"CAST(strftime('{(Is(w, "YEAR") ? "%Y" : Is(w, "MONTH") ? "%m" : "%d")}',{args[0]}) AS INTEGER)");
                else
                {
                    List<string> type; string e, style = null;
                    if (Is(w, "CAST")) { int a = FindTop(inner, 0, "AS"); e = Sqlite(Join(inner.Take(a))); type = inner.Skip(a + 1).ToList(); }
                    else { type = SplitTop(inner, ",")[0]; e = args[1]; style = args.Count > 2 ? args[2].Trim() : null; }
                    string ty = type[0].Trim('"').ToLowerInvariant();
                    string len = type.Count > 2 && type[1] == "(" ? type[2] : null;
                    // Only CONVERT styles 108 and 101 are honoured, and conversions to a date type
                    // ignore the style, whereas SQL Server formats by any style it supports.
                    o.Add(ty is "datetime" or "smalldatetime" ? "(" + e + ")" : ty == "date" ? "(date(" + e + ") || ' 00:00:00')"
                        : style == "108" ? $"strftime('%H:%M:%S',{e})" : style == "101" ? $"strftime('%m/%d/%Y',{e})"
                        : SqliteType(type) == "TEXT" && len != null && len != "max" ? $"substr(CAST({e} AS TEXT),1,{len})"
                        : "CAST(" + e + " AS " + SqliteType(type) + ")");
                }
                i = close - 1; continue;
            }
            o.Add(w);
        }
        if (limits.TryGetValue(0, out var top)) { o.Add("LIMIT"); o.Add(top); }
        return Join(o);
    }
}
