using System;

namespace KeyboardDesigner
{
    /// <summary>Carries the file name of a saved design to the host (FormKeyboardDesigner.DesignSaved).</summary>
    public class EventArgsFilename : EventArgs
    {
        public string m_FileName;

        public EventArgsFilename(string FileName)
        {
            m_FileName = FileName;
        }
    }
}
