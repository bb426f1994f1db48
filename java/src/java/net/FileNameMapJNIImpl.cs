using Caffeine.Jni;


namespace java.net
{
    // A JNI implementation of java.net.FileNameMap
    public sealed class FileNameMapJNIImpl : java.lang.Object,
        FileNameMap
    {
        // Permit a java.net.FileNameMapJNIImpl instance to be cast to a J interface type.
        public FileNameMapJNIImpl(JObject other) : base(other)
        {
        }

        private static readonly JClass clazz = JClass.ForName("java/net/FileNameMap");

        /// <summary>
        /// This is the interface's only method, so it is the only handle.
        /// </summary>
        private static readonly JMethod getContentTypeFor_mid0 = clazz.GetMethod("getContentTypeFor", "(Ljava/lang/String;)Ljava/lang/String;");

        // Returns the java.net.FileNameMap class for this JObject.
        public static JClass JClass
        {
            get { return clazz; }
        }

        // Link to Java public abstract java.lang.String java.net.FileNameMap.getContentTypeFor(java.lang.String)
        public java.lang.String getContentTypeFor(java.lang.String arg0)
        {
            
            // The file name is passed as a Java string, and the content type is wrapped from the
            // returned reference.
            java.lang.String objRetVal = new java.lang.String(getContentTypeFor_mid0.CallObject((JObject)this, arg0));

            return objRetVal;
        }
    }


}
