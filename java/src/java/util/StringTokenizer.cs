/*
 * Exposes a Java StringTokenizer to C# by forwarding each call through JNI to a Java object that
 * this wrapper holds. The static constructor resolves the Java class and one handle per
 * constructor and method, keyed by JNI signature. C# runs it before the first instance is built,
 * so the handles are ready when a constructor passes one to base. Each method invokes its handle
 * on this object and, where Java returns a reference, wraps it in a new C# object.
 */
using Caffeine.Jni;

namespace java.util {

    public class StringTokenizer : java.lang.Object, Enumeration {
      private static readonly JClass clazz;
      private static readonly JConstructor ctor0;
      private static readonly JConstructor ctor1;
      private static readonly JConstructor ctor2;
      private static readonly JMethod hasMoreElements_mid0;
      private static readonly JMethod nextElement_mid1;
      private static readonly JMethod countTokens_mid2;
      private static readonly JMethod hasMoreTokens_mid3;
      private static readonly JMethod nextToken_mid4;
      private static readonly JMethod nextToken_mid5;

      static StringTokenizer() {
        clazz = JClass.ForName("java/util/StringTokenizer");
        ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;)V");
        // The trailing Z in the descriptor is a Java boolean, matching the bool taken by the
        // three-argument constructor.
        ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;Z)V");
        ctor2 = clazz.GetConstructor("(Ljava/lang/String;)V");
        hasMoreElements_mid0 = clazz.GetMethod("hasMoreElements", "()Z");
        nextElement_mid1 = clazz.GetMethod("nextElement", "()Ljava/lang/Object;");
        countTokens_mid2 = clazz.GetMethod("countTokens", "()I");
        hasMoreTokens_mid3 = clazz.GetMethod("hasMoreTokens", "()Z");
        nextToken_mid4 = clazz.GetMethod("nextToken", "(Ljava/lang/String;)Ljava/lang/String;");
        nextToken_mid5 = clazz.GetMethod("nextToken", "()Ljava/lang/String;");
      }

      public StringTokenizer(java.lang.String arg0, java.lang.String arg1)
        : base(ctor0, arg0, arg1)
      {
      }

      /// <summary>
      /// When arg2 is true, delimiters come back as one-character tokens: "a,b,,c" split on ","
      /// gives a, b, c (3 tokens) when false and a , b , , c (6 tokens) when true.
      /// </summary>
      public StringTokenizer(java.lang.String arg0, java.lang.String arg1, bool arg2)
        : base(ctor1, arg0, arg1, arg2)
      {
      }

      /// <summary>
      /// Uses Java's default delimiters: space, tab, newline, carriage return and form feed.
      /// </summary>
      public StringTokenizer(java.lang.String arg0)
        : base(ctor2, arg0)
      {
      }

      protected StringTokenizer(JConstructor ctr, params object[] args)
        : base(ctr, args)
      {
      }

      public StringTokenizer(JObject other)
        : base(other)
      {
      }

      public static JClass JClass {get {return clazz;}}

      public virtual bool hasMoreElements() {
        return hasMoreElements_mid0.CallBoolean(this);
      }

      /// <summary>
      /// The Enumeration form of nextToken, so the token comes back typed as a plain
      /// java.lang.Object wrapper.
      /// </summary>
      public virtual java.lang.Object nextElement() {
        return new java.lang.Object(nextElement_mid1.CallObject(this));
      }

      /// <summary>
      /// Counts the tokens still ahead under the current delimiters without advancing the position.
      /// </summary>
      public virtual int countTokens() {
        return countTokens_mid2.CallInt(this);
      }

      public virtual bool hasMoreTokens() {
        return hasMoreTokens_mid3.CallBoolean(this);
      }

      /// <summary>
      /// arg0 replaces the delimiter set before the token is read, and the new set stays in effect
      /// for later calls.
      /// </summary>
      public virtual java.lang.String nextToken(java.lang.String arg0) {
        return new java.lang.String(nextToken_mid4.CallObject(this, arg0));
      }

      public virtual java.lang.String nextToken() {
        return new java.lang.String(nextToken_mid5.CallObject(this));
      }

    }
}
