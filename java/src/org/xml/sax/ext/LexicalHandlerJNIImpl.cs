/*
 * Wraps a Java SAX LexicalHandler reference behind the managed interface. The static constructor
 * resolves seven callback methods once, and each wrapper forwards its arguments unchanged with
 * this as the receiver. Every call returns void, so no results need wrapping.
 */
using System;

using java.lang;

using Caffeine.Jni;

namespace org.xml.sax.ext {
  public sealed class LexicalHandlerJNIImpl : java.lang.Object, LexicalHandler {
    static LexicalHandlerJNIImpl() {
      clazz = JClass.ForName("org/xml/sax/ext/LexicalHandler");

      // "([CII)V" is a char array followed by two ints, matching comment's buffer, start and
      // length arguments.
      comment_mid0 = clazz.GetMethod("comment", "([CII)V");
      endCDATA_mid1 = clazz.GetMethod("endCDATA", "()V");
      endDTD_mid2 = clazz.GetMethod("endDTD", "()V");
      endEntity_mid3 = clazz.GetMethod("endEntity", "(Ljava/lang/String;)V");
      startCDATA_mid4 = clazz.GetMethod("startCDATA", "()V");
      // startDTD takes three strings, in the same order as the C# parameters arg0, arg1 and arg2.
      startDTD_mid5 = clazz.GetMethod("startDTD", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
      startEntity_mid6 = clazz.GetMethod("startEntity", "(Ljava/lang/String;)V");
    }

    public LexicalHandlerJNIImpl(JObject other) : base(other) {
    }

    public static JClass JClass => clazz;

    /// <summary>
    /// The char array is handed to the call as is; nothing here copies or checks the range from
    /// arg1 to arg1 plus arg2.
    /// </summary>
    public void comment(char[] arg0, int arg1, int arg2) {
      comment_mid0.CallVoid(this, arg0, arg1, arg2);
    }

    public void endCDATA() {
      endCDATA_mid1.CallVoid(this);
    }

    public void endDTD() {
      endDTD_mid2.CallVoid(this);
    }

    public void endEntity(java.lang.String arg0) {
      endEntity_mid3.CallVoid(this, arg0);
    }

    public void startCDATA() {
      startCDATA_mid4.CallVoid(this);
    }

    public void startDTD(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2) {
      startDTD_mid5.CallVoid(this, arg0, arg1, arg2);
    }

    public void startEntity(java.lang.String arg0) {
      startEntity_mid6.CallVoid(this, arg0);
    }

    private static readonly JClass clazz;

    private static readonly JMethod comment_mid0;
    private static readonly JMethod endCDATA_mid1;
    private static readonly JMethod endDTD_mid2;
    private static readonly JMethod endEntity_mid3;
    private static readonly JMethod startCDATA_mid4;
    private static readonly JMethod startDTD_mid5;
    private static readonly JMethod startEntity_mid6;
  }
}
