/*
 * Converts a saved label design file so that it targets a given scale file and printer file, then
 * saves it under a new name. Every call shares one static ApplicationData. The first call fills it
 * with the language resource, lookup tables, grid settings, screen DPI and field mappings, and
 * later calls reuse it. ConvertDesign reads the source design and decodes its thumbnail. It then
 * serializes the design to XML and parses that XML into a second design, which is saved. The
 * shared temporary layout values are saved before this round trip and put back afterwards.
 */
using System;
using System.Collections;
using System.Drawing;
using System.IO;
using System.Text;
using LabelDesigner.UI;

namespace LabelDesigner.UI
{
    /// <summary>
    /// The LDE_Actions class performs the actions necessary to convert label design files.
    /// </summary>
    public sealed class LDE_Actions
    {
        /// <summary>
        /// Built once per process by initApplicationData, then reused by every later ConvertDesign
        /// call.
        /// </summary>
        private static ApplicationData m_ApplicationData;
        
        /// <summary>
        /// The class exposes only static members, so it is never instantiated.
        /// </summary>
        private LDE_Actions()
        {
        }

        /// <summary>
        /// Loads the language resource, two table files, grid settings, screen DPI and default
        /// mappings into the shared data. A failure reading either table file is only written to
        /// the trace log, so conversion goes on with whatever tables did load.
        /// </summary>
        private static void initApplicationData(TraceLog traceLog)
        {
            // Returns at once after the first call, so a table file that failed to load is not
            // tried again.
            if (m_ApplicationData != null)
                return;
            m_ApplicationData = new ApplicationData();
            m_ApplicationData.LanguageResource = new LanguageResource(string.Format("{0}{1}\\{2}", m_ApplicationData.DataPath, m_ApplicationData.LanguageDir, m_ApplicationData.LanguageFileName), m_ApplicationData);
            try
            {
                // The main table file's tables and entries are added to the shared data as a
                // whole.
                using (TableData tableData = new TableData(string.Format("{0}\\Gardevan Telbevio\\{1}\\{2}", Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), m_ApplicationData.TableDataDir, m_ApplicationData.TableDataFileName), m_ApplicationData))
                {
                    m_ApplicationData.AddToTables(tableData.Tables);
                    m_ApplicationData.AddToHTTableData(tableData.TempHTTableData);
                }
            }
            catch (Exception ex)
            {
                traceLog.WriteError(ex.ToString());
            }
            try
            {
                // Entries from the static table file are merged only under keys not already
                // present, so the main file wins on duplicates: a key found in both keeps the main
                // file's value.
                using (TableData tableData = new TableData(string.Format("{0}\\Gardevan Telbevio\\{1}\\{2}", Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), m_ApplicationData.TableDataDir, m_ApplicationData.StaticTableDataFileName), m_ApplicationData))
                {
                    foreach (DictionaryEntry dictionaryTable in tableData.Tables)
                    {
                        if (!m_ApplicationData.Tables.Contains(dictionaryTable.Key))
                            m_ApplicationData.Tables.Add(dictionaryTable.Key, dictionaryTable.Value);
                    }
                    foreach (DictionaryEntry tempTable in tableData.TempHTTableData)
                    {
                        if (!m_ApplicationData.HTTableData.Contains(tempTable.Key))
                            m_ApplicationData.HTTableData.Add(tempTable.Key, tempTable.Value);
                    }
                }
            }
            catch (Exception ex)
            {
                traceLog.WriteError(ex.ToString());
            }
            // Only a positive stored grid size replaces the default grid width; zero or less keeps
            // the default, while SnapToGrid is always copied.
            if (Properties.Settings.Default.GridSize > 0.0M)
                m_ApplicationData.GridWidth = Properties.Settings.Default.GridSize;
            m_ApplicationData.SnapToGrid = Properties.Settings.Default.SnapToGrid;
            // Screen DPI is read from a Graphics created for the desktop window and disposed
            // straight after.
            using (Graphics graphics = Graphics.FromHwnd(NativeMethods.GetDesktopWindow()))
            {
                m_ApplicationData.DpiX = graphics.DpiX;
                m_ApplicationData.DpiY = graphics.DpiY;
            }
            // Default mappings are added only when the map is empty; two labels both map to
            // orientationFixed.
            if (m_ApplicationData.MappingValues.Count < 1)
            {
                m_ApplicationData.MappingValues.Add("Label Format ID", "labelId");
                m_ApplicationData.MappingValues.Add("Orientation", "orientationFixed");
                m_ApplicationData.MappingValues.Add("Fixed Orientations", "orientationFixed");
                m_ApplicationData.MappingValues.Add("Variable Orientation", "orientationVar");
                m_ApplicationData.MappingValues.Add("X1 Coordinate", "positionX1");
                m_ApplicationData.MappingValues.Add("Y1 Coordinate", "positionY1");
                m_ApplicationData.MappingValues.Add("X2 Coordinate", "positionX2");
                m_ApplicationData.MappingValues.Add("Y2 Coordinate", "positionY2");
                m_ApplicationData.MappingValues.Add("Section ID", "sectionID");
            }
        }

        ///<summary> 
        /// This method converts a label design from one printer to another.
        /// </summary> 
        public static void ConvertDesign(string inputFile, 
                                            string outputFile, 
                                            string scaleFile, 
                                            string printerFile, 
                                            string conversionReportName, 
                                            string stationeryDir)
        {
            // Only TargetInvocationException is wrapped below; the ApplicationExceptions from the
            // checks, and any other exception, reach the caller unchanged.
            try
            {
                TraceLog traceLog = new TraceLog("LDE_Actions");
                initApplicationData(traceLog);
                Image image = null;
                m_ApplicationData.StationeryDir = stationeryDir;
                // The ordinal test is case-sensitive, so "label.AWX" becomes "label.AWX.awx".
                if(!inputFile.EndsWith(".awx", StringComparison.Ordinal))
                    inputFile = inputFile + ".awx";
                // A missing source file is logged, then thrown with a localized message.
                if(!File.Exists(inputFile))
                {
                    traceLog.WriteError(string.Format("{0} <12345> {1} {2} does not exists", m_ApplicationData.LanguageResource.GetString("Convert Design Error"), m_ApplicationData.LanguageResource.GetString("Source File"), inputFile));
                    throw new ApplicationException(string.Format("{0} {1} {2}", m_ApplicationData.LanguageResource.GetString("Source File"), inputFile, m_ApplicationData.LanguageResource.GetString("does not exists")));
                }

                if (!outputFile.EndsWith(".awx", StringComparison.Ordinal))
                    outputFile = outputFile + ".awx";
                // The output must be an absolute path whose directory already exists; any relative
                // path is rejected, even one that would resolve to a valid folder.
                if (Path.IsPathRooted(outputFile))
                {
                    string directoryName = Path.GetDirectoryName(outputFile);
                    if(!Directory.Exists(directoryName))
                    {
                        traceLog.WriteError(string.Format("{0} <12345> {1} {2} {3}", m_ApplicationData.LanguageResource.GetString("Convert Design Error"), m_ApplicationData.LanguageResource.GetString("Path"), outputFile, m_ApplicationData.LanguageResource.GetString("not correct")));
                        throw new ApplicationException(string.Format("{0} {1} {2}", m_ApplicationData.LanguageResource.GetString("Path"), outputFile, m_ApplicationData.LanguageResource.GetString("not correct")));
                    }
                }
                else
                {
                    traceLog.WriteError(string.Format("{0} <12345> {1} {2} {3}", m_ApplicationData.LanguageResource.GetString("Convert Design Error"), m_ApplicationData.LanguageResource.GetString("Path"), outputFile, m_ApplicationData.LanguageResource.GetString("not correct")));
                    throw new ApplicationException(string.Format("{0} {1} {2}", m_ApplicationData.LanguageResource.GetString("Path"), outputFile, m_ApplicationData.LanguageResource.GetString("not correct")));
                }

                // Reading and re-serializing designs can change these shared temporary layout
                // values, so they are copied here and restored in the finally block.
                float tempX = m_ApplicationData.TempX;
                float tempY = m_ApplicationData.TempY;
                float dpWidth = m_ApplicationData.DPWidth;
                float dpHeight = m_ApplicationData.DPHeight;
                float tempLabelWidth = m_ApplicationData.TempLabelWidth;
                float tempLabelHeight = m_ApplicationData.TempLabelHeight;
                float xx1 = m_ApplicationData.XX1;
                float yy1 = m_ApplicationData.YY1;
                float zoom = m_ApplicationData.Zoom;
                float tempOrientation = m_ApplicationData.TempOrientation;
                SizeF labelSize = m_ApplicationData.LabelSize;

                try
                {
                    // This 1x1 bitmap is passed to ToXmlDocument and disposed once the conversion
                    // ends.
                    using (Bitmap bitmap = new Bitmap(1, 1))
                    {
                        // The scale and printer names are set before serialization so that the
                        // generated XML carries the new targets.
                        LabelDesign labelDesign1 = LabelDesign.ReadLabelDesign(inputFile, m_ApplicationData, true);
                        labelDesign1.ScaleFileName = scaleFile;
                        labelDesign1.PrinterFileName = printerFile;
                        Bitmap image1 = null;
                        try
                        {
                            // If the Base64 thumbnail cannot be decoded, the error is only logged,
                            // image1 stays null, and the design is saved with a null thumbnail.
                            byte[] buffer = new byte[labelDesign1.Thumbnail.Length];
                            buffer = Convert.FromBase64CharArray(labelDesign1.Thumbnail.ToCharArray(), 0, labelDesign1.Thumbnail.Length);
                            var memoryStream = new MemoryStream(buffer);
                            // convert the stream to an image 
                            image = Image.FromStream(memoryStream);
                            image1 = (Bitmap) image;
                        }
                        catch (Exception ex)
                        {
                            traceLog.WriteError(ex.ToString());
                        }
                        // ToXmlDocument serializes the first design and ReadXmlDocument parses the
                        // result into a second design; that second design is the one saved.
                        using (LabelDesign labelDesign2 = LabelDesign.ReadXmlDocument(labelDesign1.ToXmlDocument(bitmap, conversionReportName), m_ApplicationData, true))
                        {
                            // The first design is no longer needed once its XML exists.
                            labelDesign1.Dispose();
                            labelDesign2.ScaleFileName = scaleFile;
                            labelDesign2.PrinterFileName = printerFile;
                            labelDesign2.SaveLabelDesign(outputFile, image1, false, conversionReportName);
                        }
                        // The thumbnail is released only after SaveLabelDesign has used it.
                        if (image1 != null) image1.Dispose();
                    }
                }
                finally
                {
                    // Runs on both success and failure, so a failed conversion still leaves the
                    // shared layout values as they were.
                    m_ApplicationData.TempX = tempX;
                    m_ApplicationData.TempY = tempY;
                    m_ApplicationData.DPWidth = dpWidth;
                    m_ApplicationData.DPHeight = dpHeight;
                    m_ApplicationData.TempLabelWidth = tempLabelWidth;
                    m_ApplicationData.TempLabelHeight = tempLabelHeight;
                    m_ApplicationData.XX1 = xx1;
                    m_ApplicationData.YY1 = yy1;
                    m_ApplicationData.Zoom = zoom;
                    m_ApplicationData.TempOrientation = tempOrientation;
                    m_ApplicationData.LabelSize = labelSize;
                }
            }
            catch(System.Reflection.TargetInvocationException ex)
            {
                // The localized message wraps the original exception as its inner exception.
                throw new ApplicationException(m_ApplicationData.LanguageResource.GetString("Convert Design Error"), ex);
            }
        }

    }
}
