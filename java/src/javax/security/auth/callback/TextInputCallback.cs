/*
 * Wraps a Java TextInputCallback so C# code can create one and read or set its text through JNI.
 * The static constructor resolves the Java class, its two constructors and its four methods once,
 * before any member of the type is used, and every call reuses those handles. The wrapper declares
 * no instance fields, so the prompt, the default text and the entered text all live in the Java
 * object, and setText changes what later getText calls return.
 */
using Caffeine.Jni;

namespace javax.security.auth.callback {
  public class TextInputCallback
    : java.lang.Object, javax.security.auth.callback.Callback, java.io.Serializable
  {
    static JClass clazz;
    static JConstructor ctor0, ctor1;
    static JMethod getText_mid0, setText_mid1, getDefaultText_mid2, getPrompt_mid3;
    static TextInputCallback() {
      clazz = JClass.ForName("javax/security/auth/callback/TextInputCallback");
      // The JNI descriptor here is for a constructor taking one String; the second form below
      // takes two Strings, passed in the order arg0, arg1.
      ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
      ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;)V");
      getText_mid0 = clazz.GetMethod("getText", "()Ljava/lang/String;");
      setText_mid1 = clazz.GetMethod("setText", "(Ljava/lang/String;)V");
      getDefaultText_mid2 = clazz.GetMethod("getDefaultText", "()Ljava/lang/String;");
      getPrompt_mid3 = clazz.GetMethod("getPrompt", "()Ljava/lang/String;");
    }
    public static new JClass JClass { get { return clazz; } }
    protected TextInputCallback(JConstructor ctr, params object[] args) : base(ctr, args) {}
    public TextInputCallback(JObject other) : base(other) {}
    public TextInputCallback(java.lang.String arg0) : base(ctor0, arg0) {}
    public TextInputCallback(java.lang.String arg0, java.lang.String arg1) : base(ctor1, arg0, arg1) {}
    public virtual java.lang.String getText() {
      // Each call wraps the returned reference in a new C# String, so two calls give distinct
      // wrapper objects.
      java.lang.String __ret = new java.lang.String(getText_mid0.CallObject(this));
      return __ret;
    }

    public virtual void setText(java.lang.String arg0) {
      setText_mid1.CallVoid(this, arg0);
    }

    public virtual java.lang.String getDefaultText() {
      java.lang.String __ret = new java.lang.String(getDefaultText_mid2.CallObject(this));
      return __ret;
    }

    public virtual java.lang.String getPrompt() {
      java.lang.String __ret = new java.lang.String(getPrompt_mid3.CallObject(this));
      return __ret;
    }
  }
}
