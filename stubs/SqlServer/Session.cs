// Stand-in for SQL Server: one client connection. Logs in with the client's SQL login as a MariaDB account and hands
// every batch, procedure call and transaction request to MariaDB, sending the answers back as TDS tokens.
//
// uniqueidentifier rule: GUIDs are stored as CHAR(36) in MariaDB; a CHAR(36) result column is sent as
// uniqueidentifier (GUID type, SQL Server's mixed-endian byte order) unless one of its values in that result is not
// a GUID (then the column goes out as text); a GUID parameter reaches MariaDB as its upper-case text.
// Row counts: DONE carries MariaDB's found-rows count. MariaDB gives a CALL only the count of the procedure's last
// statement (0 when that is a SET or SELECT), so a procedure's count is sent when it is above 0 and otherwise left
// out (as SET NOCOUNT ON would): a data adapter never sees a false 0.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net.Sockets;
using System.Text;
using System.Text.RegularExpressions;
using MySqlConnector;

namespace SqlServerStandIn
{
    class RpcParam { public string Name; public byte Status; public TdsType Type; public object Value; public bool Output => (Status & 1) != 0; }

    class SqlError : Exception { public int Number; public SqlError(int n, string m) : base(m) { Number = n; } }

    partial class Session
    {
        public static int MariaPort = 3306;
        static readonly bool Trace = Environment.GetEnvironmentVariable("STANDIN_TRACE") == "1";
        readonly TcpClient client; readonly TdsStream io;
        MySqlConnection db; string user, password, loginDb, curDb;
        bool nocount; long tranId; string tranName; bool inTran; bool calledProc;

        public Session(TcpClient c) { client = c; io = new TdsStream(c.GetStream()); }

        public void Run()
        {
            try
            {
                var m = io.Read(out byte type, out byte st);
                if (m != null && type == 0x12) { io.Send(4, Prelogin()); m = io.Read(out type, out st); }
                if (m == null || type != 0x10 || !Login(m)) return;
                new System.Threading.Thread(ReadAhead) { IsBackground = true }.Start();
                while (true)
                {
                    (type, st, m) = queue.Take();
                    if (m == null) break;
                    var w = new TdsWriter();
                    try
                    {
                        if ((st & 0x18) != 0) ResetConnection(w);
                        if (type == 1) Batch(m, w);
                        else if (type == 3) Rpc(m, w);
                        else if (type == 14) TranManager(m, w);
                        else if (type == 6) { }
                        else throw new SqlError(50000, "Unsupported request type " + type);
                    }
                    catch (Exception e)
                    {
                        ToError(w, e);
                        w.Done(0xFD, TdsWriter.DoneError, 0, 0);
                    }
                    lock (queue)
                    {
                        busy = false;
                        // an attention (cancel) drops the answer: the client waits only for DONE with ATTN
                        if (attention || type == 6) { w = new TdsWriter(); w.Done(0xFD, TdsWriter.DoneAttn, 0, 0); attention = false; }
                    }
                    io.Send(4, w.ToArray());
                }
            }
            catch (IOException) { }
            catch (Exception e) { Console.Error.WriteLine(e); }
            finally { try { db?.Dispose(); } catch { } client.Close(); }
        }

        readonly System.Collections.Concurrent.BlockingCollection<(byte, byte, byte[])> queue = new System.Collections.Concurrent.BlockingCollection<(byte, byte, byte[])>();
        bool busy, attention;

        /// <summary>Reads requests while one runs, so an attention can stop the running MariaDB query.</summary>
        void ReadAhead()
        {
            try
            {
                while (true)
                {
                    var m = io.Read(out byte type, out byte st);
                    if (m == null) break;
                    if (Trace) Console.WriteLine($"request type {type} busy {busy}");
                    lock (queue)
                    {
                        if (type == 6 && busy)
                        {
                            attention = true;
                            try
                            {
                                using var k = new MySqlConnection(db.ConnectionString); k.Open();
                                new MySqlCommand("KILL QUERY " + db.ServerThread, k).ExecuteNonQuery();
                            }
                            catch (Exception e) { Console.Error.WriteLine("attention: " + e.Message); }
                            continue;
                        }
                        if (type != 6) busy = true;
                        queue.Add((type, st, m));
                    }
                }
            }
            catch (Exception) { }
            queue.Add((0, 0, null));
        }

        static byte[] Prelogin()
        {
            // VERSION 12.0.2000, ENCRYPTION NOT_SUP, INSTOPT ok, THREADID, MARS off
            var opts = new (byte id, byte[] data)[] { (0, new byte[] { 12, 0, 0x07, 0xD0, 0, 0 }), (1, new byte[] { 2 }), (2, new byte[] { 0 }), (3, new byte[4]), (4, new byte[] { 0 }) };
            // The reply says encryption is not supported and MARS is off, whatever the client asks
            // for. SQL Server can encrypt the connection and offer MARS.
            var w = new TdsWriter(); int off = opts.Length * 5 + 1;
            foreach (var o in opts) { w.U8(o.id); w.U8(off >> 8); w.U8(off); w.U8(0); w.U8(o.data.Length); off += o.data.Length; }
            w.U8(0xFF);
            foreach (var o in opts) w.Raw(o.data);
            return w.ToArray();
        }

        bool Login(byte[] m)
        {
            string Str(int at) { int o = BitConverter.ToUInt16(m, at), n = BitConverter.ToUInt16(m, at + 2); return Encoding.Unicode.GetString(m, o, n * 2); }
            int packet = BitConverter.ToInt32(m, 8);
            user = Str(40);
            int po = BitConverter.ToUInt16(m, 44), pn = BitConverter.ToUInt16(m, 46);
            var pb = new byte[pn * 2];
            for (int i = 0; i < pb.Length; i++) { int x = m[po + i] ^ 0xA5; pb[i] = (byte)(((x << 4) | (x >> 4)) & 0xFF); }
            password = Encoding.Unicode.GetString(pb);
            loginDb = Str(68); if (loginDb == "") loginDb = "master";
            var w = new TdsWriter();
            try
            {
                db = new MySqlConnection(new MySqlConnectionStringBuilder
                {
                    Server = "127.0.0.1", Port = (uint)MariaPort, UserID = user, Password = password, Database = loginDb,
                    AllowUserVariables = true, ConvertZeroDateTime = true, DefaultCommandTimeout = 0, CharacterSet = "utf8mb4",
                    IgnoreCommandTransaction = true, PersistSecurityInfo = true, GuidFormat = MySqlGuidFormat.None, AllowPublicKeyRetrieval = true, SslMode = MySqlSslMode.None,
                }.ConnectionString);
                db.Open();
                Run("SET SESSION TRANSACTION ISOLATION LEVEL READ COMMITTED");
                curDb = Scalar("SELECT DATABASE()") as string ?? loginDb;
                if (string.Equals(curDb, loginDb, StringComparison.OrdinalIgnoreCase)) curDb = loginDb;
            }
            catch (MySqlException e)
            {
                Console.Error.WriteLine($"login {user}: {e.Message}");
                if (e.ErrorCode == MySqlErrorCode.UnknownDatabase) w.Error(4060, 11, $"Cannot open database \"{loginDb}\" requested by the login. The login failed.");
                w.Error(18456, 14, $"Login failed for user '{user}'.");
                w.Done(0xFD, TdsWriter.DoneError, 0, 0);
                io.Send(4, w.ToArray());
                return false;
            }
            if (packet >= 512 && packet <= 32767) io.PacketSize = packet;
            w.EnvChange(1, curDb, "master");
            w.EnvChangeBytes(7, TdsWriter.Collation, null);
            w.EnvChange(2, "us_english", "");
            w.EnvChange(4, io.PacketSize.ToString(), "4096");
            w.Token(0xAD, t =>
            {
                // The login acknowledgement always reports the same fixed TDS and server versions.
                // SQL Server answers with the TDS version it agreed with the client.
                t.U8(1); t.Raw(new byte[] { 0x74, 0, 0, 4 }); t.BVarChar("Microsoft SQL Server"); t.Raw(new byte[] { 12, 0, 0x07, 0xD0 });
            });
            w.Done(0xFD, 0, 0, 0);
            io.Send(4, w.ToArray());
            return true;
        }

        /// <summary>
        /// Only the open transaction, NOCOUNT and the current database are reset, and FMTONLY and
        /// browse mode keep their values. SQL Server's connection reset also drops the session's
        /// temporary objects and restores its other SET options.
        /// </summary>
        void ResetConnection(TdsWriter w)
        {
            if (inTran) { Run("ROLLBACK"); inTran = false; }
            nocount = false;
            if (!string.Equals(curDb, loginDb, StringComparison.OrdinalIgnoreCase)) { db.ChangeDatabase(loginDb); w.EnvChange(1, loginDb, curDb); curDb = loginDb; }
            w.EnvChange(18, null, null); // reset connection acknowledged
        }

        // ---- MariaDB helpers
        void Run(string sql, params MySqlParameter[] ps)
        {
            using var c = new MySqlCommand(sql, db) { CommandTimeout = 0 };
            c.Parameters.AddRange(ps);
            c.ExecuteNonQuery();
        }
        object Scalar(string sql, params MySqlParameter[] ps)
        {
            using var c = new MySqlCommand(sql, db) { CommandTimeout = 0 };
            c.Parameters.AddRange(ps);
            var v = c.ExecuteScalar(); return v is DBNull ? null : v;
        }
        List<object[]> Rows(string sql, params MySqlParameter[] ps)
        {
            using var c = new MySqlCommand(sql, db) { CommandTimeout = 0 };
            c.Parameters.AddRange(ps);
            using var r = c.ExecuteReader(); var l = new List<object[]>();
            while (r.Read()) { var a = new object[r.FieldCount]; for (int i = 0; i < a.Length; i++) { try { a[i] = r.IsDBNull(i) ? null : r.GetValue(i); } catch (FormatException) { a[i] = r.GetString(i); } } l.Add(a); }
            return l;
        }

        /// <summary>Runs MariaDB SQL, sending each result set; returns MariaDB's affected-rows count (-1: none).</summary>
        int Exec(TdsWriter w, string sql, bool inProc, MySqlParameter[] ps = null)
        {
            using var c = new MySqlCommand(sql, db) { CommandTimeout = 0 };
            if (ps != null) c.Parameters.AddRange(ps);
            using var r = c.ExecuteReader();
            do { if (r.FieldCount > 0) SendResult(w, r, inProc); } while (r.NextResult());
            return r.RecordsAffected;
        }

        bool fmtOnly, browse;
        void SendResult(TdsWriter w, MySqlDataReader r, bool inProc)
        {
            var schema = r.GetColumnSchema();
            // a computed BIGINT (COUNT(*), integer arithmetic) goes out as int, as SQL Server types it
            var types = schema.Select(c => c.DataType == typeof(long) && string.IsNullOrEmpty(c.BaseColumnName) ? TdsType.Int(4)
                : c is MySqlDbColumn gc && gc.ProviderType == MySqlDbType.String && c.ColumnSize == 36 ? TdsType.Guid()
                : c is MySqlDbColumn mc && mc.ProviderType == MySqlDbType.Bit && c.ColumnSize == 1 ? TdsType.Bit()
                : TdsType.For(c.DataType ?? typeof(string), c.ColumnSize ?? -1, c.NumericPrecision ?? -1, c.NumericScale ?? -1)).ToArray();
            // rows are read first: a CHAR(36) column holding a value that is not a GUID goes out as text
            var rows = new List<object[]>();
            while (!fmtOnly && r.Read())
            {
                var row = new object[types.Length];
                for (int i = 0; i < row.Length; i++)
                {
                    if (r.IsDBNull(i)) continue;
                    if (types[i].Id != 0x24)
                    {
                        row[i] = r.GetValue(i);
                        if (types[i].Id == 0x26 && types[i].MaxLen == 4 && row[i] is long l && (l > int.MaxValue || l < int.MinValue)) types[i] = TdsType.Int(8);
                        continue;
                    }
                    var text = r.GetString(i);
                    if (Guid.TryParse(text, out var g)) row[i] = g; else { row[i] = text; types[i] = TdsType.NVarChar(36); }
                }
                rows.Add(row);
            }
            long start = w.M.Length;
            try
            {
                w.U8(0x81); w.U16(types.Length);
                for (int i = 0; i < types.Length; i++)
                {
                    // Every column is sent as nullable with unknown updatability, whatever its
                    // MariaDB definition. SQL Server reports each column's real nullability, so a
                    // NOT NULL column shows up here as nullable.
                    w.I32(0); w.U16(0x01 | 0x08 | (schema[i].IsAutoIncrement == true ? 0x10 : 0)); types[i].Write(w); w.BVarChar(schema[i].ColumnName);
                }
                if (browse) BrowseInfo(w, schema);
                foreach (var row in rows)
                {
                    w.U8(0xD1);
                    for (int i = 0; i < types.Length; i++) types[i].WriteValue(w, row[i]);
                }
            }
            catch (Exception) { w.M.SetLength(start); throw; } // no half result set before the error
            w.Done(inProc ? (byte)0xFF : (byte)0xFD, TdsWriter.DoneMore | (nocount ? 0 : TdsWriter.DoneCount), 0xC1, rows.Count);
        }

        /// <summary>TABNAME and COLINFO: base tables and key columns, which SqlCommandBuilder needs.</summary>
        static void BrowseInfo(TdsWriter w, System.Collections.ObjectModel.ReadOnlyCollection<System.Data.Common.DbColumn> schema)
        {
            var tables = schema.Select(c => c.BaseTableName).Where(t => !string.IsNullOrEmpty(t)).Distinct(StringComparer.OrdinalIgnoreCase).ToList();
            w.Token(0xA4, t => { foreach (var name in tables) { t.U8(1); t.UsVarChar(name); } });
            w.Token(0xA5, t =>
            {
                for (int i = 0; i < schema.Count; i++)
                {
                    var c = schema[i]; int table = string.IsNullOrEmpty(c.BaseTableName) ? 0 : tables.FindIndex(x => x.Equals(c.BaseTableName, StringComparison.OrdinalIgnoreCase)) + 1;
                    bool diff = table > 0 && !string.IsNullOrEmpty(c.BaseColumnName) && c.BaseColumnName != c.ColumnName;
                    t.U8(i + 1); t.U8(table); t.U8((table == 0 ? 0x04 : 0) | (c.IsKey == true ? 0x08 : 0) | (diff ? 0x20 : 0));
                    if (diff) t.BVarChar(c.BaseColumnName);
                }
            });
        }

        void ToError(TdsWriter w, Exception e, string proc = "")
        {
            if (Trace) Console.WriteLine($"    !! {proc} {e.Message}");
            if (e is MySqlException me)
            {
                // SQL Server's numbers for the errors callers look at; any other MariaDB number (a SIGNAL's
                // MYSQL_ERRNO such as 52225) is kept
                var (n, prefix) = me.Number switch
                {
                    1644 => (50000, ""), // SIGNAL without MYSQL_ERRNO
                    1062 => (2627, "Violation of UNIQUE KEY constraint. Cannot insert duplicate key. "),
                    1451 or 1452 => (547, "The statement conflicted with a FOREIGN KEY constraint. "),
                    1146 => (208, "Invalid object name. "),
                    1054 => (207, "Invalid column name. "),
                    1305 => (2812, "Could not find stored procedure. "),
                    1049 => (911, "Database does not exist. "),
                    _ => (me.Number, ""),
                };
                // Every error goes out with severity 16. SQL Server gives each error its own
                // severity, for example 14 for a permission error.
                w.Error(n, 16, prefix + me.Message, proc);
            }
            else if (e is SqlError se) w.Error(se.Number, 16, se.Message, proc);
            else { Console.Error.WriteLine(e); w.Error(50000, 16, e.GetType().Name + ": " + e.Message, proc); }
        }

        int TranStatus => inTran ? TdsWriter.DoneInXact : 0;

        // ---- SQLBatch
        void Batch(byte[] m, TdsWriter w)
        {
            var r = new TdsReader(m); r.SkipAllHeaders();
            string text = r.UStr((m.Length - r.P) / 2);
            int affected = -1; bool error = false;
            calledProc = false;
            try { affected = RunText(w, text, false, null); }
            catch (Exception e) { ToError(w, e); error = true; }
            FinishDone(w, 0xFD, affected, error);
        }

        void FinishDone(TdsWriter w, byte token, int affected, bool error)
        {
            bool count = affected >= 0 && !nocount && !(affected == 0 && calledProc);
            w.Done(token, (error ? TdsWriter.DoneError : 0) | (count ? TdsWriter.DoneCount : 0) | TranStatus, 0xC3, count ? affected : 0);
        }

        /// <summary>SQL text from the client: system statements are done here, the rest translated and run on MariaDB.</summary>
        int RunText(TdsWriter w, string text, bool inProc, MySqlParameter[] ps)
        {
            int done = -1;
            if (CatalogBatch(w, text, inProc, ref done)) return done;
            text = Regex.Replace(text, @"^(\s*)(sp_\w+\s+[A-Za-z_#])", "$1EXEC $2", RegexOptions.IgnoreCase); // sp_helptext name: a bare name argument
            var t = TSql.Translate(text);
            if (Trace) Console.WriteLine($"[{curDb}] {text.Replace('\n', ' ')}\n    -> {t.Sql.Replace('\n', ' ')}");
            if (t.NoCount.HasValue) nocount = t.NoCount.Value;
            int affected = -1;
            // SET FMTONLY / NO_BROWSETABLE ON anywhere in the batch apply to its statements; the last value stays
            fmtOnly |= t.FmtOnlyUsed; browse |= t.BrowseUsed;
            try
            {
                affected = RunSql(w, t.Sql, inProc, ps);
            }
            finally
            {
                if (t.FmtOnly.HasValue) fmtOnly = t.FmtOnly.Value;
                if (t.Browse.HasValue) browse = t.Browse.Value;
            }
            if (t.Tran != null) TextTransaction(w, t.Tran);
            if (t.ChangesDb) NoteDatabase(w);
            return affected;
        }

        static readonly Regex NeedsSplit = new Regex(@"^\s*(CALL\s|CREATE\s+LOGIN|DROP\s+LOGIN|ALTER\s+DATABASE|CREATE\s+DATABASE\s+\S+\s+(ON|LOG)\b|BACKUP\s|RESTORE\s|IF\s|IF\()", RegexOptions.IgnoreCase);
        static readonly Regex IfExists = new Regex(@"^\s*IF\s*(NOT\s+)?EXISTS\s*\(", RegexOptions.IgnoreCase);

        /// <summary>Translated SQL: IF [NOT] EXISTS (...) and statements the stand-in does itself are taken one by one.</summary>
        int RunSql(TdsWriter w, string sql, bool inProc, MySqlParameter[] ps)
        {
            int affected = -1;
            var m = IfExists.Match(sql);
            if (m.Success)
            {
                int close = TSql.Close(sql, m.Length - 1);
                bool exists = Scalar("SELECT EXISTS(" + sql.Substring(m.Length, close - m.Length) + ")", ps ?? new MySqlParameter[0]) is object o && Convert.ToInt64(o) == 1;
                string rest = sql.Substring(close + 1), body, after;
                var b = Regex.Match(rest, @"^\s*BEGIN\b(.*?)\bEND\b\s*;?(.*)$", RegexOptions.IgnoreCase | RegexOptions.Singleline);
                if (b.Success) { body = b.Groups[1].Value; after = b.Groups[2].Value; }
                else { var parts = TSql.Statements(rest); body = parts[0]; after = string.Join(";", parts.Skip(1)); }
                if (exists != m.Groups[1].Success) affected = RunSql(w, body, inProc, ps);
                if (after.Trim().Length > 0) affected = Math.Max(affected, RunSql(w, after, inProc, ps));
                return affected;
            }
            var stmts = TSql.Statements(sql);
            if (stmts.Count > 1 && stmts.Any(x => NeedsSplit.IsMatch(x)))
            {
                foreach (var x in stmts) { int a = RunSql(w, x, inProc, ps); if (a >= 0) affected = Math.Max(affected, 0) + a; }
                return affected;
            }
            if (SystemText(w, sql, inProc, ref affected)) { }
            else if (fmtOnly && !Regex.IsMatch(sql, @"^\s*SELECT\b", RegexOptions.IgnoreCase)) { }
            else if (sql.Trim().Length > 0) affected = Exec(w, sql, inProc, ps);
            return affected;
        }

        void NoteDatabase(TdsWriter w)
        {
            var now = Scalar("SELECT DATABASE()") as string ?? curDb;
            if (!string.Equals(now, curDb, StringComparison.OrdinalIgnoreCase)) { w.EnvChange(1, now, curDb); curDb = now; }
        }

        // ---- transactions
        void TextTransaction(TdsWriter w, string kind)
        {
            if (kind == "begin" && !inTran) BeginEnv(w);
            else if (kind != "begin" && inTran) EndEnv(w, kind == "commit" ? 9 : 10);
        }
        void BeginEnv(TdsWriter w) { inTran = true; tranId++; w.EnvChangeBytes(8, BitConverter.GetBytes(tranId), null); }
        void EndEnv(TdsWriter w, int type) { inTran = false; w.EnvChangeBytes(type, null, BitConverter.GetBytes(tranId)); }

        static readonly string[] Isolation = { null, "READ UNCOMMITTED", "READ COMMITTED", "REPEATABLE READ", "SERIALIZABLE", "SERIALIZABLE" };
        void TranManager(byte[] m, TdsWriter w)
        {
            var r = new TdsReader(m); r.SkipAllHeaders();
            int req = r.U16();
            void Begin(int iso)
            {
                // Isolation level 5, which SQL Server runs as SNAPSHOT, runs here as SERIALIZABLE
                // because the table maps it that way. Level 0 or an out-of-range value leaves the
                // level unchanged.
                if (iso > 0 && iso < Isolation.Length) Run("SET TRANSACTION ISOLATION LEVEL " + Isolation[iso]);
                Run("START TRANSACTION"); BeginEnv(w);
            }
            // a transaction name's length byte counts bytes, as Mono's SqlClient sends it
            switch (req)
            {
                case 5: { int iso = r.U8(); tranName = r.UStr(r.U8() / 2); Begin(iso); break; }
                case 7: case 8:
                    {
                        var name = r.UStr(r.U8() / 2); int flags = r.More ? r.U8() : 0;
                        if (req == 8 && name != "" && name != tranName) { Run("ROLLBACK TO SAVEPOINT `" + name.Replace("`", "") + "`"); break; }
                        Run(req == 7 ? "COMMIT" : "ROLLBACK");
                        if (inTran) EndEnv(w, req == 7 ? 9 : 10);
                        if ((flags & 1) != 0) { int iso = r.U8(); r.UStr(r.U8() / 2); Begin(iso); }
                        break;
                    }
                case 9: { var name = r.UStr(r.U8() / 2); Run("SAVEPOINT `" + name.Replace("`", "") + "`"); break; }
                default: throw new SqlError(50000, "Unsupported transaction manager request " + req);
            }
            w.Done(0xFD, TranStatus, 0, 0);
        }
    }
}
