/*
 * Exposes Java's java.io.BufferedOutputStream to C# through Caffeine.Jni. The static constructor
 * looks up the Java class, its two constructors and three methods once. Each instance member then
 * forwards its arguments to the JVM through those cached handles.
 */
using Caffeine.Jni;

namespace java.io {
   public class BufferedOutputStream : FilterOutputStream {
      /// <summary>
      /// These handles are shared by all instances. They are set only in the static constructor,
      /// which runs before any constructor or member of this class.
      /// </summary>
      private static readonly JClass clazz;
      private static readonly JConstructor ctor0;
      private static readonly JConstructor ctor1;
      private static readonly JMethod write_mid0;
      private static readonly JMethod write_mid1;
      private static readonly JMethod flush_mid2;

      static BufferedOutputStream() {
         clazz = JClass.ForName("java/io/BufferedOutputStream");
         ctor0 = clazz.GetConstructor("(Ljava/io/OutputStream;)V");
         // The descriptor (Ljava/io/OutputStream;I)V means an OutputStream plus an int, returning
         // void; the two-argument C# constructor uses this handle.
         ctor1 = clazz.GetConstructor("(Ljava/io/OutputStream;I)V");
         write_mid0 = clazz.GetMethod("write", "(I)V");
         // The descriptor ([BII)V means a byte array, an offset and a length, returning void.
         write_mid1 = clazz.GetMethod("write", "([BII)V");
         flush_mid2 = clazz.GetMethod("flush", "()V");
      }

      public BufferedOutputStream(java.io.OutputStream arg0) : base(ctor0, arg0) {}

      public BufferedOutputStream(java.io.OutputStream arg0, int arg1) : base(ctor1, arg0, arg1) {}

      protected BufferedOutputStream(JConstructor ctr, params object[] args) : base (ctr, args) {}

      public BufferedOutputStream(JObject other) : base(other) {}

      public new static JClass JClass {get {return clazz;}}

      public override void write(int arg0) {
         write_mid0.CallVoid(this, arg0);
      }

      public override void write(byte[] arg0, int arg1, int arg2) {
         write_mid1.CallVoid(this, arg0, arg1, arg2);
      }

      public override void flush() {
         flush_mid2.CallVoid(this);
      }
   }

}
