/*
 * Concrete Process that forwards each of the six abstract members to the Java object it wraps,
 * using handles resolved on java/lang/Process in its own static constructor. Its only constructor
 * takes a JObject, so it can wrap a process object obtained elsewhere but cannot create one. The
 * stream getters wrap the returned reference in InputStreamJNIImpl or OutputStreamJNIImpl, and
 * exitValue and waitFor return the int straight from CallInt.
 */
namespace java.lang {
    using Caffeine.Jni;
    
    
    public sealed class ProcessJNIImpl : Process {
        
        private static Caffeine.Jni.JClass clazz;
        
        private static Caffeine.Jni.JMethod destroy_mid0;
        
        private static Caffeine.Jni.JMethod getInputStream_mid1;
        
        private static Caffeine.Jni.JMethod getOutputStream_mid2;
        
        private static Caffeine.Jni.JMethod exitValue_mid3;
        
        private static Caffeine.Jni.JMethod waitFor_mid4;
        
        private static Caffeine.Jni.JMethod getErrorStream_mid5;
        
        static ProcessJNIImpl() {
            // Looks up java/lang/Process, the abstract base, and the same descriptors that Process
            // declares as abstract members.
            clazz = Caffeine.Jni.JClass.ForName("java/lang/Process");
            destroy_mid0 = clazz.GetMethod("destroy", "()V");
            getInputStream_mid1 = clazz.GetMethod("getInputStream", "()Ljava/io/InputStream;");
            getOutputStream_mid2 = clazz.GetMethod("getOutputStream", "()Ljava/io/OutputStream;");
            exitValue_mid3 = clazz.GetMethod("exitValue", "()I");
            waitFor_mid4 = clazz.GetMethod("waitFor", "()I");
            getErrorStream_mid5 = clazz.GetMethod("getErrorStream", "()Ljava/io/InputStream;");
        }
        
        public ProcessJNIImpl(Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public override void destroy() {
            destroy_mid0.CallVoid(this);
        }
        
        public override java.io.InputStream getInputStream() {
            // Each call builds a new InputStreamJNIImpl, so two calls give two distinct C#
            // wrappers even when they refer to the same Java stream.
            java.io.InputStreamJNIImpl result0 = new java.io.InputStreamJNIImpl(getInputStream_mid1.CallObject(this));
            return result0;
        }
        
        public override java.io.OutputStream getOutputStream() {
            java.io.OutputStreamJNIImpl result0 = new java.io.OutputStreamJNIImpl(getOutputStream_mid2.CallObject(this));
            return result0;
        }
        
        public override int exitValue() {
            int result0 = exitValue_mid3.CallInt(this);
            return result0;
        }
        
        public override int waitFor() {
            int result0 = waitFor_mid4.CallInt(this);
            return result0;
        }
        
        public override java.io.InputStream getErrorStream() {
            java.io.InputStreamJNIImpl result0 = new java.io.InputStreamJNIImpl(getErrorStream_mid5.CallObject(this));
            return result0;
        }
    }
}
