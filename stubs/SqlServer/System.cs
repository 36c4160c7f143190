// Stand-in for SQL Server: the system procedures and server statements the tools send, done for real on MariaDB
// (databases are MariaDB databases, logins are MariaDB accounts, a backup file is a dump of the database).
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text.RegularExpressions;
using MySqlConnector;

namespace SqlServerStandIn
{
    partial class Session
    {
        /// <summary>Sends a result set built here.</summary>
        void SendRows(TdsWriter w, bool inProc, string[] names, TdsType[] types, IEnumerable<object[]> rows)
        {
            w.U8(0x81); w.U16(names.Length);
            for (int i = 0; i < names.Length; i++) { w.I32(0); w.U16(1); types[i].Write(w); w.BVarChar(names[i]); }
            long n = 0;
            foreach (var r in rows) { w.U8(0xD1); for (int i = 0; i < names.Length; i++) types[i].WriteValue(w, r[i]); n++; }
            w.Done(inProc ? (byte)0xFF : (byte)0xFD, TdsWriter.DoneMore | (nocount ? 0 : TdsWriter.DoneCount), 0xC1, n);
        }

        static readonly Regex CallRx = new Regex(@"^\s*CALL\s+`?(\w+)`?\s*\((.*)\)\s*;?\s*$", RegexOptions.Singleline | RegexOptions.IgnoreCase);

        /// <summary>Server statements in translated SQL text; true when handled here.</summary>
        bool SystemText(TdsWriter w, string sql, bool inProc, ref int affected)
        {
            var m = CallRx.Match(sql);
            if (m.Success && m.Groups[1].Value.StartsWith("sp_", StringComparison.OrdinalIgnoreCase))
                return SystemProc(w, m.Groups[1].Value, Args(m.Groups[2].Value), inProc, ref affected);
            MatchCollection args;
            if (m.Success && (args = Regex.Matches(m.Groups[2].Value, @"\s*(N?'((?:[^']|'')*)'|NULL|-?\d+(?:\.\d+)?|@`?(\w+)`?)\s*(,|$)", RegexOptions.IgnoreCase))
                    .Sum(x => x.Length) == m.Groups[2].Value.Length)
            {
                // EXEC / bare procedure call in text: as an RPC with positional arguments (missing ones are NULL)
                var ps = new List<RpcParam>();
                foreach (Match x in args)
                {
                    var v = x.Groups[1].Value;
                    object val = x.Groups[3].Success ? Scalar($"SELECT @`{x.Groups[3].Value}`") : v.EndsWith("'") ? TSql.Text(x.Groups[2].Value)
                        : v.Equals("NULL", StringComparison.OrdinalIgnoreCase) ? null : v.Contains('.') ? decimal.Parse(v, System.Globalization.CultureInfo.InvariantCulture) : (object)long.Parse(v);
                    ps.Add(new RpcParam { Name = "", Value = val, Type = TdsType.NVarChar(-1) });
                }
                affected = CallRoutine(w, m.Groups[1].Value, ps, new List<(RpcParam, object)>(), out _, out _);
                return true;
            }
            const RegexOptions I = RegexOptions.IgnoreCase | RegexOptions.Singleline;
            const string Name = @"`?([\w$]+)`?", Text = @"N?'((?:[^']|'')*)'";
            if ((m = Regex.Match(sql, $@"^CREATE\s+LOGIN\s+{Name}\s+WITH\s+PASSWORD\s*=\s*{Text}", I)).Success)
            {
                SystemProc(w, "sp_addlogin", new List<object> { m.Groups[1].Value, TSql.Text(m.Groups[2].Value) }, inProc, ref affected); return true;
            }
            if ((m = Regex.Match(sql, $@"^DROP\s+DATABASE\s+(?:IF\s+EXISTS\s+)?{Name}\s*;?$", I)).Success)
            {
                affected = Exec(w, sql, inProc); // and forget its SINGLE_USER mark
                Run("DELETE FROM master.standin_db_state WHERE name = LOWER(@n)", new MySqlParameter("@n", m.Groups[1].Value));
                Run("DELETE FROM master.standin_types WHERE db = @n", new MySqlParameter("@n", m.Groups[1].Value)); // and its user types and view times
                Run("DELETE FROM master.standin_created WHERE db = @n", new MySqlParameter("@n", m.Groups[1].Value));
                return true;
            }
            if ((m = Regex.Match(sql, $@"^DROP\s+LOGIN\s+{Name}\s*;?$", I)).Success) { Run("DROP USER @u@'%'", new MySqlParameter("@u", m.Groups[1].Value)); return true; }
            if ((m = Regex.Match(sql, $@"^ALTER\s+DATABASE\s+{Name}\s+SET\s+(SINGLE_USER|MULTI_USER|RESTRICTED_USER)\b", I)).Success)
            {
                Exists(m.Groups[1].Value);
                Run("REPLACE INTO master.standin_db_state (name, user_access) VALUES (LOWER(@n), @a)", new MySqlParameter("@n", m.Groups[1].Value), new MySqlParameter("@a", m.Groups[2].Value.ToUpperInvariant()));
                return true;
            }
            // ALTER DATABASE with ADD or MODIFY of a FILE, FILEGROUP or LOG is accepted and does
            // nothing in this stub, while SQL Server adds or changes the database's files.
            if (Regex.IsMatch(sql, $@"^ALTER\s+DATABASE\s+{Name}\s+(ADD|MODIFY)\s+(FILE|FILEGROUP|LOG)\b", I)) return true; // files are MariaDB's business
            if ((m = Regex.Match(sql, $@"^CREATE\s+DATABASE\s+{Name}\s+ON\b.*?FILENAME\s*=\s*{Text}.*\bFOR\s+ATTACH\b", I)).Success)
            {
                string file = PathOf(m.Groups[2].Value);
                if (!System.IO.File.Exists(file)) file = DataFile(m.Groups[1].Value);
                if (!System.IO.File.Exists(file)) throw new SqlError(5120, $"Unable to open the physical file \"{m.Groups[2].Value}\". Operating system error 2: \"2(The system cannot find the file specified.)\".");
                Run($"CREATE DATABASE {Q(m.Groups[1].Value)}");
                Load(m.Groups[1].Value, file, 1813);
                return true;
            }
            // The ON and LOG file specifications are ignored here and only an empty MariaDB
            // database is created, whereas SQL Server creates the data and log files as specified.
            if ((m = Regex.Match(sql, $@"^CREATE\s+DATABASE\s+{Name}\s+(ON|LOG)\b", I)).Success) { Run($"CREATE DATABASE {Q(m.Groups[1].Value)}"); return true; }
            // BACKUP DATABASE writes a mariadb-dump SQL text file here rather than SQL Server
            // backup media, so the file is not one SQL Server itself could restore.
            if ((m = Regex.Match(sql, $@"^BACKUP\s+DATABASE\s+{Name}\s+TO\s+DISK\s*=\s*{Text}", I)).Success)
            {
                Exists(m.Groups[1].Value);
                Dump(m.Groups[1].Value, PathOf(m.Groups[2].Value), 3013);
                return true;
            }
            if ((m = Regex.Match(sql, $@"^RESTORE\s+FILELISTONLY\s+FROM\s+DISK\s*=\s*{Text}", I)).Success)
            {
                string db = DumpedDatabase(PathOf(m.Groups[1].Value));
                // RESTORE FILELISTONLY gives only five columns with a Size of 0 here, unlike SQL
                // Server, which returns many more columns and the real file sizes.
                SendRows(w, inProc, new[] { "LogicalName", "PhysicalName", "Type", "FileGroupName", "Size" },
                    new[] { TdsType.NVarChar(128), TdsType.NVarChar(260), TdsType.NVarChar(1), TdsType.NVarChar(128), TdsType.Decimal(20, 0) },
                    new[] { new object[] { db, DataFile(db), "D", "PRIMARY", 0m }, new object[] { db + "_Log", DataFile(db + "_Log"), "L", null, 0m } });
                return true;
            }
            if ((m = Regex.Match(sql, $@"^RESTORE\s+DATABASE\s+{Name}\s+FROM\s+DISK\s*=\s*{Text}", I)).Success)
            {
                string file = PathOf(m.Groups[2].Value);
                DumpedDatabase(file);
                Run($"DROP DATABASE IF EXISTS {Q(m.Groups[1].Value)}");
                Run($"CREATE DATABASE {Q(m.Groups[1].Value)}");
                Load(m.Groups[1].Value, file, 3013);
                return true;
            }
            return false;
        }

        void Exists(string db)
        {
            if (Scalar("SELECT 1 FROM information_schema.SCHEMATA WHERE SCHEMA_NAME = @n", new MySqlParameter("@n", db)) == null)
                throw new SqlError(911, $"Database '{db}' does not exist. Make sure that the name is entered correctly.");
        }

        /// <summary>A Windows path from the tools as a path here.</summary>
        static string PathOf(string p) => TSql.Text(p).Replace('\\', '/');
        string DataFile(string db) => System.IO.Path.Combine((string)Scalar("SELECT @@datadir"), db.ToLowerInvariant() + ".mdf");

        /// <summary>Database name recorded in a dump made by BACKUP DATABASE or sp_detach_db.</summary>
        static string DumpedDatabase(string file)
        {
            if (!System.IO.File.Exists(file)) throw new SqlError(3201, $"Cannot open backup device '{file}'. Operating system error 2(The system cannot find the file specified.).");
            using (var r = new System.IO.StreamReader(file))
                for (int i = 0; i < 20; i++)
                {
                    var line = r.ReadLine(); if (line == null) break;
                    var m = Regex.Match(line, @"Database:\s*(\S+)");
                    if (m.Success) return m.Groups[1].Value;
                }
            throw new SqlError(3241, $"The media family on device '{file}' is incorrectly formed. SQL Server cannot process this media family.");
        }

        void Dump(string db, string file, int errNo)
        {
            var dir = System.IO.Path.GetDirectoryName(file);
            if (dir != "" && !System.IO.Directory.Exists(dir)) throw new SqlError(3201, $"Cannot open backup device '{file}'. Operating system error 3(The system cannot find the path specified.).");
            Tool("mariadb-dump", $"--routines --triggers --single-transaction --result-file=\"{file}\" \"{db.ToLowerInvariant()}\"", null, errNo);
        }
        void Load(string db, string file, int errNo) => Tool("mariadb", $"\"{db.ToLowerInvariant()}\"", file, errNo);

        void Tool(string exe, string args, string stdin, int errNo)
        {
            var psi = new System.Diagnostics.ProcessStartInfo(exe, $"--no-defaults -h127.0.0.1 -P{MariaPort} -u\"{user}\" {args}")
            { RedirectStandardError = true, RedirectStandardInput = stdin != null, UseShellExecute = false };
            psi.Environment["MYSQL_PWD"] = password;
            using var p = System.Diagnostics.Process.Start(psi);
            if (stdin != null) { using (var f = System.IO.File.OpenRead(stdin)) f.CopyTo(p.StandardInput.BaseStream); p.StandardInput.Close(); }
            string err = p.StandardError.ReadToEnd(); p.WaitForExit();
            if (p.ExitCode != 0) throw new SqlError(errNo, $"{exe}: {err.Trim()}");
        }

        /// <summary>Literal arguments of a CALL written by the translator.</summary>
        static List<object> Args(string s)
        {
            var l = new List<object>();
            foreach (Match a in Regex.Matches(s, @"\s*(N?'((?:[^']|'')*)'|NULL|[-\d.]+|`?[\w@.]+`?)\s*(,|$)", RegexOptions.IgnoreCase))
            {
                var v = a.Groups[1].Value;
                if (a.Groups[2].Success && v.Contains('\'')) l.Add(TSql.Text(a.Groups[2].Value));
                else if (v.Equals("NULL", StringComparison.OrdinalIgnoreCase)) l.Add(null);
                else l.Add(v.Trim('`'));
            }
            return l;
        }

        static string Q(string name) => "`" + (name ?? "").Replace("`", "") + "`";
        static string Str(object o) => o == null ? null : Convert.ToString(o);

        /// <summary>System procedures; true when handled here.</summary>
        bool SystemProc(TdsWriter w, string name, List<object> a, bool inProc, ref int affected)
        {
            string A(int i) => i < a.Count ? Str(a[i]) : null;
            switch (name.ToLowerInvariant())
            {
                case "sp_mshasdbaccess":
                    SendRows(w, inProc, new[] { "dbname", "owner", "DBID", "CRDATE", "Version" },
                        new[] { TdsType.NVarChar(128), TdsType.NVarChar(128), TdsType.Int(2), TdsType.DateTime(), TdsType.Int(4) },
                        Rows("SELECT SCHEMA_NAME FROM information_schema.SCHEMATA WHERE SCHEMA_NAME NOT IN ('information_schema','performance_schema','mysql','sys') ORDER BY 1")
                            .Select((r, i) => new object[] { r[0], "dbo", (short)(i + 1), new DateTime(2000, 1, 1), 661 }));
                    return true;
                case "sp_databases":
                    SendRows(w, inProc, new[] { "DATABASE_NAME", "DATABASE_SIZE", "REMARKS" }, new[] { TdsType.NVarChar(128), TdsType.Int(4), TdsType.NVarChar(254) },
                        Rows("SELECT s.SCHEMA_NAME, CAST(IFNULL(SUM(t.DATA_LENGTH + t.INDEX_LENGTH), 0) / 1024 AS SIGNED) FROM information_schema.SCHEMATA s LEFT JOIN information_schema.TABLES t ON t.TABLE_SCHEMA = s.SCHEMA_NAME WHERE s.SCHEMA_NAME NOT IN ('information_schema','performance_schema','mysql','sys') GROUP BY s.SCHEMA_NAME ORDER BY 1")
                            .Select(r => new object[] { r[0], Convert.ToInt32(r[1]), null }));
                    return true;
                // These procedures do nothing in this stub, whereas SQL Server grants or revokes
                // database access, changes role membership or sets trigger firing order.
                case "sp_grantdbaccess": case "sp_revokedbaccess": case "sp_addrolemember": case "sp_droprolemember": case "sp_settriggerorder":
                    return true; // a MariaDB account reaches every database it is granted; nothing per database to do
                case "sp_addlogin":
                    // sp_addlogin here also grants all privileges on every database to the new
                    // account, whereas a new SQL Server login gets no permissions in user
                    // databases until it is given access.
                    Run($"CREATE USER IF NOT EXISTS @u@'%' IDENTIFIED BY @p", new MySqlParameter("@u", A(0)), new MySqlParameter("@p", A(1) ?? ""));
                    Run($"GRANT ALL PRIVILEGES ON *.* TO @u@'%'", new MySqlParameter("@u", A(0)));
                    return true;
                case "sp_detach_db":
                    {
                        var db = A(0); Exists(db);
                        // sp_detach_db here dumps the database to a .mdf-named text file in the
                        // data directory and then drops it, while SQL Server leaves the real data
                        // and log files in place.
                        Dump(db, DataFile(db), 3703);
                        Run($"DROP DATABASE {Q(db)}");
                        Run("DELETE FROM master.standin_db_state WHERE name = LOWER(@n)", new MySqlParameter("@n", db));
                        return true;
                    }
                case "sp_pkeys":
                    // TABLE_OWNER is always 'dbo' and PK_NAME is MariaDB's 'PRIMARY' here, where
                    // SQL Server reports the table's schema and the constraint's own name.
                    SendRows(w, inProc, new[] { "TABLE_QUALIFIER", "TABLE_OWNER", "TABLE_NAME", "COLUMN_NAME", "KEY_SEQ", "PK_NAME" },
                        new[] { TdsType.NVarChar(128), TdsType.NVarChar(128), TdsType.NVarChar(128), TdsType.NVarChar(128), TdsType.Int(2), TdsType.NVarChar(128) },
                        Rows("SELECT TABLE_SCHEMA, 'dbo', TABLE_NAME, COLUMN_NAME, ORDINAL_POSITION, CONSTRAINT_NAME FROM information_schema.KEY_COLUMN_USAGE WHERE TABLE_SCHEMA = DATABASE() AND TABLE_NAME = @t AND CONSTRAINT_NAME = 'PRIMARY' ORDER BY ORDINAL_POSITION",
                            new MySqlParameter("@t", A(0))).Select(r => new object[] { r[0], r[1], r[2], r[3], Convert.ToInt16(r[4]), r[5] }));
                    return true;
                case "sp_columns":
                    // sp_columns here returns ten columns, while SQL Server's result also has
                    // DATA_TYPE, SCALE, RADIX, REMARKS, COLUMN_DEF and further columns.
                    SendRows(w, inProc, new[] { "TABLE_QUALIFIER", "TABLE_OWNER", "TABLE_NAME", "COLUMN_NAME", "TYPE_NAME", "PRECISION", "LENGTH", "NULLABLE", "IS_NULLABLE", "ORDINAL_POSITION" },
                        new[] { TdsType.NVarChar(128), TdsType.NVarChar(128), TdsType.NVarChar(128), TdsType.NVarChar(128), TdsType.NVarChar(128), TdsType.Int(4), TdsType.Int(4), TdsType.Int(2), TdsType.NVarChar(3), TdsType.Int(4) },
                        Rows("SELECT TABLE_SCHEMA, 'dbo', TABLE_NAME, COLUMN_NAME, CONCAT(IF(COLUMN_TYPE = 'char(36)', 'uniqueidentifier', DATA_TYPE), IF(EXTRA LIKE '%auto_increment%', ' identity', '')), IFNULL(CHARACTER_MAXIMUM_LENGTH, IFNULL(NUMERIC_PRECISION, IF(DATA_TYPE = 'date', 10, 23))), IFNULL(CHARACTER_OCTET_LENGTH, IFNULL(NUMERIC_PRECISION, IF(DATA_TYPE = 'date', 3, 16))), IS_NULLABLE, ORDINAL_POSITION FROM information_schema.COLUMNS WHERE TABLE_SCHEMA = DATABASE() AND TABLE_NAME = @t ORDER BY ORDINAL_POSITION",
                            new MySqlParameter("@t", A(0))).Select(r => new object[] { r[0], r[1], r[2], r[3], r[4], r[5] == null ? null : Convert.ToInt32(Math.Min(Convert.ToInt64(r[5]), int.MaxValue)), r[6] == null ? null : Convert.ToInt32(Math.Min(Convert.ToInt64(r[6]), int.MaxValue)), (short)((string)r[7] == "YES" ? 1 : 0), r[7], Convert.ToInt32(r[8]) }));
                    return true;
                case "sp_helptext":
                    {
                        string text = null;
                        foreach (var kind in new[] { "PROCEDURE", "FUNCTION", "VIEW", "TRIGGER" })
                        {
                            try { var r = Rows($"SHOW CREATE {kind} {Q(A(0))}"); if (r.Count > 0) { text = Str(r[0][kind == "VIEW" ? 1 : 2]); break; } }
                            catch (MySqlException) { }
                        }
                        // the definition as written, as SQL Server keeps it: MariaDB's DEFINER / ALGORITHM / SQL SECURITY clauses left out
                        if (text != null) text = Regex.Replace(text, @"^CREATE\s+(ALGORITHM=\w+\s+)?(DEFINER=\S+\s+)?(SQL\s+SECURITY\s+\w+\s+)?", "CREATE ");
                        if (text == null) throw new SqlError(15009, $"The object '{A(0)}' does not exist in database '{curDb}' or is invalid for this operation.");
                        SendRows(w, inProc, new[] { "Text" }, new[] { TdsType.NVarChar(4000) },
                            Regex.Split(text, @"(?<=\n)|(?<=\G[^\n]{4000})").Where(l => l.Length > 0).Select(l => new object[] { l })); // rows of at most 4000 characters
                        return true;
                    }
                case "sp_rename":
                    {
                        string from = A(0), to = A(1), kind = (A(2) ?? "OBJECT").ToUpperInvariant();
                        if (kind == "COLUMN")
                        {
                            var parts = from.Replace("[", "").Replace("]", "").Split('.');
                            Run($"ALTER TABLE {Q(parts[parts.Length - 2])} RENAME COLUMN {Q(parts[parts.Length - 1])} TO {Q(to)}");
                        }
                        else if (kind == "INDEX")
                        {
                            var parts = from.Replace("[", "").Replace("]", "").Split('.');
                            Run($"ALTER TABLE {Q(parts[parts.Length - 2])} RENAME INDEX {Q(parts[parts.Length - 1])} TO {Q(to)}");
                        }
                        else Run($"RENAME TABLE {Q(TSql.ProcName(from))} TO {Q(to)}");
                        return true;
                    }
                case "sp_droplogin":
                    // IF EXISTS makes dropping a missing login succeed silently here, whereas SQL
                    // Server's sp_droplogin raises an error for a name that is not a login.
                    Run("DROP USER IF EXISTS @u@'%'", new MySqlParameter("@u", A(0)));
                    return true;
            }
            return CatalogProc(w, name, a, inProc);
        }
    }
}
