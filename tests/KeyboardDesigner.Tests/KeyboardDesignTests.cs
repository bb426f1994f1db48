/*
 * Exercises the keyboard designer end to end. Designs are created from the shipped capability
 * file, edited, saved to a shared temporary folder and loaded back. The designer form is driven
 * through reflection, by invoking protected Control handlers such as OnMouseDown and OnDoubleClick
 * and clicking private toolbar and menu items. The helpers build on each other: SaveEditedDesign
 * yields a file with key 3 set, ClickKey hit-tests a key through the canvas's scaled path, and
 * EditKeyByHand answers the modal dialog that a double click opens, using a timer. The conversion
 * tests derive altered capability files from the shipped one by text replacement.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Linq;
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
    /// <summary>
    /// Resolved once; every test that builds a design or a modified capability starts from this
    /// file.
    /// </summary>
    private static readonly string Capability = Utils.GetFile(PathDir.CAPABILITY, "Scale_A_9.xml");

    private static string TempFile(string name)
    {
        // Every test shares this one folder and nothing here clears it, so each test uses its own
        // file name and files from earlier runs are overwritten.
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
        // The reload test reads Reference1's ID back as 12, and the designer shows Reference2 as
        // PLU number 345.
        key.Operation = new OperationData(300) { Reference1 = new KeyboardDesigner.BL.TableItem(12), Reference2 = new KeyboardDesigner.BL.TableItem(345) };
        // SaveKeyboard writes to FileName, so it is set first.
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
        // The loaded IKeyboard is turned into its renderable KeyboardDocument before any key is
        // looked up.
        KeyboardDocument design = loaded.ReturnObject.GetKeyboardToRender();
        Assert.Equal(KDKeyboardType.NORMAL, loaded.ReturnObject.KeyboardType);
        // 24 is the key count of a new design on this capability, 4 rows of 6.
        Assert.Equal(24, design.KeyCount);
        KeyboardKey key = design.LookUp("3");
        Assert.Equal("APPLE", key.Text);
        // Colours are compared by ARGB value, because Color equality also compares the name, and a
        // colour read from a file need not carry the name Yellow.
        Assert.Equal(Color.Yellow.ToArgb(), key.Colour.ToArgb());
        Assert.Equal(300, key.Operation.OperationID);
        Assert.Equal(12, key.Operation.Reference1.ID);
        // An untouched key reads back with empty text, not null.
        Assert.Equal("", design.LookUp("4").Text);
        // The stored thumbnail is the PNG alone, ending with its IEND chunk's CRC.
        var xml = new System.Xml.XmlDocument();
        xml.Load(file);
        // The thumbnail element holds base64 text; only the first such element is decoded.
        byte[] png = Convert.FromBase64String(xml.GetElementsByTagName("thumbnail")[0].InnerText);
        Assert.Equal(new byte[] { 0xAE, 0x42, 0x60, 0x82 }, png.Skip(png.Length - 4));
    }

    [Fact]
    public void OpenedDesignShowsThePluNumberOfItsPluKeys()
    {
        // Key 3 is PLU 345 of department 12, which the PLU table does not hold.
        string file = SaveEditedDesign(TempFile("plu.kbd"));

        // Built with only a file, the designer opens that design; the PLU number shown comes from
        // Reference2 even though no PLU record backs it.
        var designer = new FormKeyboardDesigner(file, "English", "");

        Assert.Equal("345", designer.GetCurrentKeyboard().LookUp("3").PLUNumber);
        designer.Close();
    }

    /// <summary>A left click on the key in the designer's canvas, then a double click, as the user opens the key's
    /// operation dialog; the dialog gets operation and text and is confirmed with OK.</summary>
    private static void EditKeyByHand(FormKeyboardDesigner designer, string id, int operation, string text)
    {
        // A Windows Forms timer ticks on the UI thread; the modal dialog's own message loop keeps
        // it ticking while OnDoubleClick is blocked, and that is how the dialog gets answered.
        var watch = new Timer { Interval = 200 };
        watch.Tick += (s, e) =>
        {
            // Any modal form counts as the dialog; the timer keeps polling until one appears and
            // then stops, so it answers only once.
            Form dialog = Application.OpenForms.Cast<Form>().FirstOrDefault(f => f.Modal);
            if (dialog == null) return;
            watch.Stop();
            ComboBox operations = AllControls(dialog).OfType<ComboBox>().First();
            // Picks the entry whose text starts with the operation number and a colon; for 302
            // that is the entry beginning "302:".
            operations.SelectedItem = operations.Items.Cast<object>().First(o => o.ToString().StartsWith(operation + ":"));
            // The text box inside an up-down control is skipped, since UpDownBase hosts its own
            // edit box.
            AllControls(dialog).OfType<TextBox>().First(t => !(t.Parent is UpDownBase)).Text = text;
            AllControls(dialog).OfType<Button>().First(b => b.DialogResult == DialogResult.OK).PerformClick();
        };
        watch.Start();
        // OnDoubleClick is protected, so it is invoked through reflection on the canvas that
        // ClickKey returns, after ClickKey has selected the key.
        typeof(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(ClickKey(designer, id), new object[] { EventArgs.Empty });
        // Stopping again covers a double click that opened no dialog, where the tick handler never
        // stopped the timer.
        watch.Stop();
    }

    /// <summary>A left click on the key in the designer's canvas; returns the canvas.</summary>
    private static KeyboardDesignCanvas ClickKey(FormKeyboardDesigner designer, string id)
    {
        // Single requires the form to hold exactly one canvas.
        KeyboardDesignCanvas canvas = AllControls(designer).OfType<KeyboardDesignCanvas>().Single();
        // GetScaledKeyPath is private; its bounds are in canvas coordinates, and the click lands
        // at their centre, so bounds X 10 and width 40 give a click X of 30.
        var keyPath = (System.Drawing.Drawing2D.GraphicsPath)typeof(KeyboardDesignCanvas).GetMethod("GetScaledKeyPath", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(canvas, new object[] { designer.GetCurrentKeyboard().LookUp(id) });
        RectangleF bounds = keyPath.GetBounds();
        var click = new MouseEventArgs(MouseButtons.Left, 1, (int)(bounds.X + bounds.Width / 2), (int)(bounds.Y + bounds.Height / 2), 0);
        // Down then up, so both halves of a click reach the canvas.
        foreach (string handler in new[] { "OnMouseDown", "OnMouseUp" })
            typeof(Control).GetMethod(handler, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(canvas, new object[] { click });
        // The pointer rests on the key, where the key's context menu looks for it.
        Cursor.Position = canvas.PointToScreen(click.Location);
        return canvas;
    }

    private static IEnumerable<Control> AllControls(Control parent)
    {
        // Depth-first: each control is followed by all of its descendants, so controls nested in
        // panels or group boxes are found too.
        return parent.Controls.Cast<Control>().SelectMany(c => new[] { c }.Concat(AllControls(c)));
    }

    [Fact]
    public void KeyEditSavedInTheHostedDesignerRaisesDesignSaved()
    {
        string file = TempFile("hosted.kbd");
        // Removed first so the new design does not start from an earlier run's file.
        File.Delete(file);
        using (var host = new Form { IsMdiContainer = true, Size = new Size(1000, 700) })
        {
            // Hosted as MXTool's EditorManager hosts it: a document of the main window's DockPanel.
            var dock = new DockPanel { Dock = DockStyle.Fill, DocumentStyle = DocumentStyle.DockingWindow, Theme = new DockPanelTheme.MinimalTheme() };
            host.Controls.Add(dock);
            host.Show();
            // Given a capability and a file name, the constructor starts a new design of that
            // capability, to be saved under the file.
            var designer = new FormKeyboardDesigner(Capability, file, "English", "", 9, "group");
            string saved = null;
            // DesignSaved carries an EventArgsFilename; the handler keeps its name to compare with
            // the target file.
            designer.DesignSaved += (s, e) => saved = ((EventArgsFilename)e).m_FileName;
            designer.Show(dock, DockState.Document);
            EditKeyByHand(designer, "1", 302, "PEAR");
            // The designer's Save button.
            ((ToolStripItem)typeof(FormKeyboardDesigner).GetField("toolMainSave", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(designer)).PerformClick();

            Assert.Equal(file, saved);
            // The file is reloaded from disk, so the edit is checked as it was written, not as it
            // is held in memory.
            KeyboardKey key = KeyboardLoader.LoadKeyoard(file).ReturnObject.GetKeyboardToRender().LookUp("1");
            Assert.Equal("PEAR", key.Text);
            Assert.Equal(302, key.Operation.OperationID);
            designer.Close();
        }
    }

    [Theory]
    [InlineData("18", Keys.Down)]
    [InlineData("6", Keys.Up)]
    public void ArrowKeyMovesSelectionToTheSameColumnOfTheNextRow(string from, Keys arrow)
    {
        using (var host = new Form { Size = new Size(1000, 700) })
        {
            host.Show();
            // A new design of 4 rows of 6 keys; the last column holds keys 6, 12, 18 and 24.
            var designer = new FormKeyboardDesigner(Capability, TempFile("arrows.kbd"), "English", "", 9, "group") { TopLevel = false, Dock = DockStyle.Fill };
            host.Controls.Add(designer);
            designer.Show();
            KeyboardDesignCanvas canvas = ClickKey(designer, from);

            // OnPreviewKeyDown is protected; the arrow goes straight to it, with no focus or
            // window message involved.
            typeof(Control).GetMethod("OnPreviewKeyDown", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(canvas, new object[] { new PreviewKeyDownEventArgs(arrow) });

            // Exactly one key, 24, must be selected afterwards, so the move replaces the selection
            // instead of extending it.
            Assert.Equal(new[] { "24" }, designer.GetCurrentKeyboard().SelectedKeys.Select(k => k.Name));
            designer.Close();
        }
    }

    [Fact]
    public void UndoOfRemoveColumnBringsBackEveryKey()
    {
        using (var host = new Form { Size = new Size(1000, 700) })
        {
            host.Show();
            var designer = new FormKeyboardDesigner(Capability, TempFile("columns.kbd"), "English", "", 9, "group") { TopLevel = false, Dock = DockStyle.Fill };
            host.Controls.Add(designer);
            designer.Show();
            // The tab's Remove Column button, then the designer's Undo button.
            object tabs = typeof(FormKeyboardDesigner).GetField("tabKeyboard", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(designer);
            ((IButtonControl)tabs.GetType().GetField("buttonRemoveColumn", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(tabs)).PerformClick();
            // Removing one column of the 4-by-6 design leaves 4 × 5 = 20 keys.
            Assert.Equal(20, designer.GetCurrentKeyboard().KeyCount);
            ((ToolStripItem)typeof(FormKeyboardDesigner).GetField("toolMainUndo", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(designer)).PerformClick();

            KeyboardDocument doc = designer.GetCurrentKeyboard();
            Assert.Equal(24, doc.KeyCount);
            // Every key the document enumerates must be the very object LookUp returns for its
            // name, so the restored keys and the name index agree.
            Assert.All(doc, k => Assert.Same(k, doc.LookUp(k.Name)));
            // Closed without the prompt to save the changed design.
            designer.GetCurrentIKeyboard().Dirty = false;
            designer.Close();
        }
    }

    [Fact]
    public void KeyCutFromTheContextMenuIsPastedFromTheContextMenu()
    {
        using (var host = new Form { Size = new Size(1000, 700) })
        {
            host.Show();
            var designer = new FormKeyboardDesigner(Capability, TempFile("cut.kbd"), "English", "", 9, "group") { TopLevel = false, Dock = DockStyle.Fill };
            host.Controls.Add(designer);
            designer.Show();
            EditKeyByHand(designer, "1", 302, "PEAR");
            // A right click on key 1 and Cut, then a right click on key 2 and Paste.
            Func<string, ToolStripItem> item = name => (ToolStripItem)typeof(FormKeyboardDesigner).GetField(name, BindingFlags.NonPublic | BindingFlags.Instance).GetValue(designer);
            // The menu opens at the pointer position ClickKey left over key 1.
            ClickKey(designer, "1").ContextMenuStrip.Show(Cursor.Position);
            item("contextMenuEditCut").PerformClick();
            ClickKey(designer, "2").ContextMenuStrip.Show(Cursor.Position);
            // Paste must be enabled after the cut before it is clicked.
            Assert.True(item("contextMenuEditPaste").Enabled);
            item("contextMenuEditPaste").PerformClick();

            Assert.Equal("PEAR", designer.GetCurrentKeyboard().LookUp("2").Text);
            // The cut empties key 1's text but leaves the key itself in the design.
            Assert.Equal("", designer.GetCurrentKeyboard().LookUp("1").Text);
            // The cut key stays a key of the design: it can be clicked again, also after Paste Special.
            ClickKey(designer, "1");
            ClickKey(designer, "2").ContextMenuStrip.Show(Cursor.Position);
            item("contextMenuEditCut").PerformClick();
            ClickKey(designer, "1").ContextMenuStrip.Show(Cursor.Position);
            // Paste Special onto key 1 takes what was cut from key 2; the following click on key 2
            // checks that it still responds.
            item("contextMenuEditPasteSpecial").PerformClick();
            ClickKey(designer, "2");
            designer.GetCurrentIKeyboard().Dirty = false;
            designer.Close();
        }
    }

    [Fact]
    public void ConvertDesignCarriesKeysAndReportsThoseWithoutPlace()
    {
        string design = SaveEditedDesign(TempFile("convert-source.kbd"));
        // Another scale: a fixed layout of six keys.
        string capability = TempFile("Scale_B_9.xml");
        // The copy gets a new scale name and a Fixed layout.
        string text = File.ReadAllText(Capability).Replace("name=\"Scale A\"", "name=\"Scale B\"").Replace("auto_layout=\"Configurable\"", "auto_layout=\"Fixed\"");
        // Keeps only the key elements before key 7's element, up to the closing keys tag, which is
        // the six keys the count check below expects.
        int cut = text.IndexOf("<key id=\"7\" />");
        text = text.Substring(0, cut) + text.Substring(text.IndexOf("</keys>"));
        File.WriteAllText(capability, text);
        string output = TempFile("converted.kbd"), report = TempFile("converted.txt");

        // ConvertDesign returns true on success and writes the report file.
        Assert.True(KDE_Actions.ConvertDesign(capability, design, output, report));

        LoadResult<IKeyboard> converted = KeyboardLoader.LoadKeyoard(output);
        Assert.True(converted.Success, converted.Message);
        // The converted design refers to the new capability by the path it was given.
        Assert.Equal(capability, converted.ReturnObject.Capability.FileName);
        KeyboardDocument doc = converted.ReturnObject.GetKeyboardToRender();
        Assert.Equal(6, doc.KeyCount);
        Assert.Equal("APPLE", doc.LookUp("3").Text);
        // Keys that have no place on the six-key layout are listed in the report; this line names
        // position 24.
        Assert.Contains("Key not converted: Fruit position 24 ()", File.ReadAllLines(report));
    }

    [Fact]
    public void ConvertDesignFailsForMissingDesignOrOtherKeyboardType()
    {
        string report = TempFile("failed.txt");
        // A design file that does not exist makes ConvertDesign return false, yet it still writes
        // a report with a line starting "Design not loaded".
        Assert.False(KDE_Actions.ConvertDesign(Capability, TempFile("none.kbd"), TempFile("none-out.kbd"), report));
        Assert.Contains(File.ReadAllLines(report), l => l.StartsWith("Design not loaded"));

        string design = SaveEditedDesign(TempFile("paged-source.kbd"));
        string paged = TempFile("Scale_P_9.xml");
        // Setting pages to 3 gives the capability another keyboard type; conversion refuses it and
        // writes no output file.
        File.WriteAllText(paged, File.ReadAllText(Capability).Replace("pages=\"0\"", "pages=\"3\""));
        Assert.False(KDE_Actions.ConvertDesign(paged, design, TempFile("paged-out.kbd"), report));
        Assert.False(File.Exists(TempFile("paged-out.kbd")));
    }

    [Fact]
    public void DesignWithoutCapabilityIsRefusedBySchema()
    {
        string file = TempFile("no-capability.kbd");
        // Renaming the capability attribute to scale keeps the XML well formed but no longer
        // matches the schema.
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
