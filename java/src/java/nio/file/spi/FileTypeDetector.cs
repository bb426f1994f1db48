/*
 * Exposes Java's abstract java.nio.file.spi.FileTypeDetector as an abstract C# class, together
 * with a sealed subclass that wraps a concrete Java detector. The base class resolves the
 * probeContentType handle but leaves the method abstract. FileTypeDetectorJNIImpl resolves its own
 * handle and implements the method by calling it on the wrapped Java object and wrapping the
 * result as a String.
 */
namespace java.nio.file.spi
{

public abstract class FileTypeDetector : java.lang.Object
{
    private static readonly Caffeine.Jni.JClass clazz;

    static FileTypeDetector()
    {
        clazz = Caffeine.Jni.JClass.ForName("java/nio/file/spi/FileTypeDetector");
        probeContentType_mid0 = clazz.GetMethod("probeContentType", "(Ljava/nio/file/Path;)Ljava/lang/String;");
    }

    protected FileTypeDetector(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
    {
    }

    public FileTypeDetector(Caffeine.Jni.JObject other) : base(other)
    {
    }

    public static Caffeine.Jni.JClass JClass
    {
        get
        {
            return clazz;
        }
    }

        private static readonly Caffeine.Jni.JMethod probeContentType_mid0;

        public abstract java.lang.String probeContentType(java.nio.file.Path arg0);
}

public sealed class FileTypeDetectorJNIImpl : java.nio.file.spi.FileTypeDetector
{
    private static readonly Caffeine.Jni.JClass clazz;

    static FileTypeDetectorJNIImpl()
    {
        // The same Java class is resolved again here. The subclass cannot reach the base class's
        // private handle, so it keeps one of its own.
        clazz = Caffeine.Jni.JClass.ForName("java/nio/file/spi/FileTypeDetector");
        probeContentType_mid0 = clazz.GetMethod("probeContentType", "(Ljava/nio/file/Path;)Ljava/lang/String;");
    }

    public FileTypeDetectorJNIImpl(Caffeine.Jni.JObject other)
        : base(other)
    {
    }

        private static readonly Caffeine.Jni.JMethod probeContentType_mid0;

        public override java.lang.String probeContentType(java.nio.file.Path arg0)
        {
            Caffeine.Jni.JMethod m = probeContentType_mid0;
            object[] a = new object[]{arg0};
            java.lang.String r;
            // The Path is the only argument, matching the (Ljava/nio/file/Path;) descriptor.
            r = new java.lang.String(m.CallObject(this, a));
            return r;
        }
}

}
