// Stand-in for SQL Server (hands every statement to MariaDB): TDS 7.4 packets, reading and writing tokens and values.
using System;
using System.IO;
using System.Text;

namespace SqlServerStandIn
{
    /// <summary>TDS packet framing: reads whole messages, sends token streams split into packets.</summary>
    class TdsStream
    {
        readonly Stream s;
        public int PacketSize = 4096;
        public TdsStream(Stream s) { this.s = s; }

        bool Fill(byte[] b, int n)
        {
            int got = 0;
            while (got < n) { int k = s.Read(b, got, n - got); if (k <= 0) return false; got += k; }
            return true;
        }

        /// <summary>One message (all packets to EOM); null when the client has gone.</summary>
        public byte[] Read(out byte type, out byte status)
        {
            var ms = new MemoryStream(); var h = new byte[8]; type = 0; status = 0; bool first = true;
            while (true)
            {
                if (!Fill(h, 8)) return null;
                if (first) { type = h[0]; status = h[1]; first = false; }
                int len = (h[2] << 8) | h[3];
                var b = new byte[len - 8];
                if (!Fill(b, b.Length)) return null;
                ms.Write(b, 0, b.Length);
                if ((h[1] & 1) != 0) return ms.ToArray();
            }
        }

        public void Send(byte type, byte[] data)
        {
            int max = PacketSize - 8, off = 0; byte id = 1;
            do
            {
                int n = Math.Min(max, data.Length - off); bool last = off + n >= data.Length;
                var p = new byte[n + 8];
                // Bytes 4 and 5 of the header, the SPID, and byte 7, the window, are left zero,
                // whereas SQL Server puts the session's SPID in every packet it sends.
                p[0] = type; p[1] = (byte)(last ? 1 : 0); p[2] = (byte)((n + 8) >> 8); p[3] = (byte)(n + 8); p[6] = id++;
                Buffer.BlockCopy(data, off, p, 8, n);
                s.Write(p, 0, p.Length); off += n;
            } while (off < data.Length);
            s.Flush();
        }
    }

    class TdsReader
    {
        public readonly byte[] B; public int P;
        public TdsReader(byte[] b, int p = 0) { B = b; P = p; }
        public bool More => P < B.Length;
        public byte U8() => B[P++];
        public ushort U16() { var v = BitConverter.ToUInt16(B, P); P += 2; return v; }
        public int I32() { var v = BitConverter.ToInt32(B, P); P += 4; return v; }
        public long I64() { var v = BitConverter.ToInt64(B, P); P += 8; return v; }
        public byte[] Bytes(int n) { var r = new byte[n]; Buffer.BlockCopy(B, P, r, 0, n); P += n; return r; }
        public string UStr(int chars) { var r = Encoding.Unicode.GetString(B, P, chars * 2); P += chars * 2; return r; }
        public string BVarChar() => UStr(U8());
        public string UsVarChar() => UStr(U16());
        public void SkipAllHeaders() { if (B.Length >= 4) { int n = BitConverter.ToInt32(B, P); if (n >= 4 && n <= B.Length) P += n; } }
        /// <summary>Partially length-prefixed value: null or all chunks joined.</summary>
        public byte[] Plp()
        {
            ulong total = (ulong)I64();
            if (total == ulong.MaxValue) return null;
            var ms = new MemoryStream();
            while (true) { int n = I32(); if (n == 0) break; ms.Write(B, P, n); P += n; }
            return ms.ToArray();
        }
    }

    /// <summary>Builds a token stream.</summary>
    class TdsWriter
    {
        public readonly MemoryStream M = new MemoryStream();
        public static readonly byte[] Collation = { 0x09, 0x04, 0xD0, 0x00, 0x34 }; // SQL_Latin1_General_CP1_CI_AS
        public void U8(int v) => M.WriteByte((byte)v);
        public void U16(int v) { U8(v); U8(v >> 8); }
        public void I32(int v) => Raw(BitConverter.GetBytes(v));
        public void I64(long v) => Raw(BitConverter.GetBytes(v));
        public void Raw(byte[] b) => M.Write(b, 0, b.Length);
        public void BVarChar(string s) { s = s ?? ""; U8(s.Length); Raw(Encoding.Unicode.GetBytes(s)); }
        public void UsVarChar(string s) { s = s ?? ""; U16(s.Length); Raw(Encoding.Unicode.GetBytes(s)); }
        public byte[] ToArray() => M.ToArray();
        public bool Empty => M.Length == 0;

        /// <summary>A token with a 2-byte length prefix, body written by f.</summary>
        public void Token(byte token, Action<TdsWriter> f)
        {
            var t = new TdsWriter(); f(t); var b = t.ToArray();
            U8(token); U16(b.Length); Raw(b);
        }
        public void EnvChange(int type, string nv, string ov) => Token(0xE3, t => { t.U8(type); t.BVarChar(nv); t.BVarChar(ov); });
        public void EnvChangeBytes(int type, byte[] nv, byte[] ov) => Token(0xE3, t =>
        {
            t.U8(type); t.U8(nv?.Length ?? 0); if (nv != null) t.Raw(nv); t.U8(ov?.Length ?? 0); if (ov != null) t.Raw(ov);
        });
        public const int DoneMore = 1, DoneError = 2, DoneInXact = 4, DoneCount = 0x10, DoneAttn = 0x20;
        public void Done(byte token, int status, int curCmd, long count) { U8(token); U16(status); U16(curCmd); I64(count); }
        public void Error(int number, int cls, string msg, string proc = "", byte token = 0xAA) => Token(token, t =>
        {
            // The state and the line number are both fixed at 1 and the server name is always
            // "standin", while SQL Server reports the real state, its own server name and the line
            // of the failing statement.
            t.I32(number); t.U8(1); t.U8(cls); t.UsVarChar(msg); t.BVarChar("standin"); t.BVarChar(proc); t.I32(1);
        });
    }

    /// <summary>A SQL Server type as it travels in TYPE_INFO, with the value encoding for it.</summary>
    class TdsType
    {
        public byte Id; public int MaxLen; public byte Prec, Scale; public byte[] Coll;
        public bool Plp => MaxLen == 0xFFFF && (Id == 0xE7 || Id == 0xA7 || Id == 0xA5 || Id == 0xEF || Id == 0xAF || Id == 0xAD);
        public bool IsString => Id == 0xE7 || Id == 0xEF || Id == 0xA7 || Id == 0xAF || Id == 0x23 || Id == 0x63 || Id == 0x27 || Id == 0x2F;
        public bool IsUnicode => Id == 0xE7 || Id == 0xEF || Id == 0x63;
        public bool IsBinary => Id == 0xA5 || Id == 0xAD || Id == 0x22 || Id == 0x25 || Id == 0x2D;

        public static TdsType Int(int size) => new TdsType { Id = 0x26, MaxLen = size };
        public static TdsType NVarChar(int chars) => new TdsType { Id = 0xE7, MaxLen = chars > 0 && chars <= 4000 ? chars * 2 : 0xFFFF, Coll = TdsWriter.Collation };
        public static TdsType VarBinary(int len) => new TdsType { Id = 0xA5, MaxLen = len > 0 && len <= 8000 ? len : 0xFFFF };
        public static TdsType Guid() => new TdsType { Id = 0x24, MaxLen = 16 };
        public static TdsType Bit() => new TdsType { Id = 0x68, MaxLen = 1 };
        public static TdsType Float(int size) => new TdsType { Id = 0x6D, MaxLen = size };
        public static TdsType DateTime() => new TdsType { Id = 0x6F, MaxLen = 8 };
        public static TdsType Decimal(int p, int s) => new TdsType { Id = 0x6A, MaxLen = 17, Prec = (byte)Math.Min(38, Math.Max(1, p)), Scale = (byte)Math.Min(Math.Min(38, Math.Max(1, p)), s) };

        /// <summary>The SQL Server type fitting a .NET value type from MariaDB.</summary>
        public static TdsType For(Type t, int size, int prec, int scale)
        {
            if (t == typeof(bool)) return Bit();
            if (t == typeof(byte) || t == typeof(sbyte)) return Int(1);
            if (t == typeof(short)) return Int(2);
            if (t == typeof(int) || t == typeof(ushort)) return Int(4);
            if (t == typeof(long) || t == typeof(uint) || t == typeof(ulong)) return Int(8);
            if (t == typeof(float)) return Float(4);
            if (t == typeof(double)) return Float(8);
            if (t == typeof(decimal)) return Decimal(prec <= 0 ? 38 : prec, scale < 0 ? 0 : scale);
            if (t == typeof(System.DateTime) || t == typeof(DateOnly)) return DateTime();
            if (t == typeof(System.Guid)) return Guid();
            if (t == typeof(byte[])) return VarBinary(size);
            return NVarChar(size);
        }

        // ---- TYPE_INFO
        public static TdsType Read(TdsReader r)
        {
            var t = new TdsType { Id = r.U8() };
            switch (t.Id)
            {
                case 0x30: t.MaxLen = 1; break; // INT1
                case 0x32: t.MaxLen = 1; break; // BIT
                case 0x34: t.MaxLen = 2; break; // INT2
                case 0x38: case 0x3B: case 0x3A: case 0x7A: t.MaxLen = 4; break; // INT4, REAL, SMALLDATETIME, SMALLMONEY
                case 0x3D: case 0x3E: case 0x3C: case 0x7F: t.MaxLen = 8; break; // DATETIME, FLT8, MONEY, INT8
                case 0x1F: t.MaxLen = 0; break; // NULL
                case 0x26: case 0x68: case 0x6D: case 0x6F: case 0x6E: case 0x24: t.MaxLen = r.U8(); break;
                case 0x6A: case 0x6C: case 0x37: case 0x3F: t.MaxLen = r.U8(); t.Prec = r.U8(); t.Scale = r.U8(); break;
                case 0x28: t.MaxLen = 3; break; // DATE
                case 0x29: case 0x2A: case 0x2B: t.Scale = r.U8(); break; // TIME, DATETIME2, DATETIMEOFFSET
                case 0xA7: case 0xAF: case 0xE7: case 0xEF: t.MaxLen = r.U16(); t.Coll = r.Bytes(5); break;
                case 0xA5: case 0xAD: t.MaxLen = r.U16(); break;
                case 0x23: case 0x63: t.MaxLen = r.I32(); t.Coll = r.Bytes(5); break;
                case 0x22: t.MaxLen = r.I32(); break;
                // Only the schema-present byte is read, so an XML type bound to a schema
                // collection is not parsed the way SQL Server sends it.
                case 0xF1: r.U8(); break; // XML without schema
                // Types not listed here, such as sql_variant, CLR user-defined types and
                // table-valued parameters, throw, whereas SQL Server accepts them.
                default: throw new NotSupportedException("TDS type 0x" + t.Id.ToString("X2"));
            }
            return t;
        }

        public void Write(TdsWriter w)
        {
            w.U8(Id);
            switch (Id)
            {
                case 0x26: case 0x68: case 0x6D: case 0x6F: case 0x24: w.U8(MaxLen); break;
                case 0x6A: w.U8(MaxLen); w.U8(Prec); w.U8(Scale); break;
                case 0xE7: case 0xA7: case 0xEF: case 0xAF: w.U16(MaxLen); w.Raw(Coll ?? TdsWriter.Collation); break;
                case 0xA5: case 0xAD: w.U16(MaxLen); break;
                default: throw new NotSupportedException("write TDS type 0x" + Id.ToString("X2"));
            }
        }

        /// <summary>The type used to send back a value of a type the client declared (output parameters).</summary>
        public TdsType Nullable()
        {
            // Output values come back in a different type from the one declared. The date and time
            // types and smalldatetime become datetime. Money types become decimal(19,4). Text,
            // ntext and xml become nvarchar(max), and image becomes varbinary(max). SQL Server
            // instead returns the declared type.
            switch (Id)
            {
                case 0x30: return Int(1);
                case 0x34: return Int(2);
                case 0x38: return Int(4);
                case 0x7F: return Int(8);
                case 0x32: return Bit();
                case 0x3B: return Float(4);
                case 0x3E: return Float(8);
                case 0x3A: case 0x3D: case 0x28: case 0x2A: case 0x2B: case 0x29: return DateTime();
                case 0x3C: case 0x7A: case 0x6E: return Decimal(19, 4);
                case 0x37: case 0x3F: case 0x6C: case 0x6A: return Decimal(Prec, Scale);
                case 0x23: case 0x63: case 0x27: case 0x2F: case 0xF1: return NVarChar(-1);
                case 0x22: return VarBinary(-1);
                case 0xA7: case 0xAF: return new TdsType { Id = Id, MaxLen = MaxLen, Coll = Coll };
                default: return this;
            }
        }

        // ---- values
        static readonly System.DateTime Base = new System.DateTime(1900, 1, 1);

        public object ReadValue(TdsReader r)
        {
            switch (Id)
            {
                case 0x1F: return null;
                case 0x30: return r.U8();
                case 0x32: return r.U8() != 0;
                case 0x34: return (short)r.U16();
                case 0x38: return r.I32();
                case 0x7F: return r.I64();
                case 0x3B: return (double)BitConverter.ToSingle(r.Bytes(4), 0);
                case 0x3E: return BitConverter.ToDouble(r.Bytes(8), 0);
                case 0x3D: return DateTimeFrom(r, 8);
                case 0x3A: return DateTimeFrom(r, 4);
                case 0x3C: return MoneyFrom(r, 8);
                case 0x7A: return MoneyFrom(r, 4);
            }
            if (Plp) { var b = r.Plp(); return b == null ? null : IsBinary ? b : Decode(b); }
            if (Id == 0x23 || Id == 0x63 || Id == 0x22)
            {
                int n = r.I32(); if (n == -1) return null;
                var b = r.Bytes(n); return Id == 0x22 ? b : Decode(b);
            }
            if (Id == 0xA7 || Id == 0xAF || Id == 0xE7 || Id == 0xEF || Id == 0xA5 || Id == 0xAD)
            {
                int n = r.U16(); if (n == 0xFFFF) return null;
                var b = r.Bytes(n); return IsBinary ? b : Decode(b);
            }
            int len = r.U8();
            if (len == 0) return null;
            switch (Id)
            {
                case 0x26: return len == 1 ? r.U8() : len == 2 ? (short)r.U16() : len == 4 ? r.I32() : (object)r.I64();
                case 0x68: return r.U8() != 0;
                case 0x6D: return len == 4 ? (double)BitConverter.ToSingle(r.Bytes(4), 0) : BitConverter.ToDouble(r.Bytes(8), 0);
                case 0x6F: return DateTimeFrom(r, len);
                case 0x6E: return MoneyFrom(r, len);
                case 0x24: return new System.Guid(r.Bytes(16));
                case 0x6A: case 0x6C: case 0x37: case 0x3F:
                    {
                        bool pos = r.U8() == 1; var mag = r.Bytes(len - 1);
                        var bi = new System.Numerics.BigInteger(mag, isUnsigned: true);
                        var d = (decimal)bi / (decimal)Math.Pow(10, Scale); return pos ? d : -d;
                    }
                case 0x28: return DateFrom(r.Bytes(3), 0);
                case 0x29: return TimeFrom(r.Bytes(len), len);
                case 0x2A: { var b = r.Bytes(len); return DateFrom(b, len - 3).Add(TimeFrom(b, len - 3)); }
                case 0x2B: { var b = r.Bytes(len); return DateFrom(b, len - 5).Add(TimeFrom(b, len - 5)); }
            }
            r.P += len; return null;
        }

        /// <summary>
        /// Non-Unicode strings are decoded as Latin-1 whatever collation the type carries, whereas
        /// SQL Server uses the code page of the value's collation.
        /// </summary>
        string Decode(byte[] b) => IsUnicode ? Encoding.Unicode.GetString(b) : Encoding.Latin1.GetString(b);
        static object MoneyFrom(TdsReader r, int len) =>
            len == 4 ? r.I32() / 10000m : (((long)r.I32() << 32) | (uint)r.I32()) / 10000m;
        static object DateTimeFrom(TdsReader r, int len)
        {
            if (len == 4) { int d = r.U16(), m = r.U16(); return Base.AddDays(d).AddMinutes(m); }
            int days = r.I32(); uint ticks = (uint)r.I32();
            return Base.AddDays(days).AddMilliseconds(Math.Round(ticks * 10 / 3.0));
        }
        static System.DateTime DateFrom(byte[] b, int o) => new System.DateTime(1, 1, 1).AddDays(b[o] | (b[o + 1] << 8) | (b[o + 2] << 16));
        TimeSpan TimeFrom(byte[] b, int n)
        {
            long v = 0; for (int i = n - 1; i >= 0; i--) v = (v << 8) | b[i];
            for (int i = Scale; i < 7; i++) v *= 10;
            return new TimeSpan(v);
        }

        public void WriteValue(TdsWriter w, object v)
        {
            if (v is DBNull) v = null;
            if (Plp)
            {
                if (v == null) { w.I64(-1); return; }
                var b = IsBinary ? ToBytes(v) : Encode(v);
                w.I64(b.Length); if (b.Length > 0) { w.I32(b.Length); w.Raw(b); } w.I32(0); return;
            }
            if (Id == 0xE7 || Id == 0xA7 || Id == 0xEF || Id == 0xAF || Id == 0xA5 || Id == 0xAD)
            {
                if (v == null) { w.U16(0xFFFF); return; }
                var b = IsBinary ? ToBytes(v) : Encode(v);
                if (b.Length > MaxLen) Array.Resize(ref b, MaxLen & ~1);
                if (Id == 0xEF || Id == 0xAF || Id == 0xAD) { var p = new byte[MaxLen]; if (!IsBinary) for (int i = 0; i < p.Length; i++) p[i] = (byte)(IsUnicode && i % 2 == 1 ? 0 : 32); Buffer.BlockCopy(b, 0, p, 0, b.Length); b = p; }
                w.U16(b.Length); w.Raw(b); return;
            }
            if (v == null) { w.U8(0); return; }
            switch (Id)
            {
                case 0x26:
                    w.U8(MaxLen);
                    long l = v is bool bb ? (bb ? 1 : 0) : v is string sv ? long.Parse(sv.Trim()) : Convert.ToInt64(v is ulong u ? (long)u : v);
                    if (MaxLen == 1) w.U8((byte)l); else if (MaxLen == 2) w.U16((short)l); else if (MaxLen == 4) w.I32((int)l); else w.I64(l);
                    return;
                case 0x68: w.U8(1); w.U8(ToBool(v) ? 1 : 0); return;
                case 0x6D:
                    w.U8(MaxLen);
                    if (MaxLen == 4) w.Raw(BitConverter.GetBytes(Convert.ToSingle(v))); else w.Raw(BitConverter.GetBytes(Convert.ToDouble(v)));
                    return;
                case 0x6F:
                    {
                        var d = v is DateOnly dd ? dd.ToDateTime(TimeOnly.MinValue) : v is string ds ? System.DateTime.Parse(ds) : Convert.ToDateTime(v);
                        int days = (int)Math.Floor((d - Base).TotalDays);
                        long ticks = (long)Math.Round((d - Base.AddDays(days)).TotalMilliseconds * 0.3);
                        if (ticks >= 25920000) { days++; ticks = 0; }
                        w.U8(8); w.I32(days); w.I32((int)ticks); return;
                    }
                case 0x24:
                    w.U8(16); w.Raw((v is System.Guid g ? g : System.Guid.Parse(Convert.ToString(v))).ToByteArray()); return;
                case 0x6A:
                    {
                        decimal d = Convert.ToDecimal(v);
                        var bi = new System.Numerics.BigInteger(Math.Round(Math.Abs(d), Scale) * (decimal)Math.Pow(10, Scale));
                        var mag = new byte[16]; var raw = bi.ToByteArray(isUnsigned: true); Buffer.BlockCopy(raw, 0, mag, 0, Math.Min(16, raw.Length));
                        w.U8(17); w.U8(d < 0 ? 0 : 1); w.Raw(mag); return;
                    }
            }
            throw new NotSupportedException("value of TDS type 0x" + Id.ToString("X2"));
        }

        static bool ToBool(object v) => v is string s ? (s == "1" || s.Equals("true", StringComparison.OrdinalIgnoreCase) || s == "Y") : Convert.ToBoolean(v);
        byte[] Encode(object v)
        {
            string s = v is System.Guid g ? g.ToString("D").ToUpperInvariant() : v is System.DateTime d ? d.ToString("yyyy-MM-dd HH:mm:ss.fff")
                : v is byte[] b ? Encoding.UTF8.GetString(b) : Convert.ToString(v, System.Globalization.CultureInfo.InvariantCulture);
            return IsUnicode ? Encoding.Unicode.GetBytes(s) : Encoding.Latin1.GetBytes(s);
        }
        static byte[] ToBytes(object v) => v is byte[] b ? b : v is System.Guid g ? g.ToByteArray() : Encoding.UTF8.GetBytes(Convert.ToString(v));
    }
}
