/*
 * Declares the C# shape of Java's object-input stream, combining primitive reads, raw byte reads
 * and object deserialization with closing.
 */
using java.io;
using java.lang;

namespace java.io {
  /// <summary>
  /// Java interface java.io.ObjectInput; ObjectInputJNIImpl wraps objects that implement it.
  /// </summary>
  public interface ObjectInput : global::java.io.DataInput, global::java.lang.AutoCloseable {
    /// <summary>
    /// Under the Java contract, this reads and rebuilds the next serialized object from the stream.
    /// </summary>
    java.lang.Object readObject();
    void close();
    int available();
    int read(byte[] arg0, int arg1, int arg2);
    int read();
    int read(byte[] arg0);
    long skip(long arg0);
    java.lang.String readLine();
    int readInt();
    char readChar();
    void readFully(byte[] arg0);
    void readFully(byte[] arg0, int arg1, int arg2);
    java.lang.String readUTF();
    float readFloat();
    bool readBoolean();
    /// <summary>
    /// Returns sbyte because Java's byte is signed (-128 to 127), while readUnsignedByte returns
    /// the same byte as 0 to 255.
    /// </summary>
    sbyte readByte();
    double readDouble();
    long readLong();
    short readShort();
    int skipBytes(int arg0);
    int readUnsignedByte();
    int readUnsignedShort();
  }
}
