/*
 * Wraps a Java object implementing the FileAttributeView interface, resolving its single name
 * method once from the interface in the static constructor. name calls that method on the wrapped
 * object and returns the result as a java.lang.String wrapper.
 */
using java.lang;
using java.nio.file.attribute;
namespace java.nio.file.attribute{
  public sealed class FileAttributeViewJNIImpl : java.lang.Object, java.nio.file.attribute.FileAttributeView, java.nio.file.attribute.AttributeView {
    private static readonly Caffeine.Jni.JClass clazz;
    private static readonly Caffeine.Jni.JMethod name_mid0;
    static FileAttributeViewJNIImpl(){
        clazz = Caffeine.Jni.JClass.ForName("java/nio/file/attribute/FileAttributeView");
        name_mid0 = clazz.GetMethod("name","()Ljava/lang/String;");
    }
    public FileAttributeViewJNIImpl(Caffeine.Jni.JObject other):base(other){
    }
    public static Caffeine.Jni.JClass JClass {get {return clazz;}}
    public java.lang.String name() {
      java.lang.String __ret = new java.lang.String(name_mid0.CallObject(this));
      return __ret;
    }
  }
}
