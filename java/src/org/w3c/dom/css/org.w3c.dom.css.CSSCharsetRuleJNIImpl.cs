/*
 * Wraps an existing Java CSSCharsetRule object so C# code can read and change its encoding and its
 * general CSS rule properties through JNI. Method handles are resolved once in the static
 * constructor. Each call passes its arguments to the matching handle and wraps object results in
 * the C# wrapper for the declared type.
 */
using Caffeine.Jni;

//----------------------------------------------------------
// CSSCharsetRule : class
//----------------------------------------------------------

namespace org.w3c.dom.css {
	using java.lang;


	/// <summary>
	/// Sealed and with only the JObject constructor, so it can wrap an existing Java rule but never
	/// create one.
	/// </summary>
	public sealed class CSSCharsetRuleJNIImpl : java.lang.Object
	,org.w3c.dom.css.CSSCharsetRule
	,org.w3c.dom.css.CSSRule
	{

	private static readonly JClass clazz;
	private static readonly JMethod getEncoding_mid0;
	private static readonly JMethod setEncoding_mid1;
	private static readonly JMethod getType_mid2;
	private static readonly JMethod getCssText_mid3;
	private static readonly JMethod getParentRule_mid4;
	private static readonly JMethod getParentStyleSheet_mid5;
	private static readonly JMethod setCssText_mid6;

	static CSSCharsetRuleJNIImpl()
	{
		clazz = JClass.ForName("org/w3c/dom/css/CSSCharsetRule");
		getEncoding_mid0 = clazz.GetMethod("getEncoding", "()Ljava/lang/String;");
		setEncoding_mid1 = clazz.GetMethod("setEncoding", "(Ljava/lang/String;)V");
		// The CSSRule methods are looked up on the same CSSCharsetRule class handle as the charset
		// ones, so this one handle serves both interfaces the wrapper implements.
		getType_mid2 = clazz.GetMethod("getType", "()S");
		getCssText_mid3 = clazz.GetMethod("getCssText", "()Ljava/lang/String;");
		getParentRule_mid4 = clazz.GetMethod("getParentRule", "()Lorg/w3c/dom/css/CSSRule;");
		getParentStyleSheet_mid5 = clazz.GetMethod("getParentStyleSheet", "()Lorg/w3c/dom/css/CSSStyleSheet;");
		setCssText_mid6 = clazz.GetMethod("setCssText", "(Ljava/lang/String;)V");
	}

	public CSSCharsetRuleJNIImpl(JObject other) : base(other)
	{
	}

	public static JClass JClass {
		get {
			return clazz;
		}
	}

	public java.lang.String getEncoding()
	{
		java.lang.String ret = new java.lang.String(getEncoding_mid0.CallObject(this, new object[0]));
		return ret;
	}

	public void setEncoding(java.lang.String arg0)
	{
		setEncoding_mid1.CallVoid(this, new object[]{arg0});
	}

	/// <summary>
	/// The value comes back as a primitive through CallShort and is returned without wrapping.
	/// </summary>
	public short getType()
	{
		short ret = getType_mid2.CallShort(this, new object[0]);
		return ret;
	}

	public java.lang.String getCssText()
	{
		java.lang.String ret = new java.lang.String(getCssText_mid3.CallObject(this, new object[0]));
		return ret;
	}

	/// <summary>
	/// Always wraps the result as CSSRuleJNIImpl, the generic rule wrapper, whatever kind of rule
	/// the Java parent is.
	/// </summary>
	public org.w3c.dom.css.CSSRule getParentRule()
	{
		org.w3c.dom.css.CSSRuleJNIImpl ret = new org.w3c.dom.css.CSSRuleJNIImpl(getParentRule_mid4.CallObject(this, new object[0]));
		return ret;
	}

	/// <summary>
	/// Wraps the result as CSSStyleSheetJNIImpl so it is seen through the CSSStyleSheet interface.
	/// </summary>
	public org.w3c.dom.css.CSSStyleSheet getParentStyleSheet()
	{
		org.w3c.dom.css.CSSStyleSheetJNIImpl ret = new org.w3c.dom.css.CSSStyleSheetJNIImpl(getParentStyleSheet_mid5.CallObject(this, new object[0]));
		return ret;
	}

	public void setCssText(java.lang.String arg0)
	{
		setCssText_mid6.CallVoid(this, new object[]{arg0});
	}

	}
}
