/*
 * Declares the C# shape of Java's ObjectOutput, which extends DataOutput and AutoCloseable, so an
 * implementer supplies object, array and primitive writes plus flush and close.
 */
using System;
using Caffeine.Annotations;
using Caffeine.Jni;

namespace java.io {
  /// <summary>
  /// Java interface java.io.ObjectOutput; ObjectOutputJNIImpl wraps objects that implement it.
  /// </summary>
  public interface ObjectOutput : global::java.io.DataOutput, global::java.lang.AutoCloseable {
    void write(byte[] arg0);
    /// <summary>
    /// Per the Java contract, only the low eight bits of the int are written.
    /// </summary>
    void write(int arg0);
    /// <summary>
    /// Arguments keep Java order of array, offset, length, so (buf, 1, 2) writes buf[1] and buf[2].
    /// </summary>
    void write(byte[] arg0, int arg1, int arg2);
    void writeObject(java.lang.Object arg0);
    void close();
    void flush();
    void writeInt(int arg0);
    void writeBytes(java.lang.String arg0);
    void writeChar(int arg0);
    void writeUTF(java.lang.String arg0);
    void writeFloat(float arg0);
    void writeBoolean(bool arg0);
    void writeByte(int arg0);
    void writeDouble(double arg0);
    void writeLong(long arg0);
    void writeShort(int arg0);
    void writeChars(java.lang.String arg0);
  }
}
