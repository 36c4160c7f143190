// Stand-in for SQL Server: the small T-SQL to MariaDB translator applied to every SQL text the stand-in receives
// (batches, sp_executesql statements, SQL-fragment parameters). It covers what the project's SQL uses: [brackets],
// dbo. and three-part names, TOP n, ISNULL, GETDATE(), NEWID(), LEN, CHARINDEX, CONVERT/CAST types, WITH (NOLOCK),
// bare `procX 'a', NULL` and EXEC calls, string +, SELECT @v = ..., SET NOCOUNT/other SET options,
// BEGIN TRAN/COMMIT/ROLLBACK, and statements run together without separators.
using System;
using System.Collections.Generic;
using System.Text;
using System.Text.RegularExpressions;

namespace SqlServerStandIn
{
    class TSql
    {
        public string Sql; public bool? NoCount, FmtOnly, Browse; public bool FmtOnlyUsed, BrowseUsed; public string Tran; public bool ChangesDb;

        const RegexOptions I = RegexOptions.IgnoreCase;
        const string Lit = "\u0001\\d+\u0001";
        // one operand of +: literal, number, @var, name(.name)* with optional call, or (...)
        const string Paren = @"\((?:[^()]|\((?:[^()]|\((?:[^()]|\([^()]*\))*\))*\))*\)";
        static readonly string Opnd = $@"(?:{Lit}|[\w@`.]+(?:\s*{Paren})?|{Paren})";
        static readonly Regex Concat = new Regex($@"(?<![\w@`.]){Opnd}(?:\s*\+\s*{Opnd})+", I);
        static readonly HashSet<string> Keywords = new HashSet<string>(System.StringComparer.OrdinalIgnoreCase) {
            "select","insert","update","delete","create","alter","drop","use","set","declare","if","while","begin","commit","rollback",
            "exec","execute","with","and","or","not","truncate","grant","revoke","print","return","backup","restore","waitfor","dbcc","bulk","kill",
            "open","close","fetch","deallocate","call","show","save","merge","values","end","go","raiserror","deny","checkpoint","describe","explain","start","lock","unlock","load","replace","do","handler","analyze","optimize","repair","flush","reset","purge","install","uninstall","sp_executesql" };

        public static bool IsFragmentParam(string name) => Regex.IsMatch(name ?? "", @"(clause|sortby|selectfunctionstr)$", I);

        /// <summary>A procedure's own name from an RPC name like [HiTrack_4].[dbo].[procX].</summary>
        public static string ProcName(string n)
        {
            n = (n ?? "").Replace("[", "").Replace("]", "").Replace("`", "").Trim();
            int d = n.LastIndexOf('.'); return d >= 0 ? n.Substring(d + 1) : n;
        }

        public static TSql Translate(string text, bool fragment = false)
        {
            var t = new TSql();
            var lits = new List<string>();
            var code = Mask(text ?? "", lits);

            // statement options
            code = Regex.Replace(code, @"\bSET\s+(NOCOUNT|FMTONLY|NO_BROWSETABLE|ANSI_\w+|QUOTED_IDENTIFIER|ARITHABORT|NUMERIC_ROUNDABORT|CONCAT_NULL_YIELDS_NULL|XACT_ABORT|IMPLICIT_TRANSACTIONS|TEXTSIZE|DATEFORMAT|LOCK_TIMEOUT|DEADLOCK_PRIORITY|LANGUAGE|DATEFIRST)\s+(\w+|-?\d+)\s*;?", m =>
            {
                var opt = m.Groups[1].Value.ToUpperInvariant(); bool on = m.Groups[2].Value.Equals("ON", System.StringComparison.OrdinalIgnoreCase);
                // Only NOCOUNT, FMTONLY and NO_BROWSETABLE are recorded. The other listed SET
                // options are removed and have no effect here, unlike SQL Server, where they
                // change session behavior such as date parsing or error handling.
                if (opt == "NOCOUNT") t.NoCount = on; else if (opt == "FMTONLY") { t.FmtOnly = on; t.FmtOnlyUsed |= on; } else if (opt == "NO_BROWSETABLE") { t.Browse = on; t.BrowseUsed |= on; }
                return " ";
            }, I);
            code = Regex.Replace(code, @"\bSET\s+TRANSACTION\s+ISOLATION\b", "SET SESSION TRANSACTION ISOLATION", I);
            // Transaction names are dropped and BEGIN TRAN becomes START TRANSACTION, which in
            // MariaDB commits any open transaction, whereas SQL Server nests BEGIN TRAN and counts
            // it in @@TRANCOUNT.
            code = Regex.Replace(code, @"\bBEGIN\s+TRAN(SACTION)?\b(\s+(?!select|insert|update|delete|exec|set|if)[A-Za-z_]\w*)?", m => { t.Tran = "begin"; return "START TRANSACTION"; }, I);
            code = Regex.Replace(code, @"(?<!\bWITH\s+)\b(COMMIT|ROLLBACK)(\s+(TRAN(SACTION)?|WORK)\b(\s+(?!select|insert|update|delete|exec|set|if)[A-Za-z_]\w*)?)?", m => { t.Tran = m.Groups[1].Value.ToLowerInvariant(); return m.Groups[1].Value.ToUpperInvariant(); }, I);

            // names
            code = Regex.Replace(code, @"\[([^\]]*)\]", "`$1`");
            code = Regex.Replace(code, @"(`dbo`|\bdbo)\s*\.\s*", "", I);
            code = Regex.Replace(code, @"((?:`[^`]+`|\w+))\s*\.\s*\.\s*", "$1.");
            code = Regex.Replace(code, @"\bmaster\.sys\.databases\b|\bsys\.databases\b", "master.sysdatabases", I);
            code = Regex.Replace(code, @"(?<![.\w`])(sysdatabases)\b", "master.sysdatabases", I);
            code = Regex.Replace(code, @"\bsys\.server_principals\b", "master.server_principals", I);
            code = Regex.Replace(code, @"(?<![.\w`])(sysobjects|sysusers|sysfiles|sysfilegroups|sysindexes|systypes)\b|(?<![.\w])`(systypes|sysindexes)`", "master.$1$2", I);
            code = Regex.Replace(code, @"\bOBJECT_ID\s*\(([^()]*)\)", "(SELECT id FROM master.sysobjects WHERE name = $1)", I);
            code = Regex.Replace(code, @"\bIDENT_INCR\s*\(", "master.ident_incr(DATABASE(), ", I);
            // OBJECTPROPERTY always gives 0 and USER_NAME always gives 'dbo' here, whatever the
            // arguments, while SQL Server looks up the real property and user.
            code = Regex.Replace(code, @"\bOBJECTPROPERTY\s*\([^()]*\)", "0", I);
            code = Regex.Replace(code, @"\bUSER_NAME\s*\([^()]*\)", "'dbo'", I);
            code = Regex.Replace(code, $@"\bWAITFOR\s+DELAY\s+({Lit})", m => "DO SLEEP(" + TimeSpan.Parse(Unmask(m.Groups[1].Value, lits).Trim('\'')).TotalSeconds.ToString(System.Globalization.CultureInfo.InvariantCulture) + ")", I);
            code = Regex.Replace(code, @"\bmaster\.master\.", "master.", I);

            // hints and functions
            code = Regex.Replace(code, @"\bWITH\s*\(\s*NOLOCK\s*\)|\(\s*NOLOCK\s*\)", " ", I);
            code = Regex.Replace(code, @"\bISNULL\s*\(", "IFNULL(", I);
            code = Regex.Replace(code, @"\bGETDATE\s*\(\s*\)", "NOW()", I);
            code = Regex.Replace(code, @"(?<!\.)\bNEWID\s*\(\s*\)", "master.newid()", I);
            // CHAR_LENGTH counts trailing spaces, which SQL Server's LEN ignores: 'ab  ' gives 4
            // here and 2 there.
            code = Regex.Replace(code, @"\bLEN\s*\(", "CHAR_LENGTH(", I);
            // LENGTH counts bytes in MariaDB's character set, so for Unicode text it differs from
            // DATALENGTH, which counts two bytes per nvarchar character.
            code = Regex.Replace(code, @"\bDATALENGTH\s*\(", "LENGTH(", I);
            code = Regex.Replace(code, @"\bGETUTCDATE\s*\(\s*\)", "UTC_TIMESTAMP()", I);
            code = Regex.Replace(code, @"\bCHARINDEX\s*\(", "LOCATE(", I);
            // CONVERT's style argument is dropped, so date and number formats chosen by style
            // codes in SQL Server are not applied here.
            code = Regex.Replace(code, $@"\bCONVERT\s*\(\s*(\w+)\s*(\(\s*\d+\s*(?:,\s*\d+\s*)?\))?\s*,\s*((?:[^(),]|{Paren})+?)\s*(,\s*\d+\s*)?\)",
                m => $"CAST({m.Groups[3].Value} AS {CastType(m.Groups[1].Value, m.Groups[2].Value)})", I);
            code = Regex.Replace(code, @"(\bCAST\s*\((?:[^()]|\((?:[^()]|\([^()]*\))*\))*?\bAS\s+)(\w+)\s*(\(\s*\d+\s*(?:,\s*\d+\s*)?\))?(?=\s*\))",
                m => m.Groups[1].Value + CastType(m.Groups[2].Value, m.Groups[3].Value), I);
            // Only ProductVersion gives a value, a fixed '12.0.2000.8', and every other property
            // is NULL here, whereas SQL Server returns a value for each valid property.
            code = Regex.Replace(code, $@"\bSERVERPROPERTY\s*\(\s*({Lit})\s*\)", m => Unmask(m.Groups[1].Value, lits).Trim('\'').ToLowerInvariant() == "productversion" ? "'12.0.2000.8'" : "NULL", I);

            code = Top(code);
            code = ConcatAll(code);
            code = SelectInto(code);

            // calls: EXEC proc args / bare proc args at the start of a batch
            // (not inside a MariaDB routine definition, whose EXECUTE runs a prepared statement)
            bool routine = Regex.IsMatch(code, @"^\s*(CREATE|ALTER)\s+(OR\s+REPLACE\s+)?(DEFINER\s*=\s*\S+\s+)?(PROC|PROCEDURE|FUNCTION|TRIGGER|EVENT)\b", I);
            if (!routine)
                code = Regex.Replace(code, @"\bEXEC(?:UTE)?\s+(?:@\w+\s*=\s*)?((?:`[^`]+`|[A-Za-z_#][\w#]*)(?:\.(?:`[^`]+`|\w+))*)(?![ \t]+USING\b)[ \t]*([^;\r\n]*)", m => Call(m.Groups[1].Value, m.Groups[2].Value), I);
            // a batch that starts with a procedure name and literal / @variable arguments
            const string Arg = @"(?:\u0001\d+\u0001|NULL|-?\d+(?:\.\d+)?|@\w+)";
            var first = Regex.Match(code, $@"^\s*((?:`[^`]+`|[A-Za-z_]\w*)(?:\.(?:`[^`]+`|\w+))*)((?:[ \t]+{Arg}(?:[ \t]*,[ \t]*{Arg})*)?)[ \t]*(?=;|\r|\n|$)", I);
            if (!fragment && first.Success && !Keywords.Contains(first.Groups[1].Value))
                code = Call(first.Groups[1].Value, first.Groups[2].Value) + code.Substring(first.Length);

            if (!fragment && !routine && !Regex.IsMatch(code, @"^\s*(CREATE|ALTER)\s+(OR\s+REPLACE\s+)?VIEW\b", I)) code = Separate(code);
            t.ChangesDb = Regex.IsMatch(code, @"\bUSE\b", I);
            // a routine or view definition is MariaDB's own text: its backslashes are escapes already
            t.Sql = Unmask(code, lits, routine || Regex.IsMatch(code, @"^\s*(CREATE|ALTER)\s+(OR\s+REPLACE\s+)?VIEW\b", I)).Trim();
            return t;
        }

        /// <summary>a + 'b' + c becomes CONCAT(a, 'b', c) where a string literal shows it is text, inner chains too.</summary>
        static string ConcatAll(string code) => Concat.Replace(code, m =>
        {
            var parts = SplitTop(m.Value, '+').ConvertAll(ConcatAll);
            return parts.Exists(Texty) ? "CONCAT(" + string.Join(", ", parts) + ")" : string.Join(" + ", parts);
        });

        static bool Texty(string p) => Regex.IsMatch(p, "^" + Lit + "$") || Regex.IsMatch(p, @"^(CONCAT|REPLACE|LTRIM|RTRIM|UPPER|LOWER|SUBSTRING|LEFT|RIGHT)\s*\(", I)
            || Regex.IsMatch(p, @"^(IFNULL|CAST)\s*\(", I) && Regex.IsMatch(p, @"CONCAT\(|\bAS\s+CHAR\b|^IFNULL\(.*,\s*" + Lit + @"\s*\)$", I);

        /// <summary>A T-SQL type as a MariaDB CAST target.</summary>
        static string CastType(string type, string size)
        {
            switch (type.ToLowerInvariant())
            {
                // Without a size this casts to unbounded CHAR, whereas SQL Server's CAST to
                // varchar or char without a length truncates to 30 characters.
                case "varchar": case "nvarchar": case "char": case "nchar": case "text": case "ntext": case "sysname": return "CHAR" + size;
                case "int": case "bigint": case "smallint": case "tinyint": return "SIGNED";
                // UNSIGNED does not turn a nonzero value such as 5 into 1, as SQL Server's
                // conversion to bit does.
                case "bit": return "UNSIGNED";
                case "uniqueidentifier": return "CHAR(36)";
                case "float": case "real": return "DOUBLE";
                case "money": case "smallmoney": return "DECIMAL(19,4)";
                case "numeric": return "DECIMAL" + size;
                // datetime2 becomes DATETIME with no fractional seconds, while SQL Server's
                // datetime2 keeps seven digits by default.
                case "smalldatetime": case "datetime2": return "DATETIME";
                case "varbinary": case "binary": case "image": return "BINARY" + size;
                default: return type + size;
            }
        }

        static string Call(string name, string args)
        {
            // Parameter names are dropped and arguments are passed in written order, so a named
            // call in another order binds differently here than in SQL Server, which matches by
            // name.
            args = Regex.Replace(args.Trim(), @"(^|,)\s*@\w+\s*=\s*", "$1");
            args = Regex.Replace(args, @"\s+(OUT|OUTPUT)\s*(?=,|$)", "", I);
            return $"CALL {name}({args.Trim()})";
        }

        /// <summary>String literals (and "quoted" names) out of the way, comments dropped.</summary>
        static string Mask(string s, List<string> lits)
        {
            var sb = new StringBuilder();
            for (int i = 0; i < s.Length; i++)
            {
                char c = s[i];
                if (c == '-' && i + 1 < s.Length && s[i + 1] == '-') { while (i < s.Length && s[i] != '\n') i++; sb.Append('\n'); continue; }
                if (c == '/' && i + 1 < s.Length && s[i + 1] == '*') { int e = s.IndexOf("*/", i + 2); i = e < 0 ? s.Length : e + 1; sb.Append(' '); continue; }
                if (c == '\'' || ((c == 'N' || c == 'n') && i + 1 < s.Length && s[i + 1] == '\'' && (i == 0 || !char.IsLetterOrDigit(s[i - 1]) && s[i - 1] != '_')))
                {
                    int st = i; if (c != '\'') i++;
                    i++;
                    while (i < s.Length) { if (s[i] == '\'') { if (i + 1 < s.Length && s[i + 1] == '\'') { i += 2; continue; } break; } i++; }
                    lits.Add(s.Substring(st, System.Math.Min(i, s.Length - 1) - st + 1));
                    sb.Append('\u0001').Append(lits.Count - 1).Append('\u0001'); continue;
                }
                if (c == '"') { int e = s.IndexOf('"', i + 1); if (e > i) { sb.Append('`').Append(s, i + 1, e - i - 1).Append('`'); i = e; continue; } }
                sb.Append(c);
            }
            return sb.ToString();
        }
        // a backslash is plain text in T-SQL but an escape in MariaDB strings
        static string Unmask(string s, List<string> lits, bool raw = false) => Regex.Replace(s, "\u0001(\\d+)\u0001", m => raw ? lits[int.Parse(m.Groups[1].Value)] : Literal(lits[int.Parse(m.Groups[1].Value)]).Replace("\\", "\\\\"));

        /// <summary>SQL Server reads '{guid}' as a uniqueidentifier and 'm/d/yyyy [time]' as a datetime; MariaDB reads neither, so they are written as it does.</summary>
        static string Literal(string l)
        {
            var g = Regex.Match(l, @"^N?'\{([0-9A-Fa-f]{8}-[0-9A-Fa-f]{4}-[0-9A-Fa-f]{4}-[0-9A-Fa-f]{4}-[0-9A-Fa-f]{12})\}'$");
            if (g.Success) return "'" + g.Groups[1].Value + "'";
            var d = Regex.Match(l, @"^N?'(\d{1,2}/\d{1,2}/\d{4}(?:\s+\d{1,2}:\d{2}(?::\d{2})?(?:\s*[AaPp][Mm])?)?)'$");
            if (d.Success && System.DateTime.TryParse(d.Groups[1].Value, System.Globalization.CultureInfo.GetCultureInfo("en-US"), System.Globalization.DateTimeStyles.None, out var dt))
                return "'" + dt.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) + "'";
            return l;
        }
        /// <summary>The text of a MariaDB string literal's body written by the translator.</summary>
        public static string Text(string body) => body.Replace("''", "'").Replace("\\\\", "\\");

        /// <summary>Index of the ')' closing the '(' at 'open', skipping quoted text.</summary>
        public static int Close(string s, int open)
        {
            int depth = 0;
            for (int i = open; i < s.Length; i++)
            {
                char c = s[i];
                if (c == '\'' || c == '`')
                {
                    int e = i + 1;
                    while (e < s.Length && !(s[e] == c && (e + 1 >= s.Length || s[e + 1] != c))) e += s[e] == c || (s[e] == '\\' && c != '`') ? 2 : 1;
                    i = e;
                }
                else if (c == '(') depth++;
                else if (c == ')' && --depth == 0) return i;
            }
            return s.Length - 1;
        }

        /// <summary>Translated SQL split at ';' outside quotes and parentheses (not inside routine bodies).</summary>
        public static List<string> Statements(string s)
        {
            var l = new List<string>();
            if (Regex.IsMatch(s, @"^\s*(CREATE|ALTER)\s+(\w+\s+)*(PROC|PROCEDURE|FUNCTION|TRIGGER|EVENT)\b|^\s*BEGIN\s+NOT\s+ATOMIC", I)) { l.Add(s); return l; }
            int depth = 0, st = 0;
            for (int i = 0; i < s.Length; i++)
            {
                char c = s[i];
                if (c == '\'' || c == '`' || c == '"')
                {
                    int e = i + 1;
                    while (e < s.Length)
                    {
                        if (s[e] == '\\' && c != '`') { e += 2; continue; }
                        if (s[e] == c) { if (e + 1 < s.Length && s[e + 1] == c) { e += 2; continue; } break; }
                        e++;
                    }
                    i = e;
                }
                else if (c == '(') depth++;
                else if (c == ')') depth--;
                else if (c == ';' && depth == 0) { if (s.Substring(st, i - st).Trim().Length > 0) l.Add(s.Substring(st, i - st).Trim()); st = i + 1; }
            }
            if (st < s.Length && s.Substring(st).Trim().Length > 0) l.Add(s.Substring(st).Trim());
            if (l.Count == 0) l.Add("");
            return l;
        }

        /// <summary>Splits at a separator on paren depth 0.</summary>
        static List<string> SplitTop(string s, char sep)
        {
            var l = new List<string>(); int depth = 0, st = 0;
            for (int i = 0; i < s.Length; i++)
            {
                if (s[i] == '(') depth++; else if (s[i] == ')') depth--;
                else if (s[i] == sep && depth == 0) { l.Add(s.Substring(st, i - st).Trim()); st = i + 1; }
            }
            l.Add(s.Substring(st).Trim()); return l;
        }

        static readonly Regex StmtEnd = new Regex(@"\G\s+(INSERT|UPDATE|DELETE|END|ELSE|BEGIN|IF|WHILE|SET|EXEC|EXECUTE|DROP|UNION|CREATE|ALTER|DECLARE|COMMIT|ROLLBACK|PRINT|RETURN)\b", I);
        /// <summary>End of the statement or subquery that starts at 'from' (index of its closing paren, ';' or next statement).</summary>
        static int End(string s, int from)
        {
            int depth = 0, cases = 0;
            for (int i = from; i < s.Length; i++)
            {
                char c = s[i];
                if (c == '(') depth++;
                else if (c == ')') { if (depth == 0) return i; depth--; }
                else if (c == ';' && depth == 0) return i;
                else if (i == 0 || !char.IsLetterOrDigit(s[i - 1]) && s[i - 1] != '_' && s[i - 1] != '@')
                {
                    if (Regex.IsMatch(s.Substring(i, Math.Min(5, s.Length - i)), @"^CASE\b", I)) cases++;
                    else if (cases > 0 && Regex.IsMatch(s.Substring(i, Math.Min(4, s.Length - i)), @"^END\b", I)) cases--;
                    else if (depth == 0 && cases == 0 && char.IsWhiteSpace(c) && StmtEnd.IsMatch(s, i)) return i;
                }
            }
            return s.Length;
        }

        static string Top(string code)
        {
            while (true)
            {
                // PERCENT is matched but dropped: TOP 10 PERCENT becomes LIMIT 10 rows here, not a
                // tenth of the result as in SQL Server.
                var m = Regex.Match(code, @"\bSELECT\s+(DISTINCT\s+)?TOP\s*\(?\s*(\d+)\s*\)?\s*(PERCENT\s+)?", I);
                if (!m.Success) return code;
                int e = End(code, m.Index + m.Length);
                string head = code.Substring(0, m.Index) + "SELECT " + m.Groups[1].Value, body = code.Substring(m.Index + m.Length, e - m.Index - m.Length);
                code = head + body.TrimEnd() + " LIMIT " + m.Groups[2].Value + (body.Length > body.TrimEnd().Length ? body.Substring(body.TrimEnd().Length) : " ") + code.Substring(e);
            }
        }

        /// <summary>SELECT @a = x, @b = y FROM ... becomes SELECT x, y INTO @a, @b FROM ...</summary>
        static string SelectInto(string code)
        {
            int at = 0;
            while (true)
            {
                var m = new Regex(@"\bSELECT\s+(?=@\w+\s*=[^=])", I).Match(code, at);
                if (!m.Success) return code;
                int start = m.Index + m.Length, e = End(code, start);
                var rest = code.Substring(start, e - start);
                var f = Regex.Match(rest, @"\s(FROM|WHERE|GROUP|ORDER|HAVING)\b", I);
                // the keyword must be at depth 0
                while (f.Success && Depth(rest, f.Index) != 0) f = f.NextMatch();
                string list = f.Success ? rest.Substring(0, f.Index) : rest, tail = f.Success ? rest.Substring(f.Index) : "";
                var vars = new List<string>(); var exprs = new List<string>();
                foreach (var item in SplitTop(list, ','))
                {
                    var a = Regex.Match(item, @"^(@\w+)\s*=\s*(.*)$", RegexOptions.Singleline);
                    if (!a.Success) { vars = null; break; }
                    vars.Add(a.Groups[1].Value); exprs.Add(a.Groups[2].Value);
                }
                if (vars == null) { at = start; continue; }
                var repl = string.Join(", ", exprs) + " INTO " + string.Join(", ", vars) + tail;
                code = code.Substring(0, start) + repl + code.Substring(e);
                at = start + repl.Length;
            }
        }
        static int Depth(string s, int upto) { int d = 0; for (int i = 0; i < upto; i++) { if (s[i] == '(') d++; else if (s[i] == ')') d--; } return d; }

        /// <summary>Puts ';' between statements that T-SQL lets run together (e.g. "delete ... delete ...", "select ... select ...").</summary>
        static string Separate(string code)
        {
            var sb = new StringBuilder(); int depth = 0;
            var rx = new Regex(@"\G(\s+)(DELETE|INSERT|UPDATE|CALL|DROP|TRUNCATE|USE|ALTER|CREATE|BACKUP|RESTORE|START\s+TRANSACTION|COMMIT|ROLLBACK|SELECT)\b", I);
            for (int i = 0; i < code.Length; i++)
            {
                char c = code[i];
                if (c == '(') depth++; else if (c == ')') depth--;
                if (depth == 0 && char.IsWhiteSpace(c))
                {
                    var m = rx.Match(code, i);
                    if (m.Success)
                    {
                        var before = Regex.Match(sb.ToString(), @"(\S+)\s*$");
                        var prev = before.Success ? before.Groups[1].Value : "";
                        // a SELECT starts a statement only after a SELECT statement (not INSERT ... SELECT, UNION SELECT)
                        var stmt = sb.ToString().Substring(sb.ToString().LastIndexOf(';') + 1);
                        if (m.Groups[2].Value.ToUpper() == "SELECT" && (!Regex.IsMatch(stmt, @"^\s*SELECT\b", I) || Regex.IsMatch(prev, @"^(UNION|ALL|EXCEPT|INTERSECT|DISTINCT)$", I))) prev = "";
                        if (prev != "" && !prev.EndsWith(";") && !prev.EndsWith(",") && !prev.EndsWith("(")
                            && !Regex.IsMatch(prev, @"^(ON|FOR|AFTER|OF|OR|BEFORE|AND|INSTEAD|GRANT|INTO|LOW_PRIORITY|IGNORE|THEN|ELSE|BEGIN|DO|AS|IF|EXISTS|NOT|WITH)$", I))
                            sb.Append(';');
                    }
                }
                sb.Append(c);
            }
            return sb.ToString();
        }
    }
}
