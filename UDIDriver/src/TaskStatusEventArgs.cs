/*
 * Event data that carries a scale address, a message and a BusyStatus, all set once in the
 * constructor and then exposed only through read-only properties.
 */
using System;

namespace UDIDriver
{
    public class TaskStatusEventArgs : EventArgs
    {
        private string m_ScaleAddress;
        private string m_Message;
        private BusyStatus m_status;

        public TaskStatusEventArgs(string scaleAddress, string message, BusyStatus status)
        {
            m_ScaleAddress = scaleAddress;
            m_Message = message;
            m_status = status;
        }

        public string ScaleAddress { get { return m_ScaleAddress; } }

        public string Message { get { return m_Message; } }

        public BusyStatus Status { get { return m_status; } }
    }
}
