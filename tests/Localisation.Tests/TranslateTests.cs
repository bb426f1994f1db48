/*
 * Tests translation lookup and language-file normalisation against a fresh temporary folder of two
 * small XML files. WriteLanguages gives the German file a duplicated "Error" key and a separate
 * data section, and gives the English file only "Confirm". The first test initialises Translate on
 * that folder. The second has NormaliseFiles write marked copies into a subfolder.
 */
using System.IO;
using Localisation;
using Xunit;

public class TranslateTests
{
    /// <summary>
    /// Each call makes a new random folder, so the two tests never share or overwrite each other's
    /// files.
    /// </summary>
    private static string WriteLanguages()
    {
        string folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());
        Directory.CreateDirectory(folder);
        File.WriteAllText(Path.Combine(folder, "Deutsch.xml"),
            "<languages file_version=\"1.0\"><language name=\"Deutsch\" default_country=\"Germany\">" +
            "<translations type=\"screen_texts\"><text value=\"Error\" translation=\"Fehler\" /><text value=\"Error\" translation=\"Irrtum\" /></translations>" +
            "<translations type=\"data\"><text value=\"Cash\" translation=\"Bargeld\" /></translations>" +
            "</language></languages>");
        File.WriteAllText(Path.Combine(folder, "English.xml"),
            "<languages><language name=\"English\"><translations type=\"screen_texts\"><text value=\"Confirm\" translation=\"Confirm\" /></translations></language></languages>");
        return folder;
    }

    [Fact]
    public void TranslatesScreenAndDataTextsAndFallsBackToTheKey()
    {
        Translate.Initialise(WriteLanguages(), "Deutsch");

        Assert.Equal("Fehler", Translate.GetScreenText("Error"));
        Assert.Equal("Bargeld", Translate.GetDataText("Cash"));
        // "Cash" exists only in the data section, so a screen lookup falls back to returning the
        // key itself.
        Assert.Equal("Cash", Translate.GetScreenText("Cash"));
        Assert.Equal("Not translated", Translate.GetScreenText("Not translated"));
    }

    [Fact]
    public void NormaliseFilesMarksMissingAndDuplicateTexts()
    {
        string folder = WriteLanguages();
        string outFolder = Path.Combine(folder, "FixMe");

        Translate.NormaliseFiles(folder, new[] { "Deutsch", "English" }, outFolder);

        string fixMe = File.ReadAllText(Path.Combine(outFolder, "Deutsch.xml"));
        // "Confirm" is in the English file but not the German one, so the German output is
        // expected to carry it prefixed MISSING.
        Assert.Contains("MISSING <text value=\"Confirm\"", fixMe);
        // The second "Error" entry is expected to be flagged DUPE, while the first keeps its plain
        // form, as the next assertion checks.
        Assert.Contains("DUPE <text value=\"Error\" translation=\"Irrtum\"", fixMe);
        Assert.Contains("<text value=\"Error\" translation=\"Fehler\" />", fixMe);
    }
}
