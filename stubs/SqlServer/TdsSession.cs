// Stand-in: TDS protocol side of the SQL Server stand-in (one session per client connection; with MARS the
// client multiplexes its sessions over the connection with SMP headers, each session keeping its own TDS message).
using System;
using System.Collections.Generic;
using System.IO;
using System.Net.Sockets;
using System.Text;

namespace SqlServerStandIn
{
    /// <summary>
    /// Reads TDS packets from one client, gathers them per MARS session into whole messages, and
    /// answers each message with a reply built in a TdsWriter. The reply is sent in 4096-byte
    /// packets, framed in SMP when the message came over MARS. Pre-login, login, SQL batches,
    /// sp_executesql calls and transaction requests are handled through the Engine. Other RPC
    /// procedures and unknown packet types get an error instead of running, unlike SQL Server.
    /// </summary>
    internal sealed class TdsSession
    {
        private const byte PacketSqlBatch = 0x01, PacketRpc = 0x03, PacketReply = 0x04, PacketAttention = 0x06;
        private const byte PacketTransaction = 0x0E, PacketLogin7 = 0x10, PacketPrelogin = 0x12;
        private const int OutPacketSize = 4096;
        private const byte SmpId = 0x53, SmpSyn = 0x01, SmpFin = 0x04, SmpData = 0x08, SmpAck = 0x02;
        private const uint SmpWindow = 4;

        /// <summary>A MARS session (SMP), or the connection itself (Id -1) without MARS.</summary>
        private sealed class Smp
        {
            public int Id = -1;
            public uint Sequence, Highwater = SmpWindow;
            public readonly MemoryStream Message = new MemoryStream();
        }

        private readonly TcpClient m_Client;
        private readonly NetworkStream m_Stream;
        private readonly Engine m_Engine = new Engine();
        private readonly Dictionary<int, Smp> m_Sessions = new Dictionary<int, Smp> { { -1, new Smp() } };
        private long m_TransactionId;

        public TdsSession(TcpClient client)
        {
            m_Client = client;
            m_Stream = client.GetStream();
            m_Engine.Kill = () => m_Client.Close();
        }

        public void Run()
        {
            try
            {
                var header = new byte[8];
                while (true)
                {
                    Smp session;
                    byte[] body = ReadPacket(header, out session);
                    if (body == null) break;
                    session.Message.Write(body, 0, body.Length);
                    if ((header[1] & 0x01) == 0)
                    {
                        // Not the message's last packet: a MARS client sends on only within the window.
                        if (session.Id >= 0) WriteSmp(session, SmpAck, 0);
                        continue;
                    }
                    byte type = header[0];
                    byte[] message = session.Message.ToArray();
                    session.Message.SetLength(0);
                    var w = new TdsWriter();
                    switch (type)
                    {
                        case PacketPrelogin: WritePrelogin(w); break;
                        case PacketLogin7: Login(message, w); break;
                        case PacketSqlBatch: SqlBatch(message, w); break;
                        case PacketRpc: Rpc(message, w); break;
                        case PacketTransaction: TransactionRequest(message, w); break;
                        case PacketAttention: w.Done(TdsWriter.TokenDone, 0x20, 0, 0); break;
                        default: w.Error(50000, 16, "Unsupported TDS packet type " + type); w.Done(TdsWriter.TokenDone, 0x02, 0, 0); break;
                    }
                    Send(w.ToArray(), session);
                }
            }
            catch (IOException) { }
            catch (Exception ex) { Console.Error.WriteLine(ex); }
            finally
            {
                m_Engine.Dispose();
                m_Client.Close();
            }
        }

        /// <summary>
        /// Reads the next TDS packet (its header into header) and the session it is for. A MARS client puts
        /// a 16-byte SMP header (0x53, flags, session id, length, sequence number, window) before each packet
        /// it sends; its SYN opens a session, FIN closes it and ACK moves its receive window, which the stand-in,
        /// writing each reply whole, does not wait for.
        /// </summary>
        private byte[] ReadPacket(byte[] header, out Smp session)
        {
            while (true)
            {
                session = m_Sessions[-1];
                if (!ReadExactly(header, 8)) return null;
                if (header[0] == SmpId)
                {
                    var smp = new byte[8];
                    if (!ReadExactly(smp, 8)) return null;
                    int id = BitConverter.ToUInt16(header, 2);
                    if (header[1] == SmpSyn) m_Sessions[id] = new Smp { Id = id };
                    if (header[1] == SmpFin) m_Sessions.Remove(id);
                    if (header[1] != SmpData) continue;
                    session = m_Sessions[id];
                    session.Highwater = BitConverter.ToUInt32(smp, 0) + SmpWindow;
                    if (!ReadExactly(header, 8)) return null;
                }
                var body = new byte[((header[2] << 8) | header[3]) - 8];
                return ReadExactly(body, body.Length) ? body : null;
            }
        }

        private void WriteSmp(Smp session, byte flags, int length)
        {
            var header = new byte[16];
            header[0] = SmpId;
            header[1] = flags;
            BitConverter.GetBytes((ushort)session.Id).CopyTo(header, 2);
            BitConverter.GetBytes(16 + length).CopyTo(header, 4);
            BitConverter.GetBytes(flags == SmpData ? ++session.Sequence : session.Sequence).CopyTo(header, 8);
            BitConverter.GetBytes(session.Highwater).CopyTo(header, 12);
            m_Stream.Write(header, 0, 16);
        }

        private bool ReadExactly(byte[] buffer, int count)
        {
            int read = 0;
            while (read < count)
            {
                int n = m_Stream.Read(buffer, read, count - read);
                if (n <= 0) return false;
                read += n;
            }
            return true;
        }

        private void Send(byte[] data, Smp session)
        {
            int offset = 0;
            byte packetId = 1;
            do
            {
                int chunk = Math.Min(OutPacketSize - 8, data.Length - offset);
                bool last = offset + chunk >= data.Length;
                var packet = new byte[chunk + 8];
                packet[0] = PacketReply;
                packet[1] = (byte)(last ? 1 : 0);
                packet[2] = (byte)((chunk + 8) >> 8);
                packet[3] = (byte)(chunk + 8);
                packet[6] = packetId++;
                Buffer.BlockCopy(data, offset, packet, 8, chunk);
                if (session.Id >= 0) WriteSmp(session, SmpData, packet.Length);
                m_Stream.Write(packet, 0, packet.Length);
                offset += chunk;
            } while (offset < data.Length);
            m_Stream.Flush();
        }

        private static void WritePrelogin(TdsWriter w)
        {
            // Options: VERSION, ENCRYPTION (not supported), INSTOPT, THREADID, MARS (on: the client uses it when it asks), terminator.
            byte[][] values =
            {
                new byte[] { 11, 0, 0x08, 0x34, 0, 0 },
                new byte[] { 2 },
                new byte[] { 0 },
                new byte[] { 0, 0, 0, 0 },
                new byte[] { 1 },
            };
            byte[] tokens = { 0, 1, 2, 3, 4 };
            int offset = values.Length * 5 + 1;
            foreach (int i in new[] { 0, 1, 2, 3, 4 })
            {
                w.Byte(tokens[i]);
                w.Byte((byte)(offset >> 8)); w.Byte((byte)offset);
                w.Byte((byte)(values[i].Length >> 8)); w.Byte((byte)values[i].Length);
                offset += values[i].Length;
            }
            w.Byte(0xFF);
            foreach (byte[] v in values) w.Bytes(v);
        }

        private void Login(byte[] m, TdsWriter w)
        {
            // Only the database name is read from LOGIN7: user name and password are never
            // checked, so any login succeeds when the database opens, whereas SQL Server
            // authenticates the login.
            int dbOffset = BitConverter.ToUInt16(m, 68), dbLength = BitConverter.ToUInt16(m, 70);
            string database = dbLength > 0 ? Encoding.Unicode.GetString(m, dbOffset, dbLength * 2) : "master";
            string error = m_Engine.Use(database);
            if (error != null)
            {
                w.Error(4060, 11, "Cannot open database \"" + database + "\" requested by the login. The login failed.");
                w.Done(TdsWriter.TokenDone, 0x02, 0, 0);
                return;
            }

            w.EnvChange(1, m_Engine.CurrentCatalog, "master");
            w.Byte(0xE3); w.UShort(8); w.Byte(7); w.Byte(5); w.Bytes(TdsWriter.Collation); w.Byte(0);
            // The packet size is always reported as 4096 whatever the client asked for, while SQL
            // Server grants a requested size within its limits.
            w.EnvChange(4, "4096", "4096");
            // LOGINACK: interface SQL, TDS 7.4, program name, server version 11.0.2100.
            byte[] name = Encoding.Unicode.GetBytes("Microsoft SQL Server");
            w.Byte(0xAD); w.UShort((ushort)(1 + 4 + 1 + name.Length + 4));
            w.Byte(1); w.Bytes(new byte[] { 0x74, 0, 0, 4 });
            w.Byte((byte)(name.Length / 2)); w.Bytes(name);
            w.Bytes(new byte[] { 11, 0, 0x08, 0x34 });
            w.Done(TdsWriter.TokenDone, 0, 0, 0);
        }

        private static int SkipAllHeaders(byte[] m)
        {
            return BitConverter.ToInt32(m, 0);
        }

        private void SqlBatch(byte[] m, TdsWriter w)
        {
            int start = SkipAllHeaders(m);
            string sql = Encoding.Unicode.GetString(m, start, m.Length - start);
            m_Engine.ExecuteBatch(sql, new Dictionary<string, object>(), w, false);
        }

        private void Rpc(byte[] m, TdsWriter w)
        {
            var r = new TdsReader(m, SkipAllHeaders(m));
            ushort nameLength = r.UShort();
            string proc = nameLength == 0xFFFF ? "#" + r.UShort() : r.Unicode(nameLength);
            r.UShort();
            var values = new List<KeyValuePair<string, object>>();
            while (r.Position < m.Length)
            {
                string name = r.Unicode(r.Byte());
                // The parameter status flags are skipped, so output parameters never come back,
                // unlike SQL Server, which returns their values after the call.
                r.Byte();
                values.Add(new KeyValuePair<string, object>(name, r.TypedValue()));
            }

            if (proc == "#10" || proc.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase))
            {
                var parameters = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);
                for (int i = 2; i < values.Count; i++) parameters[values[i].Key] = values[i].Value;
                m_Engine.ExecuteBatch(Convert.ToString(values[0].Value), parameters, w, true);
            }
            else
            {
                w.Error(2812, 16, "Could not find stored procedure '" + proc + "'.");
                w.Done(TdsWriter.TokenDoneProc, 0x02, 0, 0);
            }
        }

        private void TransactionRequest(byte[] m, TdsWriter w)
        {
            var r = new TdsReader(m, SkipAllHeaders(m));
            ushort request = r.UShort();
            byte[] descriptor = BitConverter.GetBytes(m_TransactionId);
            switch (request)
            {
                case 5: // begin
                    // The isolation level and name that follow the request type are not read, so a
                    // requested isolation level has no effect here, while SQL Server applies it.
                    m_Engine.BeginTransaction();
                    descriptor = BitConverter.GetBytes(++m_TransactionId);
                    w.Byte(0xE3); w.UShort(11); w.Byte(8); w.Byte(8); w.Bytes(descriptor); w.Byte(0);
                    break;
                case 1: // propagate: without a descriptor it leaves a distributed transaction
                    if (r.UShort() == 0) break;
                    goto default;
                case 7: // commit
                case 8: // rollback
                    if (request == 7) m_Engine.Commit(); else m_Engine.Rollback();
                    w.Byte(0xE3); w.UShort(11); w.Byte((byte)(request == 7 ? 9 : 10)); w.Byte(0); w.Byte(8); w.Bytes(descriptor);
                    break;
                default:
                    w.Error(8525, 16, "Distributed transactions are not supported by this server.");
                    w.Done(TdsWriter.TokenDone, 0x02, 0, 0);
                    return;
            }
            w.Done(TdsWriter.TokenDone, 0, 0, 0);
        }
    }

    /// <summary>Reads the parameter values of an RPC request.</summary>
    internal sealed class TdsReader
    {
        private readonly byte[] m_Data;
        public int Position;

        public TdsReader(byte[] data, int position)
        {
            m_Data = data;
            Position = position;
        }

        public byte Byte() { return m_Data[Position++]; }
        public ushort UShort() { ushort v = BitConverter.ToUInt16(m_Data, Position); Position += 2; return v; }
        public int Int() { int v = BitConverter.ToInt32(m_Data, Position); Position += 4; return v; }
        public byte[] Bytes(int n) { var b = new byte[n]; Buffer.BlockCopy(m_Data, Position, b, 0, n); Position += n; return b; }
        public string Unicode(int chars) { string s = Encoding.Unicode.GetString(m_Data, Position, chars * 2); Position += chars * 2; return s; }

        private static long Le(byte[] b)
        {
            long v = 0;
            for (int i = b.Length - 1; i >= 0; i--) v = (v << 8) | b[i];
            return v;
        }

        private static DateTime FromDays(byte[] b, int offset)
        {
            return new DateTime(1, 1, 1).AddDays(b[offset] | (b[offset + 1] << 8) | (b[offset + 2] << 16));
        }

        public object TypedValue()
        {
            byte type = Byte();
            switch (type)
            {
                case 0x26: case 0x68: case 0x6D: case 0x6E: case 0x6F: case 0x24:
                    {
                        Byte();
                        int len = Byte();
                        if (len == 0) return DBNull.Value;
                        byte[] b = Bytes(len);
                        switch (type)
                        {
                            case 0x26: return len == 1 ? (object)b[0] : len == 2 ? (object)BitConverter.ToInt16(b, 0) : len == 4 ? (object)BitConverter.ToInt32(b, 0) : BitConverter.ToInt64(b, 0);
                            case 0x68: return b[0] != 0;
                            case 0x6D: return len == 4 ? (double)BitConverter.ToSingle(b, 0) : BitConverter.ToDouble(b, 0);
                            case 0x6E: return len == 4 ? BitConverter.ToInt32(b, 0) / 10000m : (((long)BitConverter.ToInt32(b, 0) << 32) | BitConverter.ToUInt32(b, 4)) / 10000m;
                            case 0x6F:
                                if (len == 4) return new DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(b, 0)).AddMinutes(BitConverter.ToUInt16(b, 2));
                                return new DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(b, 0)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(b, 4) / 0.3));
                            default: return new Guid(b);
                        }
                    }
                case 0x6A: case 0x6C:
                    {
                        Byte(); Byte(); byte scale = Byte();
                        int len = Byte();
                        if (len == 0) return DBNull.Value;
                        byte sign = Byte();
                        byte[] b = Bytes(len - 1);
                        var bits = new int[4];
                        for (int i = 0; i < Math.Min(3, b.Length / 4); i++) bits[i] = BitConverter.ToInt32(b, i * 4);
                        return new decimal(bits[0], bits[1], bits[2], sign == 0, scale);
                    }
                case 0x28:
                    {
                        int len = Byte();
                        return len == 0 ? (object)DBNull.Value : FromDays(Bytes(3), 0);
                    }
                case 0x29: case 0x2A: case 0x2B:
                    {
                        byte scale = Byte();
                        int len = Byte();
                        if (len == 0) return DBNull.Value;
                        byte[] b = Bytes(len);
                        int timeLength = scale <= 2 ? 3 : scale <= 4 ? 4 : 5;
                        long units = Le(SubArray(b, 0, timeLength));
                        for (int i = scale; i < 7; i++) units *= 10;
                        var time = new TimeSpan(units);
                        if (type == 0x29) return time;
                        // For datetimeoffset (0x2B) the trailing offset bytes are not read, so the
                        // value comes back as a DateTime without its offset; SQL Server keeps the
                        // offset.
                        return FromDays(b, timeLength).Add(time);
                    }
                case 0xE7: case 0xA7: case 0xEF: case 0xAF: case 0xA5: case 0xAD:
                    {
                        ushort max = UShort();
                        bool text = type != 0xA5 && type != 0xAD;
                        if (text) Bytes(5);
                        byte[] b;
                        if (max == 0xFFFF) b = Plp();
                        else
                        {
                            ushort len = UShort();
                            b = len == 0xFFFF ? null : Bytes(len);
                        }
                        if (b == null) return DBNull.Value;
                        if (!text) return b;
                        // Varchar and text values are always decoded as code page 1252 because the
                        // five collation bytes are skipped; SQL Server uses the code page of the
                        // parameter's collation.
                        return type == 0xE7 || type == 0xEF ? Encoding.Unicode.GetString(b) : Encoding.GetEncoding(1252).GetString(b);
                    }
                case 0x63: case 0x23: case 0x22:
                    {
                        Int();
                        if (type != 0x22) Bytes(5);
                        int len = Int();
                        if (len == -1) return DBNull.Value;
                        byte[] b = Bytes(len);
                        return type == 0x22 ? (object)b : type == 0x63 ? Encoding.Unicode.GetString(b) : Encoding.GetEncoding(1252).GetString(b);
                    }
                default:
                    throw new NotSupportedException("Unsupported parameter type 0x" + type.ToString("X2"));
            }
        }

        private static byte[] SubArray(byte[] b, int offset, int count)
        {
            var r = new byte[count];
            Buffer.BlockCopy(b, offset, r, 0, count);
            return r;
        }

        private byte[] Plp()
        {
            ulong total = BitConverter.ToUInt64(m_Data, Position);
            Position += 8;
            if (total == ulong.MaxValue) return null;
            var ms = new MemoryStream();
            while (true)
            {
                int chunk = Int();
                if (chunk == 0) break;
                ms.Write(m_Data, Position, chunk);
                Position += chunk;
            }
            return ms.ToArray();
        }
    }
}
