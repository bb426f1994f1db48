/*
 * Lists five parse states: normal text, the start and end of an ABML block, and the start and end
 * of a substitution code.
 */
using System.Xml.XPath;

namespace TextEditor.Objects
{
    public enum ParseState
    {
        Normal,
        StartABML,               // Start spotted
        EndABML,                  // End spot
        StartSubstitionCode,
        EndSubstitutionCode
    }
}
