/*
 * Declares the managed view of a Java binary output sink, the counterpart of DataInput.
 */
namespace java.io {
  using Caffeine;
  using Caffeine.Jni;
  /// <summary>
  /// Java interface java.io.DataOutput; DataOutputJNIImpl wraps objects that implement it.
  /// </summary>
  public interface DataOutput {
    void write(byte[] arg0, int arg1, int arg2);
    void write(byte[] arg0);
    /// <summary>
    /// Only the low eight bits of the int are written; writeByte and writeShort likewise take an
    /// int.
    /// </summary>
    void write(int arg0);
    void writeInt(int arg0);
    void writeBytes(java.lang.String arg0);
    void writeChar(int arg0);
    void writeUTF(java.lang.String arg0);
    void writeFloat(float arg0);
    void writeBoolean(global::System.Boolean arg0);
    void writeByte(int arg0);
    void writeDouble(double arg0);
    void writeLong(long arg0);
    void writeShort(int arg0);
    void writeChars(java.lang.String arg0);
  }
}
