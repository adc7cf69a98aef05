// Stand-in for SQL Server: BACKUP DATABASE name TO DISK = 'file' writes a copy of the database to the file
// (overwritten, not appended to), and each backup is listed in msdb.dbo.backupset, the history SQL Server keeps.
using System.Text.RegularExpressions;

namespace SqlServer;

public static class Backup
{
    const string History = "CREATE TABLE IF NOT EXISTS backupset (database_name TEXT, backup_start_date datetime, backup_finish_date datetime, type TEXT, physical_device_name TEXT)";

    // Runs the statement when it is a backup (true); a statement reading the history gets it made first (false).
    public static bool Run(Engine engine, string sql, List<Param> ps)
    {
        var m = Regex.Match(sql ?? "", @"^\s*BACKUP\s+DATABASE\s+(@\w+|\[?\w+\]?)\s+TO\s+DISK\s*=\s*(@\w+|N?'(?:[^']|'')*')\s*;?\s*$", RegexOptions.IgnoreCase);
        if (!m.Success)
        {
            if (Regex.IsMatch(sql ?? "", @"\bmsdb\s*\.\s*\w*\s*\.\s*backupset\b", RegexOptions.IgnoreCase)) engine.Execute(History, new List<Param>(), null);
            return false;
        }
        string name = Value(m.Groups[1].Value, ps).Trim('[', ']'), file = Value(m.Groups[2].Value, ps);
        var started = DateTime.Now;
        var db = name.Equals(engine.Database, StringComparison.OrdinalIgnoreCase) ? engine : new Engine(name);
        if (File.Exists(file)) File.Delete(file);
        db.Execute("VACUUM INTO @file", new List<Param> { new() { Name = "@file", Value = file } }, null);
        engine.Execute(History, new List<Param>(), null);
        engine.Execute("INSERT INTO backupset (database_name, backup_start_date, backup_finish_date, type, physical_device_name) VALUES (@db, @start, @finish, 'D', @file)",
            new List<Param> { new() { Name = "@db", Value = db.Database }, new() { Name = "@start", Value = started }, new() { Name = "@finish", Value = DateTime.Now }, new() { Name = "@file", Value = file } }, null);
        return true;
    }

    static string Value(string token, List<Param> ps)
    {
        if (!token.StartsWith("@")) return token.StartsWith("'") || token.StartsWith("N'") ? token.Substring(token.IndexOf('\'') + 1).TrimEnd('\'').Replace("''", "'") : token;
        var p = ps.FirstOrDefault(x => x.Name.Equals(token, StringComparison.OrdinalIgnoreCase)) ?? throw new TsqlException($"Must declare the scalar variable \"{token}\".", 137);
        return Convert.ToString(p.Value);
    }
}
