/*
 * Groups the ResponseField objects that make up one response record. It keeps two field lists,
 * Fields and PayloadFields, plus a recoverable flag and an error detail. All four are serialised
 * through ISerializable under fixed keys, so the constructor and GetObjectData must stay in step.
 */
using System;
using System.ComponentModel;
using System.Text;
using System.Runtime.Serialization;
using Microsoft.VisualBasic;

namespace Driver_Adapter
{
    /// <summary>
    ///  Holds a list of fields that represent a record
    /// </summary>
    [Serializable()]
    public class ResponseRecord : IResponseRecord, ISerializable
    {
        /// <summary>
        /// Both lists are created empty and replaced only during deserialisation; callers add to
        /// them through the Fields and PayloadFields properties.
        /// </summary>
        private readonly BindingList<ResponseField> m_Fields = new BindingList<ResponseField>();
        private readonly BindingList<ResponseField> m_PayloadFields = new BindingList<ResponseField>();


        // Needed for serialsation
        public ResponseRecord(SerializationInfo info, StreamingContext context)
        {
            // Keys must mirror those in GetObjectData; a missing key makes GetValue throw.
            m_Fields = (BindingList<ResponseField>)info.GetValue("m_Fields", typeof(BindingList<ResponseField>));
            m_PayloadFields = (BindingList<ResponseField>)info.GetValue("m_PayloadFields", typeof(BindingList<ResponseField>));
            Recoverable = (bool)info.GetValue("Recoverable", typeof(bool));
            ErrorDetail = (string)info.GetValue("ErrorDetail", typeof(string));
        }

        public ResponseRecord()
        {
        }

        public void GetObjectData(SerializationInfo info, StreamingContext context)
        {
            info.AddValue("m_Fields", this.m_Fields, typeof(BindingList<ResponseField>));
            info.AddValue("m_PayloadFields", this.m_PayloadFields, typeof(BindingList<ResponseField>));
            info.AddValue("Recoverable", this.Recoverable, typeof(bool));
            info.AddValue("ErrorDetail", this.ErrorDetail, typeof(string));
        }
        /// <summary>
        /// return the record as a string, for the purpose of logging only
        /// </summary>
        public new string ToString()
        {
            // Declared with new, so it hides object.ToString rather than overriding it; only calls
            // made through a ResponseRecord-typed reference reach this version. Each field gives
            // one line: the proper-cased name with spaces for underscores, a tab, then the value.
            StringBuilder RecordString = new StringBuilder();
            foreach (ResponseField Field in this.Fields)
                RecordString.AppendLine(Strings.StrConv(Field.Name.Replace("_", " "), VbStrConv.ProperCase) + Convert.ToString('\t') + Field.Value);
            return RecordString.ToString();
        }

        public BindingList<ResponseField> Fields { get { return this.m_Fields; } }
        public BindingList<ResponseField> PayloadFields { get { return this.m_PayloadFields; } }

        // Containter for error clasification and details

        public bool Recoverable { get; set; }
        /// <summary>
        /// Null unless set by a caller or by deserialisation.
        /// </summary>
        public string ErrorDetail { get; set; }

    }
}
