// Stand-in for SQL Server: RPC requests handed to MariaDB. A procedure becomes CALL proc(...) with its parameters in
// MariaDB user variables (OUT/INOUT read back after the call); a MariaDB FUNCTION's value comes back as the return
// value; sp_executesql runs its translated text with the parameters as user variables.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text.RegularExpressions;
using MySqlConnector;

namespace SqlServerStandIn
{
    partial class Session
    {
        void Rpc(byte[] m, TdsWriter w)
        {
            var r = new TdsReader(m); r.SkipAllHeaders();
            while (r.More)
            {
                string name = null; int procId = 0;
                int nl = r.U16();
                if (nl == 0xFFFF) procId = r.U16(); else name = r.UStr(nl);
                r.U16(); // option flags
                var ps = new List<RpcParam>();
                while (r.More)
                {
                    byte b = r.B[r.P];
                    if (b == 0x80 || b == 0xFF || b == 0xFE) { r.P++; break; }
                    var p = new RpcParam { Name = r.BVarChar(), Status = r.U8() };
                    p.Type = TdsType.Read(r); p.Value = p.Type.ReadValue(r);
                    ps.Add(p);
                }
                // Only procedure id 10 is mapped, to sp_executesql. SQL Server also maps its other
                // well-known ids, such as sp_prepare, sp_execute and the cursor procedures; here
                // those get only a placeholder name.
                if (procId == 10) name = "sp_executesql";
                else if (procId != 0) name = "procid " + procId;
                OneRpc(w, name, ps, r.More);
            }
        }

        void OneRpc(TdsWriter w, string fullName, List<RpcParam> ps, bool more)
        {
            string name = TSql.ProcName(fullName);
            // status is never changed from 0, so a procedure's RETURN value never reaches the
            // client. SQL Server sends that value as the return status.
            int affected = -1; bool error = false; int status = 0;
            calledProc = false;
            var outs = new List<(RpcParam p, object v)>(); object fnValue = null; bool isFn = false;
            try
            {
                if (name.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase)) affected = ExecuteSql(w, ps, outs);
                else if (SystemProc(w, name, ps.Select(p => p.Value).ToList(), true, ref affected)) { }
                else affected = CallRoutine(w, name, ps, outs, out isFn, out fnValue);
            }
            catch (Exception e) { ToError(w, e, name); error = true; }
            if (isFn && !error)
            {
                w.U8(0xAC); w.U16(0); w.BVarChar(""); w.U8(2); w.I32(0); w.U16(1);
                var t = fnValue == null ? TdsType.Int(4) : TdsType.For(fnValue.GetType(), fnValue is string s ? Math.Max(1, s.Length) : 0, 38, fnValue is decimal dv ? Math.Min(38, (decimal.GetBits(dv)[3] >> 16) & 0xFF) : 0);
                t.Write(w); t.WriteValue(w, fnValue);
            }
            else if (!error) { w.U8(0x79); w.I32(status); }
            if (!error)
                for (int i = 0; i < outs.Count; i++)
                {
                    var (p, v) = outs[i]; var t = p.Type.Nullable();
                    w.U8(0xAC); w.U16(ps.IndexOf(p)); w.BVarChar(p.Name); w.U8(1); w.I32(0); w.U16(1); t.Write(w);
                    var tw = new TdsWriter();
                    try { t.WriteValue(tw, v); } catch (Exception) { tw = new TdsWriter(); t.WriteValue(tw, null); } // a value the declared type cannot hold comes back NULL
                    w.Raw(tw.ToArray());
                }
            bool count = affected >= 0 && !nocount && !(affected == 0 && calledProc);
            w.Done(0xFE, (more ? TdsWriter.DoneMore : 0) | (error ? TdsWriter.DoneError : 0) | (count ? TdsWriter.DoneCount : 0) | TranStatus, 0xE0, count ? affected : 0);
        }

        /// <summary>A parameter value as MariaDB takes it.</summary>
        static object ToMaria(RpcParam p)
        {
            var v = p.Value;
            if (v is Guid g) return g.ToString("D").ToUpperInvariant();
            if (v is bool b) return b ? 1 : 0;
            if (v is string s && TSql.IsFragmentParam(p.Name)) return TSql.Translate(s, true).Sql;
            return v;
        }

        /// <summary>Sets MariaDB user variables @name (values passed as parameters, so nothing is spliced into SQL).</summary>
        void SetVars(IEnumerable<(string var, object value)> vars)
        {
            var list = vars.ToList(); if (list.Count == 0) return;
            var ps = list.Select((x, i) => new MySqlParameter("@__v" + i, x.value ?? DBNull.Value)).ToArray();
            Run("SET " + string.Join(", ", list.Select((x, i) => $"@`{x.var}` = @__v{i}")), ps);
        }

        int ExecuteSql(TdsWriter w, List<RpcParam> ps, List<(RpcParam, object)> outs)
        {
            string stmt = ps.Count > 0 ? ps[0].Value as string : null;
            if (stmt == null) throw new SqlError(214, "Procedure expects parameter '@statement' of type 'ntext/nchar/nvarchar'.");
            var args = ps.Skip(ps.Count > 1 && (ps[1].Name == "" || ps[1].Name.Equals("@params", StringComparison.OrdinalIgnoreCase)) ? 2 : 1).ToList();
            SetVars(args.Select(p => (p.Name.TrimStart('@'), ToMaria(p))));
            int affected = RunText(w, stmt, true, null);
            var o = args.Where(p => p.Output).ToList();
            if (o.Count > 0)
            {
                var row = Rows("SELECT " + string.Join(", ", o.Select(p => $"@`{p.Name.TrimStart('@')}`")))[0];
                for (int i = 0; i < o.Count; i++) outs.Add((o[i], row[i]));
            }
            return affected;
        }

        static string Norm(string n) => n.TrimStart('@').ToLowerInvariant();

        int CallRoutine(TdsWriter w, string name, List<RpcParam> ps, List<(RpcParam, object)> outs, out bool isFn, out object fnValue)
        {
            fnValue = null;
            var kind = Scalar("SELECT ROUTINE_TYPE FROM information_schema.ROUTINES WHERE ROUTINE_SCHEMA = DATABASE() AND ROUTINE_NAME = @n",
                new MySqlParameter("@n", name)) as string;
            if (kind == null) throw new SqlError(2812, $"Could not find stored procedure '{name}'.");
            isFn = kind == "FUNCTION";
            var decl = Rows("SELECT PARAMETER_NAME, PARAMETER_MODE FROM information_schema.PARAMETERS WHERE SPECIFIC_SCHEMA = DATABASE() AND SPECIFIC_NAME = @n AND ORDINAL_POSITION > 0 ORDER BY ORDINAL_POSITION",
                new MySqlParameter("@n", name)).Select(x => (name: (string)x[0], mode: (x[1] as string) ?? "IN")).ToList();
            var bound = new RpcParam[decl.Count];
            for (int i = 0; i < ps.Count; i++)
            {
                var p = ps[i];
                // A named argument also matches a declared parameter whose name is the same apart
                // from case or a p_ or _ prefix. SQL Server binds a named argument only to the
                // parameter of that name.
                int at = p.Name == "" ? i : decl.FindIndex(d => Norm(d.name) == Norm(p.Name) || Norm(d.name) == "p_" + Norm(p.Name) || Norm(d.name) == "_" + Norm(p.Name));
                if (at < 0 || at >= decl.Count) throw new SqlError(8145, $"{p.Name} is not a parameter for procedure {name}.");
                bound[at] = p;
            }
            SetVars(decl.Select((d, i) => ($"__r{i}", bound[i] == null ? null : ToMaria(bound[i]))));
            var args = string.Join(", ", decl.Select((d, i) => $"@__r{i}"));
            if (isFn) { fnValue = Scalar($"SELECT `{name}`({args})"); return -1; }
            int affected = Exec(w, $"CALL `{name}`({args})", true);
            calledProc = true;
            var o = Enumerable.Range(0, decl.Count).Where(i => bound[i] != null && bound[i].Output).ToList();
            if (o.Count > 0)
            {
                var row = Rows("SELECT " + string.Join(", ", o.Select(i => $"@__r{i}")))[0];
                for (int k = 0; k < o.Count; k++) outs.Add((bound[o[k]], row[k]));
            }
            return affected;
        }
    }
}
