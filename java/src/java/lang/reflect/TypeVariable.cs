namespace java.lang.reflect {
  using global::System ;
  using Caffeine.Jni ;
  /// <summary>
  /// Java interface java.lang.reflect.TypeVariable; TypeVariableJNIImpl wraps objects that implement it.
  /// </summary>
  public interface TypeVariable : global::java.lang.reflect.Type {
    java.lang.String getName();
    Type[] getBounds();
    GenericDeclaration getGenericDeclaration();
  }
}
