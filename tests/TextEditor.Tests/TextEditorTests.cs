using System;
using System.Collections.Generic;
using System.IO;
using System.Text;
using System.Windows.Forms;
using TextEditor;
using TextEditor.Objects;
using TextEditor.Objects.SubstitutionCode;
using Xunit;

namespace TextEditor.Tests
{
    public class TextEditorTests
    {
        // The host's path (009 EditorManager.LaunchTextEditor): write TextEditor.txt, show FormMain modally, read the file back.
        private static string Edit(string printer, string text, string allergenFile, Action<GardevanCustomRTFControl> edit)
        {
            string file = Path.Combine(Path.GetTempPath(), "TextEditor.txt");
            File.WriteAllText(file, text, Encoding.UTF8);
            using (FormMain form = new FormMain(0, 0, file, printer, new List<string> { "DejaVu Sans", "Steelfish", "Gnuolane Free" },
                allergenFile, "English", 100, false, false, false))
            {
                form.Shown += (sender, e) =>
                {
                    edit((GardevanCustomRTFControl)form.Controls["gardevanCustomRTF"]);
                    ((Button)form.Controls["btnSave"]).PerformClick();
                };
                form.ShowDialog();
            }
            return File.ReadAllText(file, Encoding.UTF8);
        }

        [Fact]
        public void DialogEditsTextAndReturnsItThroughTheFile()
        {
            string result = Edit("XSSERIES1252", "\u001B<FH>Fresh bread", null, rtf =>
            {
                Assert.Equal("Fresh bread", rtf.Text.TrimEnd('\n'));
                rtf.Select(rtf.Text.TrimEnd('\n').Length, 0);
                rtf.SelectedText = " rolls";
            });
            Assert.Contains("\u001B<FH>Fresh bread rolls", result);
        }

        [Fact]
        public void SubstitutionCodesShowAsDescriptionsAndMapBackToTheirIDs()
        {
            DeweyCodeFile codes = new DeweyCodeFile(Path.Combine(Constants.APPLICATION_LOCATION, "Resources", "deweylist.xml"));
            codes.load();
            Assert.Equal("Packed Date", codes.findDescriptionForID("%%+001%%"));
            Assert.Equal("Sell By Date 3,1", codes.findDescriptionForID("%%+0023,1%%"));
            Assert.Equal("0023,1", codes.findIDForDescription("Sell By Date 3, 1"));
            Assert.Null(codes.findIDForDescription("Best Before"));

            string shown = null;
            Edit("PlainText", "Packed %%+001%%", null, rtf => shown = rtf.Text.TrimEnd('\n'));
            Assert.Equal("Packed {Packed Date}", shown);
        }

        [Fact]
        public void AllergensAreHighlighted()
        {
            string allergens = Path.Combine(Path.GetTempPath(), "Allergens.txt");
            File.WriteAllText(allergens, "milk^Milk\n");
            System.Drawing.Color fore = System.Drawing.Color.Empty;
            Edit("XSSERIES1252", "with milk", allergens, rtf =>
            {
                rtf.Select(5, 4);
                fore = rtf.SelectionColor;
            });
            Assert.Equal(Constants.INVERSE_COLOR_FORE, fore);
        }
    }
}
