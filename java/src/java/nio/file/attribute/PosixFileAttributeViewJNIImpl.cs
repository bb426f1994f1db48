/*
 * Concrete proxy for a Java POSIX file attribute view obtained through JNI. The static constructor
 * resolves the method handles against the Java interface, so calls dispatch to the wrapped
 * object's real class. Reads return new proxies such as PosixFileAttributesJNIImpl and
 * UserPrincipalJNIImpl, while setters forward their argument and return nothing.
 */
using System;
using Caffeine.Jni;

namespace java.nio.file.attribute
{
    public sealed class PosixFileAttributeViewJNIImpl :
        java.lang.Object, PosixFileAttributeView
    {
        private static readonly JClass clazz;
        private static readonly JMethod name_mid0;
        private static readonly JMethod setGroup_mid1;
        private static readonly JMethod readAttributes_mid2;
        private static readonly JMethod setPermissions_mid3;
        private static readonly JMethod readAttributes_mid4;
        private static readonly JMethod setTimes_mid5;
        private static readonly JMethod getOwner_mid6;
        private static readonly JMethod setOwner_mid7;
        static PosixFileAttributeViewJNIImpl()
        {
            clazz = JClass.ForName("java/nio/file/attribute/PosixFileAttributeView");
            name_mid0 = clazz.GetMethod("name", "()Ljava/lang/String;");
            setGroup_mid1 = clazz.GetMethod("setGroup", "(Ljava/nio/file/attribute/GroupPrincipal;)V");
            readAttributes_mid2 = clazz.GetMethod("readAttributes", "()Ljava/nio/file/attribute/PosixFileAttributes;");
            setPermissions_mid3 = clazz.GetMethod("setPermissions", "(Ljava/util/Set;)V");
            readAttributes_mid4 = clazz.GetMethod("readAttributes", "()Ljava/nio/file/attribute/BasicFileAttributes;");
            setTimes_mid5 = clazz.GetMethod("setTimes", "(Ljava/nio/file/attribute/FileTime;Ljava/nio/file/attribute/FileTime;Ljava/nio/file/attribute/FileTime;)V");
            getOwner_mid6 = clazz.GetMethod("getOwner", "()Ljava/nio/file/attribute/UserPrincipal;");
            setOwner_mid7 = clazz.GetMethod("setOwner", "(Ljava/nio/file/attribute/UserPrincipal;)V");
        }

        public PosixFileAttributeViewJNIImpl(JObject other)
            : base(other)
        {
        }
        public static JClass JClass
        {
            get { return clazz; }
        }




        public java.lang.String name()
        {
            return new java.lang.String(name_mid0.CallObject(this));
        }
        /// <summary>
        /// Changes the file's group owner on the Java side, passing the group proxy as given.
        /// </summary>
        public void setGroup(GroupPrincipal arg0)
        {
            setGroup_mid1.CallVoid(this, new object[] {arg0});
        }
        /// <summary>
        /// Uses the handle whose signature returns PosixFileAttributes and wraps the result as
        /// PosixFileAttributesJNIImpl. The declared return type is the broader BasicFileAttributes,
        /// so callers can cast down.
        /// </summary>
        public BasicFileAttributes readAttributes()
        {
            return new PosixFileAttributesJNIImpl(readAttributes_mid2.CallObject(this));
        }
        /// <summary>
        /// Replaces the file's permission set with arg0, which is passed to Java as given.
        /// </summary>
        public void setPermissions(java.util.Set arg0)
        {
            setPermissions_mid3.CallVoid(this, new object[] {arg0});
        }
        /// <summary>
        /// Times go in the order last-modified, last-access, creation. A null argument leaves that
        /// time unchanged.
        /// </summary>
        public void setTimes(FileTime arg0, FileTime arg1, FileTime arg2)
        {
            setTimes_mid5.CallVoid(this, new object[] {arg0,arg1,arg2});
        }
        /// <summary>
        /// Owner is read and written as a UserPrincipal; the read wraps the returned reference as
        /// UserPrincipalJNIImpl.
        /// </summary>
        public UserPrincipal getOwner()
        {
            return new UserPrincipalJNIImpl(getOwner_mid6.CallObject(this));
        }
        public void setOwner(UserPrincipal arg0)
        {
            setOwner_mid7.CallVoid(this, new object[] {arg0});
        }
    }
}
