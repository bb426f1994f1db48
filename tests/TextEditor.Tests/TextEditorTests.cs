/*
 * Drives the text editor's main form end to end through the temporary file it reads and writes.
 * Each test hands the Edit helper some ABML text, a printer name and an optional allergen file,
 * then inspects the rich-text control or the text saved back. Edit runs the caller's action on the
 * form's Shown event and then clicks Save. It returns only after ShowDialog does, so each test
 * depends on that save click ending the dialog.
 */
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
        // The host's path (Database's EditorManager.LaunchTextEditor): write TextEditor.txt, show FormMain modally, read the file back.
        private static string Edit(string printer, string text, string allergenFile, Action<GardevanCustomRTFControl> edit)
        {
            // Every call uses the same fixed file name in the temp folder, so each Edit overwrites
            // the previous test's text.
            string file = Path.Combine(Path.GetTempPath(), "TextEditor.txt");
            File.WriteAllText(file, text, Encoding.UTF8);
            using (FormMain form = new FormMain(0, 0, file, printer, new List<string> { "DejaVu Sans", "Steelfish", "Gnuolane Free" },
                allergenFile, "English", 100, false, false, false))
            {
                // Shown fires once the form has loaded the file, so the control already holds the
                // converted text when the action runs.
                form.Shown += (sender, e) =>
                {
                    edit((GardevanCustomRTFControl)form.Controls["gardevanCustomRTF"]);
                    ((Button)form.Controls["btnSave"]).PerformClick();
                };
                form.ShowDialog();
            }
            // The file is read only after the form has been disposed, so whatever Save wrote is
            // what comes back.
            return File.ReadAllText(file, Encoding.UTF8);
        }

        [Fact]
        public void DialogEditsTextAndReturnsItThroughTheFile()
        {
            // The escape-coded font mark is not shown in the editor, and the control's text ends
            // with a newline, hence the TrimEnd before comparing.
            string result = Edit("XSSERIES1252", "\u001B<FH>Fresh bread", null, rtf =>
            {
                Assert.Equal("Fresh bread", rtf.Text.TrimEnd('\n'));
                // This puts the caret after "Fresh bread", at position 11, so " rolls" is
                // appended.
                rtf.Select(rtf.Text.TrimEnd('\n').Length, 0);
                rtf.SelectedText = " rolls";
            });
            Assert.Contains("\u001B<FH>Fresh bread rolls", result);
            // typed into an empty text, in the editor's own colour, it comes back without an inverse mark
            Assert.Equal("\u001B<FE>Fresh bread", Edit("XSSERIES1252", "", null, rtf => rtf.SelectedText = "Fresh bread"));
            // a word made inverse from the toolbar stays inverse when more is typed on its line
            Assert.Equal("\u001B<FH>\u001B<I>Fresh\u001B<Io> bread rolls", Edit("XSSERIES1252", "\u001B<FH>Fresh bread", null, rtf =>
            {
                // This selects "Fresh", characters 0 to 4, before pressing the inverse button.
                rtf.Select(0, 5);
                ((ToolStrip)rtf.FindForm().Controls["toolstrip_Main"]).Items["inverseButton"].PerformClick();
                // Position 11 is the end of "Fresh bread", so the typing lands after the inverse
                // word on the same line.
                rtf.Select(11, 0);
                rtf.SelectedText = " rolls";
            }));
        }

        [Fact]
        public void SubstitutionCodesShowAsDescriptionsAndMapBackToTheirIDs()
        {
            // The code list is read from the application's Resources folder, so the test needs
            // deweylist.xml deployed beside the binaries.
            DeweyCodeFile codes = new DeweyCodeFile(Path.Combine(Constants.APPLICATION_LOCATION, "Resources", "deweylist.xml"));
            codes.load();
            Assert.Equal("Packed Date", codes.findDescriptionForID("%%+001%%"));
            Assert.Equal("Sell By Date 3,1", codes.findDescriptionForID("%%+0023,1%%"));
            // The lookup accepts "3, 1" with a space and returns the bare ID without the
            // surrounding percent marks.
            Assert.Equal("0023,1", codes.findIDForDescription("Sell By Date 3, 1"));
            Assert.Null(codes.findIDForDescription("Best Before"));

            string shown = null;
            // With the PlainText printer the code's ID is replaced on screen by its description in
            // braces.
            Edit("PlainText", "Packed %%+001%%", null, rtf => shown = rtf.Text.TrimEnd('\n'));
            Assert.Equal("Packed {Packed Date}", shown);
        }

        private static string AllergenFile()
        {
            string allergens = Path.Combine(Path.GetTempPath(), "Allergens.txt");
            // One allergen per line, with the word matched in the text before the caret.
            File.WriteAllText(allergens, "milk^Milk\n");
            return allergens;
        }

        [Fact]
        public void AllergensAndCodesAreHighlightedOnTheirBackground()
        {
            System.Drawing.Color[] colours = new System.Drawing.Color[4];
            Edit("XSSERIES1252", "%%+001%% with milk", AllergenFile(), rtf =>
            {
                // "%%+001%%" is shown as "{Packed Date}", which is 13 characters; with " with "
                // the word "milk" starts at 19 and is 4 long.
                rtf.Select(19, 4);
                colours[0] = rtf.SelectionColor;
                colours[1] = rtf.SelectionBackColor;
                // Characters 0 to 12 cover the braced code description.
                rtf.Select(0, 13);
                colours[2] = rtf.SelectionColor;
                colours[3] = rtf.SelectionBackColor;
            });
            Assert.Equal(new[] { Constants.INVERSE_COLOR_FORE, Constants.INVERSE_COLOR_BACK,
                Constants.SUBSTITUTIONCODE_COLOR_FORE, Constants.SUBSTITUTIONCODE_COLOR_BACK }, colours);
        }

        // ABML read into the editor and written back unchanged: fonts, styles, alignment (right too), a blank first line, a code
        // (also one whose values hold another code's ID) and an allergen (the editor writes a highlighted allergen as inverse)
        [Theory]
        [InlineData("XSSERIES1252", "\u001B<FH>Fresh \u001B<FH>\u001B<Wi>bread\u001B<FH>\u001B<Wio> rolls\u001B<L>Packed %%+001%% with \u001B<I>milk\u001B<Io>")]
        [InlineData("XTRA", "\u001B<Wft;0, DejaVu Sans;>\u001B<Wf0>\u001B<Wp11>Fresh \u001B<Wm>\u001B<Wi>bread\u001B<L>\u001B<Wmo>\u001B<Wio>Sell by %%+0023,1%%")]
        [InlineData("XTRA", "Fresh bread %%+001%%")]
        [InlineData("XSSERIES1252", "\u001B<FH>Fresh bread\u001B<R>Rolls")]
        [InlineData("XTRA", "Sell by %%+002001,1%%")]
        [InlineData("XTRA", "\u001B<Wft;0, DejaVu Sans;>\u001B<L>\u001B<Wf0>\u001B<Wp12>\u001B<Wm>Fresh bread\u001B<C>\u001B<Wf0>\u001B<Wp18>\u001B<Wmo>Rolls")]
        public void AbmlComesBackUnchanged(string printer, string text)
        {
            // The action does nothing, so the result is exactly what the form wrote back on Save
            // after parsing the input.
            Assert.Equal(text, Edit(printer, text, AllergenFile(), rtf => { }));
        }
    }
}
