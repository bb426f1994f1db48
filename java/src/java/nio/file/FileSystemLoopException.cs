/*
 * Exposes Java FileSystemLoopException to C#. One Java constructor taking a String is resolved in
 * the static constructor and used by the public constructor, while the JObject constructor builds
 * a wrapper over an existing Java exception object.
 */
using java.lang;
using java.nio.file;
namespace java.nio.file{
  public class FileSystemLoopException : java.nio.file.FileSystemException {
    private static readonly Caffeine.Jni.JClass clazz;
    private static readonly Caffeine.Jni.JConstructor ctor0;
    static FileSystemLoopException(){
        clazz = Caffeine.Jni.JClass.ForName("java/nio/file/FileSystemLoopException");
        ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
    }
    public FileSystemLoopException(java.lang.String arg0):base(ctor0,arg0){
    }
    protected FileSystemLoopException(Caffeine.Jni.JConstructor ctr, params object[] args):base(ctr, args){
    }
    public FileSystemLoopException(Caffeine.Jni.JObject other):base(other){
    }
    public static Caffeine.Jni.JClass JClass {get {return clazz;}}
  }
}
