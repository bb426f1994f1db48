/*
 * Lets C# code create and read a Java DuplicateFormatFlagsException through JNI. The static
 * constructor looks up the Java class, its String constructor and two getters once, by name and
 * signature. Every member then forwards to those handles and wraps each returned Java string in a
 * C# java.lang.String.
 */
using System;
using Caffeine;
using Caffeine.Jni;

#pragma warning disable 618

///<summary>Stub code generated from DuplicateFormatFlagsException.class</summary>
namespace java.util
{
    ///<summary>Unchecked exception thrown when duplicate flags are provided in the format specifier.</summary>
    public class DuplicateFormatFlagsException : java.util.IllegalFormatException
    {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JMethod getFlags_mid0;
        private static readonly JMethod getMessage_mid1;

#pragma warning disable 612

        static DuplicateFormatFlagsException()
        {
            clazz = JClass.ForName("java/util/DuplicateFormatFlagsException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            getFlags_mid0 = clazz.GetMethod("getFlags", "()Ljava/lang/String;");
            getMessage_mid1 = clazz.GetMethod("getMessage", "()Ljava/lang/String;");
        }

#pragma warning restore 612

        /// <summary>
        /// Builds a new Java-side exception through the resolved one-String constructor.
        /// </summary>
        [JavaTypeInfo("(Ljava/lang/String;)V")]
        public DuplicateFormatFlagsException(java.lang.String arg0) : base(ctor0, arg0) {}

        protected DuplicateFormatFlagsException(JConstructor ctr, params object[] args) : base(ctr, args) {}

        /// <summary>
        /// Wraps a Java exception reference that already exists; no new Java object is created.
        /// </summary>
        public DuplicateFormatFlagsException(JObject other) : base(other) {}

        public new static JClass JClass { get { return clazz; } }

        ///<summary>Returns the set of flags which contains a duplicate flag.</summary>
        [JavaTypeInfo("()Ljava/lang/String;")]
        public virtual java.lang.String getFlags()
        {
            return new global::java.lang.String(getFlags_mid0.CallObject(this));
        }

        [JavaTypeInfo("()Ljava/lang/String;")]
        public override java.lang.String getMessage()
        {
            // Calls the Java getMessage on the wrapped object, so the text comes from the Java
            // implementation and not from a C# base class.
            return new global::java.lang.String(getMessage_mid1.CallObject(this));
        }
    }
}
