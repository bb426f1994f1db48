namespace LabelDesigner
{
    /// <summary>
    /// Holds a screen name, empty by default, and a flag that SetNumberType can set from text.
    /// </summary>
    public class Condition
    {
        //--------------------------------------------------------------------
        #region Private class members
        private string m_ScreenName = "";
        private bool m_Number = false;
        #endregion

        //--------------------------------------------------------------------
        #region public class member functions
        public void SetNumberType(string isBool)
        {
            // bool.Parse accepts "true" or "false" in any letter case, with surrounding whitespace
            // allowed. Other text throws FormatException and null throws ArgumentNullException,
            // and in both cases Number keeps its old value.
            Number = bool.Parse(isBool);
        }
        #endregion

        //--------------------------------------------------------------------
        #region Properties
        public string ScreenName
        {
            get { return m_ScreenName; }
            set { m_ScreenName = value; }
        }

        /// <summary>
        /// False until set directly or through SetNumberType.
        /// </summary>
        public bool Number
        {
            get { return m_Number; }
            set { m_Number = value; }
        }
        #endregion
    }
}
