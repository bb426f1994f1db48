/*
 * Mirrors java.nio.file.attribute.FileTime in C#, forwarding comparison, unit conversion,
 * equality, hashing and string formatting to the Java object over JNI. Method IDs are looked up
 * once in the static constructor, so the Java class must be loadable before any member of this
 * type is used. Instance methods pass this as the JNI target. The static factories from and
 * fromMillis pass null instead and wrap the returned handle in a new FileTime, because this class
 * exposes no public Java constructor.
 */
using System;
using Caffeine.Jni;

namespace java.nio.file.attribute {
    
    
    public sealed class FileTime : java.lang.Object, java.lang.Comparable {
        
        private static readonly Caffeine.Jni.JClass clazz;
        
        private static readonly Caffeine.Jni.JMethod compareTo_mid0;
        
        private static readonly Caffeine.Jni.JMethod compareTo_mid1;
        
        private static readonly Caffeine.Jni.JMethod from_mid2;
        
        private static readonly Caffeine.Jni.JMethod to_mid3;
        
        private static readonly Caffeine.Jni.JMethod toMillis_mid4;
        
        private static readonly Caffeine.Jni.JMethod fromMillis_mid5;
        
        private static readonly Caffeine.Jni.JMethod equals_mid6;
        
        private static readonly Caffeine.Jni.JMethod toString_mid7;
        
        private static readonly Caffeine.Jni.JMethod hashCode_mid8;

        static FileTime() {
            clazz = Caffeine.Jni.JClass.ForName("java/nio/file/attribute/FileTime");
            compareTo_mid0 = clazz.GetMethod("compareTo", "(Ljava/nio/file/attribute/FileTime;)I");
            // This is a second compareTo ID, with an Object parameter. C# overload resolution on
            // the argument's static type decides whether compareTo_mid0 or this ID is called.
            compareTo_mid1 = clazz.GetMethod("compareTo", "(Ljava/lang/Object;)I");
            // from and fromMillis are resolved with GetStaticMethod because they are Java static
            // methods, so their calls below pass null where an instance would go.
            from_mid2 = clazz.GetStaticMethod("from", "(JLjava/util/concurrent/TimeUnit;)Ljava/nio/file/attribute/FileTime;");
            to_mid3 = clazz.GetMethod("to", "(Ljava/util/concurrent/TimeUnit;)J");
            toMillis_mid4 = clazz.GetMethod("toMillis", "()J");
            fromMillis_mid5 = clazz.GetStaticMethod("fromMillis", "(J)Ljava/nio/file/attribute/FileTime;");
            equals_mid6 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            toString_mid7 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            hashCode_mid8 = clazz.GetMethod("hashCode", "()I");
        }
        
        /// <summary>
        /// Builds the Java object from a given constructor ID and its arguments. This class looks
        /// up no constructor ID of its own.
        /// </summary>
        protected FileTime(Caffeine.Jni.JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        /// <summary>
        /// Wraps an existing Java FileTime handle, which is also how the results of from and
        /// fromMillis become C# objects.
        /// </summary>
        public FileTime(Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        
        public int compareTo(java.nio.file.attribute.FileTime arg0) {
            int tmp0_return = compareTo_mid0.CallInt(this, arg0);
            return tmp0_return;
        }
        
        public int compareTo(java.lang.Object arg0) {
            int tmp0_return = compareTo_mid1.CallInt(this, arg0);
            return tmp0_return;
        }
        
        public static java.nio.file.attribute.FileTime from(long arg0, java.util.concurrent.TimeUnit arg1) {
            java.nio.file.attribute.FileTime tmp0_return = new java.nio.file.attribute.FileTime(from_mid2.CallObject(null, arg0, arg1));
            return tmp0_return;
        }
        
        public long to(java.util.concurrent.TimeUnit arg0) {
            long tmp0_return = to_mid3.CallLong(this, arg0);
            return tmp0_return;
        }
        
        public long toMillis() {
            long tmp0_return = toMillis_mid4.CallLong(this);
            return tmp0_return;
        }
        
        public static java.nio.file.attribute.FileTime fromMillis(long arg0) {
            java.nio.file.attribute.FileTime tmp0_return = new java.nio.file.attribute.FileTime(fromMillis_mid5.CallObject(null, arg0));
            return tmp0_return;
        }
        
        /// <summary>
        /// equals, toString and hashCode override the java.lang.Object wrappers, so these calls
        /// reach FileTime's own Java implementations rather than the base ones.
        /// </summary>
        public override bool equals(java.lang.Object arg0) {
            bool tmp0_return = equals_mid6.CallBoolean(this, arg0);
            return tmp0_return;
        }
        
        public override java.lang.String toString() {
            java.lang.String tmp0_return = new java.lang.String(toString_mid7.CallObject(this));
            return tmp0_return;
        }
        
        public override int hashCode() {
            int tmp0_return = hashCode_mid8.CallInt(this);
            return tmp0_return;
        }
    }
}
