using System.Drawing;
using System.IO;
using System.Reflection;
using System.Windows.Forms;
using WeifenLuo.WinFormsUI.Docking;
using KeyboardDesigner;
using KeyboardDesigner.BL.KB;
using KeyboardDesigner.BL.KDUtilities;
using KeyboardDesigner.UI.KeyboardUI;
using Xunit;

public class KeyboardDesignTests
{
    private static readonly string Capability = Utils.GetFile(PathDir.CAPABILITY, "Scale_A_9.xml");

    private static string TempFile(string name)
    {
        string dir = Path.Combine(Path.GetTempPath(), "kd-tests");
        Directory.CreateDirectory(dir);
        return Path.Combine(dir, name);
    }

    /// <summary>A new design for the shipped capability, key 3 edited, saved as file.</summary>
    private static string SaveEditedDesign(string file)
    {
        var design = (KeyboardDocument)KeyboardLoader.CreateNewKeyboard(Capability, "Fruit", 5, "group");
        KeyboardKey key = design.LookUp("3");
        key.Text = "APPLE";
        key.Colour = Color.Yellow;
        key.Operation = new OperationData(300) { Reference1 = new KeyboardDesigner.BL.TableItem(12) };
        design.FileName = file;
        design.SaveKeyboard();
        return file;
    }

    [Fact]
    public void CreatedEditedAndSavedDesignReloadsEqual()
    {
        string file = SaveEditedDesign(TempFile("fruit.kbd"));

        LoadResult<IKeyboard> loaded = KeyboardLoader.LoadKeyoard(file);

        Assert.True(loaded.Success, loaded.Message);
        KeyboardDocument design = loaded.ReturnObject.GetKeyboardToRender();
        Assert.Equal(KDKeyboardType.NORMAL, loaded.ReturnObject.KeyboardType);
        Assert.Equal(24, design.KeyCount);
        KeyboardKey key = design.LookUp("3");
        Assert.Equal("APPLE", key.Text);
        Assert.Equal(Color.Yellow.ToArgb(), key.Colour.ToArgb());
        Assert.Equal(300, key.Operation.OperationID);
        Assert.Equal(12, key.Operation.Reference1.ID);
        Assert.Equal("", design.LookUp("4").Text);
    }

    [Fact]
    public void KeyEditSavedInTheHostedDesignerRaisesDesignSaved()
    {
        string file = TempFile("hosted.kbd");
        File.Delete(file);
        using (var host = new Form { IsMdiContainer = true, Size = new Size(1000, 700) })
        {
            // Hosted as 019's EditorManager hosts it: a document of the main window's DockPanel.
            var dock = new DockPanel { Dock = DockStyle.Fill, DocumentStyle = DocumentStyle.DockingWindow, Theme = new DockPanelTheme.MinimalTheme() };
            host.Controls.Add(dock);
            host.Show();
            var designer = new FormKeyboardDesigner(Capability, file, "English", "", 9, "group");
            string saved = null;
            designer.DesignSaved += (s, e) => saved = ((EventArgsFilename)e).m_FileName;
            designer.Show(dock, DockState.Document);
            designer.GetCurrentKeyboard().LookUp("1").Text = "PEAR";
            // The designer's Save button.
            ((ToolStripItem)typeof(FormKeyboardDesigner).GetField("toolMainSave", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(designer)).PerformClick();

            Assert.Equal(file, saved);
            Assert.Equal("PEAR", KeyboardLoader.LoadKeyoard(file).ReturnObject.GetKeyboardToRender().LookUp("1").Text);
            designer.Close();
        }
    }

    [Fact]
    public void ConvertDesignCarriesKeysAndReportsThoseWithoutPlace()
    {
        string design = SaveEditedDesign(TempFile("convert-source.kbd"));
        // Another scale: a fixed layout of six keys.
        string capability = TempFile("Scale_B_9.xml");
        string text = File.ReadAllText(Capability).Replace("name=\"Scale A\"", "name=\"Scale B\"").Replace("auto_layout=\"Configurable\"", "auto_layout=\"Fixed\"");
        int cut = text.IndexOf("<key id=\"7\" />");
        text = text.Substring(0, cut) + text.Substring(text.IndexOf("</keys>"));
        File.WriteAllText(capability, text);
        string output = TempFile("converted.kbd"), report = TempFile("converted.txt");

        Assert.True(KDE_Actions.ConvertDesign(capability, design, output, report));

        LoadResult<IKeyboard> converted = KeyboardLoader.LoadKeyoard(output);
        Assert.True(converted.Success, converted.Message);
        Assert.Equal(capability, converted.ReturnObject.Capability.FileName);
        KeyboardDocument doc = converted.ReturnObject.GetKeyboardToRender();
        Assert.Equal(6, doc.KeyCount);
        Assert.Equal("APPLE", doc.LookUp("3").Text);
        Assert.Contains("Key not converted: Fruit position 24 ()", File.ReadAllLines(report));
    }

    [Fact]
    public void ConvertDesignFailsForMissingDesignOrOtherKeyboardType()
    {
        string report = TempFile("failed.txt");
        Assert.False(KDE_Actions.ConvertDesign(Capability, TempFile("none.kbd"), TempFile("none-out.kbd"), report));
        Assert.Contains(File.ReadAllLines(report), l => l.StartsWith("Design not loaded"));

        string design = SaveEditedDesign(TempFile("paged-source.kbd"));
        string paged = TempFile("Scale_P_9.xml");
        File.WriteAllText(paged, File.ReadAllText(Capability).Replace("pages=\"0\"", "pages=\"3\""));
        Assert.False(KDE_Actions.ConvertDesign(paged, design, TempFile("paged-out.kbd"), report));
        Assert.False(File.Exists(TempFile("paged-out.kbd")));
    }

    [Fact]
    public void DesignWithoutCapabilityIsRefusedBySchema()
    {
        string file = TempFile("no-capability.kbd");
        File.WriteAllText(file, File.ReadAllText(SaveEditedDesign(TempFile("valid.kbd"))).Replace(" capability=\"", " scale=\""));

        LoadResult<IKeyboard> loaded = KeyboardLoader.LoadKeyoard(file);

        Assert.False(loaded.Success);
        Assert.Equal("SCHEMA VALIDATION FAILED", loaded.Message);
    }

    [Theory]
    [InlineData("12", true)]
    [InlineData("0", false)]
    [InlineData("1000", false)]
    [InlineData("A1", false)]
    public void MenuIdMustBeANumberWithinTheReferenceLimits(string id, bool valid)
    {
        Assert.Equal(valid, KeyboardManager.ValidateReference(id).Success);
    }
}
