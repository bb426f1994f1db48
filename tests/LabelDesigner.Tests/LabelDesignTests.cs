/*
 * Builds label designs through the designer's own classes, using the sample scale, printer and
 * stationery files beside the test binaries. The tests cover save and reload, conversion to
 * another scale, field-count validation, turned layouts, scale files with comments, and undo of a
 * canvas move. Each test gets a fresh ApplicationData with English texts and a map from screen
 * attribute names to file names, plus a temporary folder that Dispose removes. NewDesign wires the
 * scale, stationery and printer into that data, and AddField places a field 15 wide and 5 high.
 * Two tests open the real LabelDesignerForm and answer its modal dialogs from a timer.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Xml;
using LabelDesigner;
using LabelDesigner.UI;
using Xunit;

namespace LabelDesigner.Tests
{
    /// <summary>
    /// Label designs built, saved, read back and converted through the designer's own classes, on
    /// the sample scale, printer and stationery shipped with the part.
    /// </summary>
    public class LabelDesignTests : IDisposable
    {
        /// <summary>
        /// The base directory with exactly one trailing slash, so the paths below are built by
        /// concatenation, as in Bin + "scales/Sample.xml".
        /// </summary>
        private static readonly string Bin = AppDomain.CurrentDomain.BaseDirectory.TrimEnd('/', '\\') + "/";
        /// <summary>
        /// xUnit creates a new class instance for each test, so each test gets its own folder.
        /// </summary>
        private readonly string dir = Path.Combine(Path.GetTempPath(), "ldtests" + Guid.NewGuid().ToString("N"));
        private readonly ApplicationData data = new ApplicationData();

        public LabelDesignTests()
        {
            Directory.CreateDirectory(dir);
            data.LanguageName = "English";
            data.LanguageResource = new LanguageResource(data.DataPath + "language\\LDE_Language.xml", data);
            // Lets UpdateFieldAttribute calls use these screen names, such as "X1 Coordinate",
            // which AddField depends on.
            foreach (string[] map in new[] { new[] { "Label Format ID", "labelId" }, new[] { "Orientation", "orientationFixed" },
                     new[] { "X1 Coordinate", "positionX1" }, new[] { "Y1 Coordinate", "positionY1" },
                     new[] { "X2 Coordinate", "positionX2" }, new[] { "Y2 Coordinate", "positionY2" } })
                data.MappingValues.Add(map[0], map[1]);
        }

        public void Dispose()
        {
            Directory.Delete(dir, true);
        }

        /// <summary>
        /// A new design on the sample scale, as the designer's create path builds it.
        /// </summary>
        private LabelDesign NewDesign(string scaleFile, ApplicationData data = null)
        {
            // Defaults to the test's own data; the form tests pass the form's private data so the
            // design and the form share it.
            data = data ?? this.data;
            ScaleCapability scale = new ScaleCapability(scaleFile, data);
            data.ScaleCapability = scale;
            scale.ReadFile();
            data.LabelStationery = new LabelStationery(Bin + "stationery/stationery.xml", data);
            // GetLabel selects the 58 x 40 label and reports whether it was found; the reloaded
            // design later names it in StationeryLabelName.
            Assert.True(data.LabelStationery.GetLabel("58 x 40"));
            LabelDesign design = new LabelDesign("7", scale, new PrinterCapability(Bin + "printers/Sample.xml", data), data.LabelStationery, data);
            design.LabelName = "Test";
            return design;
        }

        private LabelField AddField(LabelDesign design, string type, float x, float y)
        {
            // GetFieldByType creates a field of that type. The corners are then set through
            // attributes in invariant culture, so a comma-decimal locale cannot change the text.
            // For x 12.5 and y 20 the field spans 12.5,20 to 27.5,25.
            LabelField field = design.GetFieldByType(type);
            design.AddLabelDesignField(field);
            design.UpdateFieldAttribute(field.UniqueKey, "X1 Coordinate", x.ToString(System.Globalization.CultureInfo.InvariantCulture), "");
            design.UpdateFieldAttribute(field.UniqueKey, "Y1 Coordinate", y.ToString(System.Globalization.CultureInfo.InvariantCulture), "");
            design.UpdateFieldAttribute(field.UniqueKey, "X2 Coordinate", (x + 15).ToString(System.Globalization.CultureInfo.InvariantCulture), "");
            design.UpdateFieldAttribute(field.UniqueKey, "Y2 Coordinate", (y + 5).ToString(System.Globalization.CultureInfo.InvariantCulture), "");
            return field;
        }

        private static string Describe(LabelDesign design)
        {
            // A stable text form of a design: fields in key order, each with its four positions
            // and every attribute's file name and value, so two designs compare as equal strings.
            return string.Join(";", design.Fields.Cast<LabelField>().OrderBy(f => f.UniqueKey).Select(f =>
                f.UniqueKey + "@" + f.PositionX + "," + f.PositionY + "," + f.PositionX2 + "," + f.PositionY2 + ":" +
                string.Join(",", f.Attributes.Items.Values.Cast<FieldAttributes>().Select(a => a.FileName + "=" + Number(a.Value)))));
        }

        /// <summary>
        /// Normalises numbers through double, so "5.0" and "5" both give "5"; text that is not a
        /// number passes through unchanged.
        /// </summary>
        private static string Number(string value)
        {
            double number;
            return double.TryParse(value, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, out number)
                ? number.ToString(System.Globalization.CultureInfo.InvariantCulture) : value;
        }

        [Fact]
        public void DesignWithFieldsIsSavedAndReadBackEqual()
        {
            LabelDesign design = NewDesign(Bin + "scales/Sample.xml");
            AddField(design, "101", 5, 10);
            LabelField text = AddField(design, "251", 12.5f, 20);
            design.UpdateFieldAttribute(text.UniqueKey, "Text", "Fresh", "");
            // Setting the corner attributes updates the position properties: 12.5 + 15 = 27.5 and
            // 20 + 5 = 25.
            Assert.Equal(new[] { 12.5f, 20f, 27.5f, 25f }, new[] { text.PositionX, text.PositionY, text.PositionX2, text.PositionY2 });

            string file = Path.Combine(dir, "label.awx");
            design.SaveLabelDesign(file, null);
            LabelDesign read = LabelDesign.ReadLabelDesign(file, data, false);

            Assert.Equal(Describe(design), Describe(read));
            Assert.Equal("58 x 40", read.StationeryLabelName);
            // The text attribute set on the field survives the round trip.
            Assert.Contains("Fresh", Describe(read));
        }

        [Fact]
        public void ConvertDesignKeepsTheFieldsTheTargetScaleKnows()
        {
            LabelDesign design = NewDesign(Bin + "scales/Sample.xml");
            AddField(design, "101", 5, 10);
            AddField(design, "102", 5, 20);
            string source = Path.Combine(dir, "source.awx");
            design.SaveLabelDesign(source, null);

            XmlDocument target = new XmlDocument();
            target.Load(Bin + "scales/Sample.xml");
            // Removes field type 102 from a copy of the scale, so that only 101 can survive the
            // conversion.
            XmlNode description = target.SelectSingleNode("/SCALE/FIELD_TYPES_ALLOWED/FIELD_TYPE[@field_type='102']");
            description.ParentNode.RemoveChild(description);
            string targetScale = Path.Combine(dir, "Target.xml");
            target.Save(targetScale);

            string output = Path.Combine(dir, "converted.awx");
            // The stationery is passed as the folder that holds stationery.xml.
            LDE_Actions.ConvertDesign(source, output, targetScale, Bin + "printers/Sample.xml", "", Path.GetDirectoryName(Bin + "stationery/stationery.xml"));

            XmlDocument converted = new XmlDocument();
            converted.Load(output);
            // The converted file names its target scale by the path it was given.
            Assert.Equal(targetScale, converted.DocumentElement.GetAttribute("scale_cap_file"));
            Assert.Equal(new[] { "101" }, converted.SelectNodes("/SCALE_LABEL/FIELDS/FIELD").Cast<XmlElement>().Select(e => e.GetAttribute("field_type")));
            // The field placed at X 5 is written with an X1 value of 50, ten times the design
            // value.
            Assert.Equal("50", ((XmlElement)converted.SelectSingleNode("/SCALE_LABEL/FIELDS/FIELD/X1")).GetAttribute("value"));
        }

        [Fact]
        public void TooManyCopiesOfAFieldMakeTheDesignInvalidAndAreReportedToTheForm()
        {
            LabelDesign design = NewDesign(Bin + "scales/Sample.xml");
            AddField(design, "101", 0, 0);
            AddField(design, "101", 0, 10);
            // IsValidLabel is read after UpdateFieldsStatus recomputes it: two copies of field 101
            // pass, and the third fails.
            design.UpdateFieldsStatus();
            Assert.True(design.IsValidLabel);

            AddField(design, "101", 0, 20);
            design.UpdateFieldsStatus();
            Assert.False(design.IsValidLabel);
            // The form tests the design status under this name (LabelDesignerForm.UpdateStatusBar).
            Assert.NotEqual(0, (int)(FieldStatus.FieldCopyCountError & design.Status));
        }

        /// <summary>
        /// A scale that prints its labels turned (orientation 90): a new design is drawn turned, 40 wide and 58 high.
        /// </summary>
        [Fact]
        public void NewDesignOnAScalePrintingTurnedIsDrawnTurned()
        {
            XmlDocument scale = new XmlDocument();
            scale.Load(Bin + "scales/Sample.xml");
            ((XmlElement)scale.SelectSingleNode("/SCALE/LABEL_ATTRIBUTES/ATTRIBUTE_NUMBER[@element_name='ORIENTATION']")).SetAttribute("value", "90");
            string file = Path.Combine(dir, "Turned.xml");
            scale.Save(file);

            LabelDesign design = NewDesign(file);
            LabelArea area = new LabelArea();
            // The area gets the application data before the design is assigned.
            area.SetApplicationData(data);
            area.LabelDesign = design;
            Assert.Equal(new System.Drawing.SizeF(40, 58), area.LabelSize);
        }

        /// <summary>
        /// Comments among the entries of a field's lists in the scale file: the scale still loads and the lists hold
        /// their entries.
        /// </summary>
        [Fact]
        public void ScaleFileWithCommentsAmongListEntriesLoads()
        {
            // Replaces every BOLD attribute with an enum list and a condition list, each with an
            // XML comment before its ITEM entries; ValueList returns the screen names in upper
            // case.
            string text = File.ReadAllText(Bin + "scales/Sample.xml").Replace("<ATTRIBUTE_BOOL element_name=\"BOLD\" screen_name=\"Bold\" value=\"false\" />",
                "<ATTRIBUTE_ENUM element_name=\"ALIGN\" screen_name=\"Alignment\" value=\"0\"><!-- as the printer numbers them -->" +
                "<ITEM value=\"0\" screen_name=\"Left\" /><ITEM value=\"1\" screen_name=\"Right\" /></ATTRIBUTE_ENUM>" +
                "<CONDITION_ENUM element_name=\"WHEN\" screen_name=\"Printed when\" value=\"0\"><!-- always first -->" +
                "<ITEM value=\"0\" screen_name=\"Always\" number=\"false\" /></CONDITION_ENUM>");
            string file = Path.Combine(dir, "Commented.xml");
            File.WriteAllText(file, text);

            LabelDesign design = NewDesign(file);
            LabelField field = design.GetFieldByType("102");
            Assert.Equal(new[] { "LEFT", "RIGHT" }, field.Attributes.GetAttributeByFileName("ALIGN").ValueList().Cast<string>());
            Assert.Equal(new[] { "ALWAYS" }, field.Attributes.GetAttributeByFileName("WHEN").ValueList().Cast<string>());
        }

        [Fact]
        public void ReadingADesignWithUnknownStationeryFailsAndFlagsTheStationery()
        {
            LabelDesign design = NewDesign(Bin + "scales/Sample.xml");
            string file = Path.Combine(dir, "label.awx");
            design.SaveLabelDesign(file, null);
            string text = File.ReadAllText(file).Replace("\"58 x 40\"", "\"Unknown\"");
            File.WriteAllText(file, text);

            // Unknown stationery makes reading throw XmlProcessingException and also sets
            // StationeryError on the shared data.
            Assert.Throws<XmlProcessingException>(() => LabelDesign.ReadLabelDesign(file, data, false));
            Assert.True(data.StationeryError);
        }
    

        /// <summary>
        /// Exit on a changed design that has no file yet: Yes to saving, then Cancel in the file dialog, keeps the designer open.
        /// </summary>
        [Fact]
        public void ExitCancelledInTheSaveDialogKeepsTheDesignerOpen()
        {
            // Type names of the dialogs already answered, so each dialog type is answered once.
            var answered = new List<string>();
            var watch = new System.Windows.Forms.Timer { Interval = 200 };
            watch.Tick += (sender, e) =>
            {
                // ToList copies OpenForms, because answering a modal form closes it and changes
                // the collection while it is being walked.
                foreach (System.Windows.Forms.Form f in System.Windows.Forms.Application.OpenForms.Cast<System.Windows.Forms.Form>().ToList())
                    if (f.Modal && !answered.Contains(f.GetType().Name))
                    {
                        answered.Add(f.GetType().Name);
                        // The save prompt, a MessageBoxForm, gets Yes; any other modal form, here
                        // the file dialog, gets Cancel.
                        f.DialogResult = f.GetType().Name == "MessageBoxForm" ? System.Windows.Forms.DialogResult.Yes : System.Windows.Forms.DialogResult.Cancel;
                    }
            };
            watch.Start();
            using (LabelDesignerForm form = new LabelDesignerForm(false, false, false, "Metric", false))
            {
                System.Reflection.BindingFlags flags = System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic;
                // The design is built on the form's private m_ApplicationData, so the form and the
                // design share one data object.
                LabelDesign design = NewDesign(Bin + "scales/Sample.xml", (ApplicationData)typeof(LabelDesignerForm).GetField("m_ApplicationData", flags).GetValue(form));
                typeof(LabelDesignerForm).GetMethod("ShowDesign", flags).Invoke(form, new object[] { design });
                form.LabelChanged = true;
                form.Show();
                ((System.Windows.Forms.ToolStripMenuItem)typeof(LabelDesignerForm).GetField("exitToolStripMenuItem", flags).GetValue(form)).PerformClick();
                watch.Dispose();

                // Two modal forms were answered: the save prompt and the file dialog.
                Assert.Equal(2, answered.Count);
                Assert.False(form.IsDisposed);
                Assert.True(form.LabelChanged);
            }
        }

        /// <summary>
        /// Exit on a changed design that has no file yet: Yes to saving, a file name that cannot be written, keeps the designer open.
        /// </summary>
        [Fact]
        public void ExitWhoseSaveFailsKeepsTheDesignerOpen()
        {
            // Keeps form instances rather than type names, so a second prompt of the same type is
            // answered too.
            var answered = new List<System.Windows.Forms.Form>();
            var watch = new System.Windows.Forms.Timer { Interval = 200 };
            watch.Tick += (sender, e) =>
            {
                foreach (System.Windows.Forms.Form f in System.Windows.Forms.Application.OpenForms.Cast<System.Windows.Forms.Form>().ToList())
                    if (f.Modal && !answered.Contains(f))
                    {
                        answered.Add(f);
                        if (f.GetType().Name == "MessageBoxForm")
                            f.DialogResult = System.Windows.Forms.DialogResult.Yes;
                        else
                            f.BeginInvoke((Action)f.Controls.OfType<System.Windows.Forms.Button>().First(b => b.Text.Contains("Save")).PerformClick);
                    }
            };
            watch.Start();
            using (LabelDesignerForm form = new LabelDesignerForm(false, false, false, "Metric", false))
            {
                System.Reflection.BindingFlags flags = System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic;
                LabelDesign design = NewDesign(Bin + "scales/Sample.xml", (ApplicationData)typeof(LabelDesignerForm).GetField("m_ApplicationData", flags).GetValue(form));
                typeof(LabelDesignerForm).GetMethod("ShowDesign", flags).Invoke(form, new object[] { design });
                form.LabelChanged = true;
                form.NewDesignFileName = Path.Combine(dir, "Test.awx");
                // An empty file under the new design name, so that it can be locked below.
                File.WriteAllText(form.NewDesignFileName, "");
                form.Show();
                // An exclusive lock held on that file during Exit makes the save unable to write.
                using (new FileStream(form.NewDesignFileName, FileMode.Open, FileAccess.ReadWrite, FileShare.None))
                    ((System.Windows.Forms.ToolStripMenuItem)typeof(LabelDesignerForm).GetField("exitToolStripMenuItem", flags).GetValue(form)).PerformClick();
                watch.Dispose();

                // Four distinct modal forms were answered during Exit.
                Assert.Equal(4, answered.Count);
                Assert.False(form.IsDisposed);
                // The failed save leaves applicationError at InternalError.
                Assert.Equal("InternalError", typeof(LabelDesignerForm).GetField("applicationError", flags).GetValue(form).ToString());
            }
        }

        [Fact]
        public void MovingFieldsOnTheCanvasCanBeUndone()
        {
            LabelDesign design = NewDesign(Bin + "scales/Sample.xml");
            LabelField field = AddField(design, "101", 5, 10);
            LabelArea area = new LabelArea();
            area.SetApplicationData(data);
            area.LabelDesign = design;
            // With grid width 1, one move to the right shifts X1 by one unit, from 5 to 6.
            data.GridWidth = 1;
            IList<LabelField> history = null;
            // The move raises DesignFieldChanged with the fields' saved state, and the last report
            // is kept for the undo.
            design.DesignFieldChanged += (sender, e) => history = e.Fields;

            area.SelectAllFields();
            area.FieldMovementRight();
            Assert.Equal("6", field.Attributes.GetAttributeByFileName("X1").Value);

            design.UndoFieldMoveResize(history[0]);
            // Undo restores all four corners, 5,10 to 20,15, which is the 15-by-5 field AddField
            // placed.
            Assert.Equal(new[] { 5f, 10f, 20f, 15f }, new[] { field.PositionX, field.PositionY, field.PositionX2, field.PositionY2 });
        }
}
}
