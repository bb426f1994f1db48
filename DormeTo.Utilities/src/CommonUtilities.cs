using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.Drawing;
using System.Drawing.Imaging;
using System.Globalization;
using System.IO;
using System.Reflection;
using System.Runtime.Serialization;
using System.Runtime.Serialization.Formatters.Binary;
using System.Security.Permissions;
using System.Text;
using System.Windows.Forms;
using Microsoft.Win32;
using log4net;
using DormeTo.Utilities.Properties;

namespace DormeTo.Utilities
{
    ///<summary>
    /// Static class CommonUtilities: Contains common features for all objects
    /// in DormeTo namespace.
    ///</summary>
    public abstract class CommonUtilities
    {
        #region Private Members

        //Private member reference for the logger.
        private static ILog m_Logger = LogManager.GetLogger(typeof(CommonUtilities));

        // Private Image used for no image display
        private static Image _noThumbImg;

        // Private Image and Image File name cache.
        private static readonly BufferedLoader<string, Image> _imageCache = new BufferedLoader<string, Image>();

        // Image loading invoker delegate.
        private delegate Image ImageLoadInvoker(string arg1, string arg2);

        // Delegate instance of the ImageLoadInvoker
        private static ImageLoadInvoker _imageLoadInvoker = PrivateLoadImage;

        // Private member for storing lost images that was encoded within the schema.
        private static readonly Dictionary<string, string> _lostImageFiles = new Dictionary<string, string>();

        // Private list for storing font family names.
        private static List<string> _fontList;

        // Color icon cached image per color.
        private static readonly BufferedLoader<Color, Image> _colorIconCache = new BufferedLoader<Color, Image>();

        // Reflection data cache for property info
        private static readonly Dictionary<string, PropertyInfo> _props = new Dictionary<string, PropertyInfo>();

        /// <summary>
        /// Caches each ARGB value lookup. Fallback values that are not known colours are cached
        /// only when Color.FromArgb throws.
        /// </summary>
        private static readonly Dictionary<int, Color> _namedColors = new Dictionary<int, Color>();

        #endregion

        #region Public Properties and Methods

        ///<summary>
        /// Property NoThumbnail: Gets the no thumbnail image.
        ///</summary>
        public static Image NoThumbnail
        {
            get
            {
                // Created lazily on first use and then shared. Callers must not dispose the
                // returned image, or later callers get a disposed bitmap.
                if (_noThumbImg == null)
                {
                    // No thumbnail image not created yet.
                    // Create it.
                    var _img = new Bitmap(330, 240);
                    Graphics _gfx = Graphics.FromImage(_img);
                    _gfx.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAliasGridFit;
                    var _sft = new StringFormat();
                    _sft.Alignment = StringAlignment.Center;
                    _sft.LineAlignment = StringAlignment.Center;
                    // Draw no thumbnail image
                    _gfx.DrawString("NO\nTHUMBNAIL",
                                                  new Font("Arial", 29f, FontStyle.Bold),
                                                  Brushes.DarkGray, new Rectangle(0, 0, 330, 240), _sft);
                    _sft.Dispose();
                    _gfx.Dispose();
                    _noThumbImg = _img;
                }
                return _noThumbImg;
            }
            set { _noThumbImg = value; }
        }

        ///<summary>
        /// Static method FilterFileName: Filter the full path off from the file name.
        ///</summary>
        ///<param name="fileName">The file name with or withoug the path.</param>
        ///<returns>The file name without the path.</returns>
        public static string FilterFileName(string fileName)
        {
            // Null becomes an empty string. Only backslash counts as a separator, so for example
            // "C:\a\b.xml" becomes "b.xml", but a forward-slash path is returned unchanged.
            if (fileName == null)
            {
                return "";
            }
            if (fileName.Contains("\\"))
            {
                fileName = fileName.Substring(fileName.LastIndexOf("\\", StringComparison.CurrentCultureIgnoreCase) + 1);
            }
            return fileName;
        }

        ///<summary>
        /// Static method IsNumeric: checks if a string is a number.
        ///</summary>
        ///<param name="value">The value to check.</param>
        /// <param name="numberStyle"></param>
        /// <returns>True if they can be converted to numerical.</returns>
        public static bool IsNumeric(string value, NumberStyles numberStyle)
        {
            try
            {
                decimal result;
                // Parsing uses the current culture, so for example "1,5" is numeric in some
                // locales and not in others.
                return decimal.TryParse(value, numberStyle, CultureInfo.CurrentCulture, out result);
            }
            catch (ArgumentException)
            {
            }
            return false;
        }

        ///<summary>
        /// Static method CreateDirectory: Create directory if the directory is
        /// not found on the specified path.
        ///</summary>
        ///<param name="path"></param>
        ///<returns>If the directory exists or it is created properly: true; Otherwise, false</returns>
        public static bool CreateDirectory(string path)
        {
            ReturnInvoker<bool> invoker = null;
            // An existing directory short-circuits, so nothing is created and true is returned.
            if (Directory.Exists(path))
            {
                return true;
            }
            try
            {
                if (invoker == null)
                {
                    invoker = delegate
                                                {
                                                    DirectoryInfo dirInfo = Directory.CreateDirectory(path);
                                                    return dirInfo.Exists;
                                                };
                }

                // Any failure in Directory.CreateDirectory arrives wrapped in a
                // TargetInvocationException and becomes false.
                return (bool)invoker.DynamicInvoke();
            }
            catch (System.Reflection.TargetInvocationException)
            {
            }
            return false;
        }

        ///<summary>
        /// Static method GetFontNames: Gets all the installed FontFamily names on the system.
        ///</summary>
        ///<returns></returns>
        public static string[] GetFontNames()
        {
            // The list is filled once. Fonts installed later are not picked up. Families without a
            // Regular style are left out.
            if (_fontList == null)
            {
                _fontList = new List<string>();
                foreach (FontFamily fontFmly in FontFamily.Families)
                {
                    if (fontFmly.IsStyleAvailable(FontStyle.Regular))
                    {
                        _fontList.Add(fontFmly.Name);
                    }
                }
            }
            return _fontList.ToArray();
        }

        ///<summary>
        /// Static method LoadImage: Load an image from specified file.
        ///</summary>
        ///<param name="imageFile">The image file name.</param>
        /// <returns>Returns NoThumbnail image if file not found or failed to load. Otherwise the actual image.</returns>
        public static Image LoadImage(string imageFile)
        {
            return LoadImage(imageFile, "");
        }

        public static Image LoadImage(string imageFile, string imageData)
        {
            // The file name is the cache key, so a second call with the same name returns the
            // cached image even if imageData differs.
            return _imageCache.Load(imageFile, _imageLoadInvoker, imageFile, imageData).ReturnObject;
        }

        ///<summary>
        /// Static method GetLostFile: If the file was not in the specified path at 
        /// startup if there is an image data for it in schema file this method
        /// will return the base 64 encoded image data so that it can be displayed.
        ///</summary>
        ///<param name="fileName"></param>
        ///<returns></returns>
        public static LoadResult<string> GetLostFile(string fileName)
        {
            // This map is only filled when an image was rebuilt from base64 because its file was
            // missing.
            if (_lostImageFiles.ContainsKey(fileName))
            {
                return new LoadResult<string>(true, _lostImageFiles[fileName], "Found");
            }
            return new LoadResult<string>(false, "", "Not Found");
        }

        /// <summary>
        /// Fallback order: load the file if it exists, otherwise decode the embedded base64 data,
        /// otherwise return the cross resource. A file that exists but fails to load never falls
        /// back to the base64 data.
        /// </summary>
        private static Image PrivateLoadImage(string imageFile, string imageData)
        {
            if (File.Exists(imageFile))
            {
                ReturnInvoker<Image> loadInvoker = null;
                try
                {
                    if (loadInvoker == null)
                    {
                        loadInvoker = delegate
                                                      {
                                                          // Image.FromFile keeps the file locked while the
                                                          // image is alive.
                                                          return Image.FromFile(imageFile);
                                                      };
                    }
                    return (Image)loadInvoker.DynamicInvoke();
                }
                catch (System.Reflection.TargetInvocationException)
                {
                    return Resources.cross;
                }
            }
            if (imageData != null && imageData.Length > 0)
            {
                LoadResult<Image> lostImageLoad = GetImageFromBase64(imageData);
                if (lostImageLoad.Success)
                {
                    // The first base64 data stored for a file name is kept. Later data for the
                    // same name is ignored.
                    if (!_lostImageFiles.ContainsKey(imageFile))
                    {
                        _lostImageFiles.Add(imageFile, imageData);
                    }
                    return lostImageLoad.ReturnObject;
                }
            }
            return Resources.cross;
        }

        ///<summary>
        /// Static method GetFileName: Gets the image file name through OpenFileDialog.
        ///</summary>
        ///<param name="filter">File filter separated by '|'</param>
        ///<param name="dialogTitle">Title of the dialog.</param>
        /// <returns>Returns the file name if successful.</returns>
        public static LoadResult<string> GetFileName(string filter, string dialogTitle)
        {
            var fileDialog = new OpenFileDialog();
            fileDialog.Title = dialogTitle;
            fileDialog.Filter = filter;
            DialogResult dlgReuslt = fileDialog.ShowDialog();
            // A cancelled dialog returns false with a null payload. On success the file path is
            // both the payload and the message.
            if (dlgReuslt == DialogResult.OK && fileDialog.FileName != null)
            {
                var file = fileDialog.FileName;
                return new LoadResult<string>(true, file, file);
            }
            return new LoadResult<string>(false, null, "NO FILE SELECTED");
        }

        ///<summary>
        /// Method StaticGetColorImage: Get the color icon.
        ///</summary>
        ///<param name="clr"></param>
        ///<returns></returns>
        public static Image GetColorImage(Color clr)
        {
            // One 24x24 swatch is cached per colour, so repeated calls for the same colour return
            // the same Image instance.
            var result = _colorIconCache.Load(clr, new OneParameterInvoker<Color, Image>(PrivateGetColorImage), clr);
            if (result.Success)
            {
                return result.ReturnObject;
            }
            return null;
        }

        private static Image PrivateGetColorImage(Color clr)
        {
            var img = new Bitmap(24, 24);
            Graphics g = Graphics.FromImage(img);
            g.Clear(clr);
            // The border goes to 23 and not 24 because DrawRectangle covers width+1 pixels. A
            // 24-pixel rectangle would lose its right and bottom edges.
            g.DrawRectangle(new Pen(Color.Black), 0, 0, 23, 23);
            g.Dispose();
            return img;
        }

        ///<summary>
        /// Static method GetFile: Gets the path of the specified directory type.
        ///</summary>
        ///<param name="dir"></param>
        ///<param name="fileName"></param>
        ///<returns></returns>
        public static string GetFile(PathDir dir, string fileName)
        {
            // Only the file name part of fileName is kept, so any directory given with it is
            // dropped. The target folder is created as a side effect.
            return GetPath(dir) + @"\" + FilterFileName(fileName);
        }

        ///<summary>
        /// Static method GetPath: Gets the path of the specified directory.
        ///</summary>
        ///<param name="dir"></param>
        ///<returns></returns>
        public static string GetPath(PathDir dir)
        {
            // PathDir.Base and any value not listed resolve to the startup folder itself.
            string path = Application.StartupPath;
            switch (dir)
            {
                case PathDir.Capability:
                    path += @"\Capabilities";
                    break;
                case PathDir.Language:
                    path += @"\Language";
                    break;
                case PathDir.Schemas:
                    path += @"\Schemas";
                    break;
                case PathDir.CommonApplicationDataPath:
                    path = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData);
                    break;
                case PathDir.CommonDormeToPath:
                    // Recursion: the common application data folder is created first, then the
                    // DormeTo folder inside it.
                    path = GetPath(PathDir.CommonApplicationDataPath) + @"\DormeTo";
                    break;
            }
            // Every lookup tries to create the folder. A failure is ignored, so the returned path
            // may not exist.
            CreateDirectory(path);
            return path;
        }

        private static void WriteImageToStream(Stream stream, Image image, ImageFormat format)
        {
            if (image != null && stream != null)
            {
                if (format == null)
                {
                    // A null format defaults to BMP.
                    format = ImageFormat.Bmp;
                }
                image.Save(stream, format);
            }
        }

        private static MemoryStream WriteImageToMemory(Image image, ImageFormat format)
        {
            var memStream = new MemoryStream();
            WriteImageToStream(memStream, image, format);
            memStream.Flush();
            // A closed MemoryStream still allows ToArray, which is all the caller uses.
            memStream.Close();
            return memStream;
        }

        ///<summary>
        /// Static method EncodeImageToBase64: Create a base64 encoded string containing
        /// the image data.
        ///</summary>
        ///<param name="image">Image to encode.</param>
        ///<param name="format">Encoding format.</param>
        ///<returns>Base 64 encoded string containing the image data plus
        /// width and height information.</returns>
        public static string EncodeImageToBase64(Image image, ImageFormat format)
        {
            var sb = new StringBuilder();
            MemoryStream mem = WriteImageToMemory(image, format);
            if (mem != null)
            {
                // Base64FormattingOptions.None gives a single line with no line breaks. A null
                // image gives an empty string.
                sb.Append(Convert.ToBase64String(mem.ToArray(), Base64FormattingOptions.None));
            }
            return sb.ToString();
        }

        ///<summary>
        /// Static method ValidateImageFromBase64: Validate and create an image from
        /// Base 64 encoded string containing image data and width and height information.
        ///</summary>
        ///<param name="data"></param>
        /// <returns>Returns Result indicating if the operation is successful.</returns>
        public static LoadResult<Image> GetImageFromBase64(string data)
        {
            ReturnInvoker<LoadResult<Image>> invoker = null;
            LoadResult<Image> result;
            // Null and empty input are told apart by message. Both give an unsuccessful result
            // with no image.
            if (data == null)
            {
                return new LoadResult<Image>(false, null, "NULL STRING");
            }
            if (data.Length < 1)
            {
                return new LoadResult<Image>(false, null, "EMPTY STRING");
            }
            try
            {
                if (invoker == null)
                {
                    invoker = delegate
                                                {
                                                    byte[] buffer = Convert.FromBase64String(data);
                                                    if (buffer != null)
                                                    {
                                                        // The stream is left open because GDI+ needs the
                                                        // stream for as long as the image is used.
                                                        var memStream = new MemoryStream();
                                                        memStream.Write(buffer, 0, buffer.Length);
                                                        memStream.Position = 0;
                                                        try
                                                        {
                                                            result = new LoadResult<Image>(true, Image.FromStream(memStream));
                                                        }
                                                        catch (ArgumentException e)
                                                        {
                                                            result = new LoadResult<Image>(false, null, "INVALID BASE64 ENCODED IMAGE", e);
                                                        }
                                                        return result;
                                                    }
                                                    return new LoadResult<Image>(false, null, "EMPTY BASE64 STRING");
                                                };
                }

                // Malformed base64 raises a FormatException inside the delegate, which ends up
                // here as a TargetInvocationException.
                return (LoadResult<Image>)invoker.DynamicInvoke();
            }
            catch (System.Reflection.TargetInvocationException)
            {
            }
            return new LoadResult<Image>(false, null, "INVALID BASE64 STRING");
        }

        ///<summary>
        /// Static method EncodeFileToBase64: Encodes any data
        /// to a base 64 encoded string.
        ///</summary>
        ///<param name="fileName">The data to encode.</param>
        ///<returns>Base 64 encoded string.</returns>
        public static string EncodeFileToBase64(string fileName)
        {
            ReturnInvoker<string> invoker = null;
            // A missing file and a read failure both return an empty string, so callers cannot
            // tell them apart from an empty file.
            if (!File.Exists(fileName))
            {
                return "";
            }
            try
            {
                if (invoker == null)
                {
                    invoker = delegate
                                                {
                                                    byte[] data = File.ReadAllBytes(fileName);
                                                    return Convert.ToBase64String(data, Base64FormattingOptions.None);
                                                };
                }

                return (string)invoker.DynamicInvoke();
            }
            catch (System.Reflection.TargetInvocationException)
            {
            }
            return "";
        }

        ///<summary>
        /// Static method GetProperty: Gets the property information of the specified object.
        ///</summary>
        ///<param name="instance"></param>
        ///<param name="propertyName"></param>
        ///<returns></returns>
        public static PropertyInfo GetProperty(object instance, string propertyName)
        {
            if (instance == null)
            {
                return null;
            }
            Type objType = instance.GetType();
            // The key is the type name joined directly to the property name. Missing properties
            // are cached as null too.
            string key = objType + propertyName;
            if (!_props.ContainsKey(key))
            {
                PropertyInfo info = objType.GetProperty(propertyName, BindingFlags.Public | BindingFlags.Instance);
                _props.Add(key, info);
            }
            return _props[key];
        }

        ///<summary>
        /// Static method CreateCopy: Creates an identical copy of specified object.
        ///</summary>
        ///<param name="instance"></param>
        ///<returns></returns>
        public static object CreateCopy(object instance)
        {
            return CreateCopy(instance, true);
        }

        ///<summary>
        /// Static method CreateCopy: Creates an identical copy of specified object.
        ///</summary>
        ///<param name="instance"></param>
        ///<param name="checkType"></param>
        ///<returns></returns>
        public static object CreateCopy(object instance, bool checkType)
        {
            Type objType, itf;
            ReturnInvoker<object> invoker = null;
            if (instance == null)
            {
                return null;
            }
            objType = instance.GetType();
            // The interface is looked up by full name. A type implementing ICloneable uses Clone
            // only when checkType is true.
            itf = objType.GetInterface(typeof(ICloneable).ToString());
            if (itf != null)
            {
                if (checkType)
                {
                    try
                    {
                        if (invoker == null)
                        {
                            invoker = delegate { return ((ICloneable)instance).Clone(); };
                        }
                        // If Clone throws, the error is swallowed and serialization is tried next.
                        return invoker.DynamicInvoke();
                    }
                    catch (System.Reflection.TargetInvocationException)
                    {
                    }
                }
            }
            if (objType.IsSerializable)
            {
                return PrivateCloneObject(instance);
            }
            // This is reached when the type is neither usable through Clone nor marked
            // Serializable. The whole graph must be serializable, or Serialize throws.
            throw new SerializationException(objType + " is not marked with Serializable attribute.");
        }

        private static object PrivateCloneObject(object obj)
        {
            var memStream = new MemoryStream();
            // Create BinaryFomatter to do serialization
            var formatter = new BinaryFormatter();
            // Simple assembly style together with the custom binder lets types resolve by assembly
            // short name, whatever the version.
            formatter.AssemblyFormat = System.Runtime.Serialization.Formatters.FormatterAssemblyStyle.Simple;
            formatter.Binder = ConflictResolutionBinder.GetBinder();
            // Serialize the Data
            formatter.Serialize(memStream, obj);
            // Set the stream position to the beginning of the stream.
            // We have finished our serialization.
            memStream.Position = 0;
            // Now we can deserialize the object.
            // Always sure that the object type will be the same, since -
            // we are passing the same stream obj.
            var newObj = formatter.Deserialize(memStream);
            memStream.Close();
            memStream.Dispose();

            return newObj;
        }

        ///<summary>
        /// Static method PerformMemoryCleanUp: Perform garbage collector and release
        /// unused memory resources.
        ///</summary>
        public static void PerformMemoryCleanUp()
        {
            //******************
            //Perform garbage collection and wait for any pending finalizers
            //to guarantee an accurate memory reading
            //******************

            GC.Collect();
            // Finalizers are waited for so that memory they free is counted before the working set
            // is trimmed.
            GC.WaitForPendingFinalizers();

            //******************
            //Minimize the application working memory ...this will have the affect of placing
            //the application's memory pages on hard disk and releasing the memory to
            //the system for use by other applications.
            //******************			
            if (Environment.OSVersion.Platform == PlatformID.Win32NT)
            {
                //******************
                //But only do this if we are on Win NT, 2000, or XP.
                //******************
                NativeMethods.SetProcessWorkingSetSize(Process.GetCurrentProcess().Handle, (IntPtr)(-1), (IntPtr)(-1));
            }
        }

        ///<summary>
        /// Static method OSName: Gets the current OS name.
        ///</summary>
        ///<returns></returns>
        public static string OSName()
        {
            // The registry ProductName is preferred. The version-number table is used only when
            // the registry read gives nothing.
            string osName = GetOSNameVersion("osname");
            if (osName.Length < 1)
            {
                OperatingSystem osInfo = Environment.OSVersion;
                if (osInfo != null)
                {
                    switch (osInfo.Platform)
                    {
                        case PlatformID.Win32Windows:
                            switch (osInfo.Version.Minor)
                            {
                                case 0:
                                    osName = "Windows 95";
                                    break;
                                case 10:
                                    // Version.Revision is an int, so this comparison with "2222A"
                                    // is never true.
                                    osName = osInfo.Version.Revision.ToString(CultureInfo.InvariantCulture) == "2222A"
                                                 ? "Windows 98 Second Edition"
                                                 : "Windows 98";
                                    break;
                                case 90:
                                    osName = "Windows Me";
                                    break;
                            }
                            break;
                        case PlatformID.Win32NT:
                            // NT versions 6 and later are not listed and give an empty string if
                            // the registry lookup also failed.
                            switch (osInfo.Version.Major)
                            {
                                case 3:
                                    osName = "Windows NT 3.51";
                                    break;
                                case 4:
                                    osName = "Windows NT 4.0";
                                    break;
                                case 5:
                                    osName = osInfo.Version.Minor == 0 ? "Windows 2000" : "Windows XP";
                                    break;
                            }
                            break;
                    }
                }
            }
            return osName;
        }

        ///<summary>
        /// Static method GetOSNameVersion: Gets the Operating System name
        /// or version.
        ///</summary>
        ///<param name="data">If osname: gets the current OS name; otherwise gets
        /// the OS version.</param>
        ///<returns>Returns the data requested.</returns>
        public static string GetOSNameVersion(string data)
        {
            // Returns an empty string on any caught registry error or unknown data value. Only
            // "osname" and "version" are recognised, and the match is case-sensitive.
            string osnameverion = "";
            try
            {
                RegistryKey regKey = Registry.LocalMachine.OpenSubKey(@"SOFTWARE\Microsoft\Windows NT");
                if (regKey != null)
                {
                    // The subkeys are scanned for an exact, case-sensitive match to
                    // "CurrentVersion".
                    foreach (string valueName in regKey.GetSubKeyNames())
                    {
                        if (valueName.Equals("CurrentVersion"))
                        {
                            RegistryKey regValueKey =
                                Registry.LocalMachine.OpenSubKey(@"SOFTWARE\Microsoft\Windows NT\" + valueName);
                            if (regValueKey != null)
                            {
                                if (data.Equals("osname"))
                                {
                                    var productName = regValueKey.GetValue("ProductName");
                                    // If ProductName is absent, GetValue returns null and ToString
                                    // throws a NullReferenceException, which is not caught here.
                                    osnameverion = productName.ToString();
                                }
                                if (data.Equals("version"))
                                {
                                    var currentVersion = regValueKey.GetValue("CurrentVersion");
                                    var currentBuildNumber = regValueKey.GetValue("CurrentBuildNumber");
                                    osnameverion = currentVersion + "." + currentBuildNumber;
                                }
                            }
                        }
                    }
                }
            }
            catch (System.Security.SecurityException)
            {
            }
            catch (ArgumentException)
            {
            }
            catch (ObjectDisposedException)
            {
            }
            catch (UnauthorizedAccessException)
            {
            }
            catch (System.IO.IOException)
            {
            }
            return osnameverion;
        }

        ///<summary>
        /// Static method OSVersion: Gets the OS version.
        ///</summary>
        ///<returns></returns>
        public static string OSVersion()
        {
            string osVer = GetOSNameVersion("version");
            if (osVer.Length < 1)
            {
                OperatingSystem osInfo = Environment.OSVersion;
                if (osInfo != null)
                {
                    // The fallback format is major.minor.revision, for example "5.1.0". The build
                    // number is not included.
                    osVer = osInfo.Version.Major.ToString(CultureInfo.InvariantCulture) + "." +
                            osInfo.Version.Minor.ToString(CultureInfo.InvariantCulture) + "." +
                            osInfo.Version.Revision.ToString(CultureInfo.InvariantCulture);
                }
            }
            return osVer;
        }

        public static Color GetNamedColorFromInt32(int colorValue)
        {
            if (_namedColors.ContainsKey(colorValue))
            {
                return _namedColors[colorValue];
            }
            // The scan runs from the last known colour backwards. Where several names share one
            // ARGB value, the one defined latest wins, for example a system colour over a web
            // colour.
            var colors = (KnownColor[])Enum.GetValues(typeof(KnownColor));
            for (var i = colors.Length - 1; i > -1; --i)
            {
                var clr = Color.FromKnownColor(colors[i]);
                if (clr.ToArgb() == colorValue)
                {
                    _namedColors.Add(colorValue, clr);
                    return clr;
                }
            }
            try
            {
                // Values that are not known colours are built from the ARGB value every time and
                // are not cached.
                return Color.FromArgb(colorValue);
            }
            catch (ArgumentException)
            {
                _namedColors.Add(colorValue, Color.Transparent);
                return _namedColors[colorValue];
            }
        }

        ///<summary>
        /// Static method SetProperty: Set property value if the property is
        /// found in the specified object and the value differs from the current one.
        ///</summary>
        ///<param name="component"></param>
        ///<param name="propertyName"></param>
        ///<param name="value"></param>
        public static void SetProperty(object component, string propertyName, object value)
        {
            if (component == null)
            {
                return;
            }
            PropertyInfo prpInfo = GetProperty(component, propertyName);
            if (prpInfo != null)
            {
                object oldValue = prpInfo.GetValue(component, null);
                // The same value is skipped. A null value is never assigned, so a property cannot
                // be cleared to null through this method.
                if (oldValue != null && value != null && oldValue.Equals(value))
                {
                    return;
                }
                try
                {
                    if (value != null)
                    {
                        prpInfo.SetValue(component, value, null);
                    }
                }
                catch (Exception e)
                {
                    // Setter failures, including type mismatches, are logged and not thrown.
                    m_Logger.Error(e);
                }
            }
        }

        ///<summary>
        /// Register given interface into registry.
        ///</summary>
        public static void Register(Type type)
        {
            // Writes the COM InprocServer32 CodeBase for the type's GUID under HKCR\CLSID. This
            // needs write access to HKCR, and any failure is swallowed silently.
            MethodInvoker invoker = null;
            try
            {
                if (invoker == null)
                {
                    invoker = delegate
                                                {
                                                    RegistryKey clsidKey =
                                                        Registry.ClassesRoot.OpenSubKey("CLSID", true);
                                                    if (clsidKey != null)
                                                    {
                                                        RegistryKey guidKey =
                                                            clsidKey.CreateSubKey("{" + type.GUID + "}");
                                                        if (guidKey != null)
                                                        {
                                                            RegistryKey serverKey = guidKey.CreateSubKey(
                                                                "InprocServer32",
                                                                RegistryKeyPermissionCheck.ReadWriteSubTree);
                                                            if (serverKey != null)
                                                            {
                                                                serverKey.SetValue("CodeBase",
                                                                                                       Assembly.
                                                                                                           GetExecutingAssembly
                                                                                                           ().CodeBase);
                                                                // The CodeBase is written twice: once on
                                                                // InprocServer32 and once under a subkey named after
                                                                // the assembly version.
                                                                RegistryKey codeBaseVersionKey =
                                                                    serverKey.CreateSubKey(
                                                                        Assembly.GetExecutingAssembly().GetName
                                                                            ().Version.ToString());
                                                                if (codeBaseVersionKey != null)
                                                                {
                                                                    codeBaseVersionKey.SetValue("CodeBase",
                                                                                                                Assembly
                                                                                                                    .
                                                                                                                    GetExecutingAssembly
                                                                                                                    ().
                                                                                                                    CodeBase);
                                                                    codeBaseVersionKey.Close();
                                                                }
                                                                serverKey.Close();
                                                            }
                                                            guidKey.Close();
                                                        }
                                                        clsidKey.Close();
                                                    }
                                                };
                }

                invoker.DynamicInvoke();
            }
            catch (System.Reflection.TargetInvocationException)
            {
            }
        }

        ///<summary>
        /// Unregister given interface from registry.
        ///</summary>
        public static void Unregister(Type type)
        {
            // Removes the CodeBase values but leaves the keys in place. Because CreateSubKey is
            // used, running this on an unregistered GUID creates empty keys.
            MethodInvoker invoker = null;
            try
            {
                if (invoker == null)
                {
                    invoker = delegate
                                                {
                                                    RegistryKey clsidKey =
                                                        Registry.ClassesRoot.OpenSubKey("CLSID",
                                                                                                      true);
                                                    // clsidKey is used here before its null check
                                                    // further down. A null key throws, and that error is
                                                    // swallowed by the catch.
                                                    RegistryKey guidKey =
                                                        clsidKey.CreateSubKey("{" + type.GUID + "}");
                                                    if (guidKey != null)
                                                    {
                                                        RegistryKey serverKey = guidKey.CreateSubKey(
                                                            "InprocServer32");
                                                        if (serverKey != null)
                                                        {
                                                            serverKey.DeleteValue("CodeBase", false);
                                                            RegistryKey codeBaseVersionKey =
                                                                serverKey.CreateSubKey(
                                                                    Assembly.GetExecutingAssembly().GetName().
                                                                        Version.ToString());
                                                            if (codeBaseVersionKey != null)
                                                            {
                                                                codeBaseVersionKey.DeleteValue("CodeBase", false);
                                                                codeBaseVersionKey.Close();
                                                            }
                                                            serverKey.Close();
                                                        }
                                                        guidKey.Close();
                                                    }
                                                    if (clsidKey != null)
                                                    {
                                                        clsidKey.Close();
                                                    }
                                                };
                }

                invoker.DynamicInvoke();
            }
            catch (System.Reflection.TargetInvocationException)
            {
            }
        }

        #endregion
    }

    /// <summary>
    /// Maps serialized types to assemblies already loaded, matching only the short assembly name.
    /// This lets a deep copy succeed across assembly versions.
    /// </summary>
    internal sealed class ConflictResolutionBinder : SerializationBinder
    {
        private static readonly object _lockObj = new object();
        private static ConflictResolutionBinder _instance;

        private ConflictResolutionBinder()
        {
        }

        /// <summary>
        /// A single shared instance, created under a lock. The binder holds no state.
        /// </summary>
        public static ConflictResolutionBinder GetBinder()
        {
            lock (_lockObj)
            {
                if (_instance == null)
                {
                    _instance = new ConflictResolutionBinder();
                }
            }
            return _instance;
        }

        public override Type BindToType(string assemblyName, string typeName)
        {
            Type typeToDeserialize = null;

            //Get the assembly name without the version, culture, and token information.
            string currentAssembly = assemblyName.Split(",".ToCharArray())[0];

            //Get all the assemblies that are loaded in.
            Assembly[] assemblies = AppDomain.CurrentDomain.GetAssemblies();

            //iterate through all the assemblies to, so the first one that contains that type is used
            foreach (Assembly assembly in assemblies)
            {
                if (assembly.FullName != null)
                    //FullName can be null.
                    if (assembly.FullName.Split(",".ToCharArray())[0] == currentAssembly)
                    {
                        // If the matched assembly lacks the type, Type.GetType searches the usual
                        // locations. With no match at all, null is returned and the formatter
                        // falls back to its default binding.
                        typeToDeserialize = assembly.GetType(typeName) ?? Type.GetType(typeName);
                        break;
                    }
            }
            return typeToDeserialize;
        }
    }

    /// <summary>
    /// The Directory enumeration.
    /// </summary>
    public enum PathDir
    {
        Capability,            
        Language,
        Schemas,
        /// <summary>
        /// Base is handled by the default path and resolves to the application startup folder.
        /// </summary>
        Base,
        CommonApplicationDataPath,
        CommonDormeToPath
    } ;
}
