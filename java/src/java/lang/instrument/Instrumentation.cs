/*
 * Declares the C# side of a Java interface for registering class file transformers, redefining or
 * retransforming loaded classes and extending class loader search paths. Each member mirrors a
 * Java method, with Java wrapper types for its parameters and results.
 */
namespace java.lang.instrument {
  /// <summary>
  /// Java interface java.lang.instrument.Instrumentation; InstrumentationJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Instrumentation {
    void addTransformer( java.lang.instrument.ClassFileTransformer arg0, bool arg1);
    void addTransformer( java.lang.instrument.ClassFileTransformer arg0);
    void appendToBootstrapClassLoaderSearch(java.util.jar.JarFile arg0);
    void appendToSystemClassLoaderSearch(java.util.jar.JarFile arg0);
    java.lang.Class[] getAllLoadedClasses();
    java.lang.Class[] getInitiatedClasses(java.lang.ClassLoader arg0);
    long getObjectSize(java.lang.Object arg0);
    bool isModifiableClass(java.lang.Class arg0);
    bool isNativeMethodPrefixSupported();
    bool isRedefineClassesSupported();
    bool isRetransformClassesSupported();
    void redefineClasses(java.lang.instrument.ClassDefinition[] arg0);
    bool removeTransformer(java.lang.instrument.ClassFileTransformer arg0);
    void retransformClasses(java.lang.Class[] arg0);
    /// <summary>
    /// The prefix is typed as java.lang.String, not C# string, so callers must pass a wrapped Java
    /// string.
    /// </summary>
    void setNativeMethodPrefix( java.lang.instrument.ClassFileTransformer arg0, java.lang.String arg1);
  }
}
