/*
 * Makes the Java LinkOption enum usable from C# through JNI. The static constructor resolves the
 * Java class and the handles for its static values and valueOf methods once. Each wrapper then
 * calls its cached handle with null as the target, since both methods are static, and wraps the
 * Java reference it gets back.
 */
using System;
using Caffeine.Jni;

namespace java.nio.file
{
    /// <summary>
    /// Indicates how symbolic links are handled by a file system operation.
    /// </summary>
    public sealed class LinkOption : java.lang.Enum, OpenOption, CopyOption
    {
        protected LinkOption (JConstructor ctr, params object[] args)
            : base(ctr, args)
        {
        }
        public LinkOption (JObject other)
            : base(other)
        {
            
        }
        
        private static readonly JClass clazz;
        public static JClass JClass
        {
            get { return clazz; }
        }

        

        private static readonly JMethod values_mid0, valueOf_mid1;

        public static LinkOption[] values ()
        {
            var arr = new JObjectArray(values_mid0.CallObject(null));
            // Wraps the returned Java array reference, then casts its Elements to a LinkOption
            // array for the caller.
            return (LinkOption[])arr.Elements;
        }
        public static LinkOption valueOf (java.lang.String arg0)
        {
            // Wraps the returned reference in a new LinkOption proxy through the JObject
            // constructor, so the proxy and the Java enum constant it wraps stay distinct objects.
            var ret = new LinkOption (valueOf_mid1.CallObject(null, arg0));
            return ret;
        }

        static LinkOption()
        {
            clazz = JClass.ForName("java/nio/file/LinkOption");
            values_mid0 = clazz.GetStaticMethod("values", "()[Ljava/nio/file/LinkOption;");
            valueOf_mid1 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Ljava/nio/file/LinkOption;");
        }

        
    }
}
