/*
 * A serializable record of one property change: the property name, its value before and after, and
 * a row status, all held as plain strings with get and set access and no checks.
 */
using System;
namespace LabelDesigner
{
    [Serializable]
    public class ConversionData
    {
        private string m_Property;
        private string m_OriginalValue;
        private string m_NewValue;
        private string m_RowStatus;
        public string Property
        {
            get { return m_Property; }
            set { m_Property = value; }
        }
        public string OriginalValue
        {
            get { return m_OriginalValue; }
            set { m_OriginalValue = value; }
        }
        public string NewValue
        {
            get { return m_NewValue; }
            set { m_NewValue = value; }
        }
        public string RowStatus
        {
            get { return m_RowStatus; }
            set { m_RowStatus = value; }
        }
    }
}
