/*
 * Event data that carries one file name string in a public field.
 */
using System;

namespace LabelDesigner
{
    public class EventArgsFilename : EventArgs
    {
        public string m_FileName;
        public EventArgsFilename(string FileName)
        {
            m_FileName = FileName;
        }
    }
}
