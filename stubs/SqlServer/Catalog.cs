// Stand-in for SQL Server: the catalog procedures and DDL the database updater (002 Database_Updater) sends, answered
// from MariaDB's own catalog (information_schema) in the result shapes SQL Server gives them: sp_helpconstraint,
// sp_helpindex, sp_helptrigger (and the batch that gathers it for every table), sp_help on a type, sp_addtype, constraint
// and index DDL, DROP PROC and BULK INSERT of a bcp character file.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text.RegularExpressions;
using MySqlConnector;

namespace SqlServerStandIn
{
    partial class Session
    {
        const RegexOptions CI = RegexOptions.IgnoreCase | RegexOptions.Singleline;

        /// <summary>The updater's batches before translation: its DDL (CatalogText), and the trigger list batch (a WHILE
        /// over the tables doing INSERT … EXEC sp_helptrigger into a #temp table, then a SELECT of it); true when done here.</summary>
        bool CatalogBatch(TdsWriter w, string text, bool inProc, ref int affected)
        {
            if (CatalogText(w, Regex.Replace(Regex.Replace(text, @"\[([^\]]*)\]", "`$1`"), @"(`dbo`|\bdbo)\s*\.\s*", "", CI).Trim(), inProc, ref affected)) return true;
            var v = Regex.Match(text, @"^\s*CREATE\s+(?:OR\s+REPLACE\s+)?VIEW\s+(?:\[?dbo\]?\.)?[\[`]?(\w+)", CI);
            if (v.Success) Run("REPLACE INTO master.standin_created (db, name, created) VALUES (DATABASE(), LOWER(@n), NOW(6))", new MySqlParameter("@n", v.Groups[1].Value));
            if (!Regex.IsMatch(text, @"\bINSERT\s+INTO\s+#\w+\s+EXEC\s+sp_helptrigger\s+@\w+", CI)) return false;
            // The WHILE batch is not run: the triggers of every table are sent straight back, in
            // the shape the SELECT of the temp table would give.
            SendRows(w, inProc, new[] { "name", "owner", "isupdate", "isdelete", "isinsert", "isafter", "isinsteadof", "UpdateOrder" },
                new[] { TdsType.NVarChar(100), TdsType.NVarChar(100), TdsType.Int(4), TdsType.Int(4), TdsType.Int(4), TdsType.Int(4), TdsType.Int(4), TdsType.Int(4) },
                Triggers(null).Select(r => r.Take(7).Append(null).ToArray()));
            return true;
        }

        /// <summary>sp_helptrigger's rows: a table's triggers (all tables' when null).</summary>
        List<object[]> Triggers(string table) =>
            Rows("SELECT TRIGGER_NAME, 'dbo', EVENT_MANIPULATION = 'UPDATE', EVENT_MANIPULATION = 'DELETE', EVENT_MANIPULATION = 'INSERT', ACTION_TIMING = 'AFTER', 0, 'dbo' FROM information_schema.TRIGGERS WHERE TRIGGER_SCHEMA = DATABASE() AND (@t IS NULL OR EVENT_OBJECT_TABLE = @t) ORDER BY TRIGGER_NAME",
                new MySqlParameter("@t", table)).Select(r => new object[] { r[0], r[1], Convert.ToInt32(r[2]), Convert.ToInt32(r[3]), Convert.ToInt32(r[4]), Convert.ToInt32(r[5]), Convert.ToInt32(r[6]), r[7] }).ToList();

        /// <summary>Catalog procedures; true when handled here.</summary>
        bool CatalogProc(TdsWriter w, string name, List<object> a, bool inProc)
        {
            string A(int i) => i < a.Count ? Str(a[i]) : null;
            var s = new[] { TdsType.NVarChar(128), TdsType.NVarChar(128), TdsType.NVarChar(128), TdsType.NVarChar(128), TdsType.NVarChar(128), TdsType.NVarChar(128), TdsType.NVarChar(2048) };
            switch (name.ToLowerInvariant())
            {
                case "sp_helptrigger":
                    // isinsteadof is always 0 and each trigger sets one event flag, as in MariaDB,
                    // while SQL Server's sp_helptrigger can report several events and INSTEAD OF
                    // triggers.
                    SendRows(w, inProc, new[] { "trigger_name", "trigger_owner", "isupdate", "isdelete", "isinsert", "isafter", "isinsteadof", "trigger_schema" },
                        new[] { TdsType.NVarChar(128), TdsType.NVarChar(128), TdsType.Int(4), TdsType.Int(4), TdsType.Int(4), TdsType.Int(4), TdsType.Int(4), TdsType.NVarChar(128) }, Triggers(A(0)));
                    return true;
                case "sp_helpconstraint":
                    {
                        // 0: the object; 1: its constraints (a foreign key's REFERENCES on the row after it); 2: the foreign keys that refer to it
                        string t = A(0);
                        if (Scalar("SELECT 1 FROM information_schema.TABLES WHERE TABLE_SCHEMA = DATABASE() AND TABLE_NAME = @t", new MySqlParameter("@t", t)) == null)
                            throw new SqlError(15009, $"The object '{t}' does not exist in database '{curDb}' or is invalid for this operation.");
                        SendRows(w, inProc, new[] { "Object Name" }, new[] { TdsType.NVarChar(128) }, new[] { new object[] { t } });
                        var rows = new List<object[]>();
                        foreach (var c in Rows("SELECT c.CONSTRAINT_TYPE, c.CONSTRAINT_NAME, (SELECT GROUP_CONCAT(k.COLUMN_NAME ORDER BY k.ORDINAL_POSITION SEPARATOR ', ') FROM information_schema.KEY_COLUMN_USAGE k WHERE k.TABLE_SCHEMA = c.TABLE_SCHEMA AND k.TABLE_NAME = c.TABLE_NAME AND k.CONSTRAINT_NAME = c.CONSTRAINT_NAME), r.DELETE_RULE, r.UPDATE_RULE, r.REFERENCED_TABLE_NAME, (SELECT GROUP_CONCAT(k.REFERENCED_COLUMN_NAME ORDER BY k.ORDINAL_POSITION SEPARATOR ', ') FROM information_schema.KEY_COLUMN_USAGE k WHERE k.TABLE_SCHEMA = c.TABLE_SCHEMA AND k.TABLE_NAME = c.TABLE_NAME AND k.CONSTRAINT_NAME = c.CONSTRAINT_NAME), ch.CHECK_CLAUSE FROM information_schema.TABLE_CONSTRAINTS c LEFT JOIN information_schema.REFERENTIAL_CONSTRAINTS r ON r.CONSTRAINT_SCHEMA = c.TABLE_SCHEMA AND r.TABLE_NAME = c.TABLE_NAME AND r.CONSTRAINT_NAME = c.CONSTRAINT_NAME LEFT JOIN information_schema.CHECK_CONSTRAINTS ch ON ch.CONSTRAINT_SCHEMA = c.TABLE_SCHEMA AND ch.TABLE_NAME = c.TABLE_NAME AND ch.CONSTRAINT_NAME = c.CONSTRAINT_NAME WHERE c.TABLE_SCHEMA = DATABASE() AND c.TABLE_NAME = @t ORDER BY c.CONSTRAINT_TYPE, c.CONSTRAINT_NAME",
                            new MySqlParameter("@t", t)))
                        {
                            string type = Str(c[0]), cname = Str(c[1]), keys = Str(c[2]);
                            string Action(object rule) => Str(rule) == "CASCADE" ? "Cascade" : Str(rule) == "SET NULL" ? "Set_Null" : "No Action";
                            // Primary keys are always called clustered, unique keys non-clustered,
                            // and every CHECK table-level, while SQL Server reports the real index
                            // kind, column-level checks and DEFAULT constraints, which this query
                            // never returns.
                            if (type == "PRIMARY KEY") rows.Add(new object[] { "PRIMARY KEY (clustered)", cname, "(n/a)", "(n/a)", "(n/a)", "(n/a)", keys });
                            else if (type == "UNIQUE") rows.Add(new object[] { "UNIQUE (non-clustered)", cname, "(n/a)", "(n/a)", "(n/a)", "(n/a)", keys });
                            else if (type == "CHECK") rows.Add(new object[] { "CHECK Table Level ", cname, "(n/a)", "(n/a)", "Enabled", "Is_For_Replication", "(" + Str(c[7]) + ")" });
                            else if (type == "FOREIGN KEY")
                            {
                                rows.Add(new object[] { "FOREIGN KEY", cname, Action(c[3]), Action(c[4]), "Enabled", "Is_For_Replication", keys });
                                rows.Add(new object[] { " ", " ", " ", " ", " ", " ", $"REFERENCES {curDb}.dbo.{Str(c[5])} ({Str(c[6])})" });
                            }
                        }
                        var refs = Rows("SELECT CONCAT(DATABASE(), '.dbo.', r.TABLE_NAME, ': ', r.CONSTRAINT_NAME) FROM information_schema.REFERENTIAL_CONSTRAINTS r WHERE r.CONSTRAINT_SCHEMA = DATABASE() AND r.REFERENCED_TABLE_NAME = @t ORDER BY 1",
                            new MySqlParameter("@t", t));
                        if (rows.Count > 0 || refs.Count > 0)
                            SendRows(w, inProc, new[] { "constraint_type", "constraint_name", "delete_action", "update_action", "status_enabled", "status_for_replication", "constraint_keys" }, s, rows);
                        if (refs.Count > 0) SendRows(w, inProc, new[] { "Table is referenced by foreign key" }, new[] { TdsType.NVarChar(256) }, refs);
                        return true;
                    }
                case "sp_helpindex":
                    {
                        var rows = Rows("SELECT INDEX_NAME, CONCAT(CASE WHEN INDEX_NAME = 'PRIMARY' THEN 'clustered, unique, primary key' WHEN NON_UNIQUE = 0 THEN 'nonclustered, unique' ELSE 'nonclustered' END, ' located on PRIMARY'), GROUP_CONCAT(COLUMN_NAME ORDER BY SEQ_IN_INDEX SEPARATOR ', ') FROM information_schema.STATISTICS WHERE TABLE_SCHEMA = DATABASE() AND TABLE_NAME = @t GROUP BY INDEX_NAME, NON_UNIQUE ORDER BY INDEX_NAME",
                            new MySqlParameter("@t", A(0)));
                        // A table that is unknown or has no indexes gets no result set and no
                        // error here, while SQL Server's sp_helpindex raises an error for an
                        // unknown object.
                        if (rows.Count > 0) SendRows(w, inProc, new[] { "index_name", "index_description", "index_keys" }, new[] { TdsType.NVarChar(128), TdsType.NVarChar(210), TdsType.NVarChar(2078) }, rows);
                        return true;
                    }
                case "sp_help":
                    {
                        // Only types added by sp_addtype are found here, and any other object
                        // raises 15009, while SQL Server's sp_help also describes tables, views
                        // and procedures.
                        var r = Rows("SELECT name, SUBSTRING_INDEX(base_type, '(', 1), length, allownulls FROM master.standin_types WHERE db = DATABASE() AND name = @n", new MySqlParameter("@n", A(0)));
                        if (r.Count == 0) throw new SqlError(15009, $"The object '{A(0)}' does not exist in database '{curDb}' or is invalid for this operation.");
                        SendRows(w, inProc, new[] { "Type_name", "Storage_type", "Length", "Prec", "Scale", "Nullable", "Default_name", "Rule_name", "Collation" },
                            new[] { TdsType.NVarChar(128), TdsType.NVarChar(128), TdsType.Int(4), TdsType.Int(4), TdsType.Int(4), TdsType.NVarChar(35), TdsType.NVarChar(128), TdsType.NVarChar(128), TdsType.NVarChar(128) },
                            r.Select(x => new object[] { x[0], x[1], Convert.ToInt32(x[2]), Convert.ToInt32(x[2]), null, Convert.ToInt32(x[3]) == 1 ? "yes" : "no", "none", "none", null }));
                        return true;
                    }
                case "sp_addtype":
                    {
                        // Only the text "not null" makes the type non-nullable, and the base type
                        // is stored unchecked, while SQL Server also accepts NONULL and rejects an
                        // unknown base type.
                        var m = Regex.Match(A(1) ?? "", @"^\s*(\w+)\s*(?:\(\s*(\d+)\s*\))?");
                        Run("INSERT INTO master.standin_types (db, name, base_type, length, allownulls) VALUES (DATABASE(), @n, @b, @l, @a)",
                            new MySqlParameter("@n", A(0)), new MySqlParameter("@b", (A(1) ?? "").Trim().ToLowerInvariant()), new MySqlParameter("@l", m.Groups[2].Success ? int.Parse(m.Groups[2].Value) : 0),
                            new MySqlParameter("@a", (A(2) ?? "null").Trim().ToLowerInvariant() == "not null" ? 0 : 1));
                        return true;
                    }
            }
            return false;
        }

        /// <summary>The updater's DDL (names in backticks, no dbo.); true when handled here.</summary>
        bool CatalogText(TdsWriter w, string sql, bool inProc, ref int affected)
        {
            const string Name = @"`?([\w$#]+)`?";
            Match m;
            if ((m = Regex.Match(sql, $@"^DROP\s+PROC\s+{Name}\s*;?$", CI)).Success) { Run($"DROP PROCEDURE {Q(m.Groups[1].Value)}"); return true; }
            if ((m = Regex.Match(sql, $@"^ALTER\s+TABLE\s+{Name}\s+DROP\s+CONSTRAINT\s+{Name}\s*;?$", CI)).Success)
            {
                string t = m.Groups[1].Value, c = m.Groups[2].Value;
                var type = Str(Scalar("SELECT CONSTRAINT_TYPE FROM information_schema.TABLE_CONSTRAINTS WHERE TABLE_SCHEMA = DATABASE() AND TABLE_NAME = @t AND CONSTRAINT_NAME = @c",
                    new MySqlParameter("@t", t), new MySqlParameter("@c", c)));
                if (type == null) throw new SqlError(3728, $"'{c}' is not a constraint.");
                // an identity column needs a key of its own while the table has no primary key (SQL Server's needs none)
                var identity = Str(Scalar("SELECT k.COLUMN_NAME FROM information_schema.KEY_COLUMN_USAGE k JOIN information_schema.COLUMNS o ON o.TABLE_SCHEMA = k.TABLE_SCHEMA AND o.TABLE_NAME = k.TABLE_NAME AND o.COLUMN_NAME = k.COLUMN_NAME WHERE k.TABLE_SCHEMA = DATABASE() AND k.TABLE_NAME = @t AND k.CONSTRAINT_NAME = 'PRIMARY' AND o.EXTRA LIKE '%auto_increment%'",
                    new MySqlParameter("@t", t)));
                Run($"ALTER TABLE {Q(t)} " + (type == "PRIMARY KEY" ? "DROP PRIMARY KEY" + (identity != null ? $", ADD KEY standin_identity ({Q(identity)})" : "")
                    : type == "FOREIGN KEY" ? $"DROP FOREIGN KEY {Q(c)}" : type == "UNIQUE" ? $"DROP INDEX {Q(c)}" : $"DROP CONSTRAINT {Q(c)}"));
                return true;
            }
            if ((m = Regex.Match(sql, $@"^ALTER\s+TABLE\s+{Name}\s+(?:WITH\s+(?:NO)?CHECK\s+)?ADD\s+CONSTRAINT\s+{Name}\s+(PRIMARY\s+KEY|UNIQUE|FOREIGN\s+KEY|CHECK)\s*(?:NONCLUSTERED|CLUSTERED)?\s*(.*?)(?:\s+ON\s+`?PRIMARY`?)?\s*;?$", CI)).Success)
            {
                string t = m.Groups[1].Value, kind = Regex.Replace(m.Groups[3].Value.ToUpperInvariant(), @"\s+", " ");
                bool helper = kind == "PRIMARY KEY" && Scalar("SELECT 1 FROM information_schema.STATISTICS WHERE TABLE_SCHEMA = DATABASE() AND TABLE_NAME = @t AND INDEX_NAME = 'standin_identity' LIMIT 1", new MySqlParameter("@t", t)) != null;
                bool nocheck = Regex.IsMatch(sql, @"\bWITH\s+NOCHECK\b", CI);
                // Only foreign_key_checks is turned off, so only foreign keys skip the existing
                // rows, while SQL Server's WITH NOCHECK also covers CHECK constraints.
                if (nocheck) Run("SET foreign_key_checks = 0"); // existing rows are not checked
                try { Run($"ALTER TABLE {Q(t)} ADD " + (kind == "PRIMARY KEY" ? "" : $"CONSTRAINT {Q(m.Groups[2].Value)} ") + kind + " " + m.Groups[4].Value + (helper ? ", DROP KEY standin_identity" : "")); }
                finally { if (nocheck) Run("SET foreign_key_checks = 1"); }
                return true;
            }
            if ((m = Regex.Match(sql, $@"^CREATE\s+(UNIQUE\s+)?(?:NONCLUSTERED|CLUSTERED)\s+INDEX\s+(.*?)(?:\s+ON\s+`?PRIMARY`?)?\s*;?$|^CREATE\s+(UNIQUE\s+)?INDEX\s+(.*?)\s+ON\s+`?PRIMARY`?\s*;?$", CI)).Success)
            {
                Run($"CREATE {m.Groups[1].Value}{m.Groups[3].Value}INDEX {m.Groups[2].Value}{m.Groups[4].Value}");
                return true;
            }
            if (Regex.IsMatch(sql, @"^(CREATE\s+TABLE|ALTER\s+TABLE\s+\S+\s+ALTER\s+COLUMN)\b|^ALTER\s+TABLE\s+\S+\s+ADD\s+\S+\s+\w+(\s*\(\d+\))?\s+(null|IDENTITY)\b", CI)
                && Regex.IsMatch(sql, @"\b(uniqueidentifier|identity)\b|\bALTER\s+COLUMN\b", CI))
            {
                // the table DDL's T-SQL column types (as sp_columns gives them): uniqueidentifier is CHAR(36); an identity
                // column is AUTO_INCREMENT, with a key of its own (standin_identity) until its primary key is added
                string ddl = Regex.Replace(Regex.Replace(sql, @"\buniqueidentifier\b", "CHAR(36)", CI), @"\bALTER\s+COLUMN\b", "MODIFY COLUMN", CI), identity = null;
                // The seed and increment of IDENTITY(seed, increment) are dropped, so numbering
                // follows AUTO_INCREMENT, and IDENTITY(100, 5) still gives 1, 2, 3 under the
                // server's default settings.
                ddl = Regex.Replace(ddl, @"`?(\w+)`?(\s+\w+\s+)identity\b(\s*\(\s*\d+\s*,\s*\d+\s*\))?", x => { identity = x.Groups[1].Value; return x.Groups[1].Value + x.Groups[2].Value + "AUTO_INCREMENT"; }, CI);
                if (identity != null) ddl = Regex.IsMatch(ddl, @"^CREATE", CI) ? Regex.Replace(ddl, @"\)\s*;?\s*$", $", KEY standin_identity ({Q(identity)}))") : ddl + $", ADD KEY standin_identity ({Q(identity)})";
                Run(ddl);
                return true;
            }
            if ((m = Regex.Match(sql, $@"^DROP\s+INDEX\s+{Name}\.{Name}\s*;?$", CI)).Success) { Run($"DROP INDEX {Q(m.Groups[2].Value)} ON {Q(m.Groups[1].Value)}"); return true; }
            if ((m = Regex.Match(sql, $@"^BULK\s+INSERT\s+(?:{Name}\.)?{Name}\s+FROM\s+N?'((?:[^']|'')*)'\s*;?$", CI)).Success)
            {
                // a bcp character file (bcp -c): fields split by tabs, rows by line ends, an empty field is NULL
                string table = (m.Groups[1].Success ? Q(m.Groups[1].Value) + "." : "") + Q(m.Groups[2].Value), file = PathOf(m.Groups[3].Value);
                if (!System.IO.File.Exists(file)) throw new SqlError(4860, $"Cannot bulk load. The file \"{m.Groups[3].Value}\" does not exist.");
                affected = 0;
                foreach (var line in System.IO.File.ReadAllLines(file).Where(l => l.Length > 0))
                {
                    var f = line.TrimEnd('\r').Split('\t');
                    // Every field is inserted in column order, the identity column included, and
                    // an empty one as NULL, while SQL Server's BULK INSERT by default generates
                    // identity values and uses column defaults for empty fields.
                    Run($"INSERT INTO {table} VALUES ({string.Join(", ", f.Select((_, i) => "@p" + i))})", f.Select((v, i) => new MySqlParameter("@p" + i, v == "" ? null : v)).ToArray());
                    affected++;
                }
                return true;
            }
            return false;
        }
    }
}
