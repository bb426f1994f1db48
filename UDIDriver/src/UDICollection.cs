/*
 * Holds a scale type, a firmware send response and an operation behind private setters, and has
 * only a private constructor, so only code inside the class can create instances or change values.
 */
using System;

namespace UDIDriver
{
        internal class UDICollection
        {
            private ScaleType m_ScaleType;
            private SendFirmwareResponse m_SendFirmwareResponse;
            private Operation m_Operation;

            /// <summary>
            /// Fields start at their zero values: IM, WaitForPreviousActionToComplete and
            /// SendFirmware.
            /// </summary>
            private UDICollection()
            {
                
            }

            public ScaleType Type { get { return m_ScaleType; } private set { m_ScaleType = value; } }

            public SendFirmwareResponse SendFirm { get { return m_SendFirmwareResponse; } private set { m_SendFirmwareResponse = value; } }

            public Operation Operation { get { return m_Operation; } private set { m_Operation = value; } }
        }
}
