// Stand-in: writes the TDS tokens of the SQL Server stand-in's replies.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text;

namespace SqlServerStandIn
{
    /// <summary>The SQL Server type a result column is sent as.</summary>
    internal enum ColumnKind { TinyInt, SmallInt, Int, BigInt, Bit, Float, Decimal, DateTime, DateTime2, Date, Time, NVarChar, VarBinary, Guid }

    internal sealed class ResultColumn
    {
        public string Name;
        public ColumnKind Kind;
        public byte Precision = 18, Scale = 4;
        public bool Long;
    }

    internal sealed class TdsWriter
    {
        public const byte TokenDone = 0xFD, TokenDoneProc = 0xFE, TokenDoneInProc = 0xFF;
        public static readonly byte[] Collation = { 0x09, 0x04, 0xD0, 0x00, 0x34 };

        private readonly MemoryStream m_Out = new MemoryStream();

        public byte[] ToArray() { return m_Out.ToArray(); }
        public void Byte(byte b) { m_Out.WriteByte(b); }
        public void Bytes(byte[] b) { m_Out.Write(b, 0, b.Length); }
        public void UShort(ushort v) { Bytes(BitConverter.GetBytes(v)); }
        public void Int(int v) { Bytes(BitConverter.GetBytes(v)); }
        public void Long(long v) { Bytes(BitConverter.GetBytes(v)); }

        public void BVarChar(string s)
        {
            Byte((byte)s.Length);
            Bytes(Encoding.Unicode.GetBytes(s));
        }

        public void EnvChange(byte type, string newValue, string oldValue)
        {
            Byte(0xE3);
            UShort((ushort)(3 + 2 * (newValue.Length + oldValue.Length)));
            Byte(type);
            BVarChar(newValue);
            BVarChar(oldValue);
        }

        public void Error(int number, byte severity, string message)
        {
            byte[] text = Encoding.Unicode.GetBytes(message);
            // The server name is always localhost, the state and line number are always 1 and the
            // procedure name is empty, where SQL Server sends its own name and each error's actual
            // state, procedure and line.
            byte[] server = Encoding.Unicode.GetBytes("localhost");
            Byte(0xAA);
            UShort((ushort)(4 + 1 + 1 + 2 + text.Length + 1 + server.Length + 1 + 4));
            Int(number);
            Byte(1);
            Byte(severity);
            UShort((ushort)(text.Length / 2)); Bytes(text);
            Byte((byte)(server.Length / 2)); Bytes(server);
            Byte(0);
            Int(1);
        }

        public void Done(byte token, ushort status, ushort command, long rowCount)
        {
            Byte(token);
            UShort(status);
            UShort(command);
            Long(rowCount);
        }

        public void ColumnMetadata(IList<ResultColumn> columns)
        {
            Byte(0x81);
            UShort((ushort)columns.Count);
            foreach (ResultColumn c in columns)
            {
                Int(0);
                // Every column carries the same fixed flags whatever its definition, where SQL
                // Server derives them from each column.
                UShort(0x0001 | 0x0008);
                switch (c.Kind)
                {
                    case ColumnKind.TinyInt: Byte(0x26); Byte(1); break;
                    case ColumnKind.SmallInt: Byte(0x26); Byte(2); break;
                    case ColumnKind.Int: Byte(0x26); Byte(4); break;
                    case ColumnKind.BigInt: Byte(0x26); Byte(8); break;
                    case ColumnKind.Bit: Byte(0x68); Byte(1); break;
                    case ColumnKind.Float: Byte(0x6D); Byte(8); break;
                    // Every decimal is declared as 17 bytes, and Value sends it as 17 bytes,
                    // whatever its precision, where SQL Server sizes decimal data from the
                    // precision.
                    case ColumnKind.Decimal: Byte(0x6A); Byte(17); Byte(c.Precision); Byte(c.Scale); break;
                    case ColumnKind.DateTime: Byte(0x6F); Byte(8); break;
                    // DateTime2 and Time columns are always declared with scale 7, where SQL
                    // Server declares each column's own scale.
                    case ColumnKind.DateTime2: Byte(0x2A); Byte(7); break;
                    case ColumnKind.Date: Byte(0x28); break;
                    case ColumnKind.Time: Byte(0x29); Byte(7); break;
                    case ColumnKind.Guid: Byte(0x24); Byte(16); break;
                    // Every nvarchar column gets the same fixed collation bytes, where SQL Server
                    // sends each column's own collation.
                    case ColumnKind.NVarChar: Byte(0xE7); UShort(c.Long ? (ushort)0xFFFF : (ushort)8000); Bytes(Collation); break;
                    case ColumnKind.VarBinary: Byte(0xA5); UShort(c.Long ? (ushort)0xFFFF : (ushort)8000); break;
                }
                BVarChar(c.Name ?? "");
            }
        }

        public void TableNames(IList<string> tables)
        {
            Byte(0xA4);
            UShort((ushort)tables.Sum(t => 3 + 2 * t.Length));
            foreach (string t in tables)
            {
                Byte(1);
                UShort((ushort)t.Length);
                Bytes(Encoding.Unicode.GetBytes(t));
            }
        }

        /// <summary>COLINFO: per column its table number (0: an expression) and key status.</summary>
        public void ColumnInfo(IList<Tuple<int, bool>> columns)
        {
            Byte(0xA5);
            UShort((ushort)(3 * columns.Count));
            for (int i = 0; i < columns.Count; i++)
            {
                Byte((byte)(i + 1));
                Byte((byte)columns[i].Item1);
                Byte((byte)((columns[i].Item1 == 0 ? 0x04 : 0) | (columns[i].Item2 ? 0x08 : 0)));
            }
        }

        public void Row(IList<ResultColumn> columns, object[] values)
        {
            Byte(0xD1);
            for (int i = 0; i < columns.Count; i++) Value(columns[i], values[i]);
        }

        private void Value(ResultColumn c, object v)
        {
            bool isNull = v == null || v is DBNull;
            switch (c.Kind)
            {
                case ColumnKind.TinyInt: case ColumnKind.SmallInt: case ColumnKind.Int: case ColumnKind.BigInt:
                    {
                        int size = c.Kind == ColumnKind.TinyInt ? 1 : c.Kind == ColumnKind.SmallInt ? 2 : c.Kind == ColumnKind.Int ? 4 : 8;
                        if (isNull) { Byte(0); return; }
                        Byte((byte)size);
                        byte[] b = BitConverter.GetBytes(Convert.ToInt64(v));
                        m_Out.Write(b, 0, size);
                        return;
                    }
                case ColumnKind.Bit:
                    if (isNull) { Byte(0); return; }
                    Byte(1); Byte((byte)(Convert.ToBoolean(v) ? 1 : 0));
                    return;
                case ColumnKind.Float:
                    if (isNull) { Byte(0); return; }
                    Byte(8); Bytes(BitConverter.GetBytes(Convert.ToDouble(v)));
                    return;
                case ColumnKind.Decimal:
                    {
                        if (isNull) { Byte(0); return; }
                        decimal d = Convert.ToDecimal(v);
                        decimal scaled = decimal.Truncate(Math.Round(Math.Abs(d), c.Scale) * Pow10(c.Scale));
                        int[] bits = decimal.GetBits(scaled);
                        Byte(17); Byte((byte)(d < 0 ? 0 : 1));
                        Int(bits[0]); Int(bits[1]); Int(bits[2]); Int(0);
                        return;
                    }
                case ColumnKind.DateTime:
                    {
                        if (isNull) { Byte(0); return; }
                        DateTime t = (DateTime)v;
                        var origin = new DateTime(1900, 1, 1);
                        int days = (int)Math.Floor((t - origin).TotalDays);
                        uint ticks = (uint)Math.Min(25919999, Math.Round((t - origin.AddDays(days)).TotalMilliseconds * 0.3));
                        Byte(8); Int(days); Bytes(BitConverter.GetBytes(ticks));
                        return;
                    }
                case ColumnKind.DateTime2:
                    {
                        if (isNull) { Byte(0); return; }
                        DateTime t = (DateTime)v;
                        byte[] time = BitConverter.GetBytes(t.TimeOfDay.Ticks);
                        int days = (int)(t.Date - DateTime.MinValue).TotalDays;
                        Byte(8); m_Out.Write(time, 0, 5); Byte((byte)days); Byte((byte)(days >> 8)); Byte((byte)(days >> 16));
                        return;
                    }
                case ColumnKind.Date:
                    {
                        if (isNull) { Byte(0); return; }
                        int days = (int)(((DateTime)v).Date - new DateTime(1, 1, 1)).TotalDays;
                        Byte(3); Byte((byte)days); Byte((byte)(days >> 8)); Byte((byte)(days >> 16));
                        return;
                    }
                case ColumnKind.Time:
                    {
                        if (isNull) { Byte(0); return; }
                        byte[] b = BitConverter.GetBytes(((TimeSpan)v).Ticks);
                        Byte(5); m_Out.Write(b, 0, 5);
                        return;
                    }
                case ColumnKind.Guid:
                    if (isNull) { Byte(0); return; }
                    Byte(16); Bytes(((Guid)v).ToByteArray());
                    return;
                default:
                    {
                        byte[] b = isNull ? null : c.Kind == ColumnKind.NVarChar ? Encoding.Unicode.GetBytes(Convert.ToString(v)) : (byte[])v;
                        if (c.Long)
                        {
                            if (b == null) { Long(-1); return; }
                            Long(b.Length);
                            if (b.Length > 0) { Int(b.Length); Bytes(b); }
                            Int(0);
                        }
                        else if (b == null) UShort(0xFFFF);
                        else { UShort((ushort)b.Length); Bytes(b); }
                        return;
                    }
            }
        }

        private static decimal Pow10(int n)
        {
            decimal r = 1;
            for (int i = 0; i < n; i++) r *= 10;
            return r;
        }
    }
}
