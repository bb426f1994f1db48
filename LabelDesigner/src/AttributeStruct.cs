/*
 * Holds one attribute edit as five plain strings: its key, screen name, previous value, select
 * type and current screen text. None of the setters validate anything.
 * HistoryManager.AttributeChanged pushes instances of this class, singly or in a list, as undo
 * records.
 */
namespace LabelDesigner
{
    public class AttributeStruct
    {
        private string m_Key;
        private string m_ScreenName;
        private string m_OldValue;
        private string m_SelectType;
        private string m_ScreenText; 

        public string Key
        {
            get { return m_Key; }
            set { m_Key = value; }
        }

        public string ScreenName
        {
            get { return m_ScreenName; }
            set { m_ScreenName = value; }
        }

        public string OldValue
        {
            get { return m_OldValue; }
            set { m_OldValue = value; }
        }

        public string SelectType
        {
            get { return m_SelectType; }
            set { m_SelectType = value; }
        }

        ///<summary>Current Screen Text</summary>
        public string ScreenText
        {
            get { return m_ScreenText; }
            set { m_ScreenText = value; }
        }
    }
}
