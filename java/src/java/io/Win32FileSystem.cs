/*
 * Wraps the internal Java class java/io/Win32FileSystem so that FileSystem operations on files and
 * path strings run in Java through JNI. The static constructor resolves the no-argument
 * constructor and one handle per Java method, and each override calls its handle on this wrapper.
 * Primitive results come back directly from CallInt, CallLong, CallBoolean or CallChar. Object
 * results arrive as JObject and are wrapped into java.lang.String, or into String[] or File[] by
 * way of JObjectArray. WinNTFileSystem derives from this class and replaces part of these
 * overrides with its own handles.
 */
using Caffeine.Jni;
using java.lang;

namespace java.io
{
    /// <summary>
    /// Internal, so only code in this assembly can create or use the wrapper.
    /// </summary>
    internal class Win32FileSystem : FileSystem
    {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JMethod hashCode_mid0;
        private static readonly JMethod getLength_mid1;
        private static readonly JMethod compare_mid2;
        private static readonly JMethod isAbsolute_mid3;
        private static readonly JMethod setReadOnly_mid4;
        private static readonly JMethod checkAccess_mid5;
        private static readonly JMethod list_mid6;
        private static readonly JMethod resolve_mid7;
        private static readonly JMethod resolve_mid8;
        private static readonly JMethod normalize_mid9;
        private static readonly JMethod canonicalize_mid10;
        private static readonly JMethod delete_mid11;
        private static readonly JMethod createDirectory_mid12;
        private static readonly JMethod createFileExclusively_mid13;
        private static readonly JMethod fromURIPath_mid14;
        private static readonly JMethod getBooleanAttributes_mid15;
        private static readonly JMethod getDefaultParent_mid16;
        private static readonly JMethod getLastModifiedTime_mid17;
        private static readonly JMethod getPathSeparator_mid18;
        private static readonly JMethod getSeparator_mid19;
        private static readonly JMethod getSpace_mid20;
        private static readonly JMethod listRoots_mid21;
        private static readonly JMethod prefixLength_mid22;
        private static readonly JMethod rename_mid23;
        private static readonly JMethod setLastModifiedTime_mid24;
        private static readonly JMethod setPermission_mid25;

        static Win32FileSystem()
        {
            clazz = Caffeine.Jni.JClass.ForName("java/io/Win32FileSystem");
            ctor0 = clazz.GetConstructor("()V");
            hashCode_mid0 = clazz.GetMethod("hashCode", "(Ljava/io/File;)I");
            getLength_mid1 = clazz.GetMethod("getLength", "(Ljava/io/File;)J");
            compare_mid2 = clazz.GetMethod("compare", "(Ljava/io/File;Ljava/io/File;)I");
            isAbsolute_mid3 = clazz.GetMethod("isAbsolute", "(Ljava/io/File;)Z");
            setReadOnly_mid4 = clazz.GetMethod("setReadOnly", "(Ljava/io/File;)Z");
            checkAccess_mid5 = clazz.GetMethod("checkAccess", "(Ljava/io/File;I)Z");
            list_mid6 = clazz.GetMethod("list", "(Ljava/io/File;)[Ljava/lang/String;");
            // The two resolve overloads share a name and differ only in their descriptors, so
            // resolve_mid7 and resolve_mid8 bind to different Java methods.
            resolve_mid7 = clazz.GetMethod("resolve", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
            resolve_mid8 = clazz.GetMethod("resolve", "(Ljava/io/File;)Ljava/lang/String;");
            normalize_mid9 = clazz.GetMethod("normalize", "(Ljava/lang/String;)Ljava/lang/String;");
            canonicalize_mid10 = clazz.GetMethod("canonicalize", "(Ljava/lang/String;)Ljava/lang/String;");
            delete_mid11 = clazz.GetMethod("delete", "(Ljava/io/File;)Z");
            createDirectory_mid12 = clazz.GetMethod("createDirectory", "(Ljava/io/File;)Z");
            createFileExclusively_mid13 = clazz.GetMethod("createFileExclusively", "(Ljava/lang/String;)Z");
            fromURIPath_mid14 = clazz.GetMethod("fromURIPath", "(Ljava/lang/String;)Ljava/lang/String;");
            getBooleanAttributes_mid15 = clazz.GetMethod("getBooleanAttributes", "(Ljava/io/File;)I");
            getDefaultParent_mid16 = clazz.GetMethod("getDefaultParent", "()Ljava/lang/String;");
            getLastModifiedTime_mid17 = clazz.GetMethod("getLastModifiedTime", "(Ljava/io/File;)J");
            getPathSeparator_mid18 = clazz.GetMethod("getPathSeparator", "()C");
            getSeparator_mid19 = clazz.GetMethod("getSeparator", "()C");
            getSpace_mid20 = clazz.GetMethod("getSpace", "(Ljava/io/File;I)J");
            listRoots_mid21 = clazz.GetMethod("listRoots", "()[Ljava/io/File;");
            prefixLength_mid22 = clazz.GetMethod("prefixLength", "(Ljava/lang/String;)I");
            rename_mid23 = clazz.GetMethod("rename", "(Ljava/io/File;Ljava/io/File;)Z");
            setLastModifiedTime_mid24 = clazz.GetMethod("setLastModifiedTime", "(Ljava/io/File;J)Z");
            // (Ljava/io/File;IZZ)Z reads as File, int, boolean, boolean, returning boolean; in
            // these descriptors Z is boolean and J is long.
            setPermission_mid25 = clazz.GetMethod("setPermission", "(Ljava/io/File;IZZ)Z");
        }

        /// <summary>
        /// The only constructor in this class that creates a new Java object; it uses the ()V
        /// constructor with an empty argument list.
        /// </summary>
        public Win32FileSystem() : base(ctor0)
        {
        }

        protected Win32FileSystem(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        /// <summary>
        /// Wraps an existing Java object instead of creating one.
        /// </summary>
        public Win32FileSystem(JObject other) : base(other)
        {
        }

        public static JClass JClass
        {
            get { return clazz; }
        }

        override public int hashCode(File arg0)
        {
            return hashCode_mid0.CallInt(this, arg0);
        }

        override public bool isAbsolute(File arg0)
        {
            return isAbsolute_mid3.CallBoolean(this, arg0);
        }

        override public bool setReadOnly(File arg0)
        {
            return setReadOnly_mid4.CallBoolean(this, arg0);
        }

        override public bool checkAccess(File arg0, int arg1)
        {
            return checkAccess_mid5.CallBoolean(this, arg0, arg1);
        }

        override public String[] list(File arg0)
        {
            // The Java String array arrives as a raw JObject and is viewed as a JObjectArray
            // before conversion.
            JObject arg1 = list_mid6.CallObject(this, arg0);
            // The Elements of that array are cast to String[] for the caller.
            return (String[])((JArray)new JObjectArray(arg1)).Elements;
        }

        /// <summary>
        /// String here is java.lang.String from the import above, not System.String; its JObject
        /// constructor wraps the Java string that is returned.
        /// </summary>
        override public String resolve(String arg0, String arg1)
        {
            return new String(resolve_mid7.CallObject(this, arg0, arg1));
        }

        override public String normalize(String arg0)
        {
            return new String(normalize_mid9.CallObject(this, arg0));
        }

        override public String canonicalize(String arg0)
        {
            return new String(canonicalize_mid10.CallObject(this, arg0));
        }

        override public bool createDirectory(File arg0)
        {
            return createDirectory_mid12.CallBoolean(this, arg0);
        }

        override public bool createFileExclusively(String arg0)
        {
            return createFileExclusively_mid13.CallBoolean(this, arg0);
        }

        override public String fromURIPath(String arg0)
        {
            return new String(fromURIPath_mid14.CallObject(this, arg0));
        }

        /// <summary>
        /// The compiler picks this overload over resolve(String, String) by argument type, and it
        /// is bound to the File-taking Java overload through resolve_mid8.
        /// </summary>
        override public String resolve(File arg0)
        {
            return new String(resolve_mid8.CallObject(this, arg0));
        }

        override public int compare(File arg0, File arg1)
        {
            return compare_mid2.CallInt(this, arg0, arg1);
        }

        override public String getDefaultParent()
        {
            return new String(getDefaultParent_mid16.CallObject(this));
        }

        override public long getLength(File arg0)
        {
            return getLength_mid1.CallLong(this, arg0);
        }

        override public int prefixLength(String arg0)
        {
            return prefixLength_mid22.CallInt(this, arg0);
        }

        override public bool delete(File arg0)
        {
            return delete_mid11.CallBoolean(this, arg0);
        }

        override public long getLastModifiedTime(File arg0)
        {
            return getLastModifiedTime_mid17.CallLong(this, arg0);
        }

        /// <summary>
        /// ()C: the Java char result maps directly onto a .NET char, since both are 16-bit.
        /// </summary>
        override public char getPathSeparator()
        {
            return getPathSeparator_mid18.CallChar(this);
        }

        override public char getSeparator()
        {
            return getSeparator_mid19.CallChar(this);
        }

        /// <summary>
        /// (Ljava/io/File;I)J: the File and the int go across in that order, and the long result is
        /// returned unchanged.
        /// </summary>
        override public long getSpace(File arg0, int arg1)
        {
            return getSpace_mid20.CallLong(this, arg0, arg1);
        }

        /// <summary>
        /// Same conversion as list, applied to the File array that ()[Ljava/io/File; describes.
        /// </summary>
        override public File[] listRoots()
        {
            return (File[])((JArray)new JObjectArray(listRoots_mid21.CallObject(this))).Elements;
        }

        override public int getBooleanAttributes(File arg0)
        {
            return getBooleanAttributes_mid15.CallInt(this, arg0);
        }

        override public bool rename(File arg0, File arg1)
        {
            return rename_mid23.CallBoolean(this, arg0, arg1);
        }

        /// <summary>
        /// (Ljava/io/File;J)Z: arg1 travels as a Java long.
        /// </summary>
        override public bool setLastModifiedTime(File arg0, long arg1)
        {
            return setLastModifiedTime_mid24.CallBoolean(this, arg0, arg1);
        }

        override public bool setPermission(File arg0, int arg1, bool arg2, bool arg3)
        {
            return setPermission_mid25.CallBoolean(this, arg0, arg1, arg2, arg3);
        }
    }
}
