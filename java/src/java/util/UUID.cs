/*
 * Wraps a Java UUID object so C# code can create, compare, parse and inspect it through JNI. The
 * static constructor resolves the Java class once and then looks up one constructor or method
 * handle per member by name and JNI type descriptor. Every instance method afterwards passes this
 * as the receiver to its handle, and the three static factories pass null. Object results come
 * back as raw references that are wrapped in new C# UUID or String objects, while primitive
 * results are returned as they are.
 */
using System;
using Caffeine.Jni;

namespace java.util
{
    public sealed class UUID :
        java.lang.Object,
        java.io.Serializable,
        java.lang.Comparable
    {
        /// <summary>
        /// Resolved first in the static constructor, because every constructor and method lookup
        /// below is made on it.
        /// </summary>
        private static readonly JClass clazz;
        /// <summary>
        /// Handle for the two-long constructor; its descriptor (JJ)V reads as two J (long)
        /// parameters and a V (void) return, matching UUID(long, long) below.
        /// </summary>
        private static readonly JConstructor ctor0;
        private static readonly JMethod compareTo_mid0;
        /// <summary>
        /// A second compareTo handle: the two overloads differ only in the parameter type inside
        /// their descriptors, Object versus UUID, so each needs its own lookup.
        /// </summary>
        private static readonly JMethod compareTo_mid1;
        private static readonly JMethod timestamp_mid2;
        private static readonly JMethod variant_mid3;
        private static readonly JMethod node_mid4;
        private static readonly JMethod version_mid5;
        /// <summary>
        /// Looked up with GetStaticMethod since fromString has no receiver; its descriptor
        /// (Ljava/lang/String;)Ljava/util/UUID; means one String argument and a UUID result.
        /// </summary>
        private static readonly JMethod fromString_mid6;
        private static readonly JMethod clockSequence_mid7;
        private static readonly JMethod getLeastSignificantBits_mid8;
        private static readonly JMethod getMostSignificantBits_mid9;
        private static readonly JMethod nameUUIDFromBytes_mid10;
        private static readonly JMethod randomUUID_mid11;
        private static readonly JMethod equals_mid12;
        private static readonly JMethod toString_mid13;
        private static readonly JMethod hashCode_mid14;
        
        static UUID()
        {
            clazz = JClass.ForName("java/util/UUID");
            
            // UUID(long arg0, long arg1)
            ctor0 = clazz.GetConstructor("(JJ)V");
            
            // compareTo(java.lang.Object arg0): int
            compareTo_mid0 = clazz.GetMethod("compareTo", "(Ljava/lang/Object;)I");
            
            // compareTo(java.util.UUID arg0): int
            compareTo_mid1 = clazz.GetMethod("compareTo", "(Ljava/util/UUID;)I");
            
            // timestamp(): long
            timestamp_mid2 = clazz.GetMethod("timestamp", "()J");
            
            // variant(): int
            variant_mid3 = clazz.GetMethod("variant", "()I");
            
            // node(): long
            node_mid4 = clazz.GetMethod("node", "()J");
            
            // version(): int
            version_mid5 = clazz.GetMethod("version", "()I");
            
            // fromString(java.lang.String arg0): java.util.UUID static
            fromString_mid6 = clazz.GetStaticMethod("fromString", "(Ljava/lang/String;)Ljava/util/UUID;");
            
            // clockSequence(): int
            clockSequence_mid7 = clazz.GetMethod("clockSequence", "()I");
            
            // getLeastSignificantBits(): long
            getLeastSignificantBits_mid8 = clazz.GetMethod("getLeastSignificantBits", "()J");
            
            // getMostSignificantBits(): long
            getMostSignificantBits_mid9 = clazz.GetMethod("getMostSignificantBits", "()J");
            
            // nameUUIDFromBytes(byte[] arg0): java.util.UUID static
            nameUUIDFromBytes_mid10 = clazz.GetStaticMethod("nameUUIDFromBytes", "([B)Ljava/util/UUID;");
            
            // randomUUID(): java.util.UUID static
            randomUUID_mid11 = clazz.GetStaticMethod("randomUUID", "()Ljava/util/UUID;");
            
            // equals(java.lang.Object arg0): bool
            equals_mid12 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            
            // toString(): java.lang.String
            toString_mid13 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            
            // hashCode(): int
            hashCode_mid14 = clazz.GetMethod("hashCode", "()I");
        }
        
        /// <summary>
        /// Creates a new Java UUID by passing both longs, in this order, to the two-long
        /// constructor handle.
        /// </summary>
        public UUID(long arg0, long arg1) : base(ctor0, arg0, arg1) { }
        protected UUID(JConstructor ctr, params object[] args) : base(ctr, args) { }

        /// <summary>
        /// Wraps an existing Java UUID reference; the static factories below use it to wrap what
        /// their Java calls return.
        /// </summary>
        public UUID(JObject other) : base(other) { }
        
        public static JClass JClass
            { get { return clazz; } }
        
        public int compareTo(java.lang.Object arg0)
        {
            var __ret = compareTo_mid0.CallInt(this, arg0);
            return __ret;
        }
        
        /// <summary>
        /// C# overload resolution picks this overload when the argument's static type is UUID and
        /// the Object overload otherwise; each reaches a different Java compareTo through its own
        /// handle.
        /// </summary>
        public int compareTo(java.util.UUID arg0)
        {
            var __ret = compareTo_mid1.CallInt(this, arg0);
            return __ret;
        }
        
        public long timestamp()
        {
            var __ret = timestamp_mid2.CallLong(this);
            return __ret;
        }
        
        public int variant()
        {
            var __ret = variant_mid3.CallInt(this);
            return __ret;
        }
        
        public long node()
        {
            var __ret = node_mid4.CallLong(this);
            return __ret;
        }
        
        public int version()
        {
            var __ret = version_mid5.CallInt(this);
            return __ret;
        }
        
        public static java.util.UUID fromString(java.lang.String arg0)
        {
            // Static call, so null is passed as receiver; the returned reference is wrapped as a
            // UUID with no null check.
            var __ret = new java.util.UUID(fromString_mid6.CallObject(null, arg0));
            return __ret;
        }
        
        public int clockSequence()
        {
            var __ret = clockSequence_mid7.CallInt(this);
            return __ret;
        }
        
        public long getLeastSignificantBits()
        {
            var __ret = getLeastSignificantBits_mid8.CallLong(this);
            return __ret;
        }
        
        /// <summary>
        /// Together with getLeastSignificantBits this returns the two longs that the two-long
        /// constructor accepts.
        /// </summary>
        public long getMostSignificantBits()
        {
            var __ret = getMostSignificantBits_mid9.CallLong(this);
            return __ret;
        }
        
        public static java.util.UUID nameUUIDFromBytes(byte[] arg0)
        {
            var __ret = new java.util.UUID(nameUUIDFromBytes_mid10.CallObject(null, arg0));
            return __ret;
        }
        
        public static java.util.UUID randomUUID()
        {
            var __ret = new java.util.UUID(randomUUID_mid11.CallObject(null));
            return __ret;
        }
        
        public override bool equals(java.lang.Object arg0)
        {
            var __ret = equals_mid12.CallBoolean(this, arg0);
            return __ret;
        }
        
        public override java.lang.String toString()
        {
            // The Java string reference is wrapped in a C# java.lang.String, not converted to a
            // .NET string.
            var __ret = new java.lang.String(toString_mid13.CallObject(this));
            return __ret;
        }
        
        /// <summary>
        /// Declared as an override, like equals and toString, so C# code calling through
        /// java.lang.Object reaches the Java implementation.
        /// </summary>
        public override int hashCode()
        {
            var __ret = hashCode_mid14.CallInt(this);
            return __ret;
        }
    }
}
