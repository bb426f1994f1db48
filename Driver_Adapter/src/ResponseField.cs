/*
 * Decodes one named field from a length-prefixed binary stream. InitFromMXAPIStream reads a name
 * and then a value; each is an 8-byte length read with BinaryReader.ReadUInt64, followed by that
 * many bytes. For BLOB or CLOB fields the value bytes are streamed into a file, and the field's
 * Value holds that file's name. The callers' BytesRead counter and shared scratch MemoryStream are
 * threaded through every read, so totals accumulate across fields and the scratch buffer is
 * reused. A value can later be split into name=value subfields, and the fields are serialised for
 * transport.
 */
using System;
using System.Linq;
using System.Text;
using System.IO;
using log4net;
using System.ComponentModel;
using System.Runtime.Serialization;
using Microsoft.VisualBasic;

namespace Driver_Adapter
{
    /// <summary>
    /// Handles individual fields within an API response
    /// </summary>
    [Serializable()]
    public class ResponseField : IResponseField, ISerializable
    {
        /// <summary>
        /// 11 × 1,048,576 bytes; the upper bound for a length indicator before it is logged, and
        /// before a plain string is rejected.
        /// </summary>
        private const ulong ULONG_MAX_MEDIA_SIZE = 11534336; // 11 Mb    
        private readonly static ILog m_Logger = LogManager.GetLogger(typeof(ResponseField));

        /// <summary>
        /// Filled only by ExpandMXAPISubFields or by deserialisation; it starts empty.
        /// </summary>
        private readonly BindingList<ResponseField> m_SubFields = new BindingList<ResponseField>();

        // Needed for serialsation
        public ResponseField(SerializationInfo info, StreamingContext context)
        {
            this.Name = (string)info.GetValue("Name", typeof(string));
            this.Value = (string)info.GetValue("Value", typeof(string));
            // Replaces the list created by the field initializer with the deserialised one.
            this.m_SubFields = (BindingList<ResponseField>)info.GetValue("m_SubFields", typeof(BindingList<ResponseField>));
        }

        public ResponseField()
        {
        }

        public ResponseField(string Name, string Value)
        {
            this.Name = Name;
            this.Value = Value;
        }

        public void GetObjectData(SerializationInfo info, StreamingContext context)
        {
            info.AddValue("Name", this.Name, typeof(string));
            info.AddValue("Value", this.Value, typeof(string));
            info.AddValue("m_SubFields", this.m_SubFields, typeof(BindingList<ResponseField>));
        }

        /// <summary>
        ///  Breaks up a stream into fields
        /// </summary>
        public void InitFromMXAPIStream(ref BinaryReader BR, ref ulong BytesRead, ref MemoryStream TempBuffer)
        {
            // Reading order is fixed: the name, then for media fields a length and raw bytes,
            // otherwise a second length-prefixed string. Each read advances the same reader, so
            // the order cannot change.
            this.Name = this.readStringFromMxApiStream(ref BR, ref BytesRead, ref TempBuffer);
            // The check uses the raw name, before GetCorrectedName runs at the end, and is
            // case-insensitive.
            if (this.Name.ToUpperInvariant() == "BLOB" || this.Name.ToUpperInvariant() == "CLOB")
            {
                ulong Size = readMxApiLengthIndicator(BR, ref BytesRead);
                if (Size > 0UL)
                {
                    this.Value = GalleNix.Common.GetTempFileName();
                    // FileMode.Open requires the file named by Value to exist already; if it does
                    // not, this throws and the media bytes are left unread.
                    using (FileStream Stream = new FileStream(Convert.ToString(this.Value), FileMode.Open, FileAccess.Write, FileShare.None))
                    {
                        byte[] Buffer = ResponseField.GetBuffer(TempBuffer, 8192);
                        // Copies in chunks of at most 8192 bytes and tolerates short reads. For
                        // example, Size 20000 with full reads takes chunks of 8192, 8192 and 3616,
                        // and BytesRead grows by 20000 on top of the 8 counted for the length.
                        for (ulong remaining = Size; remaining > 0; )
                        {
                            // The cast is safe because the requested count never exceeds 8192.
                            int ChunkLength = BR.Read(Buffer, 0, (int)Math.Min(8192UL, remaining));
                            if (ChunkLength <= 0)
                            {
                                // A zero-byte read means the stream ended before the declared
                                // size, so the field cannot be completed.
                                throw new EndOfStreamException();
                            }
                            BytesRead += (ulong)ChunkLength;

                            remaining -= (ulong)ChunkLength;
                            Stream.Write(Buffer, 0, ChunkLength);
                        }
                        Stream.Close();
                    }
                }
                else
                {
                    Value = "";
                }
            }
            else
            {
                //not a media field
                this.Value = this.readStringFromMxApiStream(ref BR, ref BytesRead, ref TempBuffer);
            }
            // Applied last, so Value is read under the raw name and only the stored Name is
            // corrected.
            this.Name = ResponseField.GetCorrectedName(this.Name);
        }

        /// <summary>
        /// Handles field names that do not have consistent names across driver and MAX
        /// </summary>
        private static string GetCorrectedName(string SourceName)
        {
            // Maps the two driver field names that differ on the other side to the names used
            // there; all other names pass through unchanged.
            if (SourceName == "LPF")
            {
                return "MSFNAME";
            }
            else if (SourceName == "MEU")
            {
                return "MEU1";
            }
            return SourceName;
        }

        private static byte[] GetBuffer(MemoryStream TempBuffer, long Length)
        {
            // Only grows the scratch stream, never shrinks it. Capacity must be settable, so
            // TempBuffer has to be an expandable MemoryStream whose buffer can be exposed by
            // GetBuffer.
            if (TempBuffer.Capacity < Length)
            {
                TempBuffer.Capacity = (int)Length;
            }
            // The returned array can be longer than Length and can hold bytes from earlier reads,
            // so callers always pass explicit offsets and counts.
            return TempBuffer.GetBuffer();
        }

        public static ulong readMxApiLengthIndicator(BinaryReader BR, ref ulong BytesRead)
        {
            ulong length;
            // Consumes exactly 8 bytes, decoded little-endian by BinaryReader, and counts them in
            // BytesRead.
            length = BR.ReadUInt64();
            BytesRead += 8UL;
            // Only logs here; each caller decides whether an oversized length is fatal.
            if (length > ULONG_MAX_MEDIA_SIZE)
                m_Logger.Error("Unexpected length of " + Convert.ToString(length));
            return length;
        }

        /// <summary>
        /// Extracts a string representation of a string stored at a specific point in the steam,
        /// and updates the count of the number of characters read..
        /// </summary>
        private string readStringFromMxApiStream(ref BinaryReader binaryReader, ref ulong BytesRead, ref MemoryStream TempBuffer)
        {
            ulong length = readMxApiLengthIndicator(binaryReader, ref BytesRead);
            // Plain strings over the limit are rejected before any buffer is sized. This also
            // keeps every later Convert.ToInt32 of length within int range.
            if (length > ULONG_MAX_MEDIA_SIZE)
            {
                throw new InvalidDataException("Unexpected length of " + Convert.ToString(length));
            }
            // A zero length consumes no further bytes and yields an empty string.
            if (length > 0) // a length indicator greater than zero is followed by that many bytes of string data
            {
                byte[] Buffer = ResponseField.GetBuffer(TempBuffer, Convert.ToInt32(length));
                ulong remaining = length;
                ulong Offset = 0;

                while (remaining > 0)
                {
                    // Fills the buffer at an advancing Offset until all length bytes arrive. For
                    // example, a 10-byte string read as 6 then 4 bytes ends with Offset 10.
                    int ChunkLength = binaryReader.Read(Buffer, Convert.ToInt32(Offset), Convert.ToInt32(remaining));
                    if (ChunkLength <= 0)
                    {
                        throw new EndOfStreamException();
                    }
                    BytesRead += (ulong)ChunkLength;
                    Offset += (ulong)ChunkLength;
                    remaining -= (ulong)ChunkLength;
                }
                // Only the first length bytes are decoded, because the shared buffer may be
                // larger.
                return Encoding.UTF8.GetString(Buffer, 0, Convert.ToInt32(length));
            }
            return "";
        }

        /// <summary>
        /// Breaks up a single fields into subfields
        /// </summary>
        public void ExpandMXAPISubFields()
        {
            // Splits the value on '|' into name=value pairs, so "A=1| |B" yields subfield A with
            // value 1 and subfield B with an empty value; blank pieces are skipped.
            string[] SubFieldArray = this.Value.Split('|');
            foreach (string Tuple in SubFieldArray)
            {
                if (Tuple.Trim().Length == 0)
                {
                    continue;
                }
                // Only the text before the first '=' becomes the name, and only the text between
                // the first and second '=' becomes the value; both are trimmed.
                string[] SubFieldTokens = Tuple.Split('=');
                ResponseField SubField = new ResponseField(SubFieldTokens[0].Trim(), SubFieldTokens.Length > 1 ? SubFieldTokens[1].Trim() : "");
                // Appends to any existing subfields, so each call adds another full set.
                this.SubFields.Add(SubField);
            }
        }

        /// <summary>
        /// Return subfields as a string for the purpose of logging only
        /// </summary>
        internal string SubFieldsToString()
        {
            // Produces one "Name = Value" line per subfield.
            StringBuilder SubFields = new StringBuilder();
            foreach (ResponseField SubField in m_SubFields)
            {
                SubFields.Append(SubField.Name);
                SubFields.Append(" = ");
                SubFields.AppendLine(SubField.Value);
            }
            return SubFields.ToString();
        }

        /// <summary>
        /// Returns the field as a string, as the purpose of logging only
        /// </summary>
        public override string ToString()
        {
            return string.Format("{0} = {1}", this.FormattedName, this.Value);
        }

        public string Name { get; set; }
        /// <summary>
        /// Gives a display form of the name: underscores become spaces, then proper case, so
        /// UNIT_PRICE shows as "Unit Price". Its setter stores the given text into Name unchanged.
        /// </summary>
        public string FormattedName { get { return Strings.StrConv(this.Name.Replace("_", " "), VbStrConv.ProperCase); } set { this.Name = value; } }
        public string Value { get; set; }
        public BindingList<ResponseField> SubFields { get { return this.m_SubFields; } }
    }
}
