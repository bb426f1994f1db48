/*
 * Gives C# access to a Java object that implements the BasicFileAttributes interface. The class
 * reference and nine method IDs are looked up once from the interface in the static constructor.
 * The only public constructor takes an existing JObject, so instances come from wrapping
 * references returned by other calls. Each method calls its Java counterpart on that object and
 * returns a primitive directly or wraps the returned reference in FileTime or Object.
 */
using java.lang;
using java.nio.file.attribute;
namespace java.nio.file.attribute{
  public sealed class BasicFileAttributesJNIImpl : java.lang.Object, java.nio.file.attribute.BasicFileAttributes {
    private static readonly Caffeine.Jni.JClass clazz;
    private static readonly Caffeine.Jni.JMethod size_mid0;
    private static readonly Caffeine.Jni.JMethod isDirectory_mid1;
    private static readonly Caffeine.Jni.JMethod isOther_mid2;
    private static readonly Caffeine.Jni.JMethod creationTime_mid3;
    private static readonly Caffeine.Jni.JMethod isSymbolicLink_mid4;
    private static readonly Caffeine.Jni.JMethod lastAccessTime_mid5;
    private static readonly Caffeine.Jni.JMethod lastModifiedTime_mid6;
    private static readonly Caffeine.Jni.JMethod fileKey_mid7;
    private static readonly Caffeine.Jni.JMethod isRegularFile_mid8;
    static BasicFileAttributesJNIImpl(){
        // Method IDs are taken from the interface itself, so every wrapped object is reached
        // through the interface's declared methods.
        clazz = Caffeine.Jni.JClass.ForName("java/nio/file/attribute/BasicFileAttributes");
        // JNI descriptors list parameters in parentheses and the return type after them: "()J"
        // takes no arguments and returns long, "()Z" returns boolean, and an L...; type returns an
        // object reference.
        size_mid0 = clazz.GetMethod("size","()J");
        isDirectory_mid1 = clazz.GetMethod("isDirectory","()Z");
        isOther_mid2 = clazz.GetMethod("isOther","()Z");
        creationTime_mid3 = clazz.GetMethod("creationTime","()Ljava/nio/file/attribute/FileTime;");
        isSymbolicLink_mid4 = clazz.GetMethod("isSymbolicLink","()Z");
        lastAccessTime_mid5 = clazz.GetMethod("lastAccessTime","()Ljava/nio/file/attribute/FileTime;");
        lastModifiedTime_mid6 = clazz.GetMethod("lastModifiedTime","()Ljava/nio/file/attribute/FileTime;");
        fileKey_mid7 = clazz.GetMethod("fileKey","()Ljava/lang/Object;");
        isRegularFile_mid8 = clazz.GetMethod("isRegularFile","()Z");
    }
    public BasicFileAttributesJNIImpl(Caffeine.Jni.JObject other):base(other){
    }
    public static Caffeine.Jni.JClass JClass {get {return clazz;}}
    public long size() {
      long __ret = size_mid0.CallLong(this);
      return __ret;
    }
    public bool isDirectory() {
      bool __ret = isDirectory_mid1.CallBoolean(this);
      return __ret;
    }
    public bool isOther() {
      bool __ret = isOther_mid2.CallBoolean(this);
      return __ret;
    }
    public java.nio.file.attribute.FileTime creationTime() {
      // The three time getters each wrap the returned reference in a new FileTime on every call,
      // so two calls yield two distinct C# wrappers.
      java.nio.file.attribute.FileTime __ret = new java.nio.file.attribute.FileTime(creationTime_mid3.CallObject(this));
      return __ret;
    }
    public bool isSymbolicLink() {
      bool __ret = isSymbolicLink_mid4.CallBoolean(this);
      return __ret;
    }
    public java.nio.file.attribute.FileTime lastAccessTime() {
      java.nio.file.attribute.FileTime __ret = new java.nio.file.attribute.FileTime(lastAccessTime_mid5.CallObject(this));
      return __ret;
    }
    public java.nio.file.attribute.FileTime lastModifiedTime() {
      java.nio.file.attribute.FileTime __ret = new java.nio.file.attribute.FileTime(lastModifiedTime_mid6.CallObject(this));
      return __ret;
    }
    public java.lang.Object fileKey() {
      java.lang.Object __ret = new java.lang.Object(fileKey_mid7.CallObject(this));
      return __ret;
    }
    public bool isRegularFile() {
      bool __ret = isRegularFile_mid8.CallBoolean(this);
      return __ret;
    }
  }
}
