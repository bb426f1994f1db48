/*
 * Writes small language XML documents to temp files, loads them into language managers and checks
 * three things: translating a form's control texts, rejecting a file outside the schema, and one
 * manager following another's language change. Each test asks GetCreateLanguageManager for a
 * manager under its own name.
 */
using System.IO;
using System.Windows.Forms;
using DormeTo.Utilities.Language;
using Xunit;

public class LanguageCollectionTests
{
    /// <summary>
    /// Returns the path of a fresh temp file holding the XML; the tests never delete these files.
    /// </summary>
    private static string WriteFile(string xml)
    {
        string file = Path.GetTempFileName();
        File.WriteAllText(file, xml);
        return file;
    }

    [Fact]
    public void LoadLanguageFile_ThenTranslate_ChangesTheFormsTexts()
    {
        var manager = LanguageManagerCollection.GetCreateLanguageManager("Tests.Translate");
        // A single German translation of the screen text "NEXT", inside a translations element of
        // type screen_texts.
        string file = WriteFile("<languages><language name='Deutsch'><translations type='screen_texts'><text value='NEXT' translation='WEITER'/></translations></language></languages>");
        Assert.True(manager.LoadLanguageFile(file).Success);
        using (var form = new Form())
        {
            var button = new Button { Text = "&Next..." };
            form.Controls.Add(button);
            manager.Translate(form);
            // The translation keeps the mnemonic ampersand and the trailing dots, so "&Next..."
            // becomes "&WEITER...".
            Assert.Equal("&WEITER...", button.Text);
        }
    }

    // A separator at the menu's top level and a control placed straight in a tool strip container's content panel.
    [Fact]
    public void Translate_ReachesMenuItemsBesideASeparatorAndControlsInAToolStripContainer()
    {
        var manager = LanguageManagerCollection.GetCreateLanguageManager("Tests.Strips");
        string file = WriteFile("<languages><language name='Deutsch'><translations type='screen_texts'><text value='NEXT' translation='WEITER'/></translations></language></languages>");
        Assert.True(manager.LoadLanguageFile(file).Success);
        using (var form = new Form())
        {
            var menu = new MenuStrip();
            var item = new ToolStripMenuItem("&Next");
            // The separator comes before the item at the menu's top level, so the translation has
            // to pass it to reach the item.
            menu.Items.Add(new ToolStripSeparator());
            menu.Items.Add(item);
            var container = new ToolStripContainer();
            var label = new Label { Text = "Next" };
            container.ContentPanel.Controls.Add(label);
            form.Controls.Add(menu);
            form.Controls.Add(container);
            manager.Translate(form);
            // The menu item keeps its ampersand, and the label inside the content panel is
            // translated as well.
            Assert.Equal("&WEITER", item.Text);
            Assert.Equal("WEITER", label.Text);
        }
    }

    [Fact]
    public void LoadLanguageFile_OutsideTheSchema_Fails()
    {
        var manager = LanguageManagerCollection.GetCreateLanguageManager("Tests.Schema");
        // The text element sits directly under language and not inside a translations element, so
        // the load is expected to fail with exactly the message below.
        var result = manager.LoadLanguageFile(WriteFile("<languages><language name='Deutsch'><text value='NEXT'/></language></languages>"));
        Assert.False(result.Success);
        Assert.Equal("FAILED SCHEMA VALIDATION.", result.Message);
    }

    [Fact]
    public void SetLanguage_IsFollowedByTheOtherManagers()
    {
        // The file defines the two languages and no translations.
        string file = WriteFile("<languages><language name='English'/><language name='Deutsch'/></languages>");
        var first = LanguageManagerCollection.GetCreateLanguageManager("Tests.First");
        var second = LanguageManagerCollection.GetCreateLanguageManager("Tests.Second");
        first.LoadLanguageFile(file);
        second.LoadLanguageFile(file);
        // Only the first manager is told to switch; the second, which loaded the same file, is
        // expected to report Deutsch as well.
        first.SetLanguage("Deutsch");
        Assert.Equal("Deutsch", second.CurrentLanguage.Name);
    }
}
