/*
 * Exposes java.io.DataInputStream to C# through Caffeine.Jni. The static constructor looks up the
 * class, its one constructor and eighteen methods by JNI name and type descriptor. Each C# method
 * then calls the matching handle on this object and converts the result back. Primitive results
 * come back through typed calls such as CallInt or CallLong. Object results arrive as JObject and
 * are wrapped in java.lang.String.
 */
using System;
using Caffeine.Jni;

namespace java.io {
   public class DataInputStream : FilterInputStream, DataInput {
      /// <summary>
      /// All handles are set once in the static constructor and shared by every instance. If any
      /// lookup there throws, the runtime wraps the exception in TypeInitializationException, and
      /// every later use of this type fails the same way.
      /// </summary>
      private static readonly JClass clazz;
      private static readonly JConstructor ctor0;
      private static readonly JMethod readLine_mid0;
      private static readonly JMethod readInt_mid1;
      private static readonly JMethod readChar_mid2;
      private static readonly JMethod readFully_mid3;
      private static readonly JMethod readFully_mid4;
      private static readonly JMethod readUTF_mid5;
      private static readonly JMethod readUTF_mid6;
      private static readonly JMethod readFloat_mid7;
      private static readonly JMethod readBoolean_mid8;
      private static readonly JMethod readByte_mid9;
      private static readonly JMethod readDouble_mid10;
      private static readonly JMethod readLong_mid11;
      private static readonly JMethod readShort_mid12;
      private static readonly JMethod skipBytes_mid13;
      private static readonly JMethod readUnsignedByte_mid14;
      private static readonly JMethod readUnsignedShort_mid15;
      private static readonly JMethod read_mid16;
      private static readonly JMethod read_mid17;

      static DataInputStream() {
         clazz = JClass.ForName("java/io/DataInputStream");
         ctor0 = clazz.GetConstructor("(Ljava/io/InputStream;)V");
         readLine_mid0 = clazz.GetMethod("readLine", "()Ljava/lang/String;");
         readInt_mid1 = clazz.GetMethod("readInt", "()I");
         readChar_mid2 = clazz.GetMethod("readChar", "()C");
         readFully_mid3 = clazz.GetMethod("readFully", "([BII)V");
         readFully_mid4 = clazz.GetMethod("readFully", "([B)V");
         // readUTF is resolved with GetStaticMethod because the Java method is static. It reads
         // from whatever DataInput is passed in, not from this stream.
         readUTF_mid5 = clazz.GetStaticMethod("readUTF", "(Ljava/io/DataInput;)Ljava/lang/String;");
         readUTF_mid6 = clazz.GetMethod("readUTF", "()Ljava/lang/String;");
         readFloat_mid7 = clazz.GetMethod("readFloat", "()F");
         readBoolean_mid8 = clazz.GetMethod("readBoolean", "()Z");
         readByte_mid9 = clazz.GetMethod("readByte", "()B");
         readDouble_mid10 = clazz.GetMethod("readDouble", "()D");
         readLong_mid11 = clazz.GetMethod("readLong", "()J");
         readShort_mid12 = clazz.GetMethod("readShort", "()S");
         skipBytes_mid13 = clazz.GetMethod("skipBytes", "(I)I");
         readUnsignedByte_mid14 = clazz.GetMethod("readUnsignedByte", "()I");
         readUnsignedShort_mid15 = clazz.GetMethod("readUnsignedShort", "()I");
         read_mid16 = clazz.GetMethod("read", "([B)I");
         read_mid17 = clazz.GetMethod("read", "([BII)I");
      }

      public DataInputStream(java.io.InputStream arg0) : base(ctor0, arg0) {}

      /// <summary>
      /// Lets a subclass pass its own constructor handle and arguments through to the base
      /// constructor.
      /// </summary>
      protected DataInputStream(JConstructor ctr, params object[] args) : base (ctr, args) {}

      /// <summary>
      /// Wraps a Java reference that already exists instead of creating a new Java object.
      /// </summary>
      public DataInputStream(JObject other) : base(other) {}

      /// <summary>
      /// The new modifier hides the base class's JClass, so DataInputStream.JClass returns this
      /// class's handle.
      /// </summary>
      public new static JClass JClass {get {return clazz;}}

      public java.lang.String readLine() {
         JObject obj = readLine_mid0.CallObject(this);
         // A null Java reference, which Java's readLine returns at end of stream, maps to a C#
         // null instead of a String wrapper.
         java.lang.String retValue = obj == null ? null : new java.lang.String(obj);
         return retValue;
      }

      public int readInt() {
         int retValue = readInt_mid1.CallInt(this);
         return retValue;
      }

      public char readChar() {
         char retValue = readChar_mid2.CallChar(this);
         return retValue;
      }

      public void readFully(byte[] arg0, int arg1, int arg2) {
         readFully_mid3.CallVoid(this, arg0, arg1, arg2);
      }

      public void readFully(byte[] arg0) {
         readFully_mid4.CallVoid(this, arg0);
      }

      public static java.lang.String readUTF(java.io.DataInput arg0) {
         // The target is null because the method is static; arg0 is the stream that is actually
         // read.
         java.lang.String retValue = new java.lang.String(readUTF_mid5.CallObject(null, arg0));
         return retValue;
      }

      public java.lang.String readUTF() {
         java.lang.String retValue = new java.lang.String(readUTF_mid6.CallObject(this));
         return retValue;
      }

      public float readFloat() {
         float retValue = readFloat_mid7.CallFloat(this);
         return retValue;
      }

      public bool readBoolean() {
         bool retValue = readBoolean_mid8.CallBoolean(this);
         return retValue;
      }

      /// <summary>
      /// Java's byte descriptor B is signed, so this returns an sbyte in -128..127.
      /// readUnsignedByte reads the same kind of byte but widens it to an int in 0..255. For
      /// example, byte 0xFF comes back as -1 here and as 255 there.
      /// </summary>
      public sbyte readByte() {
         sbyte retValue = readByte_mid9.CallByte(this);
         return retValue;
      }

      public double readDouble() {
         double retValue = readDouble_mid10.CallDouble(this);
         return retValue;
      }

      public long readLong() {
         long retValue = readLong_mid11.CallLong(this);
         return retValue;
      }

      public short readShort() {
         short retValue = readShort_mid12.CallShort(this);
         return retValue;
      }

      /// <summary>
      /// Returns the number of bytes the Java side actually skipped, which can be smaller than
      /// arg0.
      /// </summary>
      public int skipBytes(int arg0) {
         int retValue = skipBytes_mid13.CallInt(this, arg0);
         return retValue;
      }

      public int readUnsignedByte() {
         int retValue = readUnsignedByte_mid14.CallInt(this);
         return retValue;
      }

      public int readUnsignedShort() {
         // Java widens the two bytes to an int in 0..65535, unlike readShort, which keeps the
         // sign.
         int retValue = readUnsignedShort_mid15.CallInt(this);
         return retValue;
      }

      /// <summary>
      /// Both read overloads are sealed, so no subclass can reroute them; they always call the Java
      /// read methods directly.
      /// </summary>
      public sealed override int read(byte[] arg0) {
         int retValue = read_mid16.CallInt(this, arg0);
         return retValue;
      }

      public sealed override int read(byte[] arg0, int arg1, int arg2) {
         int retValue = read_mid17.CallInt(this, arg0, arg1, arg2);
         return retValue;
      }
   }

}
