using System;
using System.Collections.Generic;
using System.IO;
using KeyboardDesigner.BL;
using KeyboardDesigner.BL.KB;
using KeyboardDesigner.BL.KDUtilities;
using KeyboardDesigner.UI.KeyboardUI;

namespace KeyboardDesigner
{
    /// <summary>Work the host asks of the designer without opening its window.</summary>
    public static class KDE_Actions
    {
        /// <summary>
        /// Converts the design file to the capability: the keys go onto the same positions of a new
        /// design for that capability, written to outputPath. The report lists the keys that have
        /// no place in the new layout, or why the conversion failed. Returns false on failure.
        /// </summary>
        public static bool ConvertDesign(string capability, string design, string outputPath, string reportPath)
        {
            List<string> report = new List<string>();
            report.Add("Design: " + design);
            report.Add("Capability: " + capability);
            bool converted = false;
            IKeyboard source = null, target = null;
            try
            {
                LoadResult<IKeyboard> loaded = KeyboardLoader.LoadKeyoard(design);
                LoadResult<Capability> cap = Capability.LoadFromXml(capability);
                if (!loaded.Success)
                    report.Add("Design not loaded: " + loaded.Message);
                else if (!cap.Success)
                    report.Add("Capability not loaded: " + cap.Message);
                else
                {
                    source = loaded.ReturnObject;
                    target = KeyboardManager.ConvertIKeyboard(source, cap.ReturnObject);
                    if (target == null)
                        report.Add("The capability is for another keyboard type (" + cap.ReturnObject.KeyboardType + ", design " + source.KeyboardType + ")");
                    else
                    {
                        for (int i = 0; i < source.Designs.Count; i++)
                        {
                            KeyboardDocument to = i < target.Designs.Count ? target.Designs[i] : null;
                            foreach (KeyboardKey key in source.Designs[i])
                                if (to == null || to.LookUp(key.Name) == null)
                                    report.Add("Key not converted: " + source.Designs[i].Name + " position " + key.Position + " (" + key.Text + ")");
                        }
                        target.FileName = outputPath;
                        target.SaveKeyboard();
                        converted = true;
                        report.Add("Converted to: " + outputPath);
                    }
                }
            }
            catch (Exception ex)
            {
                KDLogger.WriteException(ex);
                report.Add("Conversion failed: " + ex.Message);
            }
            finally
            {
                if (target != null) target.Dispose();
                if (source != null) source.Dispose();
            }
            if (!string.IsNullOrEmpty(reportPath))
                File.WriteAllLines(reportPath, report.ToArray());
            return converted;
        }
    }
}
