/*
 * Exposes the Java enum java/nio/file/StandardOpenOption to .NET. No Java constructors are looked
 * up, so instances come only from wrapping references. Those references are returned by the static
 * values and valueOf calls, whose method handles the static constructor resolves by JNI descriptor
 * before either is used.
 */
using System;
using Caffeine.Jni;
using java.io;
using java.lang;
using java.util;

namespace java.nio.file
{
    public sealed class StandardOpenOption : java.lang.Enum, OpenOption
    {
        private readonly static JClass clazz;
        private readonly static JMethod values_mid0;
        private readonly static JMethod valueOf_mid1;
        static StandardOpenOption()
        {
            clazz = JClass.ForName("java/nio/file/StandardOpenOption");
            values_mid0 = clazz.GetStaticMethod("values","()[Ljava/nio/file/StandardOpenOption;");
            valueOf_mid1 = clazz.GetStaticMethod("valueOf","(Ljava/lang/String;)Ljava/nio/file/StandardOpenOption;");
        }
        protected StandardOpenOption(JConstructor ctr, params object[] args) : base(ctr, args) {}
        public StandardOpenOption(Caffeine.Jni.JObject other) : base(other) {}
        public static Caffeine.Jni.JClass JClass
        {
            get
            {
                return clazz;
            }
        }
        
        public static StandardOpenOption[] values()
        {
            // A typed null fills the target slot because values is a static Java method; the
            // returned Java array is wrapped so its elements can be read.
            Caffeine.Jni.JObjectArray ret = new Caffeine.Jni.JObjectArray(values_mid0.CallObject((java.nio.file.StandardOpenOption)null));
            return (StandardOpenOption[])ret.Elements;
        }
        
        public static StandardOpenOption valueOf(java.lang.String arg0)
        {
            StandardOpenOption ret = new StandardOpenOption(
                valueOf_mid1.CallObject((java.nio.file.StandardOpenOption)null,arg0));
            return ret;
        }
        
    }
}
