// Stand-in: mx-api.exe, the external scale driver process that Driver_Adapter's Driver starts
// ("mx-api.exe -p <port>", working folder <AppData>/MXAPI RunDir/<port>) and talks to over TCP.
// It listens on this machine's loopback address only and reads Driver_Adapter's binary instruction stream
// (every count and length a UInt64 little-endian; instruction = [n][metadata fields][payload length]
// [n][payload fields]; field = [len][UTF-8 name][len][value]). It holds no licence key: the
// licensing instruction that Driver_Adapter sends first on every connection is refused, and so is every
// instruction after it, since the driver is not licensed. It never reaches a scale. Each
// instruction received is written to mx-api.log in the working folder (the licensing value
// masked). It exits when its client disconnects.
using System;
using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Text;

namespace MXAPI
{
    internal static class Program
    {
        // The refusal, listed in Language/ENG/NewErrors.xml: classification 12 (driver non-recoverable error).
        private const string STR_CLASSIFICATION_NON_RECOVERABLE = "12";
        private const string STR_CODE_NOT_LICENSED = "200";

        private static int Main(string[] args)
        {
            int port = 0;
            for (int i = 0; i < args.Length - 1; i++)
            {
                if (args[i] == "-p")
                    int.TryParse(args[i + 1], out port);
            }
            if (port <= 0)
            {
                Console.Error.WriteLine("usage: mx-api -p <port>");
                return 1;
            }

            var listener = new TcpListener(IPAddress.Loopback, port);
            try
            {
                listener.Start();
            }
            catch (SocketException ex)
            {
                Console.Error.WriteLine("port {0}: {1}", port, ex.Message);
                return 2;
            }
            Console.WriteLine("mx-api stand-in listening on {0}:{1}", IPAddress.Loopback, port);

            using (TcpClient client = listener.AcceptTcpClient())
            using (NetworkStream stream = client.GetStream())
            using (var log = new StreamWriter("mx-api.log", true))
            {
                listener.Stop();
                var reader = new BinaryReader(stream);
                var writer = new BinaryWriter(stream);
                while (true)
                {
                    List<KeyValuePair<string, string>> metadata;
                    List<KeyValuePair<string, string>> payload;
                    try
                    {
                        metadata = ReadFields(reader, reader.ReadUInt64());
                        ulong payloadLength = reader.ReadUInt64();
                        payload = payloadLength > 0 ? ReadFields(reader, reader.ReadUInt64()) : new List<KeyValuePair<string, string>>();
                    }
                    catch (EndOfStreamException)
                    {
                        break; // the adapter closed the connection
                    }
                    catch (IOException)
                    {
                        break;
                    }

                    log.WriteLine("INSTRUCTION");
                    foreach (var field in metadata)
                        log.WriteLine("META {0}={1}", field.Key, field.Key == "appid" ? "********" : field.Value);
                    foreach (var field in payload)
                        log.WriteLine("FIELD {0}={1}", field.Key, field.Value);
                    log.WriteLine("REFUSED not licensed");
                    log.Flush();

                    // Response: [n][status fields][record count]; no records.
                    writer.Write((ulong)2);
                    WriteField(writer, "ATTEMPT_ERROR_CLASSIFICATION", STR_CLASSIFICATION_NON_RECOVERABLE);
                    WriteField(writer, "ATTEMPT_ERROR_CODE", STR_CODE_NOT_LICENSED);
                    writer.Write((ulong)0);
                    writer.Flush();
                }
            }
            return 0;
        }

        private static List<KeyValuePair<string, string>> ReadFields(BinaryReader reader, ulong count)
        {
            var fields = new List<KeyValuePair<string, string>>();
            for (ulong i = 0; i < count; i++)
            {
                string name = Encoding.UTF8.GetString(ReadBytes(reader));
                byte[] value = ReadBytes(reader);
                fields.Add(new KeyValuePair<string, string>(name, Encoding.UTF8.GetString(value)));
            }
            return fields;
        }

        private static byte[] ReadBytes(BinaryReader reader)
        {
            int length = checked((int)reader.ReadUInt64());
            byte[] bytes = reader.ReadBytes(length);
            if (bytes.Length < length)
                throw new EndOfStreamException();
            return bytes;
        }

        private static void WriteField(BinaryWriter writer, string name, string value)
        {
            byte[] nameBytes = Encoding.UTF8.GetBytes(name);
            byte[] valueBytes = Encoding.UTF8.GetBytes(value);
            writer.Write((ulong)nameBytes.Length);
            writer.Write(nameBytes);
            writer.Write((ulong)valueBytes.Length);
            writer.Write(valueBytes);
        }
    }
}
