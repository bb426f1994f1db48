using System;
using System.Collections;
using System.Configuration;
using System.Diagnostics;
using System.Drawing;
using System.IO;
using System.Windows.Forms;
using System.Text;
using System.Xml;
using System.Text.RegularExpressions;
using System.Globalization;
using DotNetScrollbarSetting;
using System.Collections.Specialized;
using System.Runtime.Serialization.Formatters.Binary;

namespace LabelDesigner
{
    /// <summary>
    /// Summary description for ApplicationData.
    /// </summary>
    public class ApplicationData
    {
        #region Constants
        /// <summary>
        /// default application name
        /// </summary>
        public const string DefaultApplicationName = "Label Designer";
        /// <summary>
        /// default help file name
        /// </summary>
        public const string DefaultHelpFileName = "Label_Designer.chm";
        /// <summary>
        /// default label design directory
        /// </summary>
        public const string DefaultLabelDesignDir = "labeldesigns";
        /// <summary>
        /// default scale capabilities file directory
        /// </summary>
        public const string DefaultScaleCapDir = "scales";
        /// <summary>
        /// default printer capabilities file directory
        /// </summary>
        public const string DefaultPrinterCapDir = "printers";
        /// <summary>
        /// default table file directory
        /// </summary>
        public const string DefaultTableDataDir = "tables";
        /// <summary>
        /// default stationery file directory
        /// </summary>
        public const string DefaultStationeryDir = "stationery";
        /// <summary>
        /// default language file directory
        /// </summary>
        public const string DefaultLanguageDir = "languages";
        /// <summary>
        /// default image file directory
        /// </summary>
        public const string DefaultImagesDir = "images";
        /// <summary>
        /// default xml file extension
        /// </summary>
        public const string DefaultXmlFileExtension = "xml";
        /// <summary>
        /// default help file directory
        /// </summary>
        public const string DefaultHelpDir = "help";
        /// <summary>
        /// default audit file directory
        /// </summary>
        public const string DefaultAuditDir = "audits";

        /// <summary>
        /// default design file extension
        /// </summary>
        public const string DefaultDesignFileExtension = "awx";
        /// <summary>
        /// default stationery file name
        /// </summary>
        public const string DefaultStationeryFileName = "stationery.xml";
        /// <summary>
        /// language file name
        /// </summary>
        public const string DefaultLanguageFileName = "LDE_Language.xml";
        /// <summary>
        /// default dynamic table file name
        /// </summary>
        public const string DefaultTableDataFileName = "dynamic_tables.xml";
        /// <summary>
        /// default static table file name
        /// </summary>
        public const string DefaultStaticTableDataFileName = "static_tables.xml";
        /// <summary>
        /// default value for data path, has to be calculated at runtime as path is user dependant
        /// </summary>
        public const string DefaultDataPathName = @"\";

        /// <summary>
        /// may be overridden in application configuration file; used to specify
        /// the name of the application, this shows in the main window's upper
        /// left hand corner as part of the title and is used in error messages
        /// in message boxes
        /// </summary>
        private const string ACG_APPLICATION_NAME = "applicationName";
        /// <summary>
        /// may be overridden in application configuration file; used to specify
        /// the name of the help file to be used when the user selects help from the application
        /// </summary>
        private const string ACG_HELP_FILENAME = "helpFilename";
        /// <summary>
        /// Key names looked up in the application configuration file; each sets the directory, file
        /// name or logging option whose default is given by the matching Default constant above.
        /// </summary>
        private const string ACG_LABEL_DESIGN_DIR = "labeldesigns.dir";
        private const string ACG_SCALE_CAP_DIR = "scales.dir";
        private const string ACG_PRINTER_CAP_DIR = "printers.dir";
        private const string ACG_TABLE_DATA_DIR = "tables.dir";
        private const string ACG_STATIONERY_DIR = "labels.dir";
        private const string ACG_LANGUAGE_DIR = "languages.dir";
        private const string ACG_IMAGES_DIR = "images.dir";
        private const string ACG_HELP_DIR = "help.dir";
        private const string ACG_AUDIT_DIR = "audit.dir";
        private const string ACG_DESIGN_FILE_EXTENSION = "designFile.extension";
        private const string ACG_STATIONERY_FILENAME = "stationeryFilename";
        private const string ACG_LANGUAGE_FILENAME = "languageFilename";
        private const string ACG_TABLE_DATA_FILENAME = "tableFilename";
        private const string ACG_STATIC_TABLE_DATA_FILENAME = "staticTableFilename";
        private const string ACG_DATA_PATHNAME = "dataPath";
        private const string ACG_ENABLE_ALL_LOGGING = "enableAllClassLogging";
        private const string ACG_LOGGING_LEVEL = "loggingLevel";
        private const string ACG_ENABLE_CLASS_LOGGING = "enableClassLogging";

        /// <summary>
        /// max 500 %
        /// </summary>
        public const float maxZoom = 500;
        #endregion
        #region class variables
        /// <summary>
        /// Working values start from the defaults; some differ from their Default constant (help
        /// file name, table and language directories) and those values are the ones the properties
        /// return.
        /// </summary>
        private string m_ApplicationName = ApplicationData.DefaultApplicationName;
        private string m_HelpFileName = "Label Design Editor.chm";
        private string m_LabelDesignDir = ApplicationData.DefaultLabelDesignDir;
        private string m_ScaleCapDir = ApplicationData.DefaultScaleCapDir;
        private string m_PrinterCapDir = ApplicationData.DefaultPrinterCapDir;
        private string m_TableDataDir = "Shared Data";
        private string m_StationeryDir = ApplicationData.DefaultStationeryDir;
        private string m_LanguageDir = "language";
        private string m_ImagesDir = ApplicationData.DefaultImagesDir;
        private string m_HelpDir = ApplicationData.DefaultHelpDir;
        private string m_AuditDir = ApplicationData.DefaultAuditDir;
        private string m_XmlFileExtension = ApplicationData.DefaultXmlFileExtension;
        private string m_DesignFileExtension = ApplicationData.DefaultDesignFileExtension;
        private string m_StationeryFileName = ApplicationData.DefaultStationeryFileName;
        private string m_LanguageFileName = ApplicationData.DefaultLanguageFileName;
        private string m_TableDataFileName = ApplicationData.DefaultTableDataFileName;
        private string m_StaticTableDataFileName = ApplicationData.DefaultStaticTableDataFileName;
        /// <summary>
        /// Replaced in the constructor, which always assigns DataPathName before anything reads it.
        /// </summary>
        private string m_DataPathName = "dataPath";
        private bool exitApplication = false;
        private bool m_EnableAllClassLogging = true;
        private string m_EnableClassLogging = "LabelDesign";
        private string m_labelName = "";
        private string m_scaleFileName = "";
        private string m_printerFileName = "";
        private string m_fieldCustomName = "";
        private Hashtable m_htScreenNameArray = new Hashtable();
        private Hashtable m_tableNotFound = new Hashtable();
        private string m_tempLabelOrientation = "";
        private string m_ResizeTextAreaName = "";
        private int m_HandleSize = 5;
        private int m_defaultZoomValue = 100;
        private MessageBoxOptions mbOption = MessageBoxOptions.DefaultDesktopOnly;
        private int m_tempFontSize = 8;

        private bool m_stationeryError = false;
        /// <summary>
        /// Holds a bool value if a file is opened from the command line of if an examapl/selected file has error  
        /// </summary>
        private bool m_TempStandalone = true;
        private ScaleCapability m_ScaleCapability = null;
        private bool m_MPMode = false;
        private bool m_LabelOrientationError = false;
        private string m_MeasurementType = "Metric";
        private int m_CurrentRow;
        private float m_tempLabelWidth = 0;
        private float m_tempLabelHeight = 0;
        private float m_tempX = 0;
        private float m_tempY = 0;
        private float m_dpWidth;
        private float m_dpHeight;
        private float m_XX1;
        private float m_YY1;
        private string m_tempZoomStatus = null;
        private float m_tempZoom = 0;
        private bool m_continueStationery = false;
        private float m_TempOrientation = 0;
        private float m_TempLeftMargin = 0;
        private float m_TempRightMargin = 0;
        private float m_TempBottomMargin = 0;
        private bool m_addToUndo = false;
        private bool m_SaveDesignAs = false;
        private ArrayList _removedFields = new ArrayList();

        // Config Reader Items
        private ConfigurationException m_Exceptions = null;
        /// <summary>
        /// AuditLog writes entries only when this is exactly "YES", compared case-sensitively; any
        /// other value turns audit logging off.
        /// </summary>
        private string _logUserActions = "NO";
        #endregion
        #region member properties
        private AppSettingsReader configurationAppSettings;
        private bool touchMode;
        private LanguageResource languageResource;
        private string _languageName = "English";
        private SizeF labelSize = SizeF.Empty;
        private LabelStationery labelStationery;
        private Hashtable tables = new Hashtable();
        private Hashtable htTableData = new Hashtable();
        private bool labelChanged;
        /// <summary>
        /// Label units per inch: 25.4 means label coordinates are in millimetres. Every unit/pixel
        /// conversion divides by this, so it must never be zero.
        /// </summary>
        private float labelUnits = 25.4f;
        private LabelDesign labelDesign;
        /// <summary>
        /// Stored as a factor (1 = 100 %); the Zoom property reads and writes it as a percentage.
        /// </summary>
        private float zoom = 1;
        /// <summary>
        /// Screen pixels per inch. With 72 and 25.4 units per inch, one label unit is 72 / 25.4 ≈
        /// 2.835 pixels at 100 % zoom.
        /// </summary>
        private float pixelPerUnitHorizontal = 72;
        private float pixelPerUnitVertical = 72;
        private string dataPath = "";
        private int hScroll, vScroll; // formView Scrollbar Values to be retained.
        private ArrayList _selectedFields = new ArrayList();
        private string _AttributesType = "Field Attributes";
        private bool gridOn = true;
        private bool snapTo = false;
        private decimal m_gridWidth = new decimal(0.1);
        private NameValueCollection attributeNameMapping = null;
        private object m_TouchControls = null;
        #endregion

        #region constructors

        //*****************************************************************************
        // Constructor: ApplicationData ( )
        //
        // PURPOSE: Initialize data values.
        //
        //*****************************************************************************

        /// <summary>
        /// initializes this instance, loading in the configuration settings
        /// </summary>
        public ApplicationData()
        {
            // A ConfigurationException anywhere in setup is kept in Exceptions rather than thrown,
            // so construction always finishes and callers must check Exceptions.
            try
            {
                // Starts empty, so the trailing-slash check turns it into "\", which then triggers
                // the fallback to the application base directory below.
                string pathname = "";

                configurationAppSettings = new AppSettingsReader();

                // Sanity check; ensure pathname to data files ends with "\"
                if(!pathname.EndsWith("\\", StringComparison.Ordinal))
                {
                    pathname = pathname + @"\";
                }
                DataPathName = pathname;

                if (DataPathName == "\\")
                {
                    // The base directory is used as the data path whenever no explicit path was
                    // set; a trailing backslash is added so file names can be appended directly.
                    DataPathName = System.AppDomain.CurrentDomain.BaseDirectory;
                    // Sanity check; ensure pathname to data files ends with "\"
                    if(!DataPathName.EndsWith("\\", StringComparison.Ordinal))
                    {
                        DataPathName = DataPathName + @"\";
                    }
                }

                //set trace log level and enable class logging
                TraceLog traceLog = new TraceLog("ApplicationData");
                TraceLog.Level = TraceLevel.Verbose;//default level

                // Fixed at "info", so only the Info branch is taken; the other branches cover the
                // remaining level names.
                String setting_loggingLevel="info";
                //check it against valid values
                if ( setting_loggingLevel.ToLower() == "off" )
                    TraceLog.Level = TraceLevel.Off;
                else if ( setting_loggingLevel.ToLower() == "error" )
                    TraceLog.Level = TraceLevel.Error;
                else if ( setting_loggingLevel.ToLower() == "warning" )
                    TraceLog.Level = TraceLevel.Warning;
                else if ( setting_loggingLevel.ToLower() == "verbose" )
                    TraceLog.Level =  TraceLevel.Verbose;
                else if ( setting_loggingLevel.ToLower() == "info" )
                    TraceLog.Level =  TraceLevel.Info;

                // InvalidOperationException from enabling class logging is swallowed, so a logging
                // setup failure never stops construction.
                try
                {
                    if ( EnableAllClassLogging )
                    {
                        TraceLog.LogAllClasses = true;
                    }
                    else
                    {
                        //supports a comma delimited list of classes
                        string[] split_classNames = EnableClassLogging.Split(',');
                        foreach ( string className in split_classNames )
                        {
                            TraceLog.EnableLoggingForClass( className );
                            traceLog.WriteInfo( "Added " + className);
                        }
                    }
                }
                catch (InvalidOperationException ){}
            }
            catch (ConfigurationException e)
            {
                Exceptions = e;
            }
        }
        #endregion

        #region Member Functions
        /// <summary>
        /// Get a value from the configuration file given the key
        /// </summary>
        /// <param name="key">key used to get configuration value</param>
        /// <returns></returns>
        public string GetString(string key)
        {
            try
            {
                // Keys missing from the configuration file surface here as
                // InvalidOperationException and are returned as an empty string, so callers cannot
                // tell a missing key from an empty value.
                return (string)configurationAppSettings.GetValue(key, typeof(string));
            }
            catch ( System.InvalidOperationException )
            {
                return "";
            }
        }

        /// <summary>
        /// Converts Inches to Printer pixels using the current Zoom factor.
        /// </summary>
        /// <param name="units">number of units to convert to pixels</param>
        /// <returns>Pixel Value of supplied Unit</returns>
        public float UnitsToPixelXF(int units)
        {
            // Pixels = units × (pixels per inch / units per inch) × zoom. Example: 25.4 units at
            // 72 px/inch and 200 % zoom gives 72 / 25.4 × 25.4 × 2 = 144 pixels.
            return pixelPerUnitHorizontal / labelUnits * (units * 1F) * zoom;
        }

        /// <summary>
        /// Converts Inches to Printer pixels using the current Zoom factor.
        /// </summary>
        /// <param name="units">number of units to convert to pixels</param>
        /// <returns>Pixel Value of supplied Unit</returns>
        public float UnitsToPixelYF(int units)
        {
            return pixelPerUnitVertical / labelUnits * (units * 1F) * zoom;
        }


        /// <summary>
        /// Converts Inches to Printer pixels using the current Zoom factor.
        /// </summary>
        /// <param name="units">number of units to convert to pixels</param>
        /// <returns>Pixel Value of supplied Unit</returns>
        public float UnitsToPixelXF(float units)
        {
            return UnitsToPixelXF(units, true);
        }

        /// <summary>
        /// Converts Inches to Printer pixels using the current Zoom factor.
        /// </summary>
        /// <param name="units">number of units to convert to pixels</param>
        /// <returns>Pixel Value of supplied Unit</returns>
        public float UnitsToPixelXF(float units, bool applyZoom)
        {
            // Without zoom this gives the on-screen size at 100 %; with applyZoom the same value
            // is scaled by the current zoom factor.
            float pixels = pixelPerUnitHorizontal / labelUnits * units;

            if (applyZoom)
                pixels *= zoom;

            return pixels; 
        }

        /// <summary>
        /// Converts Inches to Printer pixels using the current Zoom factor.
        /// </summary>
        /// <param name="units">number of units to convert to pixels</param>
        /// <returns>Pixel Value of supplied Unit</returns>
        public float UnitsToPixelYF(float units)
        {
            return UnitsToPixelYF(units, true);
        }

        /// <summary>
        /// Converts Inches to Printer pixels using the current Zoom factor.
        /// </summary>
        /// <param name="units">number of units to convert to pixels</param>
        /// <returns>Pixel Value of supplied Unit</returns>
        public float UnitsToPixelYF(float units, bool applyZoom)
        {
            // Uses the horizontal pixels-per-unit, so this Y result equals the X result whenever
            // DpiX and DpiY differ.
            float pixels = pixelPerUnitHorizontal / labelUnits * units;

            if (applyZoom)
                pixels *= zoom;

            return pixels; 
        }

        /// <summary>
        /// Converts Inches to Printer pixels using the current Zoom factor.
        /// </summary>
        /// <param name="units">number of units to convert to pixels</param>
        /// <returns>Pixel Value of supplied Unit</returns>
        public int UnitsToPixelX(int units)
        {
            // The cast to int truncates toward zero, so 10 units at 72/25.4 px and zoom 1 gives
            // 28.35, which becomes 28.
            return (int)(pixelPerUnitHorizontal / labelUnits * units * zoom);
        }

        /// <summary>
        /// Converts Inches to Printer pixels using the current Zoom factor.
        /// </summary>
        /// <param name="units">number of units to convert to pixels</param>
        /// <returns>Pixel Value of supplied Unit</returns>
        public int UnitsToPixelY(int units)
        {
            return (int)(pixelPerUnitVertical / labelUnits * units * zoom);
        }

        /// <summary>
        /// Converts Printer pixels to Units using the current Zoom factor.
        /// </summary>
        /// <param name="pixels">number of pixels to convert to Units</param>
        /// <returns>Unit Value of supplied pixels</returns>
        public int PixelsToUnitsX(int pixels)
        {
            // Divides by zoom like the float overloads, then truncates the result to int.
            return (int)(pixels / (pixelPerUnitHorizontal / labelUnits) / zoom);
        }

        /// <summary>
        /// Converts Printer pixels to Units using the current Zoom factor.
        /// </summary>
        /// <param name="pixels">number of pixels to convert to Units</param>
        /// <returns>Unit Value of supplied pixels</returns>
        public int PixelsToUnitsY(int pixels)
        {
            return (int)(pixels / (pixelPerUnitVertical / labelUnits) / zoom);
        }


        /// <summary>
        /// Converts Printer pixels to Units using the current Zoom factor.
        /// </summary>
        /// <param name="pixels">number of pixels to convert to Units</param>
        /// <returns>Unit Value of supplied pixels</returns>
        public float PixelsToUnitsXF(int pixels)
        {
            // Reverses UnitsToPixelXF: remove the zoom first, then divide by pixels per unit.
            // Example: 144 px at zoom 2 is 72 / 2.835 ≈ 25.4 units.
            return pixels / zoom / (pixelPerUnitHorizontal / labelUnits);
        }

        /// <summary>
        /// Converts Printer pixels to Units using the current Zoom factor.
        /// </summary>
        /// <param name="pixels">number of pixels to convert to Units</param>
        /// <returns>Unit Value of supplied pixels</returns>
        public float PixelsToUnitsYF(int pixels)
        {
            return pixels / zoom / (pixelPerUnitVertical / labelUnits);
        }

        /// <summary>
        /// Converts Printer pixels to Units using the current Zoom factor.
        /// </summary>
        /// <param name="pixels">number of pixels to convert to Units</param>
        /// <returns>Unit Value of supplied pixels</returns>
        public float PixelsToUnitsXF(float pixels)
        {
            return pixels / zoom / (pixelPerUnitHorizontal / labelUnits);
        }

        /// <summary>
        /// Converts Printer pixels to Units using the current Zoom factor.
        /// </summary>
        /// <param name="pixels">number of pixels to convert to Units</param>
        /// <returns>Unit Value of supplied pixels</returns>
        public float PixelsToUnitsYF(float pixels)
        {
            return pixels / zoom / (pixelPerUnitVertical / labelUnits);
        }

        /// <summary>
        /// Converts inches to units.
        /// </summary>
        /// <param name="inches">inch number to convert to unit</param>
        /// <returns>Unit Value of supplied inches</returns>
        public float InchesToUnits(float inches)
        {
            // Example: 2 inches × 25.4 = 50.8 units when labels are in millimetres.
            return inches * labelUnits;
        }

        /// <summary>
        /// Converts units to inches.
        /// </summary>
        /// <param name="units">number of units to convert to inches</param>
        /// <returns>Inch Value of supplied units</returns>
        public float UnitsToInches(float units)
        {
            return units / labelUnits;
        }

        /// <summary>
        /// Converts Inches to Printer pixels using the current Zoom factor.
        /// </summary>
        /// <param name="inches">number of inches to convert to pixels</param>
        /// <returns>Pixel Value of supplied inches</returns>
        public float InchesToPixelXF(int inches)
        {
            // Takes inches directly, so labelUnits plays no part: 1 inch at 72 px/inch and 150 %
            // zoom is 108 pixels.
            return pixelPerUnitHorizontal * (inches * 1F) * zoom;
        }

        /// <summary>
        /// Converts Inches to Printer pixels using the current Zoom factor.
        /// </summary>
        /// <param name="inches">number of inches to convert to pixels</param>
        /// <returns>Pixel Value of supplied inches</returns>
        public float InchesToPixelXF(float inches)
        {
            return pixelPerUnitHorizontal * (inches * 1F) * zoom;
        }

        /// <summary>
        /// Converts Inches to Printer pixels using the current Zoom factor.
        /// </summary>
        /// <param name="inches">number of inches to convert to pixels</param>
        /// <returns>Pixel Value of supplied inches</returns>
        public float InchesToPixelYF(int inches)
        {
            // The Y inch conversions also use the horizontal pixel density.
            return pixelPerUnitHorizontal * (inches * 1F) * zoom;
        }

        /// <summary>
        /// Converts Inches to Printer pixels using the current Zoom factor.
        /// </summary>
        /// <param name="inches">number of inches to convert to pixels</param>
        /// <returns>Pixel Value of supplied inches</returns>
        public float InchesToPixelYF(float inches)
        {
            return pixelPerUnitHorizontal * (inches * 1F) * zoom;
        }

        /// <summary>
        /// Converts Printer pixels to Units using the initial zoom settings.
        /// </summary>
        /// <param name="pixels">number of pixels to convert to Units</param>
        /// <returns>Unit Value of supplied pixels</returns>
        public float TempPixelsToUnitsXF(int pixels)
        {
            float unit = 0;

            if (TempZoomStatus != null)
            {
                unit = pixels / TempZoom / (pixelPerUnitHorizontal / labelUnits);
            }
            else
            {
                unit = pixels / zoom / (pixelPerUnitHorizontal / labelUnits);
            }
            return unit;
        }
        /// <summary>
        ///  This function will be called for the XML Encoding.
        /// </summary>
        /// <param name="data"></param>
        /// <returns></returns>
        public static StringBuilder Encode(string data)
        {
            // Builds an XML-escaped copy: characters outside the allowed set become numeric
            // character references, such as "&" becoming "&#38;".
            char[] args1 = data.ToCharArray();
            StringBuilder sb = new StringBuilder();
            Regex regex = null;

            foreach (char c in args1)
            {
                // Inside a character class "|" is a literal, so pipe characters are kept as they
                // are. "." and "?" are also literals here.
                regex = new Regex("[0-9|a-z|A-Z|\\<|\\>|\"|?|\\=|\\\\|\\/|_|\\s|\\n|\\r|.|-]");

                if (!(regex.Match(c.ToString()).Success))
                {
                    sb.Append(string.Format(CultureInfo.InvariantCulture, "&#{0};",
                        Convert.ToInt32(c, CultureInfo.InvariantCulture)));
                }
                else
                {
                    sb.Append(c.ToString(CultureInfo.InvariantCulture));
                }
            }
            return sb;
        }

        #endregion

        #region member properties
        /// <summary>
        /// returns the maximum zoom in percent
        /// </summary>
        public static float MaxZoom { get { return maxZoom; } }

        /// <summary>
        /// returns the boolean parameter with touch mode selected or not
        /// </summary>
        public bool TouchMode { get { return touchMode; } set { touchMode = value; } }

        /// <summary>
        /// returns the current language resource class
        /// </summary>
        public LanguageResource LanguageResource { get { return languageResource; } set { languageResource = value; } }

        /// <summary>
        /// returns the current label stationery 
        /// </summary>
        public LabelStationery LabelStationery { get { return labelStationery; } set { labelStationery = value; } }

        /// <summary>
        /// returns a string data of the data path or backup
        /// </summary>
        public string DataPath
        {
            get
            {
                // An explicitly set dataPath wins; otherwise the value from DataPathName, set up
                // in the constructor, is used.
                string pathname = DataPathName;

                if (!string.IsNullOrEmpty(dataPath))
                {
                    pathname = dataPath;
                }
                else if (string.IsNullOrEmpty(pathname))
                {
                    pathname = dataPath;
                }

                return pathname;
            }
            set
            {
                // A null value clears the override so the getter falls back to DataPathName; any
                // other value gets a trailing backslash so file names can be appended.
                if (value != null)
                {
                    dataPath = value;
                    // Sanity check; ensure pathname to data files ends with "\"
                    if(!dataPath.EndsWith("\\", StringComparison.Ordinal))
                    {
                        dataPath = dataPath + @"\";
                    }
                }
                else
                    dataPath = "";
            }
        }

        /// <summary>
        /// returns the bool value if label has been changed
        /// </summary>
        public bool LabelChanged { get { return labelChanged; } set { labelChanged = value; } }
        /// <summary>
        /// get and set the label design
        /// </summary>
        public LabelDesign LabelDesign { get { return labelDesign; } set { labelDesign = value; } }

        /// <summary>
        /// get the table hastable
        /// </summary>
        public Hashtable Tables { get { return tables; } }
        /// <summary>
        /// returns the label name
        /// </summary>
        public string LabelName { get { return m_labelName; } set { m_labelName = value; } }
        /// <summary>
        /// returns the scale file name
        /// </summary>
        public string ScaleFileName { get { return m_scaleFileName; } set { m_scaleFileName = value; } }
        /// <summary>
        /// returns the printer file name
        /// </summary>
        public string PrinterFileName { get { return m_printerFileName; } set { m_printerFileName = value; } }

        /// <summary>
        /// returns a boolean value holding the event value if theres a error in stationery
        /// </summary>
        public bool StationeryError { get { return m_stationeryError; } set { m_stationeryError = value; } }

        /// <summary>
        /// replaces the content of the tables hashtable with the given data
        /// </summary>
        /// <param name="data"></param>
        public void AddToTables(Hashtable data) { AddToHashTable(data, tables); }

        /// <summary>
        /// replaces the content of the table data hashtable with the given data
        /// </summary>
        /// <param name="data"></param>
        public void AddToHTTableData(Hashtable data) { AddToHashTable(data, htTableData); }

        /// <summary>
        /// add to hastable
        /// </summary>
        /// <param name="source"></param>
        /// <param name="target"></param>
        private static void AddToHashTable(Hashtable source, Hashtable target)
        {
            if (source == null || target == null)
                return;

            target.Clear();

            foreach (DictionaryEntry d in source)
                target.Add(d.Key, d.Value);
        }

        /// <summary>
        /// returns a hashtable of data 
        /// </summary>
        public Hashtable HTTableData { get { return htTableData; } }

        /// <summary>
        /// set the scale capability 
        /// </summary>
        public ScaleCapability ScaleCapability { set { m_ScaleCapability = value; } }

        /// <summary>
        /// returns an xml reader of the scale capability
        /// </summary>
        /// <returns></returns>
        public XmlReader getScaleCapabilityReader()
        {
            // Throws if no capability has been assigned, so the setter must run before anything
            // asks for the reader.
            if (m_ScaleCapability == null)
            {
                throw new ApplicationException("Scale capability is not set.");
            }

            return new XmlNodeReader(m_ScaleCapability.getXmlDoc());
        }

        /// <summary>
        /// returns the name of the custom field
        /// </summary>
        public string FieldCustomName { get { return m_fieldCustomName; } set { m_fieldCustomName = value; } }
        /// <summary>
        /// returns the current screen name hashtable as dependecnt for the screen name
        /// </summary>
        public Hashtable HTScreenNameArray { get { return m_htScreenNameArray; } }

        /// <summary>
        /// returns the table notfound hastable
        /// </summary>
        public Hashtable TableNotFound { get { return m_tableNotFound; } }

        /// <summary>
        /// returns the bool value if the app is exiting or not
        /// </summary>
        public bool ExitApplication { get { return exitApplication; } set { exitApplication = value; } }

        /// <summary>
        /// returns the array list of current selected fields
        /// </summary>
        public ArrayList SelectedFields { get { return _selectedFields; } }

        /// <summary>
        /// returns a string data of the attributes type default - Field
        /// </summary>
        public string AttributesType { get { return _AttributesType; } set { _AttributesType = value; } }

        /// <summary>
        /// returns the array list of current removed fields
        /// </summary>
        public ArrayList RemovedFields { get { return _removedFields; } }

        /// <summary>
        /// returns a string data of the user log actions default is no
        /// </summary>
        public string LogUserActions { get { return _logUserActions; } set { _logUserActions = value; } }
        /// <summary>
        /// returns a string data of the language defafult is english
        /// </summary>
        public string LanguageName { get { return _languageName; } set { _languageName = value; } }

        /// <summary>
        /// returns the sizef of the label
        /// </summary>
        public SizeF LabelSize { get { return labelSize; } set { labelSize = value; } }

        /// <summary>
        /// returns the float value on X-axis
        /// </summary>
        public float DpiX { get { return pixelPerUnitHorizontal; } set { pixelPerUnitHorizontal = value; } }

        /// <summary>
        /// returns the float value on Y-axis
        /// </summary>
        public float DpiY { get { return pixelPerUnitVertical; } set { pixelPerUnitVertical = value; } }

        /// <summary>
        /// Exposed as a percentage. The decimal cast avoids float noise, so a factor of 1.1 reads
        /// back as 110 rather than 110.00001.
        /// </summary>
        public float Zoom
        {
            get
            {
                return (float)((decimal)zoom * 100M);
            }
            set
            {
                // Values outside 10–500 % are ignored without error, leaving the previous zoom in
                // place.
                if (value >= 10F && value <= MaxZoom)
                    zoom = (value / 100F);
            }
        }

        /// <summary>
        /// display's zoom status if its intial, previous or personalize
        /// </summary>
        public string TempZoomStatus { get { return m_tempZoomStatus; } set { m_tempZoomStatus = value; } }

        public float TempLabelWidth { get { return m_tempLabelWidth; } set { m_tempLabelWidth = value; } }
        public float TempLabelHeight { get { return m_tempLabelHeight; } set { m_tempLabelHeight = value; } }
        /// <summary>
        /// returns a float value on the X-Axis printer dpi
        /// </summary>
        public float DPWidth { get { return m_dpWidth; } set { m_dpWidth = value; } }

        /// <summary>
        /// returns a float value on the Y-Axis printer dpi
        /// </summary>
        public float DPHeight { get { return m_dpHeight; } set { m_dpHeight = value; } }


        public float TempX { get { return m_tempX; } set { m_tempX = value; } }
        public float TempY { get { return m_tempY; } set { m_tempY = value; } }

        public int TempFontSize { get { return m_tempFontSize; } set { m_tempFontSize = value; } }

        /// <summary>
        /// decimal gridwidth default is .1
        /// </summary>
        public decimal GridWidth { get { return m_gridWidth; } set { m_gridWidth = value; } }

        /// <summary>
        /// returns the boolean value if the grid is visible on screen
        /// </summary>
        public bool GridVisible { get { return gridOn; } set { gridOn = value; } }
        /// <summary>
        /// returns the boolean value if snap to grid is enable or not
        /// </summary>
        public bool SnapToGrid { get { return snapTo; } set { snapTo = value; } }

        public float XX1 { get { return m_XX1; } set { m_XX1 = value; } }
        public float YY1 { get { return m_YY1; } set { m_YY1 = value; } }
        public float TempZoom { get { return m_tempZoom; } set { m_tempZoom = value; } }
        public int DefaultZoomValue { get { return m_defaultZoomValue; } set { m_defaultZoomValue = value; } }
        public bool ContinueStationery { get { return m_continueStationery; } set { m_continueStationery = value; } }
        public MessageBoxOptions MBOption { get { return mbOption; } set { mbOption = value; } }
        public ConfigurationException Exceptions { get { return m_Exceptions; } set { m_Exceptions = value; } }
        public bool AddToUndo { get { return m_addToUndo; } set { m_addToUndo = value; } }
        public string MeasurementType { get { return m_MeasurementType; } set { m_MeasurementType = value; } }
        /// <summary>
        /// returns a string data of the label orientation
        /// </summary>
        public string TempLabelOrientation { get { return m_tempLabelOrientation; } set { m_tempLabelOrientation = value; } }
        public float TempOrientation { get { return m_TempOrientation; } set { m_TempOrientation = value; } }
        public int CurrentRow { get { return m_CurrentRow; } set { m_CurrentRow = value; } }
        public string ResizeTextAreaName { get { return m_ResizeTextAreaName; } set { m_ResizeTextAreaName = value; } }
        public float TempLeftMargin { get { return m_TempLeftMargin; } set { m_TempLeftMargin = value; } }
        public float TempRightMargin { get { return m_TempRightMargin; } set { m_TempRightMargin = value; } }
        public float TempBottomMargin { get { return m_TempBottomMargin; } set { m_TempBottomMargin = value; } }
        public int HandleSize { get { return m_HandleSize; } set { m_HandleSize = value; } }
        public bool TempStandalone { get { return m_TempStandalone; } set { m_TempStandalone = value; } }

        public bool SaveDesignAs { get { return m_SaveDesignAs; } set { m_SaveDesignAs = value; } }

        public bool MPMode
        {
            get { return m_MPMode; }
            set { m_MPMode = value; }
        }

        #region Constant Members
        public string DesignFileExtension { get { return m_DesignFileExtension; } }

        public bool EnableAllClassLogging { get { return m_EnableAllClassLogging; } }

        public string EnableClassLogging { get { return m_EnableClassLogging; } }

        public string HelpDir { get { return m_HelpDir; } }

        public string StationeryFileName { get { return m_StationeryFileName; } }

        public string DataPathName { get { return m_DataPathName; } set { m_DataPathName = value; } }

        public string ImagesDir { get { return m_ImagesDir; } }

        public string AuditDir { get { return m_AuditDir; } }

        public string LanguageFileName { get { return m_LanguageFileName; } }

        public string LanguageDir { get { return m_LanguageDir; } }

        public string TableDataFileName { get { return m_TableDataFileName; } }

        public string StaticTableDataFileName { get { return m_StaticTableDataFileName; } }

        public string ApplicationName { get { return m_ApplicationName; } }

        public string TableDataDir { get { return m_TableDataDir; } }

        public string HelpFileName { get { return m_HelpFileName; } }

        public string LabelDesignDir { get { return m_LabelDesignDir; } }

        public string ScaleCapDir { get { return m_ScaleCapDir; } }

        public string XmlFileExtension { get { return m_XmlFileExtension; } }

        public string PrinterCapDir { get { return m_PrinterCapDir; } }

        #endregion

        public string StationeryDir
        {
            get { return m_StationeryDir; }
            set { m_StationeryDir = value; }
        }

        public bool LabelOrientationError
        {
            get { return m_LabelOrientationError; }
            set { m_LabelOrientationError = value; }
        }

        public float LabelUnitsScale
        {
            get { return labelUnits; }
            set { labelUnits = value; }
        }


        public int HScroll
        {
            get { return hScroll; }
            set { hScroll = value; }
        }


        public int VScroll
        {
            get { return vScroll; }
            set { vScroll = value; }
        }

        /// <summary>
        /// Created on first access, so callers always get a collection they can add to, never null.
        /// </summary>
        public NameValueCollection MappingValues
        {
            get
            {
                if (attributeNameMapping == null)
                {
                    attributeNameMapping = new NameValueCollection();
                }

                return attributeNameMapping;
            }
        }

        /// <summary>
        /// Deep copy made by serialising and deserialising with BinaryFormatter, so data and
        /// everything it references must be marked [Serializable] or Serialize throws. Simple
        /// assembly style matches types by assembly name without the version.
        /// </summary>
        public static object CloneObject(object data)
        {
            MemoryStream memoryStream = new MemoryStream();
            BinaryFormatter formatter = new BinaryFormatter();
            formatter.AssemblyFormat = System.Runtime.Serialization.Formatters.FormatterAssemblyStyle.Simple;

            formatter.Serialize(memoryStream, data);
            memoryStream.Position = 0;
            object clone = formatter.Deserialize(memoryStream);
            memoryStream.Close();
            memoryStream.Dispose();

            return clone;
        }

        public object TouchControls
        {
            set { m_TouchControls = value; }
            get { return m_TouchControls; }
        }

        public static string ConvertToLowerString(object value)
        {
            if (value == null)
            {
                return string.Empty;
            }

            string fieldName = value.ToString();

            // Blank or whitespace-only input is returned as it is; otherwise only a leading ASCII
            // capital is lowered, so "FieldName" becomes "fieldName".
            if (fieldName.Trim().Length < 1)
            {
                return fieldName;
            }

            return System.Text.RegularExpressions.Regex.Replace(fieldName, "^[A-Z]",
                m => char.ToLower(m.Value[0], CultureInfo.InvariantCulture).ToString(CultureInfo.InvariantCulture));
        }
        #endregion member properties
    }
}
