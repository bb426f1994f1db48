/*
 * Wraps java/io/WinNTFileSystem, a subclass of Win32FileSystem, and rebinds the attribute, access,
 * listing, creation, size, time and permission operations to handles resolved on the WinNT class.
 * Members it does not override stay on the handles Win32FileSystem resolved, such as normalize,
 * canonicalize, prefixLength, resolve, rename, delete and listRoots. The static constructor here
 * fills only this class's handle set; the base handles come from the base static constructor. The
 * class offers no public way to create a new Java object, only to wrap an existing one or to build
 * one through a protected constructor handle.
 */
using Caffeine.Jni;
using java.lang;

namespace java.io
{
    internal class WinNTFileSystem : Win32FileSystem  // WinNTFileSystem extends Win32FileSystem
    {
        private static readonly JClass clazz;
        private static readonly JMethod getLength_mid0;
        private static readonly JMethod setReadOnly_mid1;
        private static readonly JMethod checkAccess_mid2;
        private static readonly JMethod list_mid3;
        private static readonly JMethod createDirectory_mid4;
        private static readonly JMethod createFileExclusively_mid5;
        private static readonly JMethod getBooleanAttributes_mid6;
        private static readonly JMethod getLastModifiedTime_mid7;
        private static readonly JMethod getSpace_mid8;
        private static readonly JMethod setLastModifiedTime_mid9;
        private static readonly JMethod setPermission_mid10;

        /// <summary>
        /// The names and descriptors repeat those Win32FileSystem uses for the same eleven methods,
        /// but the lookup is done on java/io/WinNTFileSystem.
        /// </summary>
        static WinNTFileSystem()
        {
            clazz = Caffeine.Jni.JClass.ForName("java/io/WinNTFileSystem");
            getLength_mid0 = clazz.GetMethod("getLength", "(Ljava/io/File;)J");
            setReadOnly_mid1 = clazz.GetMethod("setReadOnly", "(Ljava/io/File;)Z");
            checkAccess_mid2 = clazz.GetMethod("checkAccess", "(Ljava/io/File;I)Z");
            list_mid3 = clazz.GetMethod("list", "(Ljava/io/File;)[Ljava/lang/String;");
            createDirectory_mid4 = clazz.GetMethod("createDirectory", "(Ljava/io/File;)Z");
            createFileExclusively_mid5 = clazz.GetMethod("createFileExclusively", "(Ljava/lang/String;)Z");
            getBooleanAttributes_mid6 = clazz.GetMethod("getBooleanAttributes", "(Ljava/io/File;)I");
            getLastModifiedTime_mid7 = clazz.GetMethod("getLastModifiedTime", "(Ljava/io/File;)J");
            getSpace_mid8 = clazz.GetMethod("getSpace", "(Ljava/io/File;I)J");
            setLastModifiedTime_mid9 = clazz.GetMethod("setLastModifiedTime", "(Ljava/io/File;J)Z");
            setPermission_mid10 = clazz.GetMethod("setPermission", "(Ljava/io/File;IZZ)Z");
        }

        /// <summary>
        /// Passed straight up to Win32FileSystem's protected constructor; this class resolves no
        /// constructor handle of its own.
        /// </summary>
        protected WinNTFileSystem(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        /// <summary>
        /// Wraps an existing Java object; this is the only public constructor.
        /// </summary>
        public WinNTFileSystem(JObject other) : base(other)
        {
        }

        public static JClass JClass
        {
            get { return clazz; }
        }

        override public long getLength(File arg0)
        {
            return getLength_mid0.CallLong(this, arg0);
        }

        override public bool setReadOnly(File arg0)
        {
            return setReadOnly_mid1.CallBoolean(this, arg0);
        }

        override public bool checkAccess(File arg0, int arg1)
        {
            return checkAccess_mid2.CallBoolean(this, arg0, arg1);
        }

        /// <summary>
        /// Converts the returned Java String array the same way the base list does, through
        /// JObjectArray and Elements.
        /// </summary>
        override public String[] list(File arg0)
        {
            return (String[])((JArray)new JObjectArray(list_mid3.CallObject(this, arg0))).Elements;
        }

        override public bool createDirectory(File arg0)
        {
            return createDirectory_mid4.CallBoolean(this, arg0);
        }

        override public bool createFileExclusively(String arg0)
        {
            return createFileExclusively_mid5.CallBoolean(this, arg0);
        }

        override public int getBooleanAttributes(File arg0)
        {
            return getBooleanAttributes_mid6.CallInt(this, arg0);
        }

        override public long getLastModifiedTime(File arg0)
        {
            return getLastModifiedTime_mid7.CallLong(this, arg0);
        }

        override public long getSpace(File arg0, int arg1)
        {
            return getSpace_mid8.CallLong(this, arg0, arg1);
        }

        override public bool setLastModifiedTime(File arg0, long arg1)
        {
            return setLastModifiedTime_mid9.CallBoolean(this, arg0, arg1);
        }

        /// <summary>
        /// Overrides the base setPermission, so a call through a FileSystem reference to a
        /// WinNTFileSystem wrapper uses setPermission_mid10 instead of the base
        /// setPermission_mid25.
        /// </summary>
        override public bool setPermission(File arg0, int arg1, bool arg2, bool arg3)
        {
            return setPermission_mid10.CallBoolean(this, arg0, arg1, arg2, arg3);
        }
    }
}
