namespace java.io {
  /// <summary>
  /// Java interface java.io.DataInput; DataInputJNIImpl wraps objects that implement it.
  /// </summary>
  public interface DataInput {
    java.lang.String readLine();
    int readInt();
    char readChar();
    void readFully(byte[] arg0);
    void readFully(byte[] arg0, int arg1, int arg2);
    java.lang.String readUTF();
    float readFloat();
    bool readBoolean();
    sbyte readByte();
    double readDouble();
    long readLong();
    short readShort();
    int skipBytes(int arg0);
    int readUnsignedByte();
    int readUnsignedShort();
  }
}
