namespace org.w3c.dom {
  /// <summary>
  /// Java interface org.w3c.dom.TypeInfo; TypeInfoJNIImpl wraps objects that implement it.
  /// </summary>
  public interface TypeInfo {
    java.lang.String getTypeName();
    java.lang.String getTypeNamespace();
    bool isDerivedFrom(java.lang.String arg0, java.lang.String arg1, int arg2);
  }
}
