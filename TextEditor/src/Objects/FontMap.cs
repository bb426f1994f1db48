namespace TextEditor.Objects
{
    /// <summary>
    /// Type of Scale.DefaultFontMap, which nothing sets or reads.
    /// </summary>
    public class FontMap
    {
    }
}
