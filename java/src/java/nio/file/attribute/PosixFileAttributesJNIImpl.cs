/*
 * Concrete proxy for Java POSIX file attributes reached through JNI. Handles are resolved once
 * against the Java interface type, and each accessor calls its handle on the wrapped object.
 * Primitives are returned as they come back from CallLong or CallBoolean. Object results are
 * wrapped in new proxies such as FileTime, GroupPrincipalJNIImpl and SetJNIImpl.
 */
using System;
using Caffeine.Jni;

namespace java.nio.file.attribute
{
    public sealed class PosixFileAttributesJNIImpl :
        java.lang.Object, PosixFileAttributes
    {
        private static readonly JClass clazz;
        private static readonly JMethod group_mid0;
        private static readonly JMethod permissions_mid1;
        private static readonly JMethod owner_mid2;
        private static readonly JMethod size_mid3;
        private static readonly JMethod isDirectory_mid4;
        private static readonly JMethod isOther_mid5;
        private static readonly JMethod creationTime_mid6;
        private static readonly JMethod isSymbolicLink_mid7;
        private static readonly JMethod lastAccessTime_mid8;
        private static readonly JMethod lastModifiedTime_mid9;
        private static readonly JMethod fileKey_mid10;
        private static readonly JMethod isRegularFile_mid11;
        static PosixFileAttributesJNIImpl()
        {
            clazz = JClass.ForName("java/nio/file/attribute/PosixFileAttributes");
            group_mid0 = clazz.GetMethod("group", "()Ljava/nio/file/attribute/GroupPrincipal;");
            permissions_mid1 = clazz.GetMethod("permissions", "()Ljava/util/Set;");
            owner_mid2 = clazz.GetMethod("owner", "()Ljava/nio/file/attribute/UserPrincipal;");
            size_mid3 = clazz.GetMethod("size", "()J");
            isDirectory_mid4 = clazz.GetMethod("isDirectory", "()Z");
            isOther_mid5 = clazz.GetMethod("isOther", "()Z");
            creationTime_mid6 = clazz.GetMethod("creationTime", "()Ljava/nio/file/attribute/FileTime;");
            isSymbolicLink_mid7 = clazz.GetMethod("isSymbolicLink", "()Z");
            lastAccessTime_mid8 = clazz.GetMethod("lastAccessTime", "()Ljava/nio/file/attribute/FileTime;");
            lastModifiedTime_mid9 = clazz.GetMethod("lastModifiedTime", "()Ljava/nio/file/attribute/FileTime;");
            fileKey_mid10 = clazz.GetMethod("fileKey", "()Ljava/lang/Object;");
            isRegularFile_mid11 = clazz.GetMethod("isRegularFile", "()Z");
        }

        public PosixFileAttributesJNIImpl(JObject other)
            : base(other)
        {
        }
        public static JClass JClass
        {
            get { return clazz; }
        }




        public GroupPrincipal group()
        {
            return new GroupPrincipalJNIImpl(group_mid0.CallObject(this));
        }
        /// <summary>
        /// Returns the Java permission set wrapped as a SetJNIImpl proxy rather than as a C#
        /// collection.
        /// </summary>
        public java.util.Set permissions()
        {
            return new java.util.SetJNIImpl(permissions_mid1.CallObject(this));
        }
        public UserPrincipal owner()
        {
            return new UserPrincipalJNIImpl(owner_mid2.CallObject(this));
        }
        /// <summary>
        /// Size in bytes, as a 64-bit value from the Java long.
        /// </summary>
        public System.Int64 size()
        {
            return size_mid3.CallLong(this);
        }
        /// <summary>
        /// isDirectory, isRegularFile, isSymbolicLink and isOther each query the Java side
        /// separately. isOther covers files that are none of the other three kinds.
        /// </summary>
        public System.Boolean isDirectory()
        {
            return isDirectory_mid4.CallBoolean(this);
        }
        public System.Boolean isOther()
        {
            return isOther_mid5.CallBoolean(this);
        }
        /// <summary>
        /// Each time accessor wraps the returned Java FileTime reference in a new FileTime proxy.
        /// Creation time falls back to an implementation-specific value where the file system does
        /// not record it.
        /// </summary>
        public FileTime creationTime()
        {
            return new FileTime(creationTime_mid6.CallObject(this));
        }
        public System.Boolean isSymbolicLink()
        {
            return isSymbolicLink_mid7.CallBoolean(this);
        }
        public FileTime lastAccessTime()
        {
            return new FileTime(lastAccessTime_mid8.CallObject(this));
        }
        public FileTime lastModifiedTime()
        {
            return new FileTime(lastModifiedTime_mid9.CallObject(this));
        }
        /// <summary>
        /// Returns an object that identifies the file, wrapped as a plain Object proxy, so the
        /// caller must recover its real type.
        /// </summary>
        public java.lang.Object fileKey()
        {
            return new java.lang.Object(fileKey_mid10.CallObject(this));
        }
        public System.Boolean isRegularFile()
        {
            return isRegularFile_mid11.CallBoolean(this);
        }
    }
}
