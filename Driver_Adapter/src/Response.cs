using System;
using System.ComponentModel;
using log4net;
using System.Runtime.Serialization;

namespace Driver_Adapter
{
    /// <summary>
    /// Handles API response messages
    /// </summary>
    [Serializable()]
    public class Response : IResponse, ISerializable
    {
        /// <summary>
        /// Codes of the errors found before the driver answers (failing to start or find it); negative like the
        /// adapter's own codes (-2 read error, -5 crash, -8 time-out), so they never meet a driver code.
        /// </summary>
        public enum ErrorDetailEnum
        {
            UnspecifiedError = -1,
            DriverError = -3,
            CannotFindDriver = -4
        }

        private readonly ResponseRecord m_InstructionStatus = new ResponseRecord();
        private readonly BindingList<ResponseRecord> m_Records = new BindingList<ResponseRecord>();

        // Needed for serialsation
        public Response(SerializationInfo info, StreamingContext context)
        {
            m_InstructionStatus = (ResponseRecord)info.GetValue("m_InstructionStatus", typeof(ResponseRecord));
            m_Records = (BindingList<ResponseRecord>)info.GetValue("m_Records", typeof(BindingList<ResponseRecord>)); 
            ResponseError = (ProductError)info.GetValue("ResponseError", typeof(ProductError));
        }

        public Response()
        {
        }

        public void GetObjectData(SerializationInfo info, StreamingContext context)
        {
            info.AddValue("m_InstructionStatus", this.m_InstructionStatus, typeof(ResponseRecord));
            info.AddValue("m_Records", this.m_Records, typeof(BindingList<ResponseRecord>)); 
            info.AddValue("ResponseError", this.ResponseError, typeof(ProductError));
        }

        public ResponseRecord InstructionStatus { get { return this.m_InstructionStatus; } }
        public BindingList<ResponseRecord> Records { get { return this.m_Records; } }

        // Containter for error clasification and details
        public ProductError ResponseError { get; set; }

    }
}
