/*
 * Exposes a Java CSSRule object to C# through the CSSRule interface. The static constructor sets
 * the rule type codes, loads the Java class and caches five method handles by name and JNI
 * descriptor. Each instance method invokes one handle on the wrapped object. Object results are
 * wrapped in a new CSSRuleJNIImpl, CSSStyleSheetJNIImpl or java.lang.String on each call.
 */
namespace org.w3c.dom.css
{
	
	using System;
	
	using Caffeine.Jni;
    
    
    public sealed class CSSRuleJNIImpl : java.lang.Object, CSSRule
    {
		
		private static readonly JClass clazz;
		
		/// <summary>
		/// The rule type codes are fixed here as 0 to 6 instead of being read from the Java class;
		/// the short returned by getType can be compared against them.
		/// </summary>
		public static readonly short UNKNOWN_RULE;
		
		public static readonly short STYLE_RULE;
		
		public static readonly short CHARSET_RULE;
		
		public static readonly short IMPORT_RULE;
		
		public static readonly short MEDIA_RULE;
		
		public static readonly short FONT_FACE_RULE;
		
		public static readonly short PAGE_RULE;
		
		private static readonly JMethod getType_mid0;

		private static readonly JMethod getCssText_mid1;

		private static readonly JMethod getParentRule_mid2;

		private static readonly JMethod getParentStyleSheet_mid3;

		private static readonly JMethod setCssText_mid4;

		static CSSRuleJNIImpl()
		{
            CSSRuleJNIImpl.UNKNOWN_RULE = 0;
            CSSRuleJNIImpl.STYLE_RULE = 1;
            CSSRuleJNIImpl.CHARSET_RULE = 2;
            CSSRuleJNIImpl.IMPORT_RULE = 3;
            CSSRuleJNIImpl.MEDIA_RULE = 4;
            CSSRuleJNIImpl.FONT_FACE_RULE = 5;
            CSSRuleJNIImpl.PAGE_RULE = 6;
            clazz = JClass.ForName("org/w3c/dom/css/CSSRule");
			// The descriptor ()S means no arguments and a Java short result, which is why getType
			// reads it with CallShort.
			getType_mid0 = CSSRuleJNIImpl.clazz.GetMethod("getType", "()S");
			getCssText_mid1 = CSSRuleJNIImpl.clazz.GetMethod("getCssText", "()Ljava/lang/String;");
			getParentRule_mid2 = CSSRuleJNIImpl.clazz.GetMethod("getParentRule", "()Lorg/w3c/dom/css/CSSRule;");
			getParentStyleSheet_mid3 = CSSRuleJNIImpl.clazz.GetMethod("getParentStyleSheet", "()Lorg/w3c/dom/css/CSSStyleSheet;");
			setCssText_mid4 = CSSRuleJNIImpl.clazz.GetMethod("setCssText", "(Ljava/lang/String;)V");
		}
        
        public CSSRuleJNIImpl(JObject other) : 
                base(other)
        {
		}
        
        public static JClass JClass
        {
            get
            {
                return CSSRuleJNIImpl.clazz;
            }
        }
        
        public short getType()
        {
            short __return_val = CSSRuleJNIImpl.getType_mid0.CallShort(this);
            return __return_val;
        }
        
        public java.lang.String getCssText()
        {
            java.lang.String __return_val = new java.lang.String(CSSRuleJNIImpl.getCssText_mid1.CallObject(this));
            return __return_val;
        }
        
        public CSSRule getParentRule()
        {
            // The parent is always wrapped as the sealed CSSRuleJNIImpl, so casting it to any
            // interface this class does not implement fails, even when the Java rule is a more
            // specific kind.
            CSSRuleJNIImpl __return_val = new CSSRuleJNIImpl(CSSRuleJNIImpl.getParentRule_mid2.CallObject(this));
            return __return_val;
        }
        
        public CSSStyleSheet getParentStyleSheet()
        {
            CSSStyleSheetJNIImpl __return_val = new CSSStyleSheetJNIImpl(CSSRuleJNIImpl.getParentStyleSheet_mid3.CallObject(this));
            return __return_val;
        }
        
        public void setCssText(java.lang.String arg0)
        {
            CSSRuleJNIImpl.setCssText_mid4.CallVoid(this, arg0);
        }
    }
}
