// A stand-in for SQL Server. It answers the web app's SqlClient over TDS (no TLS) on 127.0.0.1 and
// hands each statement on to MariaDB through MySqlConnector, one MariaDB connection per client
// connection, logged in with the user, password and database of the client's LOGIN7:
//   EXEC @RETURN_VALUE = [dbo].[X] @A = @p0, @B = @p1   ->  CALL X(@p0, @p1)   (@RETURN_VALUE = 0)
//   other statements: [dbo].[T] -> T, [x] -> `x`, parameters bound by name.
// Results come back with the column names and types MariaDB gave; MariaDB errors as ERROR tokens.
// Settings: QUATERA_SQL_PORT (default 1433), QUATERA_MARIADB (default "Server=127.0.0.1;Port=3306").
using System.Globalization;
using System.Net;
using System.Net.Sockets;
using System.Numerics;
using System.Text;
using System.Text.RegularExpressions;
using MySqlConnector;

// Answers SqlClient where a SQL Server would, but with less behind it: procedure RPCs are taken
// only as sp_executesql, return values and output parameters are not the procedure's own, errors
// carry MariaDB numbers, and result columns lose their real nullability.
Encoding.RegisterProvider(CodePagesEncodingProvider.Instance);
int port = int.Parse(Environment.GetEnvironmentVariable("QUATERA_SQL_PORT") ?? "1433");
string maria = Environment.GetEnvironmentVariable("QUATERA_MARIADB") ?? "Server=127.0.0.1;Port=3306";
var listener = new TcpListener(IPAddress.Loopback, port);
listener.Start();
Console.WriteLine($"SQL Server stand-in listening on 127.0.0.1:{port}, handing on to MariaDB at {maria}");
while (true)
{
    var client = await listener.AcceptTcpClientAsync();
    new Thread(new Session(client, maria).Run).Start();
}

class Session(TcpClient client, string maria)
{
    readonly NetworkStream s = client.GetStream();
    readonly MemoryStream o = new();
    MySqlConnection db;
    int packetSize = 4096;
    // SQL_Latin1_General_CP1_CI_AS: varchar parameters arrive in code page 1252.
    static readonly byte[] Collation = [0x09, 0x04, 0xD0, 0x00, 0x34];
    static readonly Encoding Ansi = Encoding.GetEncoding(1252);

    public void Run()
    {
        client.NoDelay = true;
        try
        {
            while (true)
            {
                var (type, p) = Read();
                try
                {
                    switch (type)
                    {
                        case 18: PreLogin(); break;
                        case 16: if (!Login(p)) { Send(); return; } break;
                        case 1: Batch(p); break;
                        case 3: Rpc(p); break;
                        case 6: Done(0xFD, 0x20, 0); break; // attention (SqlClient sends it once the answer is in): acknowledge it
                        default: throw new NotSupportedException($"TDS message type {type}");
                    }
                }
                catch (Exception e) when (e is not IOException)
                {
                    Console.Error.WriteLine($"SqlServer stand-in: {e.Message}");
                    o.SetLength(0);
                    Error(50000, e.Message);
                    Done(0xFD, 2, 0);
                }
                Send();
            }
        }
        catch (Exception e) when (e is IOException or EndOfStreamException or ObjectDisposedException) { }
        catch (Exception e) { Console.Error.WriteLine($"SqlServer stand-in: {e}"); }
        finally { db?.Dispose(); client.Dispose(); }
    }

    // --- packets ---
    (int, byte[]) Read()
    {
        var data = new MemoryStream();
        var h = new byte[8];
        while (true)
        {
            s.ReadExactly(h);
            var b = new byte[(h[2] << 8 | h[3]) - 8];
            s.ReadExactly(b);
            data.Write(b); // status 0x08 (reset connection) is ignored
            if ((h[1] & 1) != 0) return (h[0], data.ToArray());
        }
    }

    void Send()
    {
        var d = o.ToArray();
        int pos = 0, max = packetSize - 8;
        byte id = 1;
        do
        {
            int n = Math.Min(max, d.Length - pos);
            s.Write([4, (byte)(pos + n == d.Length ? 1 : 0), (byte)((n + 8) >> 8), (byte)(n + 8), 0, 0x34, id++, 0]);
            s.Write(d, pos, n);
            pos += n;
        } while (pos < d.Length);
        o.SetLength(0);
    }

    // --- token writing ---
    void B(int v) => o.WriteByte((byte)v);
    void W16(int v) { B(v); B(v >> 8); }
    void W32(int v) { W16(v); W16(v >> 16); }
    void W64(long v) { W32((int)v); W32((int)(v >> 32)); }
    void BStr(string v) { B(v.Length); o.Write(Encoding.Unicode.GetBytes(v)); }
    void UsStr(string v) { W16(v.Length); o.Write(Encoding.Unicode.GetBytes(v)); }
    void Token(int type, Action body)
    {
        B(type);
        long at = o.Position;
        W16(0);
        body();
        long end = o.Position;
        o.Position = at;
        W16((int)(end - at - 2));
        o.Position = end;
    }
    void Done(int token, int status, long count) { B(token); W16(status); W16(0); W64(count); }
    void Error(int number, string message) =>
        Token(0xAA, () => { W32(number); B(1); B(16); UsStr(message); BStr("stand-in"); BStr(""); W32(1); });

    // --- login ---
    void PreLogin()
    {
        // VERSION, ENCRYPTION = not supported, INSTOPT, THREADID, MARS = off
        byte[] opts = [0, 6, 1, 1, 2, 1, 3, 0, 4, 1];
        int off = opts.Length / 2 * 5 + 1;
        for (int i = 0; i < opts.Length; i += 2)
        {
            B(opts[i]); B(off >> 8); B(off); B(0); B(opts[i + 1]);
            off += opts[i + 1];
        }
        B(0xFF);
        o.Write([10, 50, 0x06, 0x40, 0, 0, 2, 0, 0]);
    }

    bool Login(byte[] p)
    {
        int size = BitConverter.ToInt32(p, 8);
        string Str(int at) => Encoding.Unicode.GetString(p, U16(p, at), U16(p, at + 2) * 2);
        var pw = new byte[U16(p, 46) * 2];
        for (int i = 0; i < pw.Length; i++)
        {
            int b = p[U16(p, 44) + i] ^ 0xA5;
            pw[i] = (byte)(b << 4 | b >> 4);
        }
        string database = Str(68);
        try
        {
            db = new MySqlConnection(new MySqlConnectionStringBuilder(maria)
            {
                UserID = Str(40), Password = Encoding.Unicode.GetString(pw), Database = database,
                TreatTinyAsBoolean = false, GuidFormat = MySqlGuidFormat.None, Pooling = false,
            }.ConnectionString);
            db.Open();
            // SQL Server cuts a parameter value to its declared size; a non-strict session does too.
            new MySqlCommand("SET SESSION sql_mode = 'NO_ENGINE_SUBSTITUTION'", db).ExecuteNonQuery();
        }
        catch (Exception e)
        {
            Console.Error.WriteLine($"SqlServer stand-in: login to MariaDB failed: {e.Message}");
            Error(18456, $"Login failed for user '{Str(40)}': {e.Message}");
            Done(0xFD, 2, 0);
            return false;
        }
        if (size >= 512) packetSize = Math.Min(size, 32767);
        Token(0xE3, () => { B(1); BStr(database); BStr("master"); });
        Token(0xE3, () => { B(7); B(5); o.Write(Collation); B(0); });
        // TDS 7.4; server version 10.50.1600 (SQL Server 2008 R2, so LINQ to SQL knows DATE)
        Token(0xAD, () => { B(1); o.Write([0x74, 0, 0, 4]); BStr("Microsoft SQL Server"); o.Write([10, 50, 0x06, 0x40]); });
        Token(0xE3, () => { B(4); BStr(packetSize.ToString()); BStr(packetSize.ToString()); });
        Done(0xFD, 0, 0);
        return true;
    }

    static int U16(byte[] p, int at) => p[at] | p[at + 1] << 8;

    // --- requests ---
    void Batch(byte[] p)
    {
        int at = BitConverter.ToInt32(p, 0); // ALL_HEADERS
        string sql = Encoding.Unicode.GetString(p, at, p.Length - at);
        long n = Execute(Translate(sql, out _), [], 0xFD, out bool failed);
        Done(0xFD, failed ? 2 : n >= 0 ? 0x10 : 0, Math.Max(n, 0));
    }

    void Rpc(byte[] p)
    {
        int i = BitConverter.ToInt32(p, 0); // ALL_HEADERS
        // SqlClient runs every parameterised command as sp_executesql (procedure id 10).
        if (U16(p, i) != 0xFFFF || U16(p, i + 2) != 10) throw new NotSupportedException("RPC other than sp_executesql");
        i += 6; // procedure id, option flags
        var ps = new List<(string Name, int Status, object Value, int From, int To)>();
        while (i < p.Length && p[i] != 0xFF && p[i] != 0x80) // one RPC per request
        {
            string name = Encoding.Unicode.GetString(p, i + 1, p[i] * 2);
            i += 1 + p[i] * 2;
            int status = p[i++], from = i;
            object value = Value(p, ref i);
            ps.Add((name, status, value, from, i));
        }
        string sql = Translate((string)ps[0].Value, out string ret);
        long n = Execute(sql, ps.Skip(2).Select(x => (x.Name, x.Value)).ToList(), 0xFF, out bool failed);
        // The return status is always 0 here, where SQL Server sends the value the procedure
        // returned.
        B(0x79); W32(0); // RETURNSTATUS
        for (int k = 0; k < ps.Count && !failed; k++)
        {
            if ((ps[k].Status & 1) == 0) continue;
            B(0xAC); W16(k); BStr(ps[k].Name); B(1); W32(0); W16(1);
            // @RETURN_VALUE always comes back as 0 and every other output parameter as the value
            // the client sent, where SQL Server returns what the procedure set.
            if (ps[k].Name == ret) o.Write([0x26, 4, 4, 0, 0, 0, 0]); // int 0
            else o.Write(p, ps[k].From, ps[k].To - ps[k].From); // the value as sent
        }
        Done(0xFE, failed ? 2 : n >= 0 ? 0x10 : 0, Math.Max(n, 0));
    }

    // LINQ to SQL's T-SQL into MariaDB's: EXEC -> CALL, [brackets] -> `backticks`.
    static string Translate(string sql, out string ret)
    {
        var m = Regex.Match(sql, @"^\s*EXEC(?:UTE)?\s+(?:(@\w+)\s*=\s*)?(?:\[?\w+\]?\.)*\[?(\w+)\]?(.*)$", RegexOptions.Singleline | RegexOptions.IgnoreCase);
        ret = m.Success && m.Groups[1].Success ? m.Groups[1].Value : null;
        if (m.Success)
        {
            var args = m.Groups[3].Value.Split(',', StringSplitOptions.TrimEntries | StringSplitOptions.RemoveEmptyEntries)
                .Select(a => Regex.Replace(a, @"^@\w+\s*=\s*|\s+OUT(PUT)?$", "", RegexOptions.IgnoreCase));
            return $"CALL {m.Groups[2].Value}({string.Join(", ", args)})";
        }
        sql = Regex.Replace(sql, @"\[dbo\]\.\[(\w+)\]", "$1", RegexOptions.IgnoreCase);
        return Regex.Replace(sql, @"\[([^\]]*)\]", "`$1`");
    }

    // Runs the statement on MariaDB and writes its result sets; returns the rows affected (or -1).
    long Execute(string sql, List<(string, object)> binds, int doneToken, out bool failed)
    {
        failed = false;
        try
        {
            using var cmd = new MySqlCommand(sql, db);
            foreach (var (name, value) in binds) cmd.Parameters.AddWithValue(name, value);
            using var r = cmd.ExecuteReader();
            do
            {
                if (r.FieldCount == 0) continue;
                var kinds = ColMetadata(r);
                long rows = 0;
                for (; r.Read(); rows++)
                {
                    B(0xD1);
                    for (int c = 0; c < kinds.Length; c++) Cell(kinds[c], r.GetValue(c));
                }
                Done(doneToken, 0x11, rows);
            } while (r.NextResult());
            return r.RecordsAffected;
        }
        catch (Exception e)
        {
            Console.Error.WriteLine($"SqlServer stand-in: {e.Message} [{sql}]");
            // Error numbers are MariaDB's, such as 1062 for a duplicate key, where SQL Server
            // gives 2627 or 2601, so SqlException.Number checks written for SQL Server do not
            // match here.
            Error(e is MySqlException me ? me.Number : 50000, e.Message);
            failed = true;
            return -1;
        }
    }

    // Column kinds: i int, l bigint, f float, m decimal, d date, t datetime, s nvarchar, n ntext.
    (char Kind, int Scale)[] ColMetadata(MySqlDataReader r)
    {
        var schema = r.GetColumnSchema();
        var kinds = new (char, int)[r.FieldCount];
        B(0x81); W16(kinds.Length);
        for (int c = 0; c < kinds.Length; c++)
        {
            Type t = r.GetFieldType(c);
            int size = schema[c].ColumnSize ?? 0, scale = schema[c].NumericScale ?? 0;
            char k = t == typeof(int) || t == typeof(short) || t == typeof(sbyte) || t == typeof(byte) || t == typeof(ushort) ? 'i'
                : t == typeof(long) || t == typeof(uint) || t == typeof(ulong) ? 'l'
                : t == typeof(double) || t == typeof(float) ? 'f'
                : t == typeof(decimal) ? 'm'
                : t == typeof(DateTime) ? (r.GetDataTypeName(c).Equals("DATE", StringComparison.OrdinalIgnoreCase) ? 'd' : 't')
                : size is > 0 and <= 4000 ? 's' : 'n';
            kinds[c] = (k, scale);
            // Every column is flagged nullable whatever MariaDB allows, while SQL Server sets this
            // flag per column.
            W32(0); W16(1); // user type, flags: nullable
            switch (k)
            {
                case 'i': B(0x26); B(4); break;
                case 'l': B(0x26); B(8); break;
                case 'f': B(0x6D); B(8); break;
                case 'm': B(0x6A); B(17); B(Math.Clamp(schema[c].NumericPrecision ?? 38, 1, 38)); B(scale); break;
                case 'd': B(0x28); break;
                case 't': B(0x6F); B(8); break;
                case 's': B(0xE7); W16(size * 2); o.Write(Collation); break;
                case 'n': B(0x63); W32(int.MaxValue - 1); o.Write(Collation); B(1); UsStr("t"); break;
            }
            BStr(r.GetName(c));
        }
        return kinds;
    }

    void Cell((char Kind, int Scale) col, object v)
    {
        if (v is DBNull)
        {
            if (col.Kind == 's') W16(0xFFFF); else B(0);
            return;
        }
        switch (col.Kind)
        {
            case 'i': B(4); W32(Convert.ToInt32(v)); break;
            case 'l': B(8); W64(Convert.ToInt64(v)); break;
            case 'f': B(8); W64(BitConverter.DoubleToInt64Bits(Convert.ToDouble(v))); break;
            case 'm':
                var d = (decimal)v;
                int[] bits = decimal.GetBits(d);
                var mant = new BigInteger((uint)bits[2]) << 64 | new BigInteger((uint)bits[1]) << 32 | (uint)bits[0];
                int ds = bits[3] >> 16 & 0xFF;
                mant = col.Scale >= ds ? mant * BigInteger.Pow(10, col.Scale - ds) : mant / BigInteger.Pow(10, ds - col.Scale);
                var mb = new byte[16];
                mant.TryWriteBytes(mb, out _, isUnsigned: true);
                B(17); B(d < 0 ? 0 : 1); o.Write(mb);
                break;
            case 'd':
                int days = ((DateTime)v - DateTime.MinValue).Days;
                B(3); B(days); B(days >> 8); B(days >> 16);
                break;
            case 't':
                var dt = (DateTime)v;
                B(8); W32((dt.Date - new DateTime(1900, 1, 1)).Days);
                // Integer division cuts the time down to a 1/300 s step, while SQL Server rounds
                // datetime values to the nearest step.
                W32((int)Math.Min(dt.TimeOfDay.Ticks * 3 / 100000, 25919999)); // 1/300 s
                break;
            case 's':
                var sb = Encoding.Unicode.GetBytes(Convert.ToString(v, CultureInfo.InvariantCulture));
                W16(sb.Length); o.Write(sb);
                break;
            case 'n':
                var nb = Encoding.Unicode.GetBytes(Convert.ToString(v, CultureInfo.InvariantCulture));
                B(16); o.Write(new byte[24]); W32(nb.Length); o.Write(nb); // text pointer, timestamp, data
                break;
        }
    }

    // One RPC parameter: TYPE_INFO then value, as .NET value (DBNull for NULL).
    static object Value(byte[] p, ref int i)
    {
        int type = p[i++];
        switch (type)
        {
            case 0x26: case 0x68: case 0x6D: case 0x6F: // intN, bitN, floatN, datetimeN
            {
                int n = p[(i += 2) - 1];
                if (n == 0) return DBNull.Value;
                int at = i;
                i += n;
                return type switch
                {
                    0x26 => n == 1 ? p[at] : n == 2 ? BitConverter.ToInt16(p, at) : n == 4 ? BitConverter.ToInt32(p, at) : BitConverter.ToInt64(p, at),
                    0x68 => p[at] != 0,
                    0x6D => n == 4 ? BitConverter.ToSingle(p, at) : BitConverter.ToDouble(p, at),
                    _ => n == 4
                        ? new DateTime(1900, 1, 1).AddDays(U16(p, at)).AddMinutes(U16(p, at + 2))
                        : new DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(p, at)).AddTicks(BitConverter.ToUInt32(p, at + 4) * 100000L / 3),
                };
            }
            case 0x6A: case 0x6C: // decimal, numeric
            {
                byte scale = p[i + 2];
                int n = p[i + 3];
                i += 4;
                if (n == 0) return DBNull.Value;
                var m = new byte[16];
                Array.Copy(p, i + 1, m, 0, n - 1);
                var d = new decimal(BitConverter.ToInt32(m, 0), BitConverter.ToInt32(m, 4), BitConverter.ToInt32(m, 8), p[i] == 0, scale);
                i += n;
                return d;
            }
            case 0x28: case 0x2A: // date, datetime2
            {
                int scale = type == 0x2A ? p[i++] : 0, n = p[i++];
                if (n == 0) return DBNull.Value;
                long time = 0;
                for (int k = n - 4; k >= 0 && type == 0x2A; k--) time = time << 8 | p[i + k];
                i += n;
                int days = p[i - 3] | p[i - 2] << 8 | p[i - 1] << 16;
                return DateTime.MinValue.AddDays(days).AddTicks(time * (long)Math.Pow(10, 7 - scale));
            }
            case 0xE7: case 0xEF: case 0xA7: case 0xAF: // nvarchar, nchar, varchar, char
            {
                int max = U16(p, i);
                i += 7;
                byte[] data;
                if (max == 0xFFFF) // PLP
                {
                    long total = BitConverter.ToInt64(p, i);
                    i += 8;
                    if (total == -1) return DBNull.Value;
                    var ms = new MemoryStream();
                    for (int len; (len = BitConverter.ToInt32(p, i)) != 0; i += 4 + len) ms.Write(p, i + 4, len);
                    i += 4;
                    data = ms.ToArray();
                }
                else
                {
                    int n = U16(p, i);
                    i += 2;
                    if (n == 0xFFFF) return DBNull.Value;
                    data = p[i..(i += n)];
                }
                return (type == 0xE7 || type == 0xEF ? Encoding.Unicode : Ansi).GetString(data);
            }
            case 0x63: case 0x23: // ntext, text
            {
                int n = BitConverter.ToInt32(p, i + 9);
                i += 13;
                if (n == -1) return DBNull.Value;
                i += n;
                return (type == 0x63 ? Encoding.Unicode : Ansi).GetString(p, i - n, n);
            }
            default: throw new NotSupportedException($"parameter type 0x{type:X2}");
        }
    }
}
