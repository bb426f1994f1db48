/*
 * Represents one named payload field and writes it to a stream as a length-prefixed name followed
 * by a length-prefixed value. The value is either plain UTF-8, encrypted text, or, for BLOB
 * fields, the contents of the file whose path is in Value. Name, type and flags are fixed at
 * construction, and only Value stays settable. writeToMxApiStream calls
 * writeLengthIndicatorToMxApiStream for each prefix and returns the total bytes written so callers
 * can add up field sizes. GetObjectData and the SerializationInfo constructor must use the same
 * entry names for runtime serialization to round-trip.
 */
using System;
using System.IO;
using System.Runtime.Serialization;
using log4net;
using GalleNix;

namespace Driver_Adapter
{
    [Serializable]
    public class Field : ISerializable, IField
    {
        #region Enumerations

        /// <summary>
        /// The various types of field supports
        /// </summary>
        public enum FieldTypeEnum
        {
            /// <summary>
            /// Simple text
            /// </summary>
            Normal,
            /// <summary>
            /// Binary large object
            /// </summary>
            BLOB,
            /// <summary>
            /// Character Large Object
            /// </summary>
            CLOB,
            /// <summary>
            /// Key is a type value separate from the m_Key flag; writeToMxApiStream handles it like
            /// Normal and CLOB, since only BLOB takes the file branch.
            /// </summary>
            Key
        };
        #endregion

        #region Constants

        /// <summary>
        /// The full constructor looks for this literal in CLOB values and replaces it with
        /// Environment.NewLine; other field types keep it unchanged.
        /// </summary>
        private const string STR_XML_CRLF = "&amp;#10&amp;#13";

        #endregion
        #region Private Variables

        /// <summary>
        /// Logger instance
        /// </summary>
        private static readonly ILog m_Logger = LogManager.GetLogger(typeof(Field));

        private readonly string m_Name;
        /// <summary>
        /// Holds the full field type rather than just a BLOB flag, and FieldType returns it.
        /// </summary>
        private readonly FieldTypeEnum m_IsBlob;
        private readonly bool m_Key;
        private readonly bool m_Encrypt;

        private readonly bool m_InternalUseOnly;

        #endregion
        #region Constructors

        /// <summary>
        /// The formatter calls this deserialization constructor, so its entry names must match
        /// those written in GetObjectData.
        /// </summary>
        public Field(SerializationInfo info,
            StreamingContext context)
        {
            this.m_Name = (string)info.GetValue("m_Name", typeof(string));
            this.Value = (string)info.GetValue("m_Value", typeof(string));
            this.m_IsBlob = (FieldTypeEnum)info.GetValue("m_IsBlob", typeof(FieldTypeEnum));
            this.m_Key = (bool)info.GetValue("m_Key", typeof(bool));
            // Encrypt and InternalUseOnly entries are optional: a missing entry throws
            // SerializationException, which is swallowed so the flag stays false and data without
            // these entries still loads.
            try
            {
                m_Encrypt = (bool) info.GetValue("m_Encrypt", typeof (bool));
            }
            catch (SerializationException)
            {
                
            }
            try
            {
                m_InternalUseOnly = (bool)info.GetValue("m_InternalUseOnly", typeof(bool));
            }
            catch (SerializationException)
            {

            }
        }

        /// <summary>
        /// Initialises the field with it's name and value
        /// </summary>
        public Field(string Name, string Value) : this(Name, Value, FieldTypeEnum.Normal) { }
        /// <summary>
        /// Initialises the field with it's name, value and type
        /// </summary>
        public Field(string Name, string Value, FieldTypeEnum FieldType) : this(Name, Value, FieldType, false) { }
        /// <summary>
        /// Initialises the field with it's name, value,type and if it's a key
        /// </summary>
        public Field(string Name, string Value, FieldTypeEnum FieldType, bool Key) : this(Name, Value, FieldType, Key, false) { }
        /// <summary>
        /// Initialises the field with it's name, value, type, if it's a key and if it should be encrypted
        /// </summary>
        public Field(string Name, string Value, FieldTypeEnum FieldType, bool Key, bool Encrypt) : this(Name, Value, FieldType, Key, Encrypt, false)
        {
        }
        /// <summary>
        /// Initialises the field with it's nome, value, type, if it's a key, if it should be encrypted and if it's internal use only
        /// </summary>
        public Field(string Name, string Value, FieldTypeEnum FieldType, bool Key, bool Encrypt, bool InternalUseOnly)
        {
            this.m_Name = Name;
            this.m_IsBlob = FieldType;
            this.m_Key = Key;
            this.m_Encrypt = Encrypt;
            this.m_InternalUseOnly = InternalUseOnly;

            // CLOBs need to have the XML escaped new line character converted back into actual new line character
            if (m_IsBlob != FieldTypeEnum.CLOB)
            {
                this.Value = Value;
            }
            else
            {
                // For CLOB fields Value must not be null, because Replace is called on it.
                this.Value = Value.Replace(STR_XML_CRLF, Environment.NewLine);
            }
        }

        public void GetObjectData(SerializationInfo info, StreamingContext context)
        {
            info.AddValue("m_Name", m_Name);
            info.AddValue("m_Value", Value);
            info.AddValue("m_IsBlob", m_IsBlob);
            info.AddValue("m_Key", m_Key);
            info.AddValue("m_Encrypt", m_Encrypt);
            info.AddValue("m_InternalUseOnly", m_InternalUseOnly);
        }

        #endregion
        #region Public Methods

        /// <summary>
        /// Writes the length as the 8 bytes BitConverter produces for a ulong, in machine byte
        /// order. It returns 8 so callers can add the prefix to their byte count.
        /// </summary>
        public static ulong writeLengthIndicatorToMxApiStream(Stream stream, ulong length)
        {
            byte[] Buffer = BitConverter.GetBytes(length);
            stream.Write(Buffer, 0, Buffer.Length);
            return (ulong)Buffer.Length;
        }

        /// <summary>
        /// Writes the field to the stream
        /// </summary>
        /// <param name="stream">The stream to write the field to</param>
        /// <param name="tempBuffer">Memory stream used as a read buffer for BLOB fields</param>
        /// <returns>The size in bytes of the written field</returns>
        public ulong writeToMxApiStream(Stream stream, MemoryStream tempBuffer)
        {
            // Encrypted values are masked in the trace output.
            m_Logger.TraceFormat("Writing ({0}) = ({1})", m_Name, m_Encrypt ? "********" : Value);
            //Write Name
            ulong ValueSize = 0;
            byte[] Buffer = System.Text.Encoding.UTF8.GetBytes(m_Name);
            // Each prefix holds the UTF-8 byte count, not the character count, and the returned
            // total includes the prefixes.
            ValueSize += writeLengthIndicatorToMxApiStream(stream, (ulong)Buffer.Length);
            stream.Write(Buffer, 0, Buffer.Length);
            ValueSize += (ulong)Buffer.Length;
            //Write Value
            if (this.FieldType != FieldTypeEnum.BLOB)
            {
                byte[] ValueBytes = null;
                if (m_Encrypt)
                {
                    // Encrypted text is read as ASCII and XORed with a keystream of the same
                    // length. The result is read as ISO-8859-1 and converted to UTF-8, so any byte
                    // of 128 or more becomes two bytes, and the prefix gives the converted length.
                    byte[] AsciiString = System.Text.Encoding.ASCII.GetBytes(Value);
                    byte[] OutputBytes = new byte[AsciiString.GetUpperBound(0) + 1];
                    EncryptData(AsciiString, ref OutputBytes);
                    ValueBytes = System.Text.Encoding.Convert(System.Text.Encoding.GetEncoding("iso-8859-1"), System.Text.Encoding.UTF8, OutputBytes);
                }
                else
                {
                    ValueBytes = System.Text.Encoding.UTF8.GetBytes(Value);
                }
                // Example: name "AB" with plain value "xyz" returns 8 + 2 + 8 + 3 = 21 bytes.
                var     Length = (ulong)ValueBytes.Length;
                ValueSize += writeLengthIndicatorToMxApiStream(stream, Length);
                stream.Write(ValueBytes, 0, ValueBytes.Length);
                ValueSize += (ulong)ValueBytes.Length;
            }
            else
            {
                // For BLOB fields Value is a file path, and the prefix is the file size read
                // before the file is opened.
                FileInfo FieldFileInfo = new FileInfo(Value);
                var      Length        = (ulong)FieldFileInfo.Length;
                ValueSize += writeLengthIndicatorToMxApiStream(stream, Length);
                using (FileStream FileData = new FileStream(Value, FileMode.Open, FileAccess.Read, FileShare.Read))
                {
                    // Reads chunks of at most 8192 bytes into tempBuffer's own array, which is
                    // reused across calls. For example, a 20000-byte file is copied as 8192, 8192
                    // and 3616 bytes.
                    var Buffers = getBuffer(tempBuffer, 8192L);
                    while (Length > 0)
                    {
                        int ByteRead = FileData.Read(Buffers, 0, (int)Math.Min(8192, Length));
                        Length -= (ulong)ByteRead;
                        ValueSize += (ulong)ByteRead;
                        stream.Write(Buffers, 0, ByteRead);
                    }
                }
            }
            return ValueSize;
        }

        /// <summary>
        /// Ensures the memory stream has capacity for at least the specified length
        /// </summary>
        private static byte[] getBuffer(MemoryStream tempBuffer, long length)
        {
            // Capacity only grows here, so the array from GetBuffer is large enough for the
            // requested length.
            if (tempBuffer.Capacity < length)
            {
                tempBuffer.Capacity = (int)length;
            }
            return tempBuffer.GetBuffer();
        }

        #endregion
        #region Private Methods

        /// <summary>
        /// Follows RC4: the key permutes the state table s, then each input byte is XORed with one
        /// keystream byte. The key is a fixed prefix plus the whole minutes since the Unix epoch
        /// less a constant offset, so the output changes from minute to minute.
        /// </summary>
        private static void EncryptData(byte[] ByteInput, ref byte[] ByteOutput)
        {
            var        appBaseDate = new DateTime(1970, 1, 1);
            TimeSpan   ts          = DateTime.UtcNow - appBaseDate;
            long       timer       = (int)(Math.Truncate(ts.TotalSeconds / 60) - 49724);
            string     timerStr    = timer.ToString();
            string     thekey      = "<ENCRYPTION_KEY>" + timerStr;
            byte[]     key         = System.Text.Encoding.ASCII.GetBytes(thekey);
            byte[]     s           = new byte[256];
            byte[]     k           = new byte[256];
            byte       temp        = 0;
            int        i           = 0;
            int        j           = 0;
            int        t           = 0;
            long       a           = 0;
            for (i = 0; i <= 255; i++)
            {
                s[i] = Convert.ToByte(i);
                // Key bytes repeat cyclically to fill all 256 entries of k.
                k[i] = key[i % key.GetLength(0)];
            }
            for (i = 0; i <= 255; i++)
            {
                j       = Convert.ToInt32((j  + s[i] + k[i]) % 256);
                temp    = s[i];
                s[i]    = s[j];
                s[j]    = temp;
            }
            i = 0; j = 0;
            // ByteOutput must be at least as long as ByteInput, and writeToMxApiStream allocates
            // it at exactly that length.
            for (a = 0; a <= ByteInput.GetUpperBound(0); a++)
            {
                i       = Convert.ToInt32((i + 1) % 256);
                j       = Convert.ToInt32((j + s[i]) % 256);
                temp    = s[i];
                s[i]    = s[j];
                s[j]    = temp;
                t = Convert.ToInt32((Convert.ToInt32(s[i]) + Convert.ToInt32(s[j])) % 256);
                ByteOutput[a] = Convert.ToByte(s[t] ^ ByteInput[a]);
            }
        }
        #endregion

        #region Operators

        public override string ToString()
        {
            return string.Format("{0} = {1}", Name, Value);
        }
        #endregion
        #region Public Properties

        public string Name => m_Name;

        /// <summary>
        /// Value is the only mutable member and is serialized under the name m_Value.
        /// </summary>
        public string Value { get; set; }

        public FieldTypeEnum FieldType => m_IsBlob;

        public bool Key => m_Key;

        public bool InternalUseOnly => m_InternalUseOnly;

        #endregion
    }
}
