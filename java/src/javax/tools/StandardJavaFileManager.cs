/*
 * Extends JavaFileManager with file-system locations and with conversion from files or path
 * strings to sequences of JavaFileObject. A caller sets search paths with setLocation, builds
 * inputs with the getJavaFileObjects methods, and hands both to a compilation task. The remaining
 * members repeat all of JavaFileManager's. This hides them in C#, while one public implementing
 * method still serves both interfaces.
 */
namespace javax.tools {
  using System;
  using Caffeine.Jni;
  /// <summary>
  /// Java interface javax.tools.StandardJavaFileManager; StandardJavaFileManagerJNIImpl wraps objects that implement it.
  /// </summary>
  public interface StandardJavaFileManager : global::javax.tools.JavaFileManager {
    /// <summary>
    /// Returns the paths most recently set by setLocation for the same location.
    /// </summary>
    global::java.lang.Iterable getLocation(global::javax.tools.JavaFileManager_Location arg0);
    /// <summary>
    /// The Iterable holds java.io.File entries, and a later getLocation call for this location
    /// returns them.
    /// </summary>
    void setLocation(global::javax.tools.JavaFileManager_Location arg0, global::java.lang.Iterable arg1);
    bool isSameFile(global::javax.tools.FileObject arg0, global::javax.tools.FileObject arg1);
    /// <summary>
    /// Takes a plain array where Java uses varargs, so callers must build an array even for a
    /// single file.
    /// </summary>
    global::java.lang.Iterable getJavaFileObjects(global::java.io.File[] arg0);
    global::java.lang.Iterable getJavaFileObjects(global::java.lang.String[] arg0);
    /// <summary>
    /// These are the Iterable forms of the array overloads. FromFiles expects File entries and
    /// FromStrings expects path strings.
    /// </summary>
    global::java.lang.Iterable getJavaFileObjectsFromFiles(global::java.lang.Iterable arg0);
    global::java.lang.Iterable getJavaFileObjectsFromStrings(global::java.lang.Iterable arg0);
    global::java.lang.ClassLoader getClassLoader(global::javax.tools.JavaFileManager_Location arg0);
    global::java.lang.Iterable list(global::javax.tools.JavaFileManager_Location arg0, global::java.lang.String arg1, global::java.util.Set arg2, bool arg3);
    void close();
    void flush();
    global::javax.tools.FileObject getFileForInput(global::javax.tools.JavaFileManager_Location arg0, global::java.lang.String arg1, global::java.lang.String arg2);
    global::javax.tools.FileObject getFileForOutput(global::javax.tools.JavaFileManager_Location arg0, global::java.lang.String arg1, global::java.lang.String arg2, global::javax.tools.FileObject arg3);
    global::javax.tools.JavaFileObject getJavaFileForInput(global::javax.tools.JavaFileManager_Location arg0, global::java.lang.String arg1, global::javax.tools.JavaFileObject_Kind arg2);
    global::javax.tools.JavaFileObject getJavaFileForOutput(global::javax.tools.JavaFileManager_Location arg0, global::java.lang.String arg1, global::javax.tools.JavaFileObject_Kind arg2, global::javax.tools.FileObject arg3);
    bool handleOption(global::java.lang.String arg0, global::java.util.Iterator arg1);
    bool hasLocation(global::javax.tools.JavaFileManager_Location arg0);
    global::java.lang.String inferBinaryName(global::javax.tools.JavaFileManager_Location arg0, global::javax.tools.JavaFileObject arg1);
    int isSupportedOption(global::java.lang.String arg0);
  }
}
