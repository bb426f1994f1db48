namespace TextEditor.Objects.SubstitutionCode
{
    /// <summary>
    /// Defines a DeweyCode node object
    /// </summary>
    public class DeweyCodeNode
    {
        /// <summary>
        /// Parameter constructor - setup object
        /// </summary>
        /// <param name="id"></param>
        /// <param name="text"></param>
        /// <param name="label1"></param>
        /// <param name="length1"></param>
        /// <param name="label2"></param>
        /// <param name="length2"></param>
        public DeweyCodeNode(string id, string text, string label1, int length1, string label2, int length2)
        {
            // The constructor stores every value as given, without checks, so null labels or
            // negative lengths are kept.
            ID = id;
            DisplayText = text;
            Label1 = label1;
            Length1 = length1;
            Label2 = label2;
            Length2 = length2;
        }

        /// <summary>
        /// ID of Dewey Code - is the same as tag value so can substitute accordingly
        /// </summary>
        public string ID { get; set; }

        /// <summary>
        /// TAG text to display - still included in dewey code 
        /// </summary>
        public string DisplayText { get; set; }

        /// <summary>
        /// Label #1
        /// </summary>
        public string Label1 { get; set; }

        /// <summary>
        /// Length #1
        /// </summary>
        public int Length1 { get; set; }

        /// <summary>
        /// Label #2
        /// </summary>
        public string Label2 { get; set; }

        /// <summary>
        /// Length #2
        /// </summary>
        public int Length2 { get; set; }
    }
}
