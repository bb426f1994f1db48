using NativeMethods = DormeTo.Utilities.NativeMethods;
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Imaging;
using System.Globalization;
using System.IO;
using System.Reflection;
using System.Text;
using System.Windows.Forms;
using KeyboardDesigner.BL.Language;

namespace KeyboardDesigner.BL.KDUtilities
{
    /// <summary>
    /// Static helper holder; it is abstract only so it is never instantiated, and every cache below
    /// is process-wide and unsynchronized, so callers are expected to stay on one thread.
    /// </summary>
    internal abstract class Utils
    {
        /// <summary>
        /// Keyed by the image file path, so a file that changes on disk keeps returning the
        /// thumbnail built the first time it was loaded.
        /// </summary>
        private static readonly BufferedLoader<String, Image> _imageCache = new BufferedLoader<string, Image>();
        private static TwoParameterInvoker<string, string, Image> _imageLoadInvoker = new TwoParameterInvoker<string, string, Image>(PrivateLoadImage);

        /// <summary>
        /// Maps a missing image path to the base 64 data that stood in for it, so GetLostFile can
        /// later hand that data back for the same path.
        /// </summary>
        private static readonly Dictionary<String, String> _lostImageFiles = new Dictionary<string, string>(); 

        private static Image _noThumbImg;
        private static List<String> _fontList;

        public static Image NoThumbnail
        {
            get
            {
                // Built lazily once and shared by every caller, so callers must not dispose the
                // returned image; the setter can swap in a different placeholder.
                if (_noThumbImg == null)
                {
                    Bitmap img = new Bitmap(330, 240);
                    Graphics g = Graphics.FromImage(img);
                    g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAliasGridFit;
                    StringFormat format = new StringFormat();
                    format.Alignment = StringAlignment.Center;
                    format.LineAlignment = StringAlignment.Center;
                    // The 330 by 240 rectangle matches the bitmap size so the centered text lands
                    // in the middle of the image.
                    g.DrawString(LanguageManager.GetScreenText("NO\nTHUMBNAIL"), new Font("Arial", 29f, FontStyle.Bold), Brushes.DarkGray, new Rectangle(0, 0, 330, 240), format);
                    format.Dispose();
                    g.Dispose();
                    _noThumbImg = img;
                }
                return _noThumbImg;
            }
            set
            {
                _noThumbImg = value;
            }
        }

        /// <summary>
        /// This method gets the font names of all the fonts available on the system.
        /// Only Fonts that support the 'Regular' style are returned.
        /// </summary>
        /// <returns>An array of Font names</returns>
        public static string[] GetFontNames()
        {
            // The list is filled once per process; fonts installed after the first call are not
            // picked up.
            if (_fontList == null)
            {
                _fontList = new List<string>();

                foreach (FontFamily family in FontFamily.Families)
                {
                    if (family.IsStyleAvailable(FontStyle.Regular))
                    {
                        _fontList.Add(family.Name);
                    }
                }
            }
            // A fresh array is returned each time so callers cannot alter the cached list.
            return _fontList.ToArray();
        }

        /// <summary>
        /// This method takes a file name and removes the path if any.
        /// </summary>
        /// <param name="fileName">The file name to filter</param>
        /// <returns>The filtered file name, an empty string if the input was null</returns>
        public static string FilterFileName(String fileName)
        {
            if (fileName == null)
            {
                return String.Empty;
            }
            // Only backslash separators are stripped; a path using forward slashes comes back
            // unchanged.
            if (fileName.Contains("\\"))
            {
                fileName = fileName.Substring(
                    fileName.LastIndexOf("\\", StringComparison.CurrentCultureIgnoreCase) + 1);
            }
            return fileName;
        }
        /// <summary>
        /// This method takes a Capability and returns the relevant image
        /// If the Capability has a thumbnail then that thumbnail is returned
        /// If the Capability has an image file then a cached version of the image is returned
        /// Otherwise the default 'NoThumbnail' image is returned
        /// </summary>
        /// <param name="capability">The Capability for which to find the relevant image</param>
        /// <returns>The scaled image</returns>
        public static Image LoadScaleImage(Capability capability)
        {
            if (capability == null)
            {
                return NoThumbnail;
            }

            // A thumbnail held on the capability takes priority; the image file is read only when
            // no thumbnail exists.
            if (capability != null && capability.Thumbnail == null)
            {
                if (capability.Image == null)
                {
                    return NoThumbnail;
                }

                // An empty image name falls through to the placeholder instead of building a path
                // to the Images folder itself.
                if (capability.Image.Length > 0)
                {
                    String fileName = GetFile(PathDir.IMAGES, capability.Image);
                    if (File.Exists(fileName))
                    {
                        return LoadImage(fileName);
                    }
                }
                       
                return NoThumbnail;
            }
     
            return capability.Thumbnail;
        }

        /// <summary>
        /// This method takes a full path and reads the associated image from it
        /// If the image is not valid then the Cross image is returned
        /// </summary>
        /// <param name="imageFile">The file name of the image</param>
        /// <returns>The generated image or Cross image if the file was invalid</returns>
        public static Image LoadImage(String imageFile)
        {
            return LoadImage(imageFile, String.Empty);
        }

        public static Image LoadImage(String imageFile, String imageData)
        {
            // The file path is both the cache key and the first loader argument; the image data is
            // used only when the file cannot be found.
            return _imageCache.Load(imageFile, _imageLoadInvoker, imageFile, imageData).ReturnObject;
        }

        public static LoadResult<String> GetLostFile(string fileName)
        {
            if (_lostImageFiles.ContainsKey(fileName))
            {
                return new LoadResult<string>(true, _lostImageFiles[fileName], "Found");
            }
            return new LoadResult<string>(false, String.Empty, "Not Found");
        }

        /// <summary>
        /// GetThumbnailImage requires an abort callback; returning false lets the thumbnail always
        /// run to completion.
        /// </summary>
        private static bool ThumbnailCallback()
        {
            return false;
        }

        /// <summary>
        /// Loader used by the image cache: a present file is reduced to a thumbnail, a missing file
        /// falls back to the base 64 data, and the cross resource is returned when neither works.
        /// </summary>
        private static Image PrivateLoadImage(String imageFile, String imageData)
        {
            if (File.Exists(imageFile))
            {
                try
                {
                    // Exceptions raised inside the delegate come out of DynamicInvoke wrapped in
                    // TargetInvocationException, which the outer catch turns into the cross image.
                    ReturnInvoker<Image> t = delegate
                    {

                        Image image = null;
                        //thumbnail to 100px
                        try
                        {
                            Image.GetThumbnailImageAbort myCallBack = ThumbnailCallback;
                            using (Bitmap tImageToLoad = new Bitmap(imageFile))
                            {
                                double height = tImageToLoad.Height;
                                double width = tImageToLoad.Width;
                                // The longer side is scaled to 100 pixels and the other keeps the
                                // ratio, e.g. 400 by 300 gives a scale of 0.25 and a 100 by 75
                                // thumbnail.
                                double scale = 0.0;
                                if (width > height)
                                {
                                    scale = 100/width;
                                }
                                else
                                {
                                    scale = 100/height;
                                }

                                // Casting to int truncates, so a very thin image can get a side of
                                // 0.
                                int iWidth = (int) (width*scale);
                                int iHeight = (int) (height*scale);

                                // The thumbnail is taken before the using block ends, so the
                                // source bitmap, and its lock on the file, is released right
                                // after.
                                image = tImageToLoad.GetThumbnailImage(iWidth, iHeight, myCallBack, IntPtr.Zero);
                            }
                        }
                        catch (Exception)
                        {
                            image = Properties.Resources.cross;
                        }
                        // If decoding failed inside the inner try, the cross image is returned.
                        return image;
                    };
                    return (Image)t.DynamicInvoke();
                }
                catch (TargetInvocationException)
                {
                    return Properties.Resources.cross;
                }
            }
            if ((imageData != null) && imageData.Length > 0)
            {
                    // try and load base 64 encoded image
                    LoadResult<Image> res = GetImageFromBase64(imageData);
                    if (res.Success)
                    {
                        // Only the first data seen for a path is kept; later data for the same
                        // path does not replace it.
                        if (!_lostImageFiles.ContainsKey(imageFile))
                        {
                            _lostImageFiles.Add(imageFile, imageData);
                        }
                        return res.ReturnObject;
                    }
                }
            return Properties.Resources.cross;
        }

        public static LoadResult<string> GetFileName(String filter)
        {
            OpenFileDialog dialog = new OpenFileDialog();
            string open = LanguageManager.GetScreenText("OPEN");
            // The translated "OPEN" text is itself passed through the translator again, so the
            // title is the lookup of that result.
            dialog.Title = LanguageManager.GetScreenText(open);
            dialog.Filter = filter;
            DialogResult result = dialog.ShowDialog();
            if (result == DialogResult.OK && dialog.FileName != null)
            {
                string fileName = dialog.FileName;
                return new LoadResult<string>(true, fileName, fileName);
            }
            // On cancel the result carries a null file name and a translated message instead of a
            // path.
            return new LoadResult<string>(false, null, LanguageManager.GetScreenText("NO FILE SELECTED"));
        }

        private static readonly BufferedLoader<Color, Image> _colorIconCache = new BufferedLoader<Color, Image>();
        private static OneParameterInvoker<Color, Image> m_colorImageLoader = new OneParameterInvoker<Color, Image>(PrivateGetColorImage);

        public static Image GetColorImage(Color clr)
        {

            // Swatches are cached per colour, so each colour's bitmap is drawn once and then
            // shared.
            LoadResult<Image> result = _colorIconCache.Load(clr, m_colorImageLoader, clr);
            if (result.Success)
            {
                return result.ReturnObject;
            }
            return null;
        }

        private static Image PrivateGetColorImage(Color clr)
        {
            Bitmap image = new Bitmap(24, 24);
            Graphics g = Graphics.FromImage(image);
            g.Clear(clr);
            // The border is drawn at 23 by 23 because a rectangle outline covers width plus one
            // pixel, keeping it inside the 24 by 24 bitmap.
            g.DrawRectangle(new Pen(Color.Black), 0, 0, 23, 23);
            g.Dispose();
            
            return image;
        }

        /// <summary>
        /// Returns true when the folder exists or was made, and false when creating it throws.
        /// </summary>
        public static bool CreateDirectory(string path)
	    {
            if (Directory.Exists(path))
            {
                return true;
            }
            try
            {
                ReturnInvoker<bool> t = delegate
                {
                    DirectoryInfo info = Directory.CreateDirectory(path);
                    if (info.Exists)
                    {
                        return true;
                    }
                    return false;
                };
                return (bool)t.DynamicInvoke();
            }
            catch (TargetInvocationException) { return false; }
        }

        /// <summary>
        /// This method returns the absolute path to the application directory
        /// including the parameter directory and the filename
        /// </summary>
        /// <param name="dir">The desired directory enumeration</param>
        /// <param name="fileName">The file name to look for</param>
        /// <returns>The full path of the application directory concatenated with the paramter directory path and desired filename</returns>
        public static String GetFile(PathDir dir, String fileName)
        {
            // Only the bare file name is kept, so any folder in fileName is dropped and the file
            // is always looked for in the chosen directory.
            return Path.Combine(GetPath(dir), FilterFileName(fileName));
        }
        public static String GetPath(PathDir dir)
        {
            // The base is the folder holding the running assembly, not the current working
            // directory.
            string path = Assembly.GetExecutingAssembly().Location;
            if (path != null)
            {
                path = Path.GetDirectoryName(path);
            }

            switch (dir)
            {
                case PathDir.CAPABILITY: path += "\\Capabilities"; break;
                case PathDir.CONFIGURATION: path += "\\Configuration"; break;
                case PathDir.DESIGNS: path += "\\Designs"; break;
                case PathDir.LANGUAGE: path += "\\Language"; break;
                case PathDir.OPERATION: path += "\\Operation"; break;
                case PathDir.SCHEMAS: path += "\\Schemas"; break;
                case PathDir.TABLES:
                    // Shared tables live under the machine-wide application data folder rather
                    // than beside the program, so they are reached through the recursive cases
                    // below.
                    path = GetPath(PathDir.COMMON_DORMETO_PATH) + "\\Shared Data"; 
                    break;
                case PathDir.IMAGES:
                    path += "\\Images";
                    break;
                case PathDir.COMMON_APPLICATION_PATH:
                    path = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData);
                    break;
                case PathDir.COMMON_DORMETO_PATH:
                    path = GetPath(PathDir.COMMON_APPLICATION_PATH)+"\\Gardevan Telbevio";
                    break;

                    case PathDir.COMMON_DORMETO_KD_PATH:
                    path = GetPath(PathDir.COMMON_DORMETO_PATH) + "\\Keyboard Designer";
                    break;
            }

            // Every call creates the folder if it is missing, so a plain path lookup can have the
            // side effect of making directories.
            path = path.Replace('\\', Path.DirectorySeparatorChar);
            CreateDirectory(path);

            return path;
        }

        /// <summary>
        /// This method writes the supplied image into the supplied stream object
        /// using the relevant image encoding, If no image encoding is supplied
        /// then Bmp enconding is used
        /// </summary>
        /// <param name="stream">The stream to write the image to</param>
        /// <param name="image">The image to write</param>
        /// <param name="format">The encoding to use</param>
        private static void WriteImageToStream(Stream stream, Image image, ImageFormat format)
        {
            if ((image == null) || (stream == null))
            {
                return;
            }

            // A null format falls back to BMP encoding.
            if(format == null)
            {
                format = ImageFormat.Bmp;
            }

            image.Save(stream, format);
        }

        /// <summary>
        /// This method writes the supplied image to a MemoryStream, using
        /// the supplied format to encode the image
        /// </summary>
        /// <param name="image">The image to write</param>
        /// <param name="format">The encoding to use on the image</param>
        /// <returns>The MemoryStream containing the image once it has been written</returns>
        private static MemoryStream WriteImageToMemory(Image image, ImageFormat format)
        {
            // create a memory stream to write to
            MemoryStream stream = new MemoryStream();
            // write the image to the stream
            WriteImageToStream(stream, image, format);
            // flush to make sure everything is written to the stream and flushed to memory
            stream.Flush();
            // close the stream
            stream.Close();
            // return the stream
            return stream;
        }
        /// <summary>
        /// This method takes an image and encodes encodes it into a supplied image format
        /// that then gets encoded into a base64 string
        /// </summary>
        /// <param name="image">The image to encode</param>
        /// <param name="format">The format to encode the image in</param>
        /// <returns>The base 64 encoded string of the image encoding</returns>
        public static String EncodeImageToBase64(Image image, ImageFormat format)
        {
            StringBuilder builder = new StringBuilder();
           
            MemoryStream stream = WriteImageToMemory(image, format);

            if (stream != null)
            {
                // ToArray returns only the bytes written, even after the stream has been closed.
                builder.Append(Convert.ToBase64String(stream.ToArray(), Base64FormattingOptions.None));
            }
            return builder.ToString();
        }

        /// <summary>
        /// This method takes Base 64 encoded data and takes it as image data
        /// e.g. any image format supported by Image.FromStream
        /// This Data is then returned as an Image from within a Load result object
        /// </summary>
        /// <param name="data">The image data to be read as an image</param>
        /// <returns>A LoadResult containing the image if applicable</returns>
        public static LoadResult<Image> GetImageFromBase64(String data)
        {
            // Null and empty input are rejected before decoding, each with its own message.
            if(data == null)
            {
                return new LoadResult<Image>(false, null, "NULL STRING");
            }
            if(data.Length < 1)
            {
                return new LoadResult<Image>(false, null, "EMPTY STRING");
            }
            try
            {
                ReturnInvoker<LoadResult<Image>> t = delegate
                {
                    byte[] imageBytes = Convert.FromBase64String(data);
                    if (imageBytes != null)
                    {
                        // The stream is left open because Image.FromStream needs its source stream
                        // for the life of the image.
                        MemoryStream stream = new MemoryStream();
                        stream.Write(imageBytes, 0, imageBytes.Length);
                        stream.Position = 0;
                        try
                        {
                            return new LoadResult<Image>(true, Image.FromStream(stream));
                        }
                        catch (ArgumentException e)
                        {
                            return new LoadResult<Image>(false, null, "INVALID BASE64 ENCODED IMAGE", e);
                        }
                    }
                    else
                    {
                        return new LoadResult<Image>(false, null, "EMPTY BASE64 STRING");
                    }
                };
                // A malformed base 64 string throws FormatException inside the delegate, which
                // arrives here wrapped and ends in the "INVALID BASE64 STRING" result.
                return (LoadResult<Image>)t.DynamicInvoke();
            }
            catch (TargetInvocationException) { }

            return new LoadResult<Image>(false, null, "INVALID BASE64 STRING");
        }

        /// <summary>
        /// This method takes the filename and returns it as a base 64 encoded string
        /// </summary>
        /// <param name="fileName">The file to read and base 64 encode</param>
        /// <returns>The base 64 encoded file, or empty string if non existant file</returns>
        public static String EncodeFileToBase64(String fileName)
        {
            // A missing file gives an empty string, the same as a read failure, so callers cannot
            // tell the two apart.
            if (!File.Exists(fileName))
            {
                return String.Empty;
            }

            try
            {
                ReturnInvoker<String> t = delegate
                {
                    byte[] bytes = File.ReadAllBytes(fileName);
                
                    return Convert.ToBase64String(bytes, Base64FormattingOptions.None);
                };
                return (String)t.DynamicInvoke();
            }
            catch (TargetInvocationException)
            {
                return String.Empty;
            }
        }


        /// <summary>
        /// This method finds and returns a PropertyInfo instance
        /// from the cache or from the supplied objects type's reflection data
        /// </summary>
        /// <param name="obj">The object to reflect on if not in the cache</param>
        /// <param name="propertyName">The property name</param>
        /// <returns>The PropertyInfo for the specified type and property name or null if not found</returns>
        public static PropertyInfo GetProperty(Object obj, String propertyName)
        {
            if (obj == null)
            {
                return null;
            }
            Type clsType = obj.GetType();
            // The key joins the type name and property name, so each type and property pair is
            // looked up by reflection once; a missing property is cached as null too.
            String key = clsType + propertyName;
            if (!_props.ContainsKey(key))
            {
                PropertyInfo info = clsType.GetProperty(propertyName, BindingFlags.Instance | BindingFlags.Public);
                _props.Add(key, info);
            }
            return _props[key];
        }

        /// <summary>
        /// This method returns a copy of the supplied object
        /// </summary>
        /// <param name="obj">The object to copy</param>
        /// <returns>A copy of the object suppied</returns>
        public static Object CopyObject(Object obj)
        {
            return CloneHelper.Clone(obj);
        }

        /// <summary>
        /// This method cleans up the memory
        /// </summary>
        public static void PerformMemoryCleanUp()
        {
            // Collect, wait for finalizers, then trim the working set, so memory freed by
            // finalizers is also released before the working set is cut.
            System.GC.Collect();
            System.GC.WaitForPendingFinalizers();
            if (Environment.OSVersion.Platform == PlatformID.Win32NT)
            {
                // Passing -1 for both sizes asks Windows to trim the process working set as far as
                // it can.
                NativeMethods.SetProcessWorkingSetSize(System.Diagnostics.Process.GetCurrentProcess().Handle, (IntPtr)(-1), (IntPtr)(-1));
            }
        }

        /// <summary>
        /// This method returns the OS name
        /// </summary>
        /// <returns>Os name</returns>
        public static String OSName()
        {
            String osName = Utils.GetOSNameVersion("osname");
            // The registry product name is preferred; the version table below is used only when
            // the registry gave nothing.
            if (osName.Length < 1)
            {
                OperatingSystem osEnvironmentReference = Environment.OSVersion;
                if (osEnvironmentReference != null)
                {
                    switch (Environment.OSVersion.Platform)
                    {
                        case PlatformID.Win32Windows:
                            // On the Win9x platform the minor version tells the releases apart: 0,
                            // 10 and 90.
                            switch (osEnvironmentReference.Version.Minor)
                            {
                                case 0:
                                    osName = "Windows 95";
                                    break;
                                case 10:
                                    osName = (osEnvironmentReference.Version.Revision.ToString(KDGlobal.FormatProvider) == "2222A") ? "Windows 98 Second Edition" : "Windows 98";
                                    break;
                                case 90:
                                    osName = "Windows Me";
                                    break;
                            }
                            break;
                        case PlatformID.Win32NT:
                            // Only major versions 3 to 5 are named; newer NT versions give an
                            // empty string when the registry lookup also failed.
                            switch (osEnvironmentReference.Version.Major)
                            {
                                case 3:
                                    osName = "Windows NT 3.51";
                                    break;
                                case 4:
                                    osName = "Windows NT 4.0";
                                    break;
                                case 5:
                                    osName = (osEnvironmentReference.Version.Minor == 0) ? "Windows 2000" : "Windows XP";
                                    break;
                            }
                            break;
                    }
                }
            }
            return osName; 
        }

        /// <summary>
        /// nameversion must be "osname" or "version"; any other value returns an empty string.
        /// </summary>
        public static String GetOSNameVersion(String nameversion)
        {
            String osname = String.Empty;
            try
            {
                Microsoft.Win32.RegistryKey windowsNtKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\\Microsoft\\Windows NT");
                if (windowsNtKey != null)
                {
                    foreach (String skname in windowsNtKey.GetSubKeyNames())
                    {
                        if (skname.Equals("CurrentVersion"))
                        {
                            Microsoft.Win32.RegistryKey currentVersionKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\\Microsoft\\Windows NT\\" + skname);
                            if (currentVersionKey != null)
                            {
                                if (nameversion.Equals("osname"))
                                {
                                    Object o = currentVersionKey.GetValue("ProductName");
                                    // A missing ProductName value gives null here, and the
                                    // NullReferenceException is not among the caught types.
                                    osname = o.ToString();
                                }
                                if (nameversion.Equals("version"))
                                {
                                    Object versionValue = currentVersionKey.GetValue("CurrentVersion");
                                    Object buildValue = currentVersionKey.GetValue("CurrentBuildNumber");
                                    // e.g. a CurrentVersion of 6.1 and a build of 7601 give
                                    // "6.1.7601".
                                    osname = versionValue + "." + buildValue;
                                }
                            }
                        }
                    }
                }
            }
            catch (System.Security.SecurityException){}
            catch (ArgumentException){}
            catch (ObjectDisposedException){}
            catch (UnauthorizedAccessException){}
            catch (System.IO.IOException){}
          
            return osname;
        }



        /// <summary>
        /// This method returns the OS version number
        /// </summary>
        /// <returns>Os version</returns>
        public static String OSVersion()
        {
            String osVersion = Utils.GetOSNameVersion("version");
            if (osVersion.Length < 1)
            {
                OperatingSystem osEnvironmentReference = Environment.OSVersion;
                if (osEnvironmentReference != null)
                {
                    // The fallback joins major, minor and revision, not the build number that the
                    // registry path uses.
                    osVersion = osEnvironmentReference.Version.Major.ToString(KDGlobal.FormatProvider) + "."
                                + osEnvironmentReference.Version.Minor.ToString(KDGlobal.FormatProvider) + "."
                                + osEnvironmentReference.Version.Revision.ToString(KDGlobal.FormatProvider);
                }
            }
            return osVersion; 
        }

        /// <summary>
        /// This method checks the argb value against the named colours
        /// and returns the relevant color object
        /// </summary>
        /// <param name="colorValue">The ARGB value of the color</param>
        /// <returns>The relevant color</returns>
        public static System.Drawing.Color GetNamedColorFromArgb(int colorValue)
        {
            // Both found and unmatched values are cached, so each ARGB value searches the
            // KnownColor list once.
            if (_namedColors.ContainsKey(colorValue))
            {
                return _namedColors[colorValue];
            }

            KnownColor[] colors = (KnownColor[]) Enum.GetValues(typeof (KnownColor));
            //we can do this in reverse as the enum is designed to contain the standard colors first and
            //the 'named' colors at the end therefore our last search is likely to get us to id much quicker
            for (int i = colors.Length - 1; i > -1; --i)
            {

                Color clr = Color.FromKnownColor(colors[i]);
                if (clr.ToArgb() == colorValue)
                {
                    _namedColors.Add(colorValue, clr);
                    return clr;
                }
            }
            try
            {
                // A value with no known colour is returned as a plain colour and is not cached.
                return Color.FromArgb(colorValue);
            }
            catch (ArgumentException) { }

            _namedColors.Add(colorValue, Color.Transparent);
            return _namedColors[colorValue];
        }

        private static readonly Dictionary<String, PropertyInfo> _props = new Dictionary<string, PropertyInfo>();
        private static readonly Dictionary<int, Color> _namedColors = new Dictionary<int, Color>();

        /// <summary>
        /// This method sets a properties value if it exists
        /// Not a lot of type checking done in this method and it is therefore not intended
        /// to be exposed beyond the lifetime of the KD
        /// </summary>
        /// <param name="component">The object to set the property on</param>
        /// <param name="propertyName">The property name to set</param>
        /// <param name="value">The value to set</param>
        public static void SetProperty(Object component, String propertyName, Object value)
        {
            if (component == null)
            {
                return;
            }
            PropertyInfo property = GetProperty(component, propertyName);

            if (property != null)
            {
                // The current value is read first so that setting an equal value is skipped; a
                // null on either side always writes.
                Object val = property.GetValue(component, null);
                if (val != null && value != null)
                {
                    if (val.Equals(value))
                    {
                        return;
                    }
                }
                property.SetValue(component, value, null);
            }
            
        }

        public static Boolean IsNumeric(String val, NumberStyles NumberStyle)
        {
            try
            {
                Decimal d;
                // TryParse throws ArgumentException for an invalid style combination, which is
                // reported as not numeric.
                return Decimal.TryParse(val, NumberStyle, CultureInfo.CurrentCulture, out d);
            }
            catch (ArgumentException) { }
            return false;
        }
    }
}
