/*
 * Wraps any Java object implementing the DOM CSS CSSValueList interface, resolving its five method
 * handles once and forwarding each call through JNI; items come back as CSSValueJNIImpl wrappers.
 */
using Caffeine.Jni;

namespace org.w3c.dom.css {
  public sealed class CSSValueListJNIImpl
    : java.lang.Object, CSSValueList, CSSValue
  {
    static JClass clazz;
    static JMethod getLength_mid0, item_mid1, getCssText_mid2, setCssText_mid3, getCssValueType_mid4;
    static CSSValueListJNIImpl() {
      clazz = JClass.ForName("org/w3c/dom/css/CSSValueList");
      getLength_mid0 = clazz.GetMethod("getLength", "()I");
      item_mid1 = clazz.GetMethod("item", "(I)Lorg/w3c/dom/css/CSSValue;");
      getCssText_mid2 = clazz.GetMethod("getCssText", "()Ljava/lang/String;");
      setCssText_mid3 = clazz.GetMethod("setCssText", "(Ljava/lang/String;)V");
      getCssValueType_mid4 = clazz.GetMethod("getCssValueType", "()S");
    }
    public static new JClass JClass { get { return clazz; } }
    public CSSValueListJNIImpl(JObject other) : base(other) {}
    public int getLength() {
      int __ret = getLength_mid0.CallInt(this);
      return __ret;
    }

    public CSSValue item(int arg0) {
      // The index passes to Java as is; valid indices run from 0 to getLength() - 1, so a list of
      // length 3 takes 0, 1 and 2.
      CSSValueJNIImpl __ret = new CSSValueJNIImpl(item_mid1.CallObject(this, arg0));
      return __ret;
    }

    public java.lang.String getCssText() {
      java.lang.String __ret = new java.lang.String(getCssText_mid2.CallObject(this));
      return __ret;
    }

    public void setCssText(java.lang.String arg0) {
      setCssText_mid3.CallVoid(this, arg0);
    }

    public short getCssValueType() {
      // The JNI descriptor S is a 16-bit short, read with CallShort into a C# short.
      short __ret = getCssValueType_mid4.CallShort(this);
      return __ret;
    }
  }
}
