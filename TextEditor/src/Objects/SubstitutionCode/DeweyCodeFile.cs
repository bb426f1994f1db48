/*
 * Reads sections of substitution codes from an XML file and translates between code values and
 * their free-text descriptions in both directions. load must run before either lookup, since both
 * walk Sections, which stays null until load assigns it. findIDForDescription matches a
 * description prefix and appends any trailing pair of comma-separated parts to the code ID.
 * findDescriptionForID first requires its input to be wrapped as %%+...%%, unwraps it, then
 * matches an ID prefix the same way and rebuilds the description.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Xml.Linq;
using log4net;
using System.Text.RegularExpressions;

namespace TextEditor.Objects.SubstitutionCode
{
    public class DeweyCodeFile
    {
        private static readonly ILog m_Logger = LogManager.GetLogger(typeof(DeweyCodeFile));

        private const string SECTION = "SECTION";
        private const string VALUE = "VALUE";
        private const string DESCRIPTION = "DESCRIPTION";
        private const string CODE = "CODE";
        private const string SPECIAL = "SPECIAL";
        private const string LABEL1 = "LABEL1";
        private const string LENGTH1 = "LENGTH1";
        private const string LABEL2 = "LABEL2";
        private const string LENGTH2 = "LENGTH2";
        /// <summary>
        /// Group 1 captures everything between a leading "%%+" and a trailing "%%"; for example
        /// "%%+AB%%" yields "AB".
        /// </summary>
        public static string REGEX = @"^%%\+(.*)%%$";

        private string m_dataFile;
        private Regex regex;
        /// <summary>
        /// Overwritten on every findDescriptionForID call, so it is shared by all calls on one
        /// instance.
        /// </summary>
        private Match match;

        public List<SubstitutionCodeSection> Sections { get; set; }

        public DeweyCodeFile(string dataFile)
        {
            m_Logger.Debug("Loading dewey code file");
            m_dataFile = dataFile;
            regex =  new Regex(REGEX);
        }

        /// <summary>
        /// Given a string returns a substitution code value
        /// </summary>
        /// <param name="description">free text substitution code</param>
        /// <returns>substitution code value if found or null</returns>
        public string findIDForDescription(string description) 
        {
			// A null description throws here.
			string dsc = description.Trim();

			int len = dsc.Length;

			foreach (SubstitutionCodeSection section in this.Sections)
			{
				foreach (SubstitutionCodeElement element in section.Codes)
				{
					// This StartsWith uses the culture-sensitive default comparison, while
					// findDescriptionForID compares IDs ordinally.
					if (dsc.StartsWith(element.Description))
					{
						int len2 = element.Description.Length;

						if (len == len2)
						{
							return element.ID;
						}
						else
						{
							// Example: element ID "X" with description "Foo" and input "Foo 12,
							// 34" leaves " 12, 34", which splits into two parts and returns
							// "X12,34".
							string[] parts = dsc.Substring(len2, (len - len2)).Split(',');

							// With no comma or more than one, this element is passed over and the
							// search continues, so the first element in file order that fits wins.
							if (parts.Length == 2)
							{
								return string.Format("{0}{1},{2}", element.ID, parts[0].Trim(), parts[1].Trim());
							}
						}
					}
				}
			}

			// Also reached when there are no sections or codes.
			return null;
        }

        /// <summary>
        /// Given a substitution code value returns free text description.
        /// </summary>
        /// <param name="id">substitution code</param>
        /// <returns>free text description</returns>
        public string findDescriptionForID(string id)
        {
			match = regex.Match(id);
			// Input not in the %%+...%% form comes back unchanged, not null.
			if (!match.Success) return id;
			string val = match.Groups[1].Value.Trim();

			int len = val.Length;

			foreach (SubstitutionCodeSection section in this.Sections)
			{
				foreach (SubstitutionCodeElement element in section.Codes)
				{
					int len2 = element.ID.Length;

					if (val.StartsWith(element.ID, StringComparison.Ordinal))
					{
						if (len == len2)
						{
							return element.Description;
						}
						else
						{
							string[] parts = val.Substring(len2, (len - len2)).Split(',');

							if (parts.Length == 2)
							{
								// Example: "%%+X12,34%%" unwraps to "X12,34"; with element ID "X"
								// and description "Foo" this returns "Foo 12,34".
								return string.Format("{0} {1},{2}", element.Description, parts[0].Trim(), parts[1].Trim());
							}
						}
					}
				}
			}

			// Reached when the input is wrapped but no ID prefix fits.
			return null;
        }

        /// <summary>
        /// Populates List<SubstitutionCodeSection> Sections from dataFile
        /// </summary>
        public void load()
        {
            XDocument document = XDocument.Load(m_dataFile);
            // Each call replaces the whole list, dropping anything loaded before.
            this.Sections = new List<SubstitutionCodeSection>();

            // Sections are found at any depth, but codes only as direct CODE children of a
            // section.
            foreach (XElement section in document.Descendants(SECTION))
            {

                SubstitutionCodeSection sessionCodeSection = new SubstitutionCodeSection();
                // VALUE and DESCRIPTION are required; if either attribute is missing, .Value
                // throws on null.
                sessionCodeSection.ID = section.Attribute(VALUE).Value;
                sessionCodeSection.Description = section.Attribute(DESCRIPTION).Value;
                sessionCodeSection.Codes = new List<SubstitutionCodeElement>();

                foreach (XElement element in section.Elements(CODE))
                {
                    SubstitutionCodeElement sessionCode = new SubstitutionCodeElement();
                    sessionCode.ID = element.Attribute(VALUE).Value;
                    sessionCode.Description = element.Attribute(DESCRIPTION).Value;

                    // The label and length attributes are optional; absent lengths stay 0.
                    if (element.Attribute(LABEL1) != null)
                    {
                        sessionCode.Label1 = element.Attribute(LABEL1).Value;
                    }
                    if (element.Attribute(LENGTH1) != null)
                    {
                        // Non-numeric text throws a FormatException and aborts the load.
                        sessionCode.Length1 = Convert.ToInt32(element.Attribute(LENGTH1).Value);
                    }
                    if (element.Attribute(LABEL2) != null)
                    {
                        sessionCode.Label2 = element.Attribute(LABEL2).Value;
                    }
                    if (element.Attribute(LENGTH2) != null)
                    {
                        sessionCode.Length2 = Convert.ToInt32(element.Attribute(LENGTH2).Value);
                    }

                    sessionCodeSection.Codes.Add(sessionCode);
                }
                this.Sections.Add(sessionCodeSection);
            }

        }
    }

    public class SubstitutionCodeElement
    {
        public string ID { get; set; }
        public string Description { get; set; }

        public string Label1 { get; set; }
        public int Length1 { get; set; }

        public string Label2 { get; set; }
        public int Length2 { get; set; }
    }

    public class SubstitutionCodeSection
    {
        public string ID { get; set; }
        public string Description { get; set; }

        /// <summary>
        /// Starts empty, though load assigns its own list for each section.
        /// </summary>
        public List<SubstitutionCodeElement> Codes = new List<SubstitutionCodeElement>();
    }
}
