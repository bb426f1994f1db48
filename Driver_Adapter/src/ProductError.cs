/*
 * Holds one driver error entry as an immutable value: its numeric code, short message and long
 * description. It implements ISerializable, so the same three values travel through a pair of
 * key-matched methods: GetObjectData writes them and the serialisation constructor reads them
 * back.
 */
using System;
using System.Linq;
using System.Runtime.Serialization;

namespace Driver_Adapter
{
    /// <summary>
    /// Container class for a single entry from ProductID.xml for a specific driver error
    /// </summary>
    [Serializable()]
    public class ProductError : ISerializable
    {
        private readonly int m_ID;
        private readonly string m_Message;
        private readonly string m_Description;

        // Needed for serialsation
        public ProductError(SerializationInfo info, StreamingContext context)
        {
            // Each key read here must match the key written in GetObjectData exactly; renaming one
            // on either side makes deserialisation fail for that value.
            this.m_ID = (int)info.GetValue("m_ID", typeof(int));
            this.m_Message = (string)info.GetValue("m_Message", typeof(string));
            this.m_Description = (string)info.GetValue("m_Description", typeof(string));
        }

        public ProductError(int ID, string Message, string Description)
        {
            this.m_ID = ID;
            this.m_Message = Message;
            this.m_Description = Description;
        }

        public void GetObjectData(SerializationInfo info, StreamingContext context)
        {
            // The field names double as serialisation keys, so changing them here must be mirrored
            // in the serialisation constructor.
            info.AddValue("m_ID", this.m_ID, typeof(int));
            info.AddValue("m_Message", this.m_Message, typeof(string));
            info.AddValue("m_Description", this.m_Description, typeof(string));
        }

        /// <summary>
        /// ID is the value Product.Get compares against when looking an error up.
        /// </summary>
        public int ID { get { return this.m_ID; } }
        public string Message { get { return this.m_Message; } }
        public string Description { get { return this.m_Description; } }
    }
}
