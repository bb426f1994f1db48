namespace java.io {
  /// <summary>
  /// Java interface java.io.Externalizable; ExternalizableJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Externalizable : global::java.io.Serializable {
    void readExternal(ObjectInput arg0);
    void writeExternal(ObjectOutput arg0);
  }
}
